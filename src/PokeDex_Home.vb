''' <summary>
''' The bottom page of the history: one button for each list, and the news feed below them. Form1
''' opens the page that each button's event asks for.
''' </summary>
Public Class PokeDex_Home

    Public Event PokeDexClick As EventHandler
    Public Event PokeMovesClick As EventHandler
    Public Event PokeItemsClick As EventHandler
    Public Event PokeLocationClick As EventHandler

    ''' <summary>
    ''' The pages opened from here are given the client by Form1, so the home page keeps none.
    ''' </summary>
    Public Sub New(client As PokeApiClient)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The news list fills itself through Invoke, so it is started once this page has a handle.
    ''' </summary>
    Private Sub PokeDex_Home_Load(sender As Object, e As EventArgs) Handles Me.Load
        NewsArticleList1.LoadNewsAsync()
    End Sub

    Private Sub btnPokedex_Click(sender As Object, e As EventArgs) Handles btnPokedex.Click
        RaiseEvent PokeDexClick(Me, e)
    End Sub

    Private Sub btnMoves_Click(sender As Object, e As EventArgs) Handles btnMoves.Click
        RaiseEvent PokeMovesClick(Me, e)
    End Sub

    Private Sub btnItems_Click(sender As Object, e As EventArgs) Handles btnItems.Click
        RaiseEvent PokeItemsClick(Me, e)
    End Sub

    Private Sub btnLocations_Click(sender As Object, e As EventArgs) Handles btnLocations.Click
        RaiseEvent PokeLocationClick(Me, e)
    End Sub
End Class
