' Draws a two- or three-stage evolution row, where each stage shows its artwork over the
' Pokeball_Overlay_Centered resource, its formatted name and one or two type badges, and each
' level string sits between two neighbouring stages. The constructors fill three parallel arrays
' (Pokémon, images, levels), and OnPaint, PokemonRect and the mouse handlers all read them by
' stage index. PokemonRect repeats OnPaint's column and image geometry so that the hover cursor
' and PokemonClick line up with the drawn pictures. FontSmall sets the level-text font and,
' through the cached tinyFont, the badge font. GetImageAsync fetches artwork in the Bitmap form
' the constructors take.
Imports PokeApiNet.PokeDex_PokeDex

Partial Class PokemonEvolutionItem

    ''' <summary>
    ''' One entry per stage, left to right, with 2 or 3 entries; index i here matches index i in
    ''' imagePokemon.
    ''' </summary>
    Dim PokemonOrdered() As Pokemon
    Dim imagePokemon() As Bitmap

    ''' <summary>
    ''' Holds one entry fewer than the stages: entry i is the text drawn between stage i and stage i
    ''' + 1.
    ''' </summary>
    Dim LevelOrdered() As String

    ''' <summary>
    ''' Starts as the control's Font when the instance is created; a later change to Font does not
    ''' reach this field.
    ''' </summary>
    Private _fontSmall As Font = Font
    Public Property FontSmall() As Font
        Get
            Return _fontSmall
        End Get
        Set(ByVal value As Font)
            _fontSmall = value
            ' Drops the cached tiny font so that the next tinyFont read rebuilds it at three
            ' quarters of the new size, then repaints with the new fonts.
            _tinyFont?.Dispose()
            _tinyFont = Nothing
            Invalidate()
        End Set
    End Property

    Private _tinyFont As Font
    ''' <summary>
    ''' A Font at three quarters of the small font's size, so 8pt gives 6pt. It is built on the
    ''' first read after FontSmall is set, and kept.
    ''' </summary>
    Public ReadOnly Property tinyFont() As Font
        Get
            If _tinyFont Is Nothing Then _tinyFont = New Font(_fontSmall.FontFamily, _fontSmall.SizeInPoints * 0.75F)
            Return _tinyFont
        End Get
    End Property

    ''' <summary>
    ''' Designer path: the arrays stay Nothing, so PokemonCount is -1, the mouse loops run zero
    ''' times and OnPaint draws nothing of its own.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' The control paints everything itself in OnPaint, into an off-screen buffer, so the many
        ' images and badges do not flicker.
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
    End Sub

    Public Sub New(client As PokeApiClient, Pokemon1 As Pokemon, Pokemon2 As Pokemon, Pokemon3 As Pokemon, sLevel1 As String, sLevel2 As String, PokemonImage1 As Bitmap, PokemonImage2 As Bitmap, PokemonImage3 As Bitmap)
        Me.New()
        ' Empty or Nothing level text becomes "---", so a gap between stages is never left blank.
        If String.IsNullOrEmpty(sLevel1) Then sLevel1 = "---"
        If String.IsNullOrEmpty(sLevel2) Then sLevel2 = "---"

        ' A missing third Pokémon selects the two-stage layout; in that case sLevel2 and
        ' PokemonImage3 are not stored.
        If Pokemon3 Is Nothing Then
            ' ReDim takes the upper bound, so (1) gives two slots and (0) gives one.
            ReDim PokemonOrdered(1)
            ReDim imagePokemon(1)

            ReDim LevelOrdered(0)

            PokemonOrdered(0) = Pokemon1

            PokemonOrdered(1) = Pokemon2

            LevelOrdered(0) = sLevel1

            imagePokemon(0) = PokemonImage1
            imagePokemon(1) = PokemonImage2
        Else
            ReDim PokemonOrdered(2)
            ReDim imagePokemon(2)

            ReDim LevelOrdered(1)

            PokemonOrdered(0) = Pokemon1
            PokemonOrdered(1) = Pokemon2
            PokemonOrdered(2) = Pokemon3

            LevelOrdered(0) = sLevel1
            LevelOrdered(1) = sLevel2

            imagePokemon(0) = PokemonImage1
            imagePokemon(1) = PokemonImage2
            imagePokemon(2) = PokemonImage3
        End If

    End Sub

    ''' <summary>
    ''' Two-stage form: it passes Nothing for the third stage, its level and its image, which sends
    ''' the main constructor down its two-element branch.
    ''' </summary>
    Public Sub New(client As PokeApiClient, Pokemon1 As Pokemon, Pokemon2 As Pokemon, sLevel1 As String, PokemonImage1 As Bitmap, PokemonImage2 As Bitmap)
        Me.New(client, Pokemon1, Pokemon2, Nothing, sLevel1, Nothing, PokemonImage1, PokemonImage2, Nothing)
    End Sub

    ''' <summary>
    ''' Returns -1 when there are no arrays, so "For i = 0 To PokemonCount - 1" becomes 0 To -2 and
    ''' runs no times.
    ''' </summary>
    Private ReadOnly Property PokemonCount() As Integer
        Get
            If PokemonOrdered Is Nothing Then
                Return -1
            End If

            Return UBound(PokemonOrdered) + 1
        End Get
    End Property
    ''' <summary>
    ''' Column i takes a half or a third of the width, and the image is placed by ScaleRect inside
    ''' that column with 30 px (two stages) or 80 px (three stages) kept off the bottom. These are
    ''' the same figures OnPaint uses, so both must change together or clicks stop matching the
    ''' pictures.
    ''' </summary>
    Private ReadOnly Property PokemonRect(index As Integer) As RectangleF
        Get
            Dim rect As Rectangle
            If PokemonCount = 2 Then
                ' "/" is floating division, and the result is rounded to Integer when passed in,
                ' half to even: with Width 301, index 1 gives X = 150.5, which becomes 150.
                rect = New Rectangle(index * (Width / 2), 0, Width / 2, Height)
                Return RoundedButton.ScaleRect(imagePokemon(index).Size,
                                   New Rectangle(rect.X, rect.Y, rect.Width, rect.Height - 30),
                                   New SizeF(0, 0))
            Else
                rect = New Rectangle(index * (Width / 3), 0, Width / 3, Height)
                Return RoundedButton.ScaleRect(imagePokemon(index).Size,
                                   New Rectangle(rect.X, rect.Y, rect.Width, rect.Height - 80),
                                   New SizeF(0, 0))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shows the hand cursor whenever the pointer is inside any stage's image rectangle and the
    ''' default cursor elsewhere.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)

        Dim inBounds As Boolean
        For i = 0 To PokemonCount - 1
            ' Rectangle.Ceiling rounds the float rectangle up to whole pixels, so a point on a
            ' fractional edge still counts as inside.
            If Rectangle.Ceiling(PokemonRect(i)).Contains(e.Location) Then inBounds = True
        Next

        If inBounds Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If

        MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>
    ''' Fires when a pokemon picture is clicked
    ''' </summary>
    Public Event PokemonClick As EventHandler(Of PokemonArgs)
    ''' <summary>
    ''' Raises PokemonClick for the first stage whose image holds the click point; clicks on names,
    ''' badges or level text raise nothing.
    ''' </summary>
    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        For i = 0 To PokemonCount - 1
            If Rectangle.Ceiling(PokemonRect(i)).Contains(e.Location) Then
                Dim args As New PokemonArgs(PokemonOrdered(i))
                RaiseEvent PokemonClick(Me, args)
                Exit For
            End If
        Next
        MyBase.OnMouseClick(e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' A control built without its Pokémon has no stages to draw.
        If PokemonOrdered Is Nothing Then Return


        ' A type badge is 38 by 18. Its height is taken off rectT around each name.
        Dim typeSize As New Size(38, 18)
        ' Margin value passed to every RoundedButtonRender call for the badges.
        Dim typeMargin As Integer = 15

        ' Used for the badge captions; it lives outside the Using blocks and is disposed by hand
        ' at the end.
        Dim sfCenter = New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.NoClip}
        Using brush As New SolidBrush(ForeColor)
            ' Far line alignment puts the bottom of each name on the bottom edge of rectT; NoWrap
            ' keeps a long name on one line.
            Using sfC As New StringFormat With {.LineAlignment = StringAlignment.Far, .Alignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoWrap Or StringFormatFlags.NoClip}

                Dim rectT As Rectangle
                Dim imgRect As RectangleF

                ' An upper bound of 1 means two stages, and anything else is drawn as three.
                If UBound(PokemonOrdered) = 1 Then
                    rectT = New Rectangle(0, 0, Width / 2, Height)
                    imgRect = RoundedButton.ScaleRect(imagePokemon(0).Size,
                                         New Rectangle(rectT.X, rectT.Y, rectT.Width, rectT.Height - 30),
                                         New SizeF(0, 0))
                    e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect)
                    e.Graphics.DrawImage(imagePokemon(0), imgRect)
                    ' Name and badges are placed below the image, not at the bottom of the
                    ' control. Example: imgRect.Bottom 100 gives Height 130, and after subtracting
                    ' the badge height it is 112, so the name ends at y 112 and the badges fill y
                    ' 112 to 130.
                    rectT.Height = imgRect.Bottom + 30

                    rectT.Height -= typeSize.Height

                    e.Graphics.DrawString(PokemonOrdered(0).NameFormatted(), Font, brush, rectT, sfC)

                    ' A Types count other than 1 or 2 draws no badge.
                    If PokemonOrdered(0).Types IsNot Nothing Then
                        Select Case PokemonOrdered(0).Types.Count
                            Case 1
                                ' One badge is centred in the column: with a column width of 150,
                                ' X = 75 - 19 = 56. Math.Max stops it from starting left of the
                                ' column when the column is narrower than the badge.
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - typeSize.Width / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                            Case 2
                                ' Two badges are centred as a 76 px pair: with width 150 the first
                                ' starts at 75 - 38 = 37 and the second at 37 + 38 = 75.
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2) + typeSize.Width, rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(1).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(1).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                        End Select
                    End If

                    ' Restores the full height so the next column can subtract the badge height
                    ' again.
                    rectT.Height += typeSize.Height

                    rectT.X += Width / 2
                    ' The second stage reuses the first stage's image size and only moves it one
                    ' column to the right.
                    imgRect.X += Width / 2
                    e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect)
                    e.Graphics.DrawImage(imagePokemon(1), imgRect)

                    rectT.Height -= typeSize.Height

                    e.Graphics.DrawString(PokemonOrdered(1).NameFormatted(), Font, brush, rectT, sfC)

                    If PokemonOrdered(1).Types IsNot Nothing Then
                        Select Case PokemonOrdered(1).Types.Count
                            Case 1
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - typeSize.Width / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                            Case 2
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2) + typeSize.Width, rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(1).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(1).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                        End Select
                    End If

                    rectT.Height += typeSize.Height
                    ' From here on the level text is centred vertically as well, which affects
                    ' only the drawing after this line.
                    sfC.LineAlignment = StringAlignment.Center
                    ' A rectangle that spans both columns is centred on their shared edge at Width
                    ' / 2, and its height of imgRect.Bottom puts the level text halfway down the
                    ' pictures.
                    e.Graphics.DrawString(LevelOrdered(0), FontSmall, brush, New Rectangle(0, 0, Width, imgRect.Bottom), sfC)
                Else
                    rectT = New Rectangle(0, 0, Width / 3, Height)
                    imgRect = RoundedButton.ScaleRect(imagePokemon(0).Size,
                                           New Rectangle(rectT.X, rectT.Y, rectT.Width, rectT.Height - 80),
                                           New SizeF(0, 0))
                    e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect)
                    e.Graphics.DrawImage(imagePokemon(0), imgRect)
                    ' Same name and badge placement as the two-stage case, traced above; only the
                    ' column width and the 80 px image margin differ.
                    rectT.Height = imgRect.Bottom + 30

                    rectT.Height -= typeSize.Height

                    e.Graphics.DrawString(PokemonOrdered(0).NameFormatted(), Font, brush, rectT, sfC)

                    If PokemonOrdered(0).Types IsNot Nothing Then
                        Select Case PokemonOrdered(0).Types.Count
                            Case 1
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - typeSize.Width / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                            Case 2
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2) + typeSize.Width, rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(0).Types(1).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(0).Types(1).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                        End Select
                    End If

                    rectT.Height += typeSize.Height

                    rectT.X += Width / 3
                    imgRect.X += Width / 3
                    e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect)
                    e.Graphics.DrawImage(imagePokemon(1), imgRect)

                    rectT.Height -= typeSize.Height

                    e.Graphics.DrawString(PokemonOrdered(1).NameFormatted(), Font, brush, rectT, sfC)

                    If PokemonOrdered(1).Types IsNot Nothing Then
                        Select Case PokemonOrdered(1).Types.Count
                            Case 1
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - typeSize.Width / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                            Case 2
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2) + typeSize.Width, rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(1).Types(1).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(1).Types(1).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                        End Select
                    End If

                    rectT.Height += typeSize.Height

                    ' The third column is shifted once more, so its image sits at twice the column
                    ' width.
                    rectT.X += Width / 3
                    imgRect.X += Width / 3
                    e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect)
                    e.Graphics.DrawImage(imagePokemon(2), imgRect)

                    rectT.Height -= typeSize.Height

                    e.Graphics.DrawString(PokemonOrdered(2).NameFormatted(), Font, brush, rectT, sfC)

                    If PokemonOrdered(2).Types IsNot Nothing Then
                        Select Case PokemonOrdered(2).Types.Count
                            Case 1
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - typeSize.Width / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(2).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(2).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                            Case 2
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2), rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(2).Types(0).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(2).Types(0).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                                RoundedButton.RoundedButtonRender(e, New Rectangle(rectT.X + Math.Max(0, rectT.Width / 2 - (typeSize.Width * 2) / 2) + typeSize.Width, rectT.Bottom, typeSize.Width, typeSize.Height), typeMargin, PokemonColor.ColorTypeResolver.ResolveColor(PokemonOrdered(2).Types(1).Type.Name, 255), Nothing, ForeColor, PokemonOrdered(2).Types(1).Type.NameFormatted(), tinyFont, sfCenter, New Padding(0), False, False, False)
                        End Select
                    End If

                    rectT.Height += typeSize.Height
                    sfC.LineAlignment = StringAlignment.Center
                    ' Spans columns 0 and 1, so its centre falls on their shared edge at Width /
                    ' 3.
                    e.Graphics.DrawString(LevelOrdered(0), FontSmall, brush, New Rectangle(0, 0, (Width / 3) * 2, imgRect.Bottom), sfC)
                    ' Starts at Width / 3 and is two columns wide, so its centre falls on the edge
                    ' between columns 1 and 2, at two thirds of the width.
                    e.Graphics.DrawString(LevelOrdered(1), FontSmall, brush, New Rectangle(Width / 3, 0, (Width / 3) * 2, imgRect.Bottom), sfC)
                End If
            End Using
        End Using
        sfCenter.Dispose()
    End Sub

    ''' <summary>
    ''' Shared, so it needs no control instance; it returns Nothing when the client or the Pokémon
    ''' is missing, and otherwise asks the client for the official-artwork front-default sprite
    ''' address.
    ''' </summary>
    Public Shared Async Function GetImageAsync(client As PokeApiClient, pokemon As Pokemon) As Task(Of Bitmap)
        If client Is Nothing OrElse pokemon Is Nothing Then
            Return Nothing
        End If
        Return Await client.GetImageAsync(pokemon.Sprites.Other.OfficialArtwork.FrontDefault, Nothing)
    End Function
End Class
