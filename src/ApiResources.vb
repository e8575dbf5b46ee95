''' <summary>
''' A resource of the REST API that has its own address: {endpoint}/{id}/. The endpoint comes from
''' the class name, its words joined by hyphens, so PokemonSpecies is read from pokemon-species.
''' </summary>
Public MustInherit Class ResourceBase
    Public Property Id As Integer

    Friend Shared Function Endpoint(t As System.Type) As String
        Return Text.RegularExpressions.Regex.Replace(t.Name, "(?<=[a-z])(?=[A-Z])", "-").ToLower
    End Function

    ''' <summary>
    ''' Hyphens become spaces in proper case, so "mr-mime" gives "Mr Mime" and lower case gives the
    ''' name back for one-word names.
    ''' </summary>
    Friend Shared Function FormatName(name As String) As String
        If name Is Nothing Then Return Nothing
        Return StrConv(name.Replace("-", " "), VbStrConv.ProperCase)
    End Function
End Class

''' <summary>
''' A resource that also has a name, so it can be listed page by page.
''' </summary>
Public MustInherit Class NamedApiResource
    Inherits ResourceBase
    Public Property Name As String

    Public ReadOnly Property NameFormatted As String
        Get
            Return FormatName(Name)
        End Get
    End Property
End Class

''' <summary>
''' A reference to a named resource by its name and address.
''' </summary>
Public Class BasicNamedApiResource
    Public Property Name As String
    Public Property Url As String

    Public ReadOnly Property NameFormatted As String
        Get
            Return ResourceBase.FormatName(Name)
        End Get
    End Property
End Class

''' <summary>
''' A reference to a named resource of type T.
''' </summary>
Public Class NamedApiResource(Of T)
    Inherits BasicNamedApiResource
End Class

''' <summary>
''' A reference to an unnamed resource of type T.
''' </summary>
Public Class ApiResource(Of T)
    Public Property Url As String
End Class

''' <summary>
''' One page of an endpoint's list: Count is the number of resources in the whole list.
''' </summary>
Public Class NamedApiResourceList(Of T)
    Public Property Count As Integer
    Public Property [Next] As String
    Public Property Previous As String
    Public Property Results As New List(Of NamedApiResource(Of T))
End Class
