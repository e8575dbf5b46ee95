Imports System.Reflection

''' <summary>
''' Opens the PokeDex_PokeDex page, checks its tiles, colours and scroll range, and drives its type
''' and generation filters through private handlers called by reflection. Other tests build the page
''' or its SearchResults straight from GraphQL JSON, to check how entries map to species. One test
''' points the GraphQLUrl setting at an unreachable address to check that a failed query leaves the
''' page as it was.
''' </summary>
<Collection("stand-in")>
Public Class PokedexListTests
    Private Shared Function TileNames(dex As PokeDex_PokeDex) As String()
        ' Only buttons that carry a Tag count as tiles here.
        Return dex.pnlScroll.Controls.OfType(Of PokemonButton).Where(Function(b) b.Tag IsNot Nothing).Select(Function(b) b.Text).ToArray
    End Function

    Private Shared Sub CallPrivate(target As Object, name As String, ParamArray args As Object())
        ' Finds a non-public instance method by name alone and invokes it; a wrong name makes
        ' GetMethod return Nothing, and the call then throws NullReferenceException.
        target.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    <Fact>
    Public Sub PokedexListShowsEachPokemonWithItsSpecies()
        Using form = OpenHome()
            Click(Page(Of PokeDex_Home)(form).btnPokedex)
            Dim dex = Page(Of PokeDex_PokeDex)(form)
            Dim tiles = LoadedTiles(dex)
            Assert.Equal({"Bulbasaur", "Ivysaur", "Venusaur", "Pikachu", "Raichu", "Mew", "Pichu", "Togepi", "Togetic"}, tiles.Select(Function(t) t.Text))
            ' PokeIndex is the entry's own number, not the tile's position, so the fourth tile is
            ' 25.
            Assert.Equal({1, 2, 3, 25, 26, 151, 172, 175, 176}, tiles.Select(Function(t) t.PokeIndex))
            ' Colours are checked per tile: the grass and poison tile is Green, the fourth is 255,
            ' 206, 74, and tile 7 has black text.
            Assert.Equal(Color.Green.ToArgb, tiles(0).ButtonColor.ToArgb)
            Assert.Equal(Color.FromArgb(255, 206, 74), tiles(3).ButtonColor)
            Assert.Equal(Color.Black, tiles(7).ForeColor)
            Assert.Equal({"grass", "poison"}, tiles(0).Types.Select(Function(t) t.Type.Name))
            Assert.Equal({False, True, True}, {tiles(0).IsMythical, tiles(5).IsMythical, tiles(6).IsBaby})
            ' No Next button is shown for this nine-entry list.
            Assert.False(dex.btnNext.Visible)
            ' On its first opening the list's scroll bar reaches the last tile, below the fold.
            Assert.True(dex.pnlScroll.VerticalScroll.Visible)
            ' The last tile's bottom lies past the visible height yet within the scroll maximum,
            ' so the panel can scroll to reach it.
            Assert.InRange(tiles.Last.Bottom, dex.pnlScroll.ClientSize.Height + 1, dex.pnlScroll.VerticalScroll.Maximum + 1)
            Click(tiles(3))
            Assert.Equal("Pikachu", Page(Of PokeDex_Pokemon)(form).RoundedButton1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypeAndGenerationFiltersQueryTheListAgain()
        Using form = OpenHome()
            Click(Page(Of PokeDex_Home)(form).btnPokedex)
            Dim dex = Page(Of PokeDex_PokeDex)(form)
            ' The type filter menu's item for Electric, while the whole list is still loading.
            CallPrivate(dex, "filterType", New ToolStripMenuItem("Electric"), EventArgs.Empty)
            WaitFor(Function() TileNames(dex).SequenceEqual({"Pikachu", "Raichu", "Pichu"}))
            Settle()
            Assert.Equal({"pikachu", "raichu", "pichu"}, LoadedTiles(dex).Select(Function(t) DirectCast(t.Tag, Pokemon).Name))

            ' Generation from the menu opens the picker; its second tile filters by generation too.
            CallPrivate(dex, "ListGenerations", Nothing, EventArgs.Empty)
            Dim picker = dex.Controls.OfType(Of PokeDex_Generation).Single
            Dim generationTiles = Function() picker.Controls.OfType(Of RoundedButton).Where(Function(b) b.Tag IsNot Nothing).ToList
            WaitFor(Function() generationTiles().Count = 2)
            Assert.Equal({"Generation I", "Generation Ii"}, generationTiles().Select(Function(b) b.Text))
            Click(generationTiles()(1))
            WaitFor(Function() TileNames(dex).SequenceEqual({"Pichu"}))
            Assert.True(picker.IsDisposed)

            ' With the generation filter still set, choosing Electric again is expected to list
            ' Pichu, Togepi and Togetic rather than only Pichu.
            CallPrivate(dex, "filterType", New ToolStripMenuItem("Electric"), EventArgs.Empty)
            WaitFor(Function() TileNames(dex).SequenceEqual({"Pichu", "Togepi", "Togetic"}))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedListQueryShowsItsErrorAndLeavesThePageAsItWas()
        Using form = OpenHome()
            Dim home = Page(Of PokeDex_Home)(form)
            Dim settings = Global.PokeApiNet.My.MySettings.Default
            Dim address = settings.GraphQLUrl
            Try
                ' Pointing the GraphQLUrl setting at an unreachable address makes the next list
                ' query fail.
                settings.Item("GraphQLUrl") = Unreachable & "graphql/v1beta"
                AwaitMessageBox(Sub() Click(home.btnPokedex))
                ' The failed query keeps the home page in place instead of opening the list.
                Assert.Same(home, Page(Of PokeDex_Home)(form))

                settings.Item("GraphQLUrl") = address
                Click(home.btnPokedex)
                Dim dex = Page(Of PokeDex_PokeDex)(form)
                Dim count = LoadedTiles(dex).Count
                settings.Item("GraphQLUrl") = Unreachable & "graphql/v1beta"
                AwaitMessageBox(Sub() CallPrivate(dex, "filterType", New ToolStripMenuItem("Electric"), EventArgs.Empty))
                ' The filter query fails, so the tile count stays as it was.
                Assert.Equal(count, TileNames(dex).Length)
            Finally
                ' The setting is restored in Finally, so later tests in the collection read the
                ' real address even when an assertion fails.
                settings.Item("GraphQLUrl") = address
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnAlternateFormsTileShowsThatForm()
        ' Raichu's entry here stands under Pikachu's species, as a form of it would.
        Dim answer = "{""data"":{""pokemon_v2_pokemon"":[{""id"":26,""order"":26,""name"":""raichu"",""pokemon_species_id"":25,""pokemon_v2_pokemonspecy"":{""generation_id"":1}}]}}"
        ' The JSON gives Raichu's entry species id 25, so its tile takes the colour of the
        ' species-25 tile, 255, 206, 74.
        Using dex As New PokeDex_PokeDex(New PokeApiClient, New GraphQL.GraphQLResult With {.OriginalJSON = answer})
            Dim tile = LoadedTiles(dex).Single
            Assert.Equal("raichu", DirectCast(tile.Tag, Pokemon).Name)
            Assert.Equal(Color.FromArgb(255, 206, 74), tile.ButtonColor)
        End Using
    End Sub

    <Fact>
    Public Sub SearchResultsKeepThePreviousValueOfAFieldAnEntryLacks()
        Dim answer = "{""data"":{""pokemon_v2_pokemon"":[" &
            "{""id"":122,""order"":122,""name"":""mr-mime"",""pokemon_species_id"":122,""pokemon_v2_pokemonspecy"":{""generation_id"":1}}," &
            "{""id"":439,""order"":439,""name"":""mime-jr"",""pokemon_v2_pokemonspecy"":{""generation_id"":4}}]}}"
        ' The second entry has no pokemon_species_id, so its SpeciesID keeps 122 from the first
        ' entry; names are formatted, with mr-mime shown as Mr Mime.
        Dim results As New PokeDex_PokeDex.SearchResults(New GraphQL.GraphQLResult With {.OriginalJSON = answer})
        Assert.Equal({"Mr Mime", "Mime Jr"}, results.Items.Select(Function(i) i.PokemonName))
        Assert.Equal({122, 439}, results.Items.Select(Function(i) i.EntryID))
        Assert.Equal({122, 122}, results.Items.Select(Function(i) i.SpeciesID))
        Assert.Equal({1, 4}, results.Items.Select(Function(i) i.GenerationID))
    End Sub
End Class
