' Stand-in server: answers every request from the data files in data/ and the request itself.
'   /api/v2/{endpoint}/            a page of the endpoint's list (limit, offset)
'   /api/v2/{endpoint}/{id|name}/  one resource
'   /graphql/v1beta                the pokemon_v2_pokemon queries of the Pokédex list; a key named twice in one object is refused
'   /news/                         the news site's front page, built from data/news.json
'   any picture address in data    a blank PNG
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Public Class StandInServer
    Private ReadOnly _listener As New HttpListener()
    ''' <summary>Each endpoint's resources, in id order.</summary>
    Private ReadOnly _resources As New Dictionary(Of String, List(Of JObject))
    Private ReadOnly _pictures As New HashSet(Of String)
    Private ReadOnly _news As JArray

    Public ReadOnly Property BaseAddress As String

    Public Sub New(port As Integer)
        BaseAddress = "http://127.0.0.1:" & port & "/"
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        For Each file In Directory.GetFiles(folder, "*.json")
            Dim items = JArray.Parse(IO.File.ReadAllText(file))
            MakeAbsolute(items)
            If Path.GetFileNameWithoutExtension(file) = "news" Then
                _news = items
            Else
                _resources(Path.GetFileNameWithoutExtension(file)) = items.Cast(Of JObject).OrderBy(Function(r) CInt(r("id"))).ToList
            End If
        Next
        _listener.Prefixes.Add(BaseAddress)
    End Sub

    ''' <summary>
    ''' Addresses in the data are written from the server's root; they are made absolute here, and
    ''' every picture among them is remembered.
    ''' </summary>
    Private Sub MakeAbsolute(token As JContainer)
        For Each value In token.Descendants.OfType(Of JValue).Where(Function(v) v.Type = JTokenType.String).ToList
            Dim text = CStr(value.Value)
            If text.StartsWith("/") Then
                If text.EndsWith(".png") Then _pictures.Add(text)
                value.Value = BaseAddress.TrimEnd("/"c) & text
            End If
        Next
    End Sub

    Public Sub Start()
        _listener.Start()
        Dim loopThread As New Threading.Thread(
            Sub()
                Do While _listener.IsListening
                    Dim context As HttpListenerContext
                    Try
                        context = _listener.GetContext()
                    Catch ex As HttpListenerException
                        Exit Do
                    End Try
                    Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(context))
                Loop
            End Sub) With {.IsBackground = True}
        loopThread.Start()
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim request = context.Request
        Dim path = request.Url.AbsolutePath
        Try
            If path.StartsWith("/api/v2/") Then
                Dim parts = path.Substring(8).Trim("/"c).Split("/"c)
                If Not _resources.ContainsKey(parts(0)) Then
                    Send(context, 404, "text/plain", "Not Found")
                ElseIf parts.Length = 1 Then
                    SendJson(context, ListPage(parts(0), request.QueryString("limit"), request.QueryString("offset")))
                Else
                    Dim resource = _resources(parts(0)).FirstOrDefault(Function(r) CStr(r("id")) = parts(1) OrElse CStr(r("name")) = parts(1))
                    If resource Is Nothing Then Send(context, 404, "text/plain", "Not Found") Else SendJson(context, resource)
                End If
            ElseIf path = "/graphql/v1beta" AndAlso request.HttpMethod = "POST" Then
                Using reader As New StreamReader(request.InputStream)
                    Dim query = CStr(JObject.Parse(reader.ReadToEnd)("query"))
                    If RepeatsAKey(query) Then
                        SendJson(context, New JObject From {{"errors", New JArray(New JObject From {{"message", "an input object names a field twice"}})}})
                    Else
                        SendJson(context, New JObject From {{"data", New JObject From {{"pokemon_v2_pokemon", PokemonQuery(query)}}}})
                    End If
                End Using
            ElseIf path = "/news/" Then
                Send(context, 200, "text/html", NewsPage())
            ElseIf _pictures.Contains(path) Then
                ' Every picture address in the data gets the same blank 96 by 96 PNG, where a real
                ' server sends the picture itself. Only .png addresses are remembered, so an .svg
                ' address from the data gets 404 here.
                Using picture As New Drawing.Bitmap(96, 96), stream As New MemoryStream()
                    picture.Save(stream, Drawing.Imaging.ImageFormat.Png)
                    Send(context, 200, "image/png", stream.ToArray)
                End Using
            Else
                Send(context, 404, "text/plain", "Not Found")
            End If
        Catch ex As Exception
            Send(context, 500, "text/plain", ex.Message)
        End Try
    End Sub

    Private Function ListPage(endpoint As String, limitText As String, offsetText As String) As JObject
        Dim all = _resources(endpoint)
        Dim limit = If(limitText Is Nothing, 20, Integer.Parse(limitText))
        Dim offset = If(offsetText Is Nothing, 0, Integer.Parse(offsetText))
        Dim address = BaseAddress & "api/v2/" & endpoint & "/"
        Return New JObject From {
            {"count", all.Count},
            {"next", If(offset + limit < all.Count, address & "?offset=" & (offset + limit) & "&limit=" & limit, Nothing)},
            {"previous", If(offset > 0, address & "?offset=" & Math.Max(0, offset - limit) & "&limit=" & limit, Nothing)},
            {"results", New JArray(all.Skip(offset).Take(limit).Select(Function(r) New JObject From {
                {"name", r("name")}, {"url", address & CStr(r("id")) & "/"}}))}}
    End Function

    ''' <summary>
    ''' The Pokémon of the query, filtered by every type name and the generation id in its where
    ''' clause, ordered by id, each with the fields of its selection in their order.
    ''' </summary>
    Private Function PokemonQuery(query As String) As JArray
        Dim start = query.IndexOf("pokemon_v2_pokemon")
        Dim selection = start + "pokemon_v2_pokemon".Length
        Dim arguments = ""
        If query.Substring(selection).TrimStart.StartsWith("(") Then
            Dim open = query.IndexOf("("c, selection)
            Dim depth = 0
            selection = open
            Do
                If query(selection) = "("c Then depth += 1
                If query(selection) = ")"c Then depth -= 1
                selection += 1
            Loop Until depth = 0
            arguments = query.Substring(open, selection - open)
        End If
        Dim tokens = Regex.Matches(query.Substring(selection), "[A-Za-z_][A-Za-z0-9_]*|[{}]").Cast(Of Match).Select(Function(m) m.Value).ToList
        Dim position = 1
        Dim fields = ParseSelection(tokens, position)

        ' Only _eq on type names, _eq on generation_id and an id: desc order are read from the
        ' arguments. Any other condition, limit or offset is ignored, and every matching Pokémon
        ' comes back, unlike a real GraphQL server, which applies them.
        Dim types = Regex.Matches(arguments, "pokemon_v2_type:\s*\{\s*name:\s*\{\s*_eq:\s*""([^""]*)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList
        Dim generation = Regex.Match(arguments, "generation_id:\s*\{\s*_eq:\s*(\d+)")
        Dim pokemon As IEnumerable(Of JObject) = _resources("pokemon").Where(Function(p) types.All(Function(t) p("types").Any(Function(s) CStr(s("type")("name")) = t)))
        If generation.Success Then pokemon = pokemon.Where(Function(p) CStr(GenerationId(Species(p))) = generation.Groups(1).Value)
        If Regex.IsMatch(arguments, "id:\s*desc") Then pokemon = pokemon.Reverse
        Return New JArray(pokemon.Select(Function(p) Project(fields, p)))
    End Function

    ''' <summary>
    ''' True where one object of the query names a key twice, which a GraphQL server refuses.
    ''' </summary>
    Private Shared Function RepeatsAKey(query As String) As Boolean
        Dim objects As New Stack(Of HashSet(Of String))
        For Each token As Match In Regex.Matches(query, "[{}]|(\w+)\s*:")
            If token.Value = "{" Then
                objects.Push(New HashSet(Of String))
            ElseIf token.Value = "}" Then
                objects.Pop()
            ElseIf objects.Count > 0 AndAlso Not objects.Peek.Add(token.Groups(1).Value) Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Class Field
        Public Name As String
        Public Children As List(Of Field)
    End Class

    ''' <summary>
    ''' Reads the fields up to the closing brace of the selection that starts before position.
    ''' </summary>
    Private Shared Function ParseSelection(tokens As List(Of String), ByRef position As Integer) As List(Of Field)
        Dim fields As New List(Of Field)
        Do While position < tokens.Count AndAlso tokens(position) <> "}"
            Dim field As New Field With {.Name = tokens(position)}
            position += 1
            If position < tokens.Count AndAlso tokens(position) = "{" Then
                position += 1
                field.Children = ParseSelection(tokens, position)
            End If
            fields.Add(field)
        Loop
        position += 1
        Return fields
    End Function

    Private Function Project(fields As List(Of Field), pokemon As JObject) As JObject
        Dim result As New JObject
        For Each field In fields
            Select Case field.Name
                Case "pokemon_species_id"
                    result.Add(field.Name, Species(pokemon)("id"))
                Case "pokemon_v2_pokemonspecy"
                    Dim speciesResource = Species(pokemon)
                    result.Add(field.Name, New JObject(field.Children.Select(Function(c) New JProperty(c.Name, If(c.Name = "generation_id", GenerationId(speciesResource), speciesResource(c.Name))))))
                Case "pokemon_v2_pokemontypes"
                    result.Add(field.Name, New JArray(pokemon("types").Select(Function(s) New JObject(field.Children.Select(Function(c) New JProperty(c.Name,
                        If(c.Name = "pokemon_v2_type", New JObject(c.Children.Select(Function(t) New JProperty(t.Name, Reference(s("type"), "type")(t.Name)))), s(c.Name))))))))
                Case Else
                    result.Add(field.Name, pokemon(field.Name))
            End Select
        Next
        Return result
    End Function

    Private Function Reference(resourceReference As JToken, endpoint As String) As JObject
        Return _resources(endpoint).First(Function(r) CStr(r("name")) = CStr(resourceReference("name")))
    End Function

    Private Function Species(pokemon As JObject) As JObject
        Return Reference(pokemon("species"), "pokemon-species")
    End Function

    Private Function GenerationId(species As JObject) As JToken
        Return Reference(species("generation"), "generation")("id")
    End Function

    ''' <summary>
    ''' The front page as the news site writes it: each tag that the reader looks for starts its
    ''' own line, between the article list's opening tag and the side column.
    ''' </summary>
    Private Function NewsPage() As String
        Dim page As New Text.StringBuilder
        page.AppendLine("<!DOCTYPE html>").AppendLine("<html><body>").AppendLine("<div class=""news-article-list"">")
        For Each article In _news
            Dim thread = "/threads/" & CStr(article("thread")) & "/"
            page.AppendLine("<article class=""news-article-card"">")
            page.AppendLine("<a class=""news-article-card-thumbnail"" href=""" & thread & """>")
            page.AppendLine("<img src=""" & CStr(article("thumbnail")) & """ alt="""" />")
            page.AppendLine("</a>")
            page.AppendLine("<div class=""news-article-card-date""><span>" & CStr(article("date")) & "</span><span>" & CStr(article("time")) & "</span></div>")
            page.AppendLine("<h2 class=""news-article-card-title"">")
            page.AppendLine("<a href=""" & thread & """>" & CStr(article("title")) & "</a>")
            page.AppendLine("</h2>")
            page.AppendLine("<div class=""news-article-card-excerpt news-content"">")
            page.AppendLine(CStr(article("excerpt")))
            page.AppendLine("</div>")
            page.AppendLine("<ul class=""news-meta"">")
            page.AppendLine("<li class=""news-meta-item author""><a href=""" & CStr(article("author_page")) & """>" & CStr(article("author")) & "</a></li>")
            page.AppendLine("<li class=""news-meta-item comments"">" & CStr(article("comments")) & "</li>")
            page.AppendLine("</ul>")
            page.AppendLine("</article>")
        Next
        page.AppendLine("</div>").AppendLine("<div class=""side-column"">").AppendLine("</div>").AppendLine("</body></html>")
        Return page.ToString
    End Function

    Private Sub SendJson(context As HttpListenerContext, json As JToken)
        Send(context, 200, "application/json", json.ToString(Newtonsoft.Json.Formatting.None))
    End Sub

    Private Sub Send(context As HttpListenerContext, status As Integer, contentType As String, text As String)
        Send(context, status, contentType & "; charset=utf-8", System.Text.Encoding.UTF8.GetBytes(text))
    End Sub

    Private Sub Send(context As HttpListenerContext, status As Integer, contentType As String, body As Byte())
        context.Response.StatusCode = status
        context.Response.ContentType = contentType
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub
End Class
