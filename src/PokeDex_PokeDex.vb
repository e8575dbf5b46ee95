' Shows a paged Pokédex list: a GraphQL query's JSON is parsed into a flat list of entries, and
' fifty of them at a time become clickable tiles in pnlScroll. Creating a tile queues that entry's
' list index, and a background worker then fetches the species, the Pokemon and its artwork for
' each one and fills the tile through the UI thread's context. Page changes and the type and
' generation filters all end in LoadList, which cancels the running worker, clears the tiles and
' starts over. Each load gets a new token and queue, so an old worker cannot touch the new page.
' Clicking a filled tile raises SelectedPokemonChanged with the Pokemon held in its Tag.
Imports System.Collections.Concurrent
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Threading
Imports Newtonsoft.Json

Partial Public Class PokeDex_PokeDex
    Inherits PokeDex_PokePage
    ''' <summary>
    ''' Carries the Pokemon stored in a tile's Tag when that tile is clicked.
    ''' </summary>
    Public Class PokemonArgs
        Inherits EventArgs
        Public Property Pokemon As Pokemon
        Public Sub New(p As Pokemon)
            Pokemon = p
        End Sub
    End Class
    ''' <summary>
    ''' One row of the query result: the Pokemon id, a display name, the species' generation, the
    ''' entry number shown on the tile and the species id.
    ''' </summary>
    Public Class PokeResultFromGraph
        Public ReadOnly Property PokemonId() As Integer
        Public ReadOnly Property PokemonName() As String
        Public ReadOnly Property GenerationID() As Integer
        Public ReadOnly Property EntryID() As Integer
        Public ReadOnly Property SpeciesID() As Integer
        Public Sub New(pID As Integer, pName As String, genId As Integer, dexEntryId As Integer, spID As Integer)
            Me.PokemonId = pID
            Me.PokemonName = pName
            Me.GenerationID = genId
            Me.EntryID = dexEntryId
            Me.SpeciesID = spID
        End Sub
    End Class
    ''' <summary>
    ''' Builds Items by walking the raw JSON tokens of a GraphQL result rather than deserializing
    ''' it, so only the fields the query asks for are read.
    ''' </summary>
    Public Class SearchResults
        Public ReadOnly Property Items As New List(Of PokeResultFromGraph)
        Public Sub New(g As GraphQL.GraphQLResult)
            Using sr As StringReader = New StringReader(g.OriginalJSON)

                ' Create an instance of JsonTextReader and pass it the
                ' StringReader.
                Using reader As JsonTextReader = New JsonTextReader(sr)
                    'Load the results

                    Dim name As String = ""
                    Dim genId As Integer
                    Dim pokeId As Integer
                    Dim speciesId As Integer
                    ' Only a property named pokemon_v2_pokemon leads to work; every other token at
                    ' this level is passed over.
                    Do While reader.Read()

                        Select Case reader.TokenType
                            Case JsonToken.None

                            Case JsonToken.StartObject

                            Case JsonToken.StartArray

                            Case JsonToken.PropertyName
                                Select Case reader.Value
                                    Case "data"

                                    ' Reads the entries array token by token, holds field values
                                    ' in the locals above, and adds an entry each time an object
                                    ' ends.
                                    Case "pokemon_v2_pokemon"
                                        Do While reader.Read
                                            If reader.Value IsNot Nothing Then
                                                Select Case reader.Value.ToString
                                                    Case "name"
                                                        reader.Read()
                                                        ' Quotes are stripped and hyphens become spaces
                                                        ' before proper-casing, so "mr-mime" becomes "Mr
                                                        ' Mime".
                                                        name = StrConv(reader.Value.Replace(""""c, "").Replace("-", " "), VbStrConv.ProperCase)

                                                    ' The two reads move past the nested object's start
                                                    ' to its first property name.
                                                    Case "pokemon_v2_pokemonspecy"
                                                        reader.Read()
                                                        reader.Read()
                                                        If reader.Value = "generation_id" Then
                                                            reader.Read()
                                                            genId = reader.Value
                                                            ' These reads step past the nested object's own end,
                                                            ' so it is not taken below as the end of the whole
                                                            ' entry.
                                                            reader.Read()
                                                            reader.Read()
                                                        End If

                                                    Case "id"
                                                        reader.Read()
                                                        pokeId = reader.Value
                                                    ' The order value is read and dropped.
                                                    Case "order"
                                                        reader.Read()

                                                    Case "pokemon_species_id"
                                                        reader.Read()
                                                        speciesId = reader.Value

                                                    ' Type lists are skipped token by token through
                                                    ' their closing bracket.
                                                    Case "pokemon_v2_pokemontypes"
                                                        Do
                                                            reader.Read()
                                                        Loop Until reader.TokenType = JsonToken.EndArray
                                                    Case Else
                                                End Select
                                            End If
                                            ' Each entry's closing brace adds the collected
                                            ' values, and the Pokemon id also serves as the entry
                                            ' number.
                                            If reader.TokenType = JsonToken.EndObject Then
                                                Me.Items.Add(New PokeResultFromGraph(pokeId, name, genId, pokeId, speciesId))
                                            End If
                                            ' The bracket closing the entries array ends this
                                            ' inner loop.
                                            If reader.TokenType = JsonToken.EndArray Then Exit Do
                                        Loop
                                End Select
                            Case JsonToken.Comment

                            Case JsonToken.Integer

                            Case JsonToken.String

                            Case JsonToken.Boolean

                            Case JsonToken.Null

                            Case JsonToken.Undefined

                            Case JsonToken.EndObject

                            Case JsonToken.EndArray

                            Case JsonToken.Raw

                            Case JsonToken.Date

                            Case JsonToken.Bytes

                            Case Else
                        End Select
                    Loop
                End Using
            End Using
        End Sub
    End Class
    ''' <summary>
    ''' Sorts type resources alphabetically by formatted name for the filter menu.
    ''' </summary>
    Private Class TypeNameComparer
        Implements IComparer(Of NamedApiResource(Of Type))

        Public Function Compare(x As NamedApiResource(Of Type), y As NamedApiResource(Of Type)) As Integer Implements IComparer(Of NamedApiResource(Of Type)).Compare
            Return String.Compare(x.NameFormatted, y.NameFormatted)
        End Function
    End Class

    ''' <summary>
    ''' The parsed results of the current query; the page count and each load work from it.
    ''' </summary>
    Private _graph As SearchResults
    Private _client As PokeApiClient
    ''' <summary>
    ''' Generation id to filter by, where -1 means no generation filter.
    ''' </summary>
    Private _gen As Integer = -1


    ''' <summary>
    ''' Raised with the clicked tile's Pokemon.
    ''' </summary>
    Public Event SelectedPokemonChanged As EventHandler(Of PokemonArgs)
    ''' <summary>
    ''' Thread running LookingForWork for the current page.
    ''' </summary>
    Private work As Thread
    ''' <summary>
    ''' Replaced on each load; workers keep the token of the load that started them.
    ''' </summary>
    Private cancel As New Threading.CancellationTokenSource
    ''' <summary>
    ''' The UI thread's context, which the worker hands the tiles' updates to.
    ''' </summary>
    Private ReadOnly ui As SynchronizationContext = SynchronizationContext.Current

    ''' <summary>
    ''' Posts the query and builds a page from its result, which loads page 0 right away.
    ''' </summary>
    Public Shared Async Function CreateFromQuery(client As PokeApiClient, searchQuery As String) As Task(Of PokeDex_PokeDex)
        Dim p As GraphQL.GraphQLResult = Await GraphQL.PostAsync(New GraphQL.GraphQLObject With {
            .query = searchQuery}, True)

        Return New PokeDex_PokeDex(client, p)
    End Function
    ''' <summary>
    ''' The default IndexPage
    ''' </summary>
    Public Shared Async Function CreateFromQuery(client As PokeApiClient) As Task(Of PokeDex_PokeDex)
        ' Asks for every Pokemon ordered by id, with exactly the fields SearchResults reads.
        Return Await PokeDex_PokeDex.CreateFromQuery(client, "query pokeDexQuery {
  pokemon_v2_pokemon(order_by: {id: asc}) {
    id
    order
    name
    pokemon_species_id
    pokemon_v2_pokemonspecy {
      generation_id
    }
  }
}")
    End Function
