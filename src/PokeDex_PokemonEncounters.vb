' Shows the Pokémon that can be met in one location area as a scrolling list of cards. The
' client-taking constructor fetches the full area and titles the page with its name. LoadArea then
' builds one EncounterControl per unique encounter, awaiting each in turn, and stacks them in
' pnlScroll. Each card fetches its Pokémon, species and official artwork. It sizes itself from the
' same per-detail row heights that its OnPaint uses to draw the method, level range, chance and
' conditions of each encounter detail.
Partial Public Class PokeDex_PokemonEncounters
    Inherits PokeDex_PokePage
    Private _client As PokeApiClient
    Private _area As LocationArea

    ''' <summary>
    ''' Leaves _client and _area unset, so a page built only through this constructor has no area
    ''' for LoadArea to read.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' The area is fetched by its URL, but the title comes from the reference passed in, not from
    ''' the fetched area.
    ''' </summary>
    Public Sub New(client As PokeApiClient, area As NamedApiResource(Of LocationArea))
        Me.New()

        ' Add any initialization after the InitializeComponent() call.
        Me._client = client
        ' LoadArea reads _area, so only this constructor readies the page for loading.
        Me._area = client.GetResourceByUrl(Of LocationArea)(area.Url)
        Me.lblHome.Text = area.NameFormatted
    End Sub

    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        ' Handlers of OnNavigateBack receive these args as a user close and may set Cancel.
        Dim args = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Me.OnNavigateBack(args)
        If args.Cancel Then
            Return
        End If
    End Sub

    Private Sub PokeDex_PokemonEncounters_Click(sender As Object, e As EventArgs) Handles pnlScroll.Click
        ' Clicking the scroll panel repaints the page itself, not the panel.
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' A card for one encounter: artwork and name in an 80 px column on the left, encounter text to
    ''' its right.
    ''' </summary>
    Public Class EncounterControl
        Inherits UserControl
        Public Property Pokemon As Pokemon
        Public Property Species As PokemonSpecies
        Public Property Encounter As PokemonEncounter
        Public Property PokemonImage As Bitmap
        Public Property Details As List(Of VersionEncounterDetail)

        Public Sub New()
            MyBase.New()
            ' UserPaint with AllPaintingInWmPaint puts all drawing in OnPaint, and double
            ' buffering keeps repaints from flickering.
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            Me.DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ' SmallFont is assigned only here, so OnPaint needs a font change to have happened
            ' first. For a 9.75 pt font it is 7.3125 pt. The one it replaces is freed.
            Me.SmallFont?.Dispose()
            Me.SmallFont = New Font(Me.Font.FontFamily, CSng(Me.Font.SizeInPoints * 0.75))
        End Sub

        Public Property SmallFont As Font

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Me.SmallFont?.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)

            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)

            e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
            e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit

            ' Fills the whole client area with a light grey rounded shape of radius 20 before
            ' anything else is drawn over it.
            RoundedButton.RoundedButtonRender(e, Me.ClientRectangle, 20, Color.FromArgb(255, 230, 230, 230), Nothing, Me.ForeColor, Nothing, Me.Font, Nothing, Padding.Empty, False, False, False)

            Dim rect As Rectangle = New Rectangle(Me.Padding.Left, Me.Padding.Top, Me.Width - Me.Padding.Horizontal, 32)
            Using b As SolidBrush = New SolidBrush(Me.ForeColor)
                Using sf As StringFormat = New StringFormat With {.Alignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoClip}
                    Dim y As Integer = 0
                    Dim h As Integer = 20

                    'Image, Name
                    e.Graphics.DrawImage(Me.PokemonImage, New Rectangle(rect.X, rect.Y, 80, 80), New Rectangle(0, 0, Me.PokemonImage.Width, Me.PokemonImage.Height), GraphicsUnit.Pixel)
                    sf.Alignment = StringAlignment.Center
                    ' The name is centred in an 80 x 20 box directly under the image. Alignment
                    ' then switches to Near for the detail text.
                    e.Graphics.DrawString(Me.Pokemon.NameFormatted, Me.Font, b, New Rectangle(rect.X, rect.Y + 80, 80, h), sf)
                    sf.Alignment = StringAlignment.Near

                    For Each versionDetail In Me.Details
                        For Each detail In versionDetail.EncounterDetails
                            ' With no conditions this is an empty string, so the fourth text line
                            ' holds only a tab.
                            Dim ConditionValues = Join(detail.ConditionValues.Select(Function(a) a.NameFormatted).ToArray, ", ")
                            Dim AdditionalInfo = vbTab & "Method: " & detail.Method.NameFormatted & vbCrLf &
                                vbTab & "Level Range: " & detail.MinLevel & " - " & detail.MaxLevel & vbCrLf &
                                vbTab & "Chance: " & detail.Chance & "%" & vbCrLf &
                                vbTab & ConditionValues
                            ' Rows start 5 px apart at x = 100 (80 image + 5 + 15). For two
                            ' details, the first with conditions, the text tops land at y = 5 and
                            ' y = 70.
                            y += 5
                            e.Graphics.DrawString(AdditionalInfo, Me.SmallFont, b, New Point(rect.X + 80 + 5 + 15, rect.Y + y), sf)
                            y += (h + h)
                            If Not String.IsNullOrEmpty(ConditionValues) Then
                                y += h
                            End If
                        Next
                    Next

                    rect.Y += y
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' The three fetches run one after another because the species URL and the artwork URL both
        ''' come from the fetched Pokémon.
        ''' </summary>
        Public Shared Async Function Create(client As PokeApiClient, pe As PokemonEncounter, width As Integer) As Task(Of EncounterControl)
            Dim ec = New EncounterControl With {.Encounter = pe,
                .Pokemon = Await client.GetResourceByUrlAsync(Of Pokemon)(pe.Pokemon.Url),
                .Species = Await client.GetResourceByUrlAsync(Of PokemonSpecies)(.Pokemon.Species.Url),
                .PokemonImage = Await client.GetImageAsync(.Pokemon.Sprites.Other.OfficialArtwork.FrontDefault),
                .Details = pe.UniqueVersionDetails()}

            Dim y As Integer = ec.Padding.Top + 2
            Dim h As Integer = 20
            For Each versionDetail In ec.Details
                For Each detail In versionDetail.EncounterDetails
                    ' Each detail reserves 5 + 2 * h = 45 px, and one more row of h when it has
                    ' conditions, as OnPaint draws it. With a zero top padding and two details
                    ' without conditions, y is 2 + 90 = 92, which Math.Max raises to 100.
                    y += (5 + (h * 2))
                    If detail.ConditionValues.Count <> 0 Then y += h
                Next
            Next

            ' The floor of 100 fits the 80 px image plus its 20 px name row when the text is
            ' shorter.
            ec.Height = Math.Max(y, 100)
            ec.Width = width
            Return ec
        End Function
    End Class

    ''' <summary>
    ''' Async Sub, so callers cannot await it or see its exceptions. It needs _area from the
    ''' client-taking constructor.
    ''' </summary>
    Public Async Sub LoadArea()
        ' The first card sits 110 px below the top padding and 2 px in from the left, and each
        ' card is 18 px narrower than this rectangle.
        Dim rect As Rectangle = New Rectangle(Me.Padding.Left + 2, Me.Padding.Top + 110, Me.Width - Me.Padding.Horizontal, 32)
        For Each pe In _area.UniqueEncounters()
            ' Cards are created one at a time, so each waits for the previous card's three
            ' fetches. Each card shows as soon as it is added.
            Dim ec = Await EncounterControl.Create(Me._client, pe, rect.Width - 18)
            ec.Location = rect.Location
            ec.Font = Me.Font
            ec.BackColor = Me.pnlScroll.BackColor
            ' Each following card starts 5 px below the bottom of the one before.
            rect.Y += (ec.Height + 5)
            Me.pnlScroll.Controls.Add(ec)
        Next
    End Sub
End Class
