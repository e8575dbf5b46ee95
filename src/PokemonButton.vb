' Paints a rounded Pokémon card on top of the RoundedButton base: the creature's picture flush
' right, its number, genus and generation at the top right, one or two coloured type pills at the
' bottom left, and gold status labels at SubTextPoint. Each display property stores its value and
' invalidates, so OnPaint redraws from the current fields. The picture is kept as a private copy,
' which the button disposes when it is replaced. Generation strings become a short label once, in
' the setter, rather than on every paint.
Imports PokeApiNet.PokemonColor

Public Class PokemonButton
    Inherits RoundedButton
    ''' <summary>
    ''' The button's own copy of the picture, disposed when it is replaced.
    ''' </summary>
    Private _PokemonImage As Bitmap

    Public Property PokemonImage As Bitmap
        Get
            Return _PokemonImage
        End Get
        Set(value As Bitmap)
            ' Disposing the old copy and cloning the new one means the caller keeps, and must
            ' dispose, its own bitmap; setting Nothing just clears the picture.
            If _PokemonImage IsNot Nothing Then _PokemonImage.Dispose()
            _PokemonImage = Nothing
            If value IsNot Nothing Then _PokemonImage = CType(value.Clone, Bitmap)
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid but still serialized; the default is -1, and only values above
    ''' 0 are painted.
    ''' </summary>
    <ComponentModel.Browsable(False), ComponentModel.Bindable(True), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
    Public Property PokeIndex() As Integer = -1

    <ComponentModel.Browsable(False), ComponentModel.Bindable(True), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
    Public Genus As String = ""
    ''' <summary>
    ''' Starts as the control's font at construction; it sets the font for the genus, number, type
    ''' and generation text and the height of those rows.
    ''' </summary>
    Public Property GenusFont() As Font = Me.Font

    Dim _gen As String

    <ComponentModel.Browsable(False), ComponentModel.Bindable(True), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible), ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)>
    Public Property Generation() As String
        Get
            Return _gen
        End Get
        Set(value As String)
            _gen = value
            ' A non-empty value must contain a hyphen, because the second hyphen-separated piece
            ' becomes the label: "generation-iv" gives "Gen IV".
            If Not String.IsNullOrEmpty(value) Then
                Dim rom As String() = Split(value, "-")
                _RomanGen = "Gen " & rom(1).ToUpper
            Else
                _RomanGen = Nothing
            End If

            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Cached label built by the Generation setter; Nothing hides the generation text.
    ''' </summary>
    Dim _RomanGen As String = Nothing
    Dim _isLegendary As Boolean

    Public Property IsLegendary As Boolean
        Get
            Return _isLegendary
        End Get
        Set(value As Boolean)
            _isLegendary = value
            Me.Invalidate()
        End Set
    End Property

    Dim _isBaby As Boolean

    Public Property IsBaby As Boolean
        Get
            Return _isBaby
        End Get
        Set(value As Boolean)
            _isBaby = value
            Me.Invalidate()
        End Set
    End Property

    Dim _isMythical As Boolean

    Public Property IsMythical As Boolean
        Get
            Return _isMythical
        End Get
        Set(value As Boolean)
            _isMythical = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Top-left point where the status labels start.
    ''' </summary>
    Dim _subTextPoint As New Point(16, 30)
    Public Property SubTextPoint As Point
        Get
            Return _subTextPoint
        End Get
        Set(value As Point)
            _subTextPoint = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Passed to ScaleRect together with the picture size; it starts as an empty size.
    ''' </summary>
    Dim _MaxImageSize As New Size
    Public Property MaxImageSize As Size
        Get
            Return _MaxImageSize
        End Get
        Set(value As Size)
            _MaxImageSize = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Types are drawn only when the list is not Nothing; a list that is set must hold at least one
    ''' entry.
    ''' </summary>
    Dim _types As List(Of PokemonType)
    Public Property Types As List(Of PokemonType)
        Get
            Return _types
        End Get
        Set(value As List(Of PokemonType))
            _types = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A band 220 wide and one and a half font sizes tall near the bottom right, computed from the
    ''' size at construction; later resizes do not move it unless GenerationRect is set.
    ''' </summary>
    Dim _genRect As New Rectangle(ClientRectangle.Width - 220, Me.Height - 38, 220, GenusFont.Size * 1.5)
    Public Property GenerationRect As Rectangle
        Get
            Return _genRect
        End Get
        Set(value As Rectangle)
            _genRect = value
            Me.Invalidate()
        End Set
    End Property
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        If _PokemonImage IsNot Nothing Then
            ' The target box starts 15% in from the left and top, is as wide as the height less a
            ' quarter of the width, and is 95% of the height; ScaleRect fits the picture into it.
            Dim img As RectangleF = ScaleRect(_PokemonImage.Size, New Rectangle(ClientRectangle.X + ClientRectangle.Width * 0.15, ClientRectangle.Y + ClientRectangle.Height * 0.15, (ClientRectangle.Height - ClientRectangle.Width * 0.25), ClientRectangle.Height - ClientRectangle.Height * 0.05), _MaxImageSize)
            ' Only the fitted size and Y are kept: X is chosen so the picture's right edge meets
            ' the control's, clamped at 0 when the picture is wider than the control, and the
            ' whole bitmap is the source.
            e.Graphics.DrawImage(_PokemonImage, New Rectangle(Math.Max(0, ClientRectangle.Width - img.Width), img.Y, img.Width, img.Height), New Rectangle(Point.Empty, _PokemonImage.Size), GraphicsUnit.Pixel)
        End If
        Using sf As New StringFormat(), bold As New Font(GenusFont, FontStyle.Bold), boldItalic As New Font(GenusFont, FontStyle.Bold + FontStyle.Italic)
            ' Far alignment right-justifies the number and genus against the right edge.
            sf.Alignment = StringAlignment.Far
            sf.LineAlignment = StringAlignment.Near
            sf.FormatFlags = StringFormatFlags.NoClip Or StringFormatFlags.NoWrap

            Using fg As New SolidBrush(ForeColor)
                ' Three-digit padding: 7 paints "#007", 151 paints "#151", and larger numbers
                ' print in full.
                If PokeIndex > 0 Then e.Graphics.DrawString("#" & Format(PokeIndex, "000"), bold, fg, New Rectangle(ClientRectangle.Width - 128, Padding.Top, 128, GenusFont.Size * 1.5), sf)
                ' The genus sits 38 pixels below the number row.
                If Not String.IsNullOrEmpty(Genus) Then e.Graphics.DrawString(Genus, GenusFont, fg, New Rectangle(ClientRectangle.Width - 220, Padding.Top + 38, 220, GenusFont.Size * 1.5), sf)
            End Using
            If Not String.IsNullOrEmpty(_RomanGen) Then
                Using fg As New SolidBrush(Color.OrangeRed)
                    e.Graphics.DrawString(_RomanGen, bold, fg, GenerationRect, sf)
                End Using
            End If
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Center
            If _types IsNot Nothing Then
                ' The first type's pill sits 40 pixels above the bottom padding, which leaves room
                ' for a second pill 20 pixels below it.
                Dim typeColor As Color = ColorTypeResolver.ResolveColor(_types(0).Type.Name, 100)
                RoundedButtonRender(e, New Rectangle(Padding.Left, ClientRectangle.Height - Padding.Bottom - 20 - 20, 50, 20), 15.0F, typeColor, Nothing, ForeColor, _types(0).Type.NameFormatted, GenusFont, sf, New Padding(0), FlatBottom, False, False)
                ' A third or later type is never drawn.
                If _types.Count = 2 Then
                    typeColor = ColorTypeResolver.ResolveColor(_types(1).Type.Name, 100)
                    RoundedButtonRender(e, New Rectangle(Padding.Left, ClientRectangle.Height - Padding.Bottom - 20, 50, 20), 15.0F, typeColor, Nothing, ForeColor, _types(1).Type.NameFormatted, GenusFont, sf, New Padding(0), FlatBottom, False, False)
                End If
            End If

            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Near
            ' Labels are appended in a fixed order, Baby, Legendary, Mythical, growing the array
            ' by one slot per set flag; if it stays Nothing, no flag is set and nothing is drawn.
            Dim statusLabels() As String = Nothing
            If _isBaby Then
                If statusLabels Is Nothing Then ReDim statusLabels(0) Else ReDim Preserve statusLabels(UBound(statusLabels) + 1)
                statusLabels(UBound(statusLabels)) = "Baby"
            End If
            If _isLegendary Then
                If statusLabels Is Nothing Then ReDim statusLabels(0) Else ReDim Preserve statusLabels(UBound(statusLabels) + 1)
                statusLabels(UBound(statusLabels)) = "Legendary"
            End If
            If _isMythical Then
                If statusLabels Is Nothing Then ReDim statusLabels(0) Else ReDim Preserve statusLabels(UBound(statusLabels) + 1)
                statusLabels(UBound(statusLabels)) = "Mythical"
            End If
            If statusLabels IsNot Nothing Then
                Using fg As New SolidBrush(Color.Gold)
                    ' Set flags stack one per line, so Legendary and Mythical give two lines
                    ' starting at SubTextPoint.
                    e.Graphics.DrawString(Join(statusLabels, vbNewLine), boldItalic, fg, _subTextPoint, sf)
                End Using
            End If
        End Using
    End Sub

End Class
