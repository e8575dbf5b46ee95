' Drives a Windows Forms browser over data from a PokeApiNet client, showing one full-window page
' control at a time and swapping it in response to events raised by the current page. Every HTTP
' request the client makes passes through the nested TheHandler, which raises an event and then
' forwards the request to a normal HttpClientHandler. The pages visited are kept in navHistory,
' whose top is the page on the form between navigations. Each forward step removes the top page,
' then pushes and adds a new one. Going back pops and disposes the top page and re-adds the one
' beneath it. The client is built either in the constructor or asynchronously in Form1_Load, and
' splash clicks do nothing until it exists.
Imports System.Net.Http
Imports Svg
Imports Newtonsoft.Json.Linq

Public Class Form1
    ''' <summary>
    ''' DelegatingHandler that raises IncomingRequest for each request reaching SendAsync and then
    ''' hands the same request to its inner handler; the event runs synchronously on whichever
    ''' thread sends the request, before any network work starts.
    ''' </summary>
    Public Class TheHandler
        Inherits DelegatingHandler

        ''' <summary>
        ''' Subscribers receive the live HttpRequestMessage that is forwarded right after the event
        ''' returns, so anything they change on it is what gets sent.
        ''' </summary>
        Public Event IncomingRequest As EventHandler(Of RequestArgs)

        Public Sub New()
            MyBase.New()
            ' A DelegatingHandler throws on its first send if InnerHandler is still Nothing;
            ' HttpClientHandler here is what makes the real network calls.
            Me.InnerHandler = New HttpClientHandler()

        End Sub

        ''' <summary>
        ''' Returns the inner handler's task directly, so the response, exceptions and cancellation
        ''' are exactly those of the HttpClientHandler; only the event is added in front.
        ''' </summary>
        Protected Overrides Function SendAsync(request As HttpRequestMessage,
                                               cancellationToken As System.Threading.CancellationToken) As System.Threading.Tasks.Task(Of HttpResponseMessage)
            ' Raised before forwarding, so a subscriber sees each request even when the send
            ' itself later fails.
            RaiseEvent IncomingRequest(Me, New RequestArgs(request))
            Return MyBase.SendAsync(request, cancellationToken)
        End Function

        ''' <summary>
        ''' Event argument that carries the outgoing request to IncomingRequest subscribers.
        ''' </summary>
        Public Class RequestArgs
            Inherits EventArgs

            Public Request As HttpRequestMessage

            Public Sub New(a As HttpRequestMessage)
                Request = a
            End Sub

        End Class
    End Class
    ''' <summary>
    ''' WithEvents lets handler_IncomingRequest attach through Handles; this same instance goes to
    ''' the PokeApiClient in both construction paths, so every request that client sends raises
    ''' IncomingRequest.
    ''' </summary>
    Private WithEvents handler As New TheHandler
    ''' <summary>
    ''' Stays Nothing until the constructor or Form1_Load builds it; the splash click and
    ''' Form1_Closing check for Nothing, while the page handlers below assume it is already set.
    ''' </summary>
    Private pokeClient As PokeApiNet.PokeApiClient
    ''' <summary>
    ''' True builds the client synchronously in the constructor; False leaves it to Form1_Load,
    ''' which builds it with PokeApiClient.Build and sends a first request before marking the splash
    ''' as done.
    ''' </summary>
    Private FastLoad As Boolean = True

    Public Sub New()
        InitializeComponent()
        ' Placed after InitializeComponent because PokeDex_Splash1 only exists once the designer
        ' code has run.
        If FastLoad Then
            pokeClient = New PokeApiClient(handler)
            PokeDex_Splash1.LoadingComplete = True
        End If
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' DoEvents processes the queued window messages, such as painting, before the splash
        ' animation is switched on, so the form is drawn first.
        Application.DoEvents()
        PokeDex_Splash1.Animate = True
    End Sub

    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Hiding first takes the window off the screen while the client is closed; the Nothing
        ' check covers a close that happens before Form1_Load has built the client when FastLoad
        ' is False.
        Me.Hide()
        If pokeClient IsNot Nothing Then pokeClient.Close()
    End Sub

    ''' <summary>
    ''' Runs synchronously inside TheHandler.SendAsync, on the thread that sent the request, before
    ''' that request leaves.
    ''' </summary>
    Private Sub handler_IncomingRequest(sender As Object, e As TheHandler.RequestArgs) Handles handler.IncomingRequest
    End Sub

    ''' <summary>
    ''' Pages below the top stay alive but are not on the form, so they keep their state until
    ''' Navigation_GoBack re-adds them; the bottom entry is the home page pushed by the splash
    ''' click.
    ''' </summary>
    Private ReadOnly navHistory As New Stack(Of PokeDex_PokePage)

    ''' <summary>
    ''' NavigateBack is wired only while a PokeDex_PokePage is a child of the form, so pages waiting
    ''' lower in navHistory don't react; when Navigation_GoBack re-adds a page, it is hooked again
    ''' here.
    ''' </summary>
    Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        If TypeOf e.Control Is PokeDex_PokePage Then
            AddHandler CType(e.Control, PokeDex_PokePage).NavigateBack, AddressOf Navigation_GoBack
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of OnControlAdded. Without it a page parked in navHistory would keep its
    ''' subscription, and re-adding it would attach a second one, so a single back event would run
    ''' Navigation_GoBack twice.
    ''' </summary>
    Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
        MyBase.OnControlRemoved(e)
        If TypeOf e.Control Is PokeDex_PokePage Then
            RemoveHandler CType(e.Control, PokeDex_PokePage).NavigateBack, AddressOf Navigation_GoBack
        End If
    End Sub

    ''' <summary>
    ''' Acts only once the client exists, so clicks made while Form1_Load is still building it are
    ''' ignored. The home page becomes the bottom of navHistory.
    ''' </summary>
    Private Sub PokeDex_Splash1_Click(sender As Object, e As EventArgs) Handles PokeDex_Splash1.Click
        If pokeClient IsNot Nothing Then
            Me.Focus()
            Me.Controls.Remove(PokeDex_Splash1)
            ' The splash is disposed rather than kept, since it never enters navHistory and
            ' nothing here adds it back.
            PokeDex_Splash1.Dispose()

            Dim newpage As New PokeDex_Home(pokeClient)
            ' Pushed before any of its click handlers can run, since each of those handlers
            ' removes navHistory.Peek to take the home page off the form.
            navHistory.Push(newpage)
            AddHandler newpage.PokeDexClick, AddressOf PokedexHome_PokeDexClick
            AddHandler newpage.PokeItemsClick, AddressOf PokedexHome_PokeItemsClick
            AddHandler newpage.PokeLocationClick, AddressOf PokedexHome_PokeLocationClick
            AddHandler newpage.PokeMovesClick, AddressOf PokedexHome_PokeMovesClick
            Me.Controls.Add(newpage)
        End If
    End Sub

    ''' <summary>
    ''' Every forward handler here keeps the same order: focus the form, remove the current top
    ''' without disposing it, build the new page, push it, then add it. The new page is therefore on
    ''' top when it is shown, and the old page waits in the stack for back navigation.
    ''' </summary>
    Private Sub PokedexHome_PokeMovesClick(sender As Object, e As EventArgs)
        ' Moving focus to the form first keeps focus off a control that is about to leave it.
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_List(Of Move)(pokeClient, "Moves")
        newpage.ColumnCount = 2
        With newpage
            .LoadList()
            navHistory.Push(newpage)
            ' The selection handler is a lambda tied to this one list. Selecting a move pushes a
            ' PokeDex_Move built from the selected item above the move list, and going back pops
            ' it to show the list again.
            AddHandler .SelectedItemChanged, Sub(s2, e2)
                                                 Me.Focus()
                                                 Me.Controls.Remove(navHistory.Peek)

                                                 Dim item As New PokeDex_Move(e2.Item)
                                                 navHistory.Push(item)
                                                 Me.Controls.Add(item)
                                             End Sub
        End With
        Me.Controls.Add(newpage)
    End Sub

    ''' <summary>
    ''' Opens the item page for an item without going through the item list, by wrapping the item in
    ''' the list's argument type and passing Nothing as the sender.
    ''' </summary>
    Public Sub LoadItem(i As Item)
        PokeDex_SelectedItemChanged(Nothing, New PokeDex_List(Of Item).PokemonArgs(i))
    End Sub

    Private Sub PokeDex_SelectedItemChanged(sender As Object, e As PokeDex_List(Of Item).PokemonArgs)
        Me.Focus()
        ' When reached through LoadItem, whatever page is on top is removed, so the item page
        ' stacks above it and going back returns there.
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_ItemInfo()
        navHistory.Push(newpage)
        ' The item is loaded after the push and before the page joins the form, the same order the
        ' other pages use.
        newpage.LoadItem(pokeClient, e.Item)
        Me.Controls.Add(newpage)
    End Sub

    Private Sub PokedexHome_PokeLocationClick(sender As Object, e As EventArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_List(Of Region)(pokeClient, "Regions")
        With newpage
            .LoadList()
            ' Each region tile's image comes from the first entry that SerebiiNet.PokeEarth.Images
            ' returns for the region's name, or no image when that lookup is Nothing or empty.
            .OnGetSprite = Function(c)
                               Dim lst = SerebiiNet.PokeEarth.Images(c.Name, "")
                               If lst IsNot Nothing AndAlso lst.Count <> 0 Then
                                   ' Task.Run starts the fetch at once, so the list's await on it
                                   ' completes and the worker goes on to the next region.
                                   Return Task.Run(Function() pokeClient.GetImage(lst(0), Nothing))
                               End If
                               ' Nothing instead of a task means no image was found for this
                               ' region.
                               Return Nothing
                           End Function
            navHistory.Push(newpage)
            ' Selecting a region opens that region's location list through
            ' PokeDex_SelectedRegionChanged.
            AddHandler .SelectedItemChanged, AddressOf PokeDex_SelectedRegionChanged
        End With
        Me.Controls.Add(newpage)

    End Sub

    Private Sub PokeDex_SelectedRegionChanged(sender As Object, e As PokeDex_List(Of Region).PokemonArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        ' The title is built from the region's formatted name: a NameFormatted of X gives "X
        ' Region Locations".
        Dim newpage As New PokeDex_ListBase(Of Location)(pokeClient, e.Item.NameFormatted & " Region Locations")
        navHistory.Push(newpage)
        With newpage
            ' The region holds only named references to its locations, so each is copied into a
            ' BasicNamedApiResource with the same Name and Url. The Location objects that reach
            ' OnGetSprite and the selection handler are resolved by the list from these entries,
            ' which is why the selection event carries both the Resource and its Base entry.
            .LoadList(e.Item.Locations.Select(Function(a) New BasicNamedApiResource With {.Name = a.Name, .Url = a.Url}).ToList)
            ' GetLocationImage reads item.Region, so it relies on each resolved Location carrying
            ' its region.
            .OnGetSprite = AddressOf GetLocationImage
            AddHandler .SelectedItemChanged, AddressOf PokeDex_SelectedLocationChanged
        End With
        Me.Controls.Add(newpage)
    End Sub

    ''' <summary>
    ''' A location with no areas leaves the current page in place, because the method returns before
    ''' anything is removed. One area skips the area list and opens the encounters page directly.
    ''' Two or more areas get an area list first.
    ''' </summary>
    Private Sub PokeDex_SelectedLocationChanged(sender As Object, e As PokeDex_ListBase(Of Location).PokemonReturnArgs)
        If e.Resource.Areas.Count = 0 Then Exit Sub
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        ' Example: with Areas.Count = 1, a PokeDex_PokemonEncounters for Areas(0) is pushed. With
        ' a count of 3, a three-entry area list is pushed, and its selection comes back here
        ' through PokeDex_LocationAreaChanged.
        If e.Resource.Areas.Count = 1 Then
            Dim encounters As New PokeDex_PokemonEncounters(pokeClient, e.Resource.Areas(0))
            navHistory.Push(encounters)
            ' LoadArea runs after the push and before the page joins the form.
            encounters.LoadArea()
            Me.Controls.Add(encounters)
            Exit Sub
        End If

        Dim newpage As New PokeDex_ListBase(Of LocationArea)(pokeClient, e.Resource.NameFormatted & " Areas")
        navHistory.Push(newpage)
        With newpage
            .LoadList(e.Resource.Areas.Select(Function(a) New BasicNamedApiResource With {.Name = a.Name, .Url = a.Url}).ToList)
            AddHandler .SelectedItemChanged, AddressOf PokeDex_LocationAreaChanged
            ' The lambda captures e.Resource.Region, so each area's image lookup uses the region
            ' of the location the list was opened from; the area alone doesn't supply it here.
            .OnGetSprite = Async Function(c) Await GetAreaImage(e.Resource.Region, c)
        End With
        Me.Controls.Add(newpage)
    End Sub

    ''' <summary>
    ''' Turns a chosen area into a one-area Location and reuses PokeDex_SelectedLocationChanged,
    ''' which then takes its single-area branch straight to the encounters page. The area's Url is
    ''' taken from e.Base, the list entry that was clicked. The built Location sets no Region, and
    ''' that branch never reads it.
    ''' </summary>
    Private Sub PokeDex_LocationAreaChanged(sender As Object, e As PokeDex_ListBase(Of LocationArea).PokemonReturnArgs)
        Dim areas As New List(Of NamedApiResource(Of LocationArea))
        areas.Add(New NamedApiResource(Of LocationArea) With {.Name = e.Resource.Name, .Url = e.Base.Url})
        Dim l = New Location With {.Name = e.Resource.Name, .Areas = areas}
        ' e.Base passes through unchanged as the base entry of the new arguments.
        Dim ev = New PokeDex_ListBase(Of Location).PokemonReturnArgs(l, e.Base)
        PokeDex_SelectedLocationChanged(sender, ev)
    End Sub

    ''' <summary>
    ''' Same steps as PokeDex_SelectedPokemonChanged, but for list arguments that carry the Pokemon
    ''' in Resource; the new page's PokemonClick also feeds PokeDex_SelectedPokemonChanged.
    ''' </summary>
    Private Sub PokeDex_AreaPokemon(sender As Object, e As PokeDex_ListBase(Of Pokemon).PokemonReturnArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_Pokemon
        navHistory.Push(newpage)
        newpage.LoadPokemon(pokeClient, e.Resource)
        AddHandler newpage.PokemonClick, AddressOf PokeDex_SelectedPokemonChanged
        Me.Controls.Add(newpage)
    End Sub

    ''' <summary>
    ''' Opens a Pokemon page without going through the Pokedex list, passing Nothing as sender; the
    ''' page stacks above whatever is currently on top.
    ''' </summary>
    Public Sub LoadPokemon(p As Pokemon)
        PokeDex_SelectedPokemonChanged(Nothing, New PokeDex_PokeDex.PokemonArgs(p))
    End Sub

    ''' <summary>
    ''' Each Pokemon page wires its PokemonClick back to this handler, so clicking a linked Pokemon
    ''' from a Pokemon page pushes another page. A chain of three such clicks leaves three Pokemon
    ''' pages stacked, each removed by one step back.
    ''' </summary>
    Private Sub PokeDex_SelectedPokemonChanged(sender As Object, e As PokeDex_PokeDex.PokemonArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_Pokemon
        navHistory.Push(newpage)
        newpage.LoadPokemon(pokeClient, e.Pokemon)
        AddHandler newpage.PokemonClick, AddressOf PokeDex_SelectedPokemonChanged
        Me.Controls.Add(newpage)
    End Sub

    ''' <summary>
    ''' Expects at least two pages in navHistory: one to pop and one to show. The popped page is
    ''' disposed because nothing can reach it again. Removing it fires OnControlRemoved, which drops
    ''' its NavigateBack subscription, and adding the new top hooks that page's subscription again.
    ''' </summary>
    Private Sub Navigation_GoBack(sender As Object, e As FormClosingEventArgs)
        Me.Focus()
        Dim oldPage = navHistory.Pop
        Me.Controls.Remove(oldPage)
        oldPage.Dispose()
        Me.Controls.Add(navHistory.Peek)
    End Sub

    ''' <summary>
    ''' Collects every non-empty sprite URL into (label, URL) pairs in a fixed order: base sprites,
    ''' then the Other sets, then each game version by generation, and last the sprites of the form
    ''' at formUrl when one is given. Null or empty URLs are skipped; for example, sprites with only
    ''' FrontDefault and FrontShiny set and no formUrl give two pairs, labelled "FrontDefault" and
    ''' "FrontShiny". Sprites.Other, Sprites.Versions and their nested groups are read without
    ''' Nothing checks, so all of them must be present.
    ''' </summary>
    Private Async Function PopulateSpriteList(Sprites As PokemonSprites, formUrl As String) As Task(Of List(Of KeyValuePair(Of String, String)))
        Dim l As New List(Of KeyValuePair(Of String, String))

        If Not String.IsNullOrEmpty(Sprites.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("FrontDefault", Sprites.FrontDefault))
        If Not String.IsNullOrEmpty(Sprites.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("BackDefault", Sprites.BackDefault))
        If Not String.IsNullOrEmpty(Sprites.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("FrontFemale", Sprites.FrontFemale))
        If Not String.IsNullOrEmpty(Sprites.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("BackFemale", Sprites.BackFemale))
        If Not String.IsNullOrEmpty(Sprites.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("FrontShiny", Sprites.FrontShiny))
        If Not String.IsNullOrEmpty(Sprites.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("BackShiny", Sprites.BackShiny))
        If Not String.IsNullOrEmpty(Sprites.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("FrontShinyFemale", Sprites.FrontShinyFemale))
        If Not String.IsNullOrEmpty(Sprites.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("BackShinyFemale", Sprites.BackShinyFemale))

        ' Labels carry the set name as a prefix, such as "Home FrontShiny" or "Official
        ' FrontDefault", so fields with the same name in different sets stay distinct.
        With Sprites.Other

            If Not String.IsNullOrEmpty(.DreamWorld.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("DreamWorld FrontDefault", .DreamWorld.FrontDefault))
            If Not String.IsNullOrEmpty(.DreamWorld.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("DreamWorld FrontFemale", .DreamWorld.FrontFemale))
            If Not String.IsNullOrEmpty(.Home.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Home FrontDefault", .Home.FrontDefault))
            If Not String.IsNullOrEmpty(.Home.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Home FrontFemale", .Home.FrontFemale))
            If Not String.IsNullOrEmpty(.Home.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Home FrontShiny", .Home.FrontShiny))
            If Not String.IsNullOrEmpty(.Home.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Home FrontShinyFemale", .Home.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.OfficialArtwork.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Official FrontDefault", .OfficialArtwork.FrontDefault))
        End With

        ' Version labels follow the pattern "Gen <numeral> (<game>) - <field>", for example "Gen
        ' II (Gold) - FrontShiny"; the order of these lines is the order of the returned list.
        With Sprites.Versions
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - BackDefault", .GenerationI.RedBlue.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.BackGray) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - BackGray", .GenerationI.RedBlue.BackGray))
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.BackTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - BackTransparent", .GenerationI.RedBlue.BackTransparent))
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - FrontDefault", .GenerationI.RedBlue.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.FrontGray) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - FrontGray", .GenerationI.RedBlue.FrontGray))
            If Not String.IsNullOrEmpty(.GenerationI.RedBlue.FrontTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen I (RedBlue) - FrontTransparent", .GenerationI.RedBlue.FrontTransparent))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - BackDefault", .GenerationI.Yellow.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.BackGray) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - BackGray", .GenerationI.Yellow.BackGray))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.BackTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - BackTransparent", .GenerationI.Yellow.BackTransparent))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - FrontDefault", .GenerationI.Yellow.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.FrontGray) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - FrontGray", .GenerationI.Yellow.FrontGray))
            If Not String.IsNullOrEmpty(.GenerationI.Yellow.FrontTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen I (Yellow) - FrontTransparent", .GenerationI.Yellow.FrontTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - BackDefault", .GenerationII.Crystal.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - BackShiny", .GenerationII.Crystal.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.BackShinyTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - BackShinyTransparent", .GenerationII.Crystal.BackShinyTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.BackTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - BackTransparent", .GenerationII.Crystal.BackTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - FrontDefault", .GenerationII.Crystal.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - FrontShiny", .GenerationII.Crystal.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.FrontShinyTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - FrontShinyTransparent", .GenerationII.Crystal.FrontShinyTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Crystal.FrontTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Crystal) - FrontTransparent", .GenerationII.Crystal.FrontTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Gold.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Gold) - BackDefault", .GenerationII.Gold.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Gold.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Gold) - BackShiny", .GenerationII.Gold.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Gold.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Gold) - FrontDefault", .GenerationII.Gold.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Gold.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Gold) - FrontShiny", .GenerationII.Gold.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Gold.FrontTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Gold) - FrontTransparent", .GenerationII.Gold.FrontTransparent))
            If Not String.IsNullOrEmpty(.GenerationII.Silver.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Silver) - BackDefault", .GenerationII.Silver.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Silver.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Silver) - BackShiny", .GenerationII.Silver.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Silver.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Silver) - FrontDefault", .GenerationII.Silver.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationII.Silver.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Silver) - FrontShiny", .GenerationII.Silver.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationII.Silver.FrontTransparent) Then l.Add(New KeyValuePair(Of String, String)("Gen II (Silver) - FrontTransparent", .GenerationII.Silver.FrontTransparent))
            If Not String.IsNullOrEmpty(.GenerationIII.Emerald.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen III (Emerald) - FrontDefault", .GenerationIII.Emerald.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIII.Emerald.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen III (Emerald) - FrontShiny", .GenerationIII.Emerald.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIII.FireredLeafgreen.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen III (FireredLeafgreen) - FrontDefault", .GenerationIII.FireredLeafgreen.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIII.FireredLeafgreen.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen III (FireredLeafgreen) - FrontShiny", .GenerationIII.FireredLeafgreen.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIII.FireredLeafgreen.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen III (FireredLeafgreen) - BackDefault", .GenerationIII.FireredLeafgreen.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationIII.FireredLeafgreen.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen III (FireredLeafgreen) - BackShiny", .GenerationIII.FireredLeafgreen.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationIII.RubySapphire.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen III (RubySapphire) - FrontDefault", .GenerationIII.RubySapphire.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIII.RubySapphire.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen III (RubySapphire) - FrontShiny", .GenerationIII.RubySapphire.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIII.RubySapphire.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen III (RubySapphire) - BackDefault", .GenerationIII.RubySapphire.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationIII.RubySapphire.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen III (RubySapphire) - BackShiny", .GenerationIII.RubySapphire.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - BackDefault", .GenerationIV.DiamondPearl.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - BackFemale", .GenerationIV.DiamondPearl.BackFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - BackShiny", .GenerationIV.DiamondPearl.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - BackShinyFemale", .GenerationIV.DiamondPearl.BackShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - FrontDefault", .GenerationIV.DiamondPearl.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - FrontFemale", .GenerationIV.DiamondPearl.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - FrontShiny", .GenerationIV.DiamondPearl.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.DiamondPearl.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (DiamondPearl) - FrontShinyFemale", .GenerationIV.DiamondPearl.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - BackDefault", .GenerationIV.HeartGoldSoulSilver.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - BackFemale", .GenerationIV.HeartGoldSoulSilver.BackFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - BackShiny", .GenerationIV.HeartGoldSoulSilver.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - BackShinyFemale", .GenerationIV.HeartGoldSoulSilver.BackShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - FrontDefault", .GenerationIV.HeartGoldSoulSilver.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - FrontFemale", .GenerationIV.HeartGoldSoulSilver.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - FrontShiny", .GenerationIV.HeartGoldSoulSilver.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.HeartGoldSoulSilver.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (HeartGoldSoulSilver) - FrontShinyFemale", .GenerationIV.HeartGoldSoulSilver.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - BackDefault", .GenerationIV.Platinum.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - BackFemale", .GenerationIV.Platinum.BackFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - BackShiny", .GenerationIV.Platinum.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - BackShinyFemale", .GenerationIV.Platinum.BackShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - FrontDefault", .GenerationIV.Platinum.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - FrontFemale", .GenerationIV.Platinum.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - FrontShiny", .GenerationIV.Platinum.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationIV.Platinum.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen IV (Platinum) - FrontShinyFemale", .GenerationIV.Platinum.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - BackDefault", .GenerationV.BlackWhite.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - BackFemale", .GenerationV.BlackWhite.BackFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - BackShiny", .GenerationV.BlackWhite.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - BackShinyFemale", .GenerationV.BlackWhite.BackShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - FrontDefault", .GenerationV.BlackWhite.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - FrontFemale", .GenerationV.BlackWhite.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - FrontShiny", .GenerationV.BlackWhite.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - FrontShinyFemale", .GenerationV.BlackWhite.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated BackDefault", .GenerationV.BlackWhite.Animated.BackDefault))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated BackFemale", .GenerationV.BlackWhite.Animated.BackFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated BackShiny", .GenerationV.BlackWhite.Animated.BackShiny))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated BackShinyFemale", .GenerationV.BlackWhite.Animated.BackShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated FrontDefault", .GenerationV.BlackWhite.Animated.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated FrontFemale", .GenerationV.BlackWhite.Animated.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated FrontShiny", .GenerationV.BlackWhite.Animated.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationV.BlackWhite.Animated.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen V (BlackWhite) - Animated FrontShinyFemale", .GenerationV.BlackWhite.Animated.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationVI.OmegaRubyAlphaSapphire.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (OmegaRubyAlphaSapphire) - FrontDefault", .GenerationVI.OmegaRubyAlphaSapphire.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationVI.OmegaRubyAlphaSapphire.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (OmegaRubyAlphaSapphire) - FrontFemale", .GenerationVI.OmegaRubyAlphaSapphire.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationVI.OmegaRubyAlphaSapphire.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (OmegaRubyAlphaSapphire) - FrontShiny", .GenerationVI.OmegaRubyAlphaSapphire.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationVI.OmegaRubyAlphaSapphire.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (OmegaRubyAlphaSapphire) - FrontShinyFemale", .GenerationVI.OmegaRubyAlphaSapphire.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationVI.XY.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (XY) - FrontDefault", .GenerationVI.XY.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationVI.XY.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (XY) - FrontFemale", .GenerationVI.XY.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationVI.XY.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (XY) - FrontShiny", .GenerationVI.XY.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationVI.XY.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VI (XY) - FrontShinyFemale", .GenerationVI.XY.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationVII.UltraSunUltraMoon.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (UltraSunUltraMoon) - FrontDefault", .GenerationVII.UltraSunUltraMoon.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationVII.UltraSunUltraMoon.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (UltraSunUltraMoon) - FrontFemale", .GenerationVII.UltraSunUltraMoon.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationVII.UltraSunUltraMoon.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (UltraSunUltraMoon) - FrontShiny", .GenerationVII.UltraSunUltraMoon.FrontShiny))
            If Not String.IsNullOrEmpty(.GenerationVII.UltraSunUltraMoon.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (UltraSunUltraMoon) - FrontShinyFemale", .GenerationVII.UltraSunUltraMoon.FrontShinyFemale))
            If Not String.IsNullOrEmpty(.GenerationVII.Icons.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (Icons) - FrontDefault", .GenerationVII.Icons.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationVII.Icons.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VII (Icons) - FrontFemale", .GenerationVII.Icons.FrontFemale))
            If Not String.IsNullOrEmpty(.GenerationVIII.Icons.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Gen VIII (Icons) - FrontDefault", .GenerationVIII.Icons.FrontDefault))
            If Not String.IsNullOrEmpty(.GenerationVIII.Icons.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Gen VIII (Icons) - FrontFemale", .GenerationVIII.Icons.FrontFemale))
        End With

        ' The form is fetched through the same client, and nothing here cancels the token source.
        ' An exception from the fetch propagates out of this function's task, while a Nothing
        ' result only skips the form entries.
        If formUrl IsNot Nothing Then
            Dim ts As New Threading.CancellationTokenSource()
            Dim pokemonForm As PokemonForm = Await Me.pokeClient.GetResourceByUrlAsync(Of PokemonForm)(formUrl, ts.Token)

            If pokemonForm IsNot Nothing Then
                With pokemonForm.Sprites

                    ' The "Form - " prefix keeps these labels apart from the base sprites, which
                    ' have the same field names.
                    If Not String.IsNullOrEmpty(.FrontDefault) Then l.Add(New KeyValuePair(Of String, String)("Form - FrontDefault", .FrontDefault))
                    If Not String.IsNullOrEmpty(.FrontShiny) Then l.Add(New KeyValuePair(Of String, String)("Form - FrontShiny", .FrontShiny))
                    If Not String.IsNullOrEmpty(.BackDefault) Then l.Add(New KeyValuePair(Of String, String)("Form - BackDefault", .BackDefault))
                    If Not String.IsNullOrEmpty(.BackShiny) Then l.Add(New KeyValuePair(Of String, String)("Form - BackShiny", .BackShiny))
                    If Not String.IsNullOrEmpty(.FrontFemale) Then l.Add(New KeyValuePair(Of String, String)("Form - FrontFemale", .FrontFemale))
                    If Not String.IsNullOrEmpty(.BackShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Form - BackShinyFemale", .BackShinyFemale))
                    If Not String.IsNullOrEmpty(.BackFemale) Then l.Add(New KeyValuePair(Of String, String)("Form - BackFemale", .BackFemale))
                    If Not String.IsNullOrEmpty(.FrontShinyFemale) Then l.Add(New KeyValuePair(Of String, String)("Form - FrontShinyFemale", .FrontShinyFemale))
                End With
            End If
        End If

        Return l
    End Function

    ''' <summary>
    ''' The current page is removed before the await, so the form shows no page until
    ''' CreateFromQuery completes. If the query throws, the page before is put back with the history
    ''' unchanged, and the error is shown.
    ''' </summary>
    Private Async Sub PokedexHome_PokeDexClick(sender As Object, e As EventArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As PokeDex_PokeDex
        Try
            newpage = Await PokeDex_PokeDex.CreateFromQuery(pokeClient)
        Catch ex As Exception
            Me.Controls.Add(navHistory.Peek)
            MsgBox(ex.Message)
            Return
        End Try
        navHistory.Push(newpage)
        newpage.LoadListQuery(pokeClient)
        ' Selecting in the Pokedex list goes to PokeDex_SelectedPokemonChanged, the same handler
        ' that Pokemon pages use for their links.
        AddHandler newpage.SelectedPokemonChanged, AddressOf PokeDex_SelectedPokemonChanged
        Me.Controls.Add(newpage)
        ' The tiles were laid out before the page was on the form, and Mono's Windows Forms sizes
        ' the list's scroll area only in a layout done after that.
        newpage.pnlScroll.PerformLayout()
    End Sub

    ''' <summary>
    ''' Awaits the client's download of the item's Default sprite, the same download the item list's
    ''' OnGetSprite lambda performs.
    ''' </summary>
    Private Async Function GetPokeItemImage(item As Item) As Task(Of Bitmap)
        Return Await Me.pokeClient.GetImageAsync(item.Sprites.Default, Nothing)
    End Function

    ''' <summary>
    ''' Looks up images by region name and location name and downloads only the first one. Returns
    ''' Nothing when the lookup gives Nothing or an empty list. item.Region must be set, or reading
    ''' its Name throws.
    ''' </summary>
    Private Async Function GetLocationImage(item As Location) As Task(Of Bitmap)
        Dim PokeLoc As String = item.Name
        Dim PokeReg As String = item.Region.Name
        Dim lst = SerebiiNet.PokeEarth.Images(PokeReg, PokeLoc)
        If lst IsNot Nothing AndAlso lst.Count <> 0 Then
            Return Await Me.pokeClient.GetImageAsync(lst(0), Nothing)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup as GetLocationImage but keyed by the area's name, with the region supplied by
    ''' the caller because the caller knows the location the area belongs to.
    ''' </summary>
    Private Async Function GetAreaImage(region As NamedApiResource(Of Region), area As LocationArea) As Task(Of Bitmap)
        Dim PokeLoc As String = area.Name
        Dim PokeReg As String = region.Name
        Dim lst = SerebiiNet.PokeEarth.Images(PokeReg, PokeLoc)
        If lst IsNot Nothing AndAlso lst.Count <> 0 Then
            Return Await Me.pokeClient.GetImageAsync(lst(0), Nothing)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Because this is an Async Sub, the Load event returns at the first await, so the form shows
    ''' while the client is still being built. With FastLoad True it does nothing, since the
    ''' constructor has already created the client.
    ''' </summary>
    Private Async Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        If FastLoad = False Then

            pokeClient = Await PokeApiClient.Build(handler)

            pokeClient.GetResource(Of Pokedex)(1) 'ping server
            PokeDex_Splash1.LoadingComplete = True
        End If
    End Sub

    ''' <summary>
    ''' Follows the same navigation steps as the move list, but with three columns; a selection goes
    ''' to PokeDex_SelectedItemChanged, which opens a PokeDex_ItemInfo page.
    ''' </summary>
    Private Sub PokedexHome_PokeItemsClick(sender As Object, e As EventArgs)
        Me.Focus()
        Me.Controls.Remove(navHistory.Peek)

        Dim newpage As New PokeDex_List(Of Item)(pokeClient, "Items")
        newpage.ColumnCount = 3
        With newpage
            .LoadList()
            navHistory.Push(newpage)
            AddHandler .SelectedItemChanged, AddressOf PokeDex_SelectedItemChanged
            ' The list's image callback is set after LoadList and downloads each item's Default
            ' sprite.
            .OnGetSprite = Async Function(i) Await pokeClient.GetImageAsync(i.Sprites.Default, Nothing)
        End With
        Me.Controls.Add(newpage)
    End Sub
End Class
