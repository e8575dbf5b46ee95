''' <summary>
''' Follows the main window from its splash screen to the home page, then back through the pages,
''' and checks what closing the window does. Pages are reached by clicking their controls. When the
''' user goes back, the earlier pages must be the very same instances.
''' </summary>
<Collection("stand-in")>
Public Class NavigationTests
    <Fact>
    Public Sub StartClickOpensHomeWithItsFourEntriesAndTheNews()
        Using form As New Form1
            form.Show()
            ' Loading must already be complete once the form is shown, before the click that
            ' disposes the splash.
            Assert.True(form.PokeDex_Splash1.LoadingComplete)
            Click(form.PokeDex_Splash1)
            Dim home = Page(Of PokeDex_Home)(form)
            Assert.True(form.PokeDex_Splash1.IsDisposed)
            Assert.Equal({"Pokédex", "Moves", "Items", "Locations"}, {home.btnPokedex.Text, home.btnMoves.Text, home.btnItems.Text, home.btnLocations.Text})
            WaitFor(Function() home.NewsArticleList1.FlowLayoutPanel1.Controls.OfType(Of PokeDex_NewsArticle).Count = 3)
        End Using
    End Sub

    <Fact>
    Public Sub SplashLinkOpensItsAddressAndStaysOnTheSplash()
        Using form As New Form1
            form.Show()
            Dim splash = form.PokeDex_Splash1
            ' The pointer over "Mira Example", the first link area.
            Mouse(splash, "OnMouseMove", New Point(120, 365))
            ' A click while the pointer is over a link opens that link's address and leaves the
            ' splash in place.
            Assert.Equal("https://dribbble.com/shots/6540871-Pokedex-App", OpenedInBrowser(Sub() Click(splash)))
            Assert.False(splash.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub BackReturnsOnePageAtATimeDownToHome()
        Using form = OpenHome()
            Dim home = Page(Of PokeDex_Home)(form)
            Click(home.btnItems)
            Dim items = Page(Of PokeDex_List(Of Item))(form)
            Click(LoadedTiles(items).First)
            Dim item = Page(Of PokeDex_ItemInfo)(form)
            Click(item.lblBack)
            Assert.Same(items, Page(Of PokeDex_List(Of Item))(form))
            Assert.True(item.IsDisposed)
            Click(items.lblBack)
            Assert.Same(home, Page(Of PokeDex_Home)(form))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesTheClient()
        Dim form = OpenHome()
        Dim client As PokeApiClient = PrivateField(form, "pokeClient")
        form.Close()
        ' Closing the form disposes its client, so any later request throws
        ' ObjectDisposedException.
        Assert.Throws(Of ObjectDisposedException)(Sub() client.GetResource(Of Pokemon)(25))
    End Sub
End Class