#Region "Init"
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Parses the result and shows its first page; LoadList also keeps the client for later loads.
    ''' </summary>
    Public Sub New(client As PokeApiClient, graph As GraphQL.GraphQLResult)
        Me.New
        _graph = New SearchResults(graph)
        Me.LoadList(client, _graph)
    End Sub
#End Region
#Region "Load"
    Private _ItemsPerPage As Integer = 50
    Private _pageIndex As Integer = 0
    ''' <summary>
    ''' Setting the page clamps it to the range 0 through MaxPages and reloads the tiles from the
    ''' same results.
    ''' </summary>
    Public Property Page() As Integer
        Get
            Return _pageIndex
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then value = 0
            If value > MaxPages Then value = MaxPages
            _pageIndex = value
            If _graph IsNot Nothing Then
                LoadList(_client, _graph)
            End If
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Index of the last page: with 120 entries it is 119 \ 50 = 2, and with none it is -1 \ 50 =
    ''' 0.
    ''' </summary>
    Private ReadOnly Property MaxPages() As Integer
        Get
            If _graph IsNot Nothing Then
                Return (_graph.Items.Count - 1) \ _ItemsPerPage
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Width available for the two tile columns; tiles and paging buttons each take half of it.
    ''' </summary>
    Private ReadOnly Property UsableWidth() As Integer
        Get
            Return pnlScroll.Width - 20 - Me.Padding.Right
        End Get
    End Property

    ''' <summary>
    ''' Reloads the current results with the given client.
    ''' </summary>
    Public Sub LoadListQuery(client As PokeApiClient)
        Me.LoadList(client, _graph)
    End Sub

    ''' <summary>
    ''' Global list indices waiting for the worker, added as tiles are created.
    ''' </summary>
    Private workQueue As ConcurrentQueue(Of Integer) = New ConcurrentQueue(Of Integer)
    ''' <summary>
    ''' Set to end the worker's loop, either by a new load or when the queue runs dry.
    ''' </summary>
    Private _stop As Boolean = False
    ''' <summary>
    ''' Lower-case type names, each of which a listed Pokemon must have.
    ''' </summary>
    Private TypeFilter As New List(Of String)
    ''' <summary>
    ''' Rebuilds the shown page from results: it stops the old worker, removes the old tiles, adds a
    ''' tile for each entry on the current page, places the paging buttons under the last tile, and
    ''' then starts a new worker over the indices the tiles queued.
    ''' </summary>
    Public Sub LoadList(client As PokeApiClient, results As SearchResults)
        Me._graph = results
        Me._client = client
        _stop = True
        ' Cancelling stops the previous worker's requests and keeps it from updating these tiles.
        cancel.Cancel()
        If Me.work IsNot Nothing Then
            Me.work.Abort()
        End If
        ' The old worker keeps its own queue and token, so replacing them here keeps the new
        ' page's work separate from it.
        workQueue = New ConcurrentQueue(Of Integer)
        cancel = New Threading.CancellationTokenSource
        If Me.pnlScroll IsNot Nothing Then
            Me.pnlScroll.AutoScrollPosition = Point.Empty
        End If

        pnlScroll.SuspendLayout()

        ' Tiles are taken off one at a time until none is left in the panel.
        Do
            Dim Item = pnlScroll.Controls.OfType(Of PokemonButton)().FirstOrDefault()
            If Item Is Nothing Then Exit Do
            Item.Dispose()
            pnlScroll.Controls.Remove(Item)
            ' Each tile has fonts of its own, made in LoadItem.
            Item.Font.Dispose()
            Item.GenusFont.Dispose()
        Loop

        ' With no results the panel is left empty and no worker starts.
        If results Is Nothing Then Exit Sub

        Dim rect As Rectangle
        ' Covers the current page's fifty global indices and stops at the last entry; page 2 of
        ' 120 entries gives 100 to 119.
        For i As Integer = _pageIndex * _ItemsPerPage To _pageIndex * _ItemsPerPage + _ItemsPerPage - 1
            If i > results.Items.Count - 1 Then Exit For

            rect = LoadItem(i + 1, results.Items(i))
        Next
        ' rect holds the last tile's bounds, so the buttons sit 5 pixels below the lowest row.
        With btnPrev
            .Location = New Point(5, rect.Bottom + 5)
            .Size = New Size(UsableWidth / 2 - 5, 50)
        End With
        With btnNext
            .Location = New Point(UsableWidth / 2 + 5, rect.Bottom + 5)
            .Size = New Size(UsableWidth / 2 - 5, 50)
        End With
        ' Prev shows on every page after the first, and Next on every page before the last.
        btnPrev.Visible = _pageIndex > 0
        btnNext.Visible = _pageIndex < MaxPages

        pnlScroll.ResumeLayout(True)
        ' Cleared just before the worker starts, because the loop would otherwise end after its
        ' first item.
        _stop = False
        work = New Thread(AddressOf LookingForWork)
        work.Start()
    End Sub

#End Region

    ''' <summary>
    ''' Creates one tile for a 1-based global index, places it in its column and row, queues its
    ''' 0-based index for the worker, and returns the tile's bounds.
    ''' </summary>
    Private Function LoadItem(index As Integer, g As PokeResultFromGraph) As Rectangle

        ' Odd indices go in the left column, so 1 is on the left and 2 is on the right.
        Dim IsLeft = (index Mod 2 <> 0)
        Dim p As New PokemonButton()
        'modify the pnl properties
        With p
            .BackgroundImage = My.Resources.Resources.Pokeball_Overlay9
            .Cursor = Cursors.Hand
            .Text = g.PokemonName
            .PokeIndex = g.EntryID 'entryNumber
            .Size = New Size(UsableWidth / 2 - 5, 100)
            .ForeColor = Color.White
            .TextAlign = ContentAlignment.TopLeft
            .Padding = New Padding(5, 5, 5, 5)
            .Margin = New Padding(2, 2, 2, 2)
            .Font = New Font(Me.Font, FontStyle.Bold)

            .GenusFont = New Font(Me.Font.FontFamily, Me.Font.SizeInPoints * 0.8)

        End With
        AddHandler p.Click, AddressOf ItemClick
        Dim pageOffset As Integer = _ItemsPerPage * _pageIndex
        ' Rows are 104 pixels apart (100 high plus a gap) and are counted from the page's start;
        ' on page 1, index 53 gives (53 - 1 - 50) \ 2 = row 1.
        p.Location = New Point(p.Padding.Left + If(IsLeft, 0, UsableWidth / 2 + 2),
                               p.Padding.Top + lblHome.Bottom + 20 + 104 * ((index - 1 - pageOffset) \ 2))
        pnlScroll.Controls.Add(p)

        ' index - 1 is the entry's position in the full list, not its position on the page.
        workQueue.Enqueue(index - 1)

        Return p.Bounds
    End Function
    ''' <summary>
    ''' Tag is set only when the worker fills the tile, so a tile clicked before then sends Nothing.
    ''' </summary>
    Private Sub ItemClick(sender As Object, e As EventArgs)
        RaiseEvent SelectedPokemonChanged(sender, New PokemonArgs(sender.tag))
    End Sub
    ''' <summary>
    ''' Fills the i-th tile of the page, counting tiles in the order LoadItem added them, with the
    ''' species' color and flags, the Pokemon's types and its image, and keeps the Pokemon in Tag
    ''' for clicks.
    ''' </summary>
    Private Sub UpdateIndex(i As Integer, species As PokemonSpecies, pokemon As Pokemon, pokeImage As Bitmap)
        With pnlScroll.Controls.OfType(Of PokemonButton)().ElementAt(i)
            ' Yellow gets a fixed RGB value in place of the named color; every other name goes to
            ' Color.FromName.
            If species.Color.Name = "yellow" Then
                .ButtonColor = Color.FromArgb(255, 206, 74)
            Else
                .ButtonColor = Color.FromName(species.Color.Name)
            End If

            ' White tiles get black text.
            If species.Color.Name = "white" Then .ForeColor = Color.Black
            .IsLegendary = species.IsLegendary
            .IsBaby = species.IsBaby
            .IsMythical = species.IsMythical
            .Types = pokemon.Types
            .PokemonImage = pokeImage
            .Tag = pokemon
            .Invalidate()
        End With
    End Sub


    ''' <summary>
    ''' Runs on its own thread and takes indices one at a time until the queue is empty, _stop is
    ''' set or its page is replaced. Any other exception ends the loop and is shown in a message
    ''' box.
    ''' </summary>
    Private Async Sub LookingForWork()
        ' The worker keeps the results, queue and token of the page that started it.
        Dim token = cancel.Token, queue = workQueue, graph = _graph
        ' This Async Sub runs on the new thread only until its first Await, and later steps
        ' continue without the UI context, which is why tile updates go through ui.
        Try


            Do
                Dim i = -1
                ' Each index leads to three requests in turn: the species, the Pokemon and the
                ' artwork image.
                If queue.TryDequeue(i) Then
                    Dim s As PokemonSpecies = Nothing
                    ' Entries are read from the graph captured when the worker started, the list
                    ' these queued indices belong to.
                    If i <> -1 AndAlso graph IsNot Nothing AndAlso graph.Items.Count <> 0 Then
                        s = Await _client.GetResourceAsync(Of PokemonSpecies)(graph.Items(i).SpeciesID, token)
                    End If
                    If s IsNot Nothing Then
                        ' The Pokemon fetched is the listed entry, which for an alternate form is
                        ' not the one whose id equals the species id.
                        Dim p = Await _client.GetResourceAsync(Of Pokemon)(graph.Items(i).PokemonId, token)
                        ' ui.Send below waits for the UI thread, so the next index is fetched only
                        ' after this tile has been filled.
                        Dim pokeimage = Await _client.GetImageAsync(p.Sprites.Other.OfficialArtwork.FrontDefault, token)
                        ' Tiles are changed on the UI thread, and only while their page is still
                        ' shown, so the page index read there is the one the work was queued for.
                        ui.Send(Sub(state) If Not token.IsCancellationRequested Then UpdateIndex(i - _ItemsPerPage * _pageIndex, s, p, pokeimage), Nothing)
                    End If
                Else
                    ' An empty queue ends the loop, so the worker exits once every queued tile is
                    ' handled.
                    _stop = True
                End If
                ' Checked after every item, so a new load stops this worker once its current item
                ' is done.
                If _stop OrElse token.IsCancellationRequested Then Exit Do
            Loop
        Catch ex As Exception When Not (token.IsCancellationRequested OrElse IsDisposed)
            ' Errors are shown on the UI thread; failures during cancellation or after disposal
            ' fall through to the silent catch.
            ui.Post(Sub(state) MsgBox(ex.Message), Nothing)
        Catch
            ' The page changed or was closed under the worker.
        End Try
    End Sub


    ''' <summary>
    ''' The Page setter clamps and reloads, so no bounds check is needed here.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Page += 1
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        Page -= 1
    End Sub

    ''' <summary>
    ''' Raises the base page's back navigation as a user close, with args whose Cancel can be set.
    ''' </summary>
    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim args As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(args)
        If args.Cancel Then Exit Sub

    End Sub
    ''' <summary>
    ''' Builds a menu with a type submenu, fetched from the API each time it opens, and a generation
    ''' entry, then shows it below and to the left of the label.
    ''' </summary>
    Private Async Sub LabelEx1_Click(sender As Object, e As EventArgs) Handles LabelEx1.Click
        Dim toolMen As New ToolStripDropDownMenu
        toolMen.Font = Me.Font

        Dim typeItems As New List(Of ToolStripItem)

        ' Checked only while no type filter is set.
        typeItems.Add(New ToolStripMenuItem("All Types", Nothing, AddressOf FilterNone) With {
            .Checked = TypeFilter.Count = 0})
        typeItems.Add(New ToolStripSeparator)

        ' Only the first page of type resources that the client returns is listed.
        Dim typeList = Await _client.GetNamedResourcePageAsync(Of PokeApiNet.Type)
        Dim types As List(Of NamedApiResource(Of Type)) = typeList.Results
        types.Sort(New TypeNameComparer)
        For Each typ In types
            ' A type is checked when its lower-cased name is in TypeFilter, which is the form
            ' filterType stores.
            typeItems.Add(New ToolStripMenuItem(typ.NameFormatted, Nothing, AddressOf filterType) With {
                .Checked = TypeFilter.Contains(typ.NameFormatted.ToLower)})
        Next


        toolMen.Items.Add(New ToolStripMenuItem("Filter by Type", Nothing, typeItems.ToArray))
        toolMen.Items.Add(New ToolStripMenuItem("Generation", Nothing, AddressOf ListGenerations))
        toolMen.Show(Me, New Point(LabelEx1.Right, LabelEx1.Bottom), ToolStripDropDownDirection.BelowLeft)
    End Sub
    ''' <summary>
    ''' Drops the type filters but keeps the generation filter, then runs the query again.
    ''' </summary>
    Private Sub FilterNone()
        TypeFilter.Clear()
        FilterList()
    End Sub
    ''' <summary>
    ''' Toggles the clicked type's lower-cased name in or out of the filter and runs the query
    ''' again.
    ''' </summary>
    Private Sub filterType(s As Object, e As EventArgs)
        If Not TypeFilter.Contains(s.text.tolower) Then
            TypeFilter.Add(s.text.tolower)
        Else
            TypeFilter.Remove(s.text.tolower)
        End If
        FilterList()
    End Sub
    ''' <summary>
    ''' Builds a where clause from the type and generation filters, posts the query and loads the
    ''' results into this page; with neither filter the where object is empty.
    ''' </summary>
    Private Async Sub FilterList()

        'Update Query
        Dim searchQuery As String = ""
        Dim wq As String = ""
        'Type
        If TypeFilter.Count <> 0 Then
            ' Each chosen type becomes its own condition in an _and list, so a Pokemon must have
            ' all of them; choosing fire and flying gives two conditions.
            wq = "_and: [" & Join(TypeFilter.Select(Function(a) "{pokemon_v2_pokemontypes: {pokemon_v2_type: {name: {_eq: """ & a & """}}}}").ToArray, ",") & "]"
        End If
        'gen 
        If _gen <> -1 Then
            ' Without any types, the generation stands alone in the where object.
            If wq = "" Then
                wq = "pokemon_v2_pokemonspecy: {generation_id: {_eq: " & _gen & "}}"
            Else
                ' The generation joins the types' _and list, as a where object takes each key once.
                wq = wq.TrimEnd("]"c) & ",{pokemon_v2_pokemonspecy: {generation_id: {_eq: " & _gen & "}}}]"
            End If
        End If
        searchQuery = "query pokeDexQuery {
  pokemon_v2_pokemon(order_by: {id: asc}, where: {" & wq & "}) {
    id
    order
    name
    pokemon_species_id
    pokemon_v2_pokemonspecy {
      generation_id
    }
  }
}"
        ' A query that fails shows its error, and the list stays as it was.
        Dim p As GraphQL.GraphQLResult
        Try
            p = Await GraphQL.PostAsync(New GraphQL.GraphQLObject With {
                .query = searchQuery}, True)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try
        ' Parsing and loading happen only after a successful post, and LoadList keeps the current
        ' page index.
        Dim s = New SearchResults(p)
        LoadList(_client, s)
    End Sub

    ''' <summary>
    ''' Opens a generation picker over the page; choosing a generation sets _gen and runs the query
    ''' again, and going back just closes the picker.
    ''' </summary>
    Private Sub ListGenerations(sender As Object, e As EventArgs)

        Dim picker As New PokeDex_Generation With {.Location = Point.Empty, .Visible = True}

        Controls.Add(picker)
        picker.LoadGenerations(_client)
        ' The picker is removed and disposed on either path.
        AddHandler picker.NavigateBack, Sub(page, args)
                                            Me.Controls.Remove(page)
                                            page.dispose()
                                        End Sub
        AddHandler picker.ResultChanged, Async Sub(page, args)
                                             Dim gen As Generation = Await _client.GetResourceByUrlAsync(Of Generation)(picker.Result.Url)
                                             ' The generation's numeric id replaces any earlier
                                             ' one; FilterList is not awaited, so the picker
                                             ' closes while the query runs.
                                             _gen = gen.Id
                                             FilterList()
                                             Me.Controls.Remove(page)
                                             page.dispose()

                                         End Sub
        picker.BringToFront()
    End Sub

End Class
