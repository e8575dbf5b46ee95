''' <summary>
''' Drives a PokeApiClient built over a Form1.TheHandler, and records the request path of each
''' IncomingRequest the handler raises, to check that single resources, linked resources, list
''' pages, name searches and images all arrive through it. The recorded paths at the end confirm
''' that both the API call and the artwork download went through that handler.
''' </summary>
<Collection("stand-in")>
Public Class DataLayerTests
    <Fact>
    Public Sub ClientReadsResourcesListPagesAndPicturesThroughItsHandler()
        Dim handler As New Form1.TheHandler
        Dim requests As New List(Of String)
        AddHandler handler.IncomingRequest, Sub(s, e) requests.Add(e.Request.RequestUri.AbsolutePath)
        Dim client As New PokeApiClient(handler)

        Dim pikachu = client.GetResource(Of Pokemon)(25)
        Assert.Equal({"pikachu", "electric", "Static"}, {pikachu.Name, pikachu.Types.Single.Type.Name, pikachu.Abilities(0).Ability.NameFormatted})
        Assert.Equal("pikachu", client.GetResourceByUrl(Of PokemonSpecies)(pikachu.Species.Url).Name)

        Dim page = client.GetNamedResourcePageAsync(Of Move)(Nothing, 5, 10, Nothing).Result
        ' Count is the total for the whole move list, 12, while Results holds only what lies past
        ' the first ten entries, so just two names.
        Assert.Equal(12, page.Count)
        Assert.Equal({"metronome", "charm"}, page.Results.Select(Function(r) r.Name))
        Dim thunder = client.GetNamedResourcePageAsync(Of Move)("Thunder", Nothing).Result
        Assert.Equal(2, thunder.Count)
        Assert.Equal({"thunder-shock", "thunder-wave"}, thunder.Results.Select(Function(r) r.Name))

        Dim artwork = client.GetImage(pikachu.Sprites.Other.OfficialArtwork.FrontDefault, Nothing)
        Assert.Equal(New Size(96, 96), artwork.Size)
        ' A missing picture and an empty address are both expected to give Nothing rather than
        ' throw.
        Assert.Null(client.GetImage(pikachu.Sprites.Other.OfficialArtwork.FrontDefault.Replace("25.png", "9999.png"), Nothing))
        Assert.Null(client.GetImage("", Nothing))
        Assert.Contains("/api/v2/pokemon/25/", requests)
        Assert.Contains("/media/sprites/pokemon/other/official-artwork/25.png", requests)
    End Sub
End Class
