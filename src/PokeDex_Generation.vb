''' <summary>
''' Builds a two-column grid of clickable buttons, one per generation on the first page of the API's
''' generation list, each showing official artwork for the first three species of that generation.
''' LoadGenerations awaits every request in turn, so buttons appear one at a time as their data
''' arrives. Clicking a button or any of its images stores that button's list entry in Result and
''' raises ResultChanged. The back label hands a user-closing, non-cancelled FormClosingEventArgs to
''' OnNavigateBack.
''' </summary>
Public Class PokeDex_Generation
    Inherits PokeDex_PokePage
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Set by LoadGenerations and used for every fetch and image download that follows.
    ''' </summary>
    Private _client As PokeApiClient

    ''' <summary>
    ''' Overriding without calling MyBase means the base handling, including raising the
    ''' ControlAdded event, does not run when the generation buttons are added.
    ''' </summary>
    Protected Overrides Sub OnControlAdded(e As System.Windows.Forms.ControlEventArgs)
    End Sub

    Protected Overrides Sub OnControlRemoved(e As System.Windows.Forms.ControlEventArgs)
    End Sub

    Private _Result As NamedApiResource(Of Generation)
    Public Property Result As NamedApiResource(Of Generation)
        Get
            Return Me._Result
        End Get
        Set(value As NamedApiResource(Of Generation))
            Me._Result = value
        End Set
    End Property

    Private Sub GenClick(sender As Object, e As EventArgs)
        ' The sender is always a generation button, because image clicks pass their parent button.
        ' Its Tag holds the list entry, not the fully loaded Generation.
        Me.Result = sender.tag
        RaiseEvent ResultChanged(Me, Nothing)
    End Sub

    Public Event ResultChanged As EventHandler

    Private Sub lblBack_Click(sender As System.Object, e As System.EventArgs) Handles lblBack.Click
        Dim args = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Me.OnNavigateBack(args)
    End Sub

    Public Async Sub LoadGenerations(ByVal client As PokeApiClient)
        _client = client
        Dim generations As NamedApiResourceList(Of Generation) = Await _client.GetNamedResourcePageAsync(Of Generation)()
        For i As Integer = 0 To generations.Results.Count - 1
            Dim Gen As Generation = Await _client.GetResourceByUrlAsync(Of Generation)(generations.Results(i).Url)
            Dim Button As New RoundedButton()
            Button.Text = Gen.NameFormatted
            Button.ButtonColor = Color.FromArgb(28, Color.LightGray)
            Button.BackgroundImage = My.Resources.Pokeball_Overlay9
            Button.BackColor = Me.RoundedButton1.ButtonColor
            Button.ForeColor = Color.Black
            Button.Font = New Font(Me.Font, FontStyle.Bold)
            Button.Cursor = Cursors.Hand
            AddHandler Button.Click, AddressOf Me.GenClick
            ' Even indexes go left and odd indexes go right. Integer division i \ 2 gives the row,
            ' so each pair of items shares one row.
            Dim leftColumn As Boolean = i Mod 2 = 0
            Button.Size = New Size(Me.Width \ 2 - 4, 85)
            ' Example with Width 400 and i = 3: the right column starts at x = 202, and y = 60 +
            ' 1*85 + 1*5 = 150. The button is 196 wide.
            Button.Location = New Point(If(leftColumn, 0, Me.Width \ 2 + 2), 60 + (i \ 2) * Button.Height + (i \ 2) * 5)
            Button.TextAlign = ContentAlignment.TopCenter
            Button.Padding = New Padding(5, 5, 5, 5)
            Button.Tag = generations.Results(i)

            ' Reads the first three entries of the generation's species list, then loads the first
            ' variety of each species to get its sprites.
            Dim SpeciesA As PokemonSpecies = Await _client.GetResourceByUrlAsync(Of PokemonSpecies)(Gen.PokemonSpecies(0).Url)
            Dim SpeciesB As PokemonSpecies = Await _client.GetResourceByUrlAsync(Of PokemonSpecies)(Gen.PokemonSpecies(1).Url)
            Dim SpeciesC As PokemonSpecies = Await _client.GetResourceByUrlAsync(Of PokemonSpecies)(Gen.PokemonSpecies(2).Url)
            Dim PokemonA As Pokemon = Await _client.GetResourceByUrlAsync(Of Pokemon)(SpeciesA.Varieties(0).Pokemon.Url)
            Dim PokemonB As Pokemon = Await _client.GetResourceByUrlAsync(Of Pokemon)(SpeciesB.Varieties(0).Pokemon.Url)
            Dim PokemonC As Pokemon = Await _client.GetResourceByUrlAsync(Of Pokemon)(SpeciesC.Varieties(0).Pokemon.Url)

            Dim LeaderA As New ImageBox
            LeaderA.BackgroundImageLayout = ImageLayout.Zoom
            With LeaderA
                .BackgroundImage = Await _client.GetImageAsync(PokemonA.Sprites.Other.OfficialArtwork.FrontDefault)
                ' Each image is a third of the button's width. With a button 196 wide, the thirds
                ' are 65, and the three images sit at x = 5, 66 and 128.
                .Size = New Size(Button.Width \ 3, Button.Height)
                .Location = New Point(5, 15)
            End With

            Dim LeaderB As New ImageBox
            LeaderB.BackgroundImageLayout = ImageLayout.Zoom
            With LeaderB
                .BackgroundImage = Await _client.GetImageAsync(PokemonB.Sprites.Other.OfficialArtwork.FrontDefault)
                .Size = New Size(Button.Width \ 3, Button.Height)
                .Location = New Point(1 + Button.Width \ 3, 15)
            End With

            Dim LeaderC As New ImageBox
            LeaderC.BackgroundImageLayout = ImageLayout.Zoom
            With LeaderC
                .BackgroundImage = Await _client.GetImageAsync(PokemonC.Sprites.Other.OfficialArtwork.FrontDefault)
                .Size = New Size(Button.Width \ 3, Button.Height)
                .Location = New Point(-2 + (Button.Width \ 3) * 2, 15)
            End With

            ' Images sit on top of the button and take its clicks, so each image forwards the
            ' button itself as the sender.
            AddHandler LeaderA.Click, Sub() Me.GenClick(LeaderA.Parent, Nothing)
            AddHandler LeaderB.Click, Sub() Me.GenClick(LeaderA.Parent, Nothing)
            AddHandler LeaderC.Click, Sub() Me.GenClick(LeaderA.Parent, Nothing)

            Button.Controls.Add(LeaderA)
            Button.Controls.Add(LeaderB)
            Button.Controls.Add(LeaderC)

            Me.Controls.Add(Button)

            ' Keeps the designer button behind the new generation buttons, which copy its
            ' ButtonColor as their BackColor.
            Me.RoundedButton1.SendToBack()

        Next
    End Sub

End Class
