Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Posts queries to the GraphQL endpoint at the address in My.Settings.GraphQLUrl.
''' </summary>
Public Class GraphQL
    Private Shared ReadOnly Http As New HttpClient()

    Public Class GraphQLObject
        Public Property query As String
    End Class

    Public Class GraphQLResult
        ''' <summary>
        ''' The answer's JSON text, kept where PostAsync was asked to keep it.
        ''' </summary>
        Public Property OriginalJSON As String
    End Class

    ''' <summary>
    ''' Sends the query as {"query": "..."} and gives back the answer; keepOriginalJson puts its
    ''' text in OriginalJSON.
    ''' </summary>
    Public Shared Async Function PostAsync(request As GraphQLObject, keepOriginalJson As Boolean) As Task(Of GraphQLResult)
        Using content As New StringContent(JsonConvert.SerializeObject(request), Text.Encoding.UTF8, "application/json")
            Using response = Await Http.PostAsync(My.Settings.GraphQLUrl, content)
                response.EnsureSuccessStatusCode()
                Dim json = Await response.Content.ReadAsStringAsync()
                Return New GraphQLResult With {.OriginalJSON = If(keepOriginalJson, json, Nothing)}
            End Using
        End Using
    End Function
End Class
