''' <summary>
''' Opens list pages, either from the home page or built directly with a PokeApiClient, then checks
''' tile layout, paging, reloads and the detail page a tile opens. The move, item and location tests
''' follow clicks from a home button to a list and from a tile to its page; for regions the path
''' runs down through locations and areas to encounter cards. Failures are checked by pointing an
''' entry at an address under Unreachable and expecting an error message box instead of an
''' exception.
''' </summary>
<Collection("stand-in")>
Public Class ListPagesTests
    Private Shared Function Home(form As Form1) As PokeDex_Home
        Return Page(Of PokeDex_Home)(form)
    End Function

    <Fact>
    Public Sub MovesListOpensAMovePage()
        Using form = OpenHome()
            Click(Home(form).btnMoves)
            Dim tiles = LoadedTiles(Page(Of PokeDex_List(Of Move))(form))
            Assert.Equal(12, tiles.Count)
            ' Tiles 0, 2 and 4 share a left edge and tile 1 sits to the right of tile 0, so the
            ' twelve tiles fill two columns row by row.
            Assert.Equal({tiles(0).Left, tiles(0).Left}, {tiles(2).Left, tiles(4).Left})
            Assert.True(tiles(1).Left > tiles(0).Left)
            Click(tiles.Single(Function(t) t.Text = "Thunder Shock"))
            Dim move = Page(Of PokeDex_Move)(form)
            Assert.Equal({"Thunder Shock", "Has a 10% chance to paralyze the target.", "Electric", "Special"}, {move.lblHome.Text, move.lblDesc.Text, move.btnType.Text, move.btnCategory.Text})
            Assert.Equal({"40", "100", "30", "0"}, {move.txtPower.Text, move.txtAccuracy.Text, move.txtPP.Text, move.txtPriority.Text})
            ' The bar holds PP over 48: 30 / 48 = 0.625, compared to three decimal places.
            Assert.Equal(30 / 48, move.statPP.Value, 3)
            Assert.Equal("10% Chance to Paralysis", move.lblAilment.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PagesChangedWhileLoadingKeepTheirOwnItems()
        Dim client As New PokeApiClient
        ' With twelve moves and four per page, page index 2 holds entries 8 to 11, so the expected
        ' names are the list from index 8 on.
        Dim last = client.GetNamedResourcePage(Of Move)(Nothing).Results.Skip(8).Select(Function(m) m.NameFormatted).ToArray
        Using moves As New PokeDex_List(Of Move)(client, "Moves") With {.ItemsPerPage = 4}
            moves.LoadList()
            WaitFor(Function() moves.pnlScroll.Controls.OfType(Of PokemonButton).Any)
            ' Page is set twice without waiting; once the loads settle, each tile's Tag must still
            ' name the move its text shows, and all of them must come from page 2.
            moves.Page = 1
            moves.Page = 2
            WaitFor(Function() moves.pnlScroll.Controls.OfType(Of PokemonButton).Select(Function(t) t.Text).SequenceEqual(last))
            Dim tiles = LoadedTiles(moves)
            Settle()
            Assert.Equal(last, tiles.Select(Function(t) DirectCast(t.Tag, Move).NameFormatted))
        End Using
    End Sub

    <Fact>
    Public Sub ALocationListLoadedAgainKeepsItsListAndShowsAFailedRequest()
        Dim client As New PokeApiClient
        Dim list = client.GetResource(Of Region)(1).Locations.Select(Function(a) New BasicNamedApiResource With {.Name = a.Name, .Url = a.Url}).ToList
        Using locations As New PokeDex_ListBase(Of Location)(client, "Kanto Region Locations")
            ' Loading the same list twice must neither grow the caller's list nor duplicate tiles:
            ' four entries and four tiles after both calls.
            locations.LoadList(list)
            locations.LoadList(list)
            Assert.Equal(4, list.Count)
            Assert.Equal(4, LoadedTiles(locations).Count)

            ' This entry's address cannot be reached, so loading it is expected to raise an error
            ' message box.
            Dim gone As New BasicNamedApiResource With {.Name = "gone", .Url = Unreachable & "api/v2/location/1/"}
            AwaitMessageBox(Sub() locations.LoadList(New List(Of BasicNamedApiResource) From {gone}))
        End Using
    End Sub

    <Fact>
    Public Sub MovePageAilmentLineFollowsTheMoveCategory()
        Dim client As New PokeApiClient
        ' Each move checks one kind of ailment line: 45 a certain stat drop, 86 a certain
        ' paralysis, 94 a 10% stat drop, and 3 a multi-hit move that hides the line and shows hits
        ' as min - max.
        Dim growl As New PokeDex_Move(client.GetResource(Of Move)(45))
        Assert.Equal("100% Chance to -1 Attack", growl.lblAilment.Text)
        Assert.Equal({"Attack -1"}, growl.lstStatChanges.Items.Cast(Of KeyValuePair(Of String, String)).Select(Function(k) k.Key))
        Assert.Equal("100% Chance to Paralysis", New PokeDex_Move(client.GetResource(Of Move)(86)).lblAilment.Text)
        Assert.Equal("10% Chance to -1 Special Defense", New PokeDex_Move(client.GetResource(Of Move)(94)).lblAilment.Text)
        Dim doubleSlap As New PokeDex_Move(client.GetResource(Of Move)(3))
        Assert.False(doubleSlap.lblAilment.Visible)
        Assert.Equal("2 - 5", doubleSlap.txtHits.Text)
    End Sub

    <Fact>
    Public Sub ItemsListOpensAnItemPage()
        Using form = OpenHome()
            Click(Home(form).btnItems)
            Dim tiles = LoadedTiles(Page(Of PokeDex_List(Of Item))(form))
            Assert.Equal({"Poke Ball", "Potion", "Thunder Stone", "Kings Rock", "Soothe Bell"}, tiles.Select(Function(t) t.Text))
            ' Tile 3 shares tile 0's left edge, so the five items wrap after three per row.
            Assert.Equal(tiles(0).Left, tiles(3).Left)
            Assert.True(tiles.All(Function(t) t.PokemonImage IsNot Nothing))
            Click(tiles(2))
            Dim item = Page(Of PokeDex_ItemInfo)(form)
            WaitFor(Function() item.lblName.Text = "Thunder Stone")
            ' The cost shows with a thousands separator, 3000 as 3,000, and an item with no fling
            ' effect shows an empty box.
            Assert.Equal({"Evolution", "3,000", "30", ""}, {item.txtCategory.Text, item.txtCost.Text, item.txtFlingPower.Text, item.txtFlingEffect.Text})
            ' The cost stands beside its own label.
            Assert.InRange(item.txtCost.Top + item.txtCost.Height \ 2, item.lblCost.Top, item.lblCost.Bottom)
            Assert.Equal("Used on a party Pokemon: evolves Pikachu, Eevee or Eelektross.", item.txtEffect.Text)
            ' NameFormatted capitalises only the first letter of each word, so the second name
            ' reads Generation Ii.
            Assert.Equal({"Generation I", "Generation Ii"}, item.lstGames.Items.Cast(Of NamedApiResource(Of Generation)).Select(Function(g) g.NameFormatted))
            ' The item's attributes appear as RoundedButtons on the page itself, in this order.
            Assert.Equal({"Countable", "Usable Overworld", "Holdable", "Underground"}, item.Controls.OfType(Of RoundedButton).Select(Function(b) b.Text))
            Assert.NotNull(item.ImageBox1.BackgroundImage)
        End Using
    End Sub

    <Fact>
    Public Sub LoadItemOpensTheItemPageWithAndWithoutFlingData()
        Using form = OpenHome()
            Dim client As New PokeApiClient
            ' Item 198 has fling data and item 4 has none; loading the second must replace the
            ' page and leave both fling boxes empty.
            form.LoadItem(client.GetResource(Of Item)(198))
            Dim item = Page(Of PokeDex_ItemInfo)(form)
            WaitFor(Function() item.lblName.Text = "Kings Rock")
            Assert.Equal({"Flinch", "30"}, {item.txtFlingEffect.Text, item.txtFlingPower.Text})
            form.LoadItem(client.GetResource(Of Item)(4))
            WaitFor(Function() item.IsDisposed = False AndAlso Page(Of PokeDex_ItemInfo)(form).lblName.Text = "Poke Ball")
            Assert.Equal({"", ""}, {Page(Of PokeDex_ItemInfo)(form).txtFlingEffect.Text, Page(Of PokeDex_ItemInfo)(form).txtFlingPower.Text})
        End Using
    End Sub

    <Fact>
    Public Sub RegionsOpenTheirLocationsDownToAnAreasEncounters()
        Using form = OpenHome()
            Click(Home(form).btnLocations)
            Dim regions = LoadedTiles(Page(Of PokeDex_List(Of Region))(form))
            Assert.Equal({"Kanto", "Johto"}, regions.Select(Function(t) t.Text))
            ' The first region leads to four locations, and the third of them has three areas.
            Click(regions(0))
            Dim locations = Page(Of PokeDex_ListBase(Of Location))(form)
            Assert.Equal("Kanto Region Locations", locations.lblHome.Text)
            Dim locationTiles = LoadedTiles(locations)
            Assert.Equal({"Pallet Town", "Viridian Forest", "Mt Moon", "Kanto Route 1"}, locationTiles.Select(Function(t) t.Text))
            Click(locationTiles(2))
            Dim areas = Page(Of PokeDex_ListBase(Of LocationArea))(form)
            Assert.Equal("Mt Moon Areas", areas.lblHome.Text)
            Dim areaTiles = LoadedTiles(areas)
            Assert.Equal({"Mt Moon 1F", "Mt Moon B1f", "Mt Moon B2f"}, areaTiles.Select(Function(t) t.Text))
            Click(areaTiles(0))
            Dim encounters = Page(Of PokeDex_PokemonEncounters)(form)
            Assert.Equal("Mt Moon 1F", encounters.lblHome.Text)
            WaitFor(Function() encounters.pnlScroll.Controls.OfType(Of PokeDex_PokemonEncounters.EncounterControl).Any)
            Dim pikachu = encounters.pnlScroll.Controls.OfType(Of PokeDex_PokemonEncounters.EncounterControl).Single
            Assert.Equal("pikachu", pikachu.Pokemon.Name)
            ' Only one encounter card is expected, carrying a single version detail.
            Assert.Equal({"red"}, pikachu.Details.Select(Function(d) d.Version.Name))
        End Using
    End Sub

    <Fact>
    Public Sub LocationWithOneAreaOpensItsEncountersAndOneWithNoneStays()
        Using form = OpenHome()
            Click(Home(form).btnLocations)
            Click(LoadedTiles(Page(Of PokeDex_List(Of Region))(form))(0))
            Dim locations = Page(Of PokeDex_ListBase(Of Location))(form)
            Dim tiles = LoadedTiles(locations)
            ' The first location has no areas, so clicking it keeps the same list page; the second
            ' has one area and opens its encounters directly.
            Click(tiles(0))
            Assert.Same(locations, Page(Of PokeDex_ListBase(Of Location))(form))
            Click(tiles(1))
            Dim encounters = Page(Of PokeDex_PokemonEncounters)(form)
            Dim cards = Function() encounters.pnlScroll.Controls.OfType(Of PokeDex_PokemonEncounters.EncounterControl).ToList
            WaitFor(Function() cards().Count = 2)
            ' Blue's details are the same as Red's, so only Red and Yellow are listed.
            Assert.Equal({"red", "yellow"}, cards()(0).Details.Select(Function(d) d.Version.Name))
            Assert.Equal("bulbasaur", cards()(1).Pokemon.Name)
            ' The cards are stacked, with the second starting below the first.
            Assert.True(cards()(1).Top > cards()(0).Bottom)
            Click(encounters.lblBack)
            Assert.Same(locations, Page(Of PokeDex_ListBase(Of Location))(form))

            ' Gold and Silver each have a detail with a condition, which takes one more row.
            Click(tiles(3))
            Dim route = Page(Of PokeDex_PokemonEncounters)(form)
            WaitFor(Function() route.pnlScroll.Controls.OfType(Of PokeDex_PokemonEncounters.EncounterControl).Any)
            Dim card = route.pnlScroll.Controls.OfType(Of PokeDex_PokemonEncounters.EncounterControl).Single
            Assert.Equal({"gold", "silver"}, card.Details.Select(Function(d) d.Version.Name))
            ' Each of the two version blocks is counted as 5 + 20 + 20 + 20 = 65 pixels, the last
            ' 20 for the condition row, so with 2 more the card must be at least 2 + 130 = 132
            ' tall.
            Assert.True(card.Height >= 2 + 2 * (5 + 20 + 20 + 20))
        End Using
    End Sub
End Class
