Imports System.Net
Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization

''' <summary>
''' Reads the REST API at the address in My.Settings.PokeApiUrl. Every await here leaves the
''' caller's context, so the synchronous members can block the UI thread without deadlocking.
''' Requests are sent from the thread pool: Mono's handler connects on the sending thread, and
''' the pages' workers must return at their first await, before the next page load aborts them.
''' </summary>
Public Class PokeApiClient
    Private Shared ReadOnly JsonSettings As New JsonSerializerSettings With {
        .ContractResolver = New DefaultContractResolver With {.NamingStrategy = New SnakeCaseNamingStrategy()},
        .NullValueHandling = NullValueHandling.Ignore}

    Private ReadOnly _http As HttpClient

    Public Sub New()
        Me.New(New HttpClientHandler())
    End Sub

    ''' <summary>
    ''' Every request, pictures included, goes through handler.
    ''' </summary>
    Public Sub New(handler As HttpMessageHandler)
        _http = New HttpClient(handler) With {.BaseAddress = New Uri(My.Settings.PokeApiUrl)}
    End Sub

    Public Shared Function Build(handler As HttpMessageHandler) As Task(Of PokeApiClient)
        Return Task.Run(Function() New PokeApiClient(handler))
    End Function

    Public Sub Close()
        _http.Dispose()
    End Sub

    Public Function GetResourceAsync(Of T As ResourceBase)(id As Integer, token As CancellationToken) As Task(Of T)
        Return GetResourceByUrlAsync(Of T)(ResourceBase.Endpoint(GetType(T)) & "/" & id & "/", token)
    End Function

    Public Function GetResource(Of T As ResourceBase)(id As Integer, Optional token As CancellationToken = Nothing) As T
        Return GetResourceAsync(Of T)(id, token).GetAwaiter.GetResult
    End Function

    ''' <summary>
    ''' The resource at url, absolute or relative to the API's address; Nothing where the API has
    ''' no such resource.
    ''' </summary>
    Public Async Function GetResourceByUrlAsync(Of T)(url As String, Optional token As CancellationToken = Nothing) As Task(Of T)
        Using response = Await Task.Run(Function() _http.GetAsync(url, token)).ConfigureAwait(False)
            If response.StatusCode = HttpStatusCode.NotFound Then Return Nothing
            response.EnsureSuccessStatusCode()
            Return JsonConvert.DeserializeObject(Of T)(Await response.Content.ReadAsStringAsync().ConfigureAwait(False), JsonSettings)
        End Using
    End Function

    Public Function GetResourceByUrl(Of T)(url As String, Optional token As CancellationToken = Nothing) As T
        Return GetResourceByUrlAsync(Of T)(url, token).GetAwaiter.GetResult
    End Function

    ''' <summary>
    ''' The API's first page of the endpoint.
    ''' </summary>
    Public Function GetNamedResourcePageAsync(Of T As NamedApiResource)(Optional token As CancellationToken = Nothing) As Task(Of NamedApiResourceList(Of T))
        Return GetResourceByUrlAsync(Of NamedApiResourceList(Of T))(ResourceBase.Endpoint(GetType(T)) & "/", token)
    End Function

    Public Function GetNamedResourcePage(Of T As NamedApiResource)(token As CancellationToken) As NamedApiResourceList(Of T)
        Return GetNamedResourcePageAsync(Of T)(token).GetAwaiter.GetResult
    End Function

    ''' <summary>
    ''' Every resource of the endpoint whose name holds filter, in any case; Nothing keeps them all.
    ''' </summary>
    Public Async Function GetNamedResourcePageAsync(Of T As NamedApiResource)(filter As String, token As CancellationToken) As Task(Of NamedApiResourceList(Of T))
        Dim page = Await GetNamedResourcePageAsync(Of T)(token).ConfigureAwait(False)
        If page.Count > page.Results.Count Then page = Await GetNamedResourcePageAsync(Of T)(Nothing, page.Count, 0, token).ConfigureAwait(False)
        If filter IsNot Nothing Then
            page.Results = page.Results.Where(Function(r) r.Name.IndexOf(filter, StringComparison.OrdinalIgnoreCase) >= 0).ToList
            page.Count = page.Results.Count
        End If
        Return page
    End Function

    ''' <summary>
    ''' At most limit resources from offset on, of the list that the filter leaves.
    ''' </summary>
    Public Async Function GetNamedResourcePageAsync(Of T As NamedApiResource)(filter As String, limit As Integer, offset As Integer, token As CancellationToken) As Task(Of NamedApiResourceList(Of T))
        If filter Is Nothing Then
            Return Await GetResourceByUrlAsync(Of NamedApiResourceList(Of T))(ResourceBase.Endpoint(GetType(T)) & "/?limit=" & limit & "&offset=" & offset, token).ConfigureAwait(False)
        End If
        Dim page = Await GetNamedResourcePageAsync(Of T)(filter, token).ConfigureAwait(False)
        page.Results = page.Results.Skip(offset).Take(limit).ToList
        Return page
    End Function

    ''' <summary>
    ''' The picture at url, an SVG one rendered; Nothing where url is empty or the picture cannot be
    ''' had.
    ''' </summary>
    Public Async Function GetImageAsync(url As String, Optional token As CancellationToken = Nothing) As Task(Of Bitmap)
        If String.IsNullOrEmpty(url) Then Return Nothing
        Try
            Using response = Await Task.Run(Function() _http.GetAsync(url, token)).ConfigureAwait(False)
                If Not response.IsSuccessStatusCode Then Return Nothing
                Using stream = Await response.Content.ReadAsStreamAsync().ConfigureAwait(False)
                    If url.EndsWith(".svg", StringComparison.OrdinalIgnoreCase) Then
                        Return Svg.SvgDocument.Open(Of Svg.SvgDocument)(stream).Draw()
                    End If
                    Using picture = Image.FromStream(stream)
                        Return New Bitmap(picture)
                    End Using
                End Using
            End Using
        Catch ex As Exception When Not token.IsCancellationRequested
            Return Nothing
        End Try
    End Function

    Public Function GetImage(url As String, token As CancellationToken) As Bitmap
        Return GetImageAsync(url, token).GetAwaiter.GetResult
    End Function
End Class
