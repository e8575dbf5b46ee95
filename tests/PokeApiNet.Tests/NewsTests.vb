Imports System.IO

''' <summary>
''' Checks the news list that is read from the news page and kept in a cache file beside the
''' assembly. LoadedNews builds a fresh list, starts its asynchronous load and waits until the panel
''' holds a control. The first test reads with no cache, then seeds the cache through SaveAllData
''' and reads again to see how new and cached articles merge. The second drives a card with
''' simulated pointer moves and clicks.
''' </summary>
<Collection("stand-in")>
Public Class NewsTests
    Private Shared Function LoadedNews() As NewsArticleList
        Dim list As New NewsArticleList
        list.CreateControl()
        list.LoadNewsAsync()
        WaitFor(Function() list.FlowLayoutPanel1.Controls.Count > 0)
        Return list
    End Function

    <Fact>
    Public Sub NewsListReadsThePageAndPutsNewArticlesAheadOfCachedOnes()
        Dim cache = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "cache", "news.dat")
        ' Removing the cache first makes the first read come entirely from the page.
        File.Delete(cache)
        Dim first = LoadedNews()
        Dim ids = {"pokedex-data-for-the-new-region-revealed.1203/", "johto-remaster-trailer.1202/", "trading-card-set-announced.1201/"}
        Assert.Equal(ids, first.Articles.Keys)
        Dim article = first.Articles(ids(0))
        Assert.Equal("Pokédex data for the new region revealed", article.Title)
        Assert.Equal("Dec 14, 2026 6:12 PM ", article.Date)
        Assert.Equal("Ash K.", article.AuthorName)
        Assert.Equal("42", article.ArticleCommentCount)
        ' Author and article links are relative on the page and are resolved against NewsUrl.
        Assert.Equal(New Uri(Global.PokeApiNet.My.MySettings.Default.NewsUrl & "../members/ash-k.17/"), article.AuthorLink)
        Assert.Equal(New Uri(Global.PokeApiNet.My.MySettings.Default.NewsUrl & "../threads/" & ids(0)), article.Href)
        Assert.Equal(New Size(110, 80), article.Thumbnail.Size)
        ' Quote marks inside a title are kept as plain quotes.
        Assert.Equal("Trading card set ""Thunder Storm"" announced", first.Articles(ids(2)).Title)
        Assert.True(File.Exists(cache))

        ' The cache holds the second article and an older one: the first is new and goes ahead,
        ' and reading stops at the cached second one.
        Dim older As New NewsArticleList.NewsArticle With {.Id = "older-news.1100/", .Title = "Older news", .Thumbnail = New Bitmap(110, 80)}
        Dim seeded As New NewsArticleList With {.Articles = New Dictionary(Of String, NewsArticleList.NewsArticle) From {{ids(1), first.Articles(ids(1))}, {older.Id, older}}}
        seeded.SaveAllData()
        Dim merged = LoadedNews()
        ' Merged order is the new article first, then the cached ones in their saved order; the
        ' third article on the page is not added, because reading stops at the cached one.
        Assert.Equal({ids(0), ids(1), older.Id}, merged.Articles.Keys)
        Assert.Equal(3, merged.FlowLayoutPanel1.Controls.OfType(Of PokeDex_NewsArticle).Count)
    End Sub

    <Fact>
    Public Sub ACardOpensItsArticleAndItsAuthorTheAuthorsPage()
        Using form = OpenHome()
            Dim card = Page(Of PokeDex_Home)(form).NewsArticleList1.FlowLayoutPanel1.Controls.OfType(Of PokeDex_NewsArticle).First
            Dim article As NewsArticleList.NewsArticle = PrivateField(card, "_Article")
            ' The author's name is where the last paint put it.
            card.Refresh()
            Dim author As Rectangle = PrivateField(card, "_aNameRect")
            Dim onAuthor = New Point(author.X + author.Width \ 2, author.Y + author.Height \ 2)
            Mouse(card, "OnMouseMove", onAuthor)
            ' A hover over the centre of the author's name rectangle makes the click open the
            ' author link; a hover at (2, 2), outside it, makes the click open the article.
            Assert.Equal(article.AuthorLink.AbsoluteUri, OpenedInBrowser(Sub() Mouse(card, "OnMouseClick", onAuthor)))
            Mouse(card, "OnMouseMove", New Point(2, 2))
            Assert.Equal(article.Href.AbsoluteUri, OpenedInBrowser(Sub() Mouse(card, "OnMouseClick", New Point(2, 2))))

            ' After a resize the excerpt is laid out in the new width, as the title is.
            card.Width -= 40
            card.Refresh()
            Assert.Equal(DirectCast(PrivateField(card, "_TitleRect"), Rectangle).Width, DirectCast(PrivateField(card, "_ContentRect"), Rectangle).Width)

            ' A card with no article takes the pointer and clicks without opening anything.
            Using blank As New PokeDex_NewsArticle
                Mouse(blank, "OnMouseMove", New Point(2, 2))
                Mouse(blank, "OnMouseClick", New Point(2, 2))
            End Using
        End Using
    End Sub
End Class
