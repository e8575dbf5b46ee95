' Custom-painted WinForms controls: a button that draws its outline, fill, optional shadow, corner
' image and text from its properties on each paint, and a thin bar whose color steps through
' thresholds by value. Each of RoundedButton's own property setters calls Invalidate. OnPaint then
' passes the stored state to the shared RoundedButtonRender, which builds the outline path and
' fills it. It overlays the stroke bitmap from DrawShadowSmooth, places the image through
' ScaleRect, and draws text in the padded rectangle. StatBar draws into a small bitmap and
' stretches it across the control.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class RoundedButton
    Inherits Control

    ''' <summary>
    ''' Used as the width and height of each corner arc's bounding box, so the visible corner radius
    ''' is half of it: 20 gives a 10-pixel curve.
    ''' </summary>
    Private _radius As Single = 20.0F
    Private _ButtonColor As Color = Color.Green
    ''' <summary>
    ''' A single StringFormat is shared by TextAlign and painting; TextAlign reads and writes its
    ''' two alignment fields, and its Center/Center start matches the MiddleCenter default.
    ''' </summary>
    Private _sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .Alignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoClip}
    Private _flatBottom As Boolean = False
    Private _flatTop As Boolean
    Private _shadow As Boolean = False

    Public Event ButtonColorChanged As EventHandler

    Public Sub New()
        ' Double buffering with AllPaintingInWmPaint does the background clear and the shape
        ' drawing in one pass, and ResizeRedraw repaints on every size change.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.StandardClick Or ControlStyles.Selectable Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.ContainerControl, True)
    End Sub

    <Browsable(True), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always), Bindable(True),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property Radius As Single
        Get
            Return _radius
        End Get
        Set(value As Single)
            _radius = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnForeColorChanged(e As EventArgs)
        MyBase.OnForeColorChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnBackColorChanged(e As EventArgs)
        MyBase.OnBackColorChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnBackgroundImageChanged(e As EventArgs)
        MyBase.OnBackgroundImageChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnBackgroundImageLayoutChanged(e As EventArgs)
        MyBase.OnBackgroundImageLayoutChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        Invalidate()
    End Sub

    <Browsable(True), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always), Bindable(True),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Property ButtonColor As Color
        Get
            Return _ButtonColor
        End Get
        Set(value As Color)
            _ButtonColor = value
            ' The event is raised with Nothing as its EventArgs, so handlers must not read e; it
            ' fires even when the color did not change.
            OnButtonColorChanged(Nothing)
            Invalidate()
        End Set
    End Property

    Protected Friend Overridable Sub OnButtonColorChanged(e As EventArgs)
        RaiseEvent ButtonColorChanged(Me, e)
    End Sub

    <Browsable(True), EditorBrowsable(EditorBrowsableState.Always), Bindable(True),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            Invalidate()
        End Set
    End Property

    Public Property FlatBottom As Boolean
        Get
            Return _flatBottom
        End Get
        Set(value As Boolean)
            _flatBottom = value
            Invalidate()
        End Set
    End Property

    Public Property FlatTop As Boolean
        Get
            Return _flatTop
        End Get
        Set(value As Boolean)
            _flatTop = value
            Invalidate()
        End Set
    End Property

    <Browsable(True), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always), Bindable(True),
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), DefaultValue(ContentAlignment.MiddleCenter)>
    Public Property TextAlign As ContentAlignment
        Get
            ' Rebuilds the ContentAlignment from the two _sf fields: LineAlignment picks the row
            ' (Center middle, Far bottom, anything else top) and Alignment picks the column the
            ' same way.
            Dim align As ContentAlignment
            If _sf.LineAlignment = StringAlignment.Center Then
                If _sf.Alignment = StringAlignment.Center Then
                    align = ContentAlignment.MiddleCenter
                ElseIf _sf.Alignment = StringAlignment.Far Then
                    align = ContentAlignment.MiddleRight
                Else
                    align = ContentAlignment.MiddleLeft
                End If
            ElseIf _sf.LineAlignment = StringAlignment.Far Then
                If _sf.Alignment = StringAlignment.Center Then
                    align = ContentAlignment.BottomCenter
                ElseIf _sf.Alignment = StringAlignment.Far Then
                    align = ContentAlignment.BottomRight
                Else
                    align = ContentAlignment.BottomLeft
                End If
            ElseIf _sf.Alignment = StringAlignment.Center Then
                align = ContentAlignment.TopCenter
            ElseIf _sf.Alignment = StringAlignment.Far Then
                align = ContentAlignment.TopRight
            Else
                align = ContentAlignment.TopLeft
            End If
            Return align
        End Get
        Set(value As ContentAlignment)
            ' A value outside the nine named alignments matches no case and leaves _sf unchanged,
            ' but the control still repaints.
            Select Case value
                Case ContentAlignment.BottomCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.BottomLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.BottomRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Far
                Case ContentAlignment.MiddleCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.MiddleLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.MiddleRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Center
                Case ContentAlignment.TopCenter
                    _sf.Alignment = StringAlignment.Center
                    _sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.TopLeft
                    _sf.Alignment = StringAlignment.Near
                    _sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.TopRight
                    _sf.Alignment = StringAlignment.Far
                    _sf.LineAlignment = StringAlignment.Near
            End Select
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Clear fills the clip with BackColor over anything the base class drew, including any
        ' background image, so the image appears only where the render code draws it, and the
        ' corners outside the path show BackColor.
        e.Graphics.Clear(BackColor)
    End Sub

    ''' <summary>
    ''' Fits srcSize into destRect with one uniform scale from the tighter axis and centers it along
    ''' the looser axis. It then caps each side by maxSize, where an Empty maxSize or a zero side
    ''' means no cap; the offset is computed before capping, so a capped result is not recentered.
    ''' Example: src 200x100 in dest 100x100 gives scaleX 0.5, scaleY 1, scale 0.5, offsetY 25, size
    ''' 100x50, and a 118x118 cap leaves (0,25,100,50).
    ''' </summary>
    Public Shared Function ScaleRect(srcSize As Size, destRect As Rectangle, maxSize As SizeF) As RectangleF
        Dim scale As Single
        Dim scaleX As Single = CSng(destRect.Width / srcSize.Width)
        Dim scaleY As Single = CSng(destRect.Height / srcSize.Height)
        Dim offsetX, offsetY As Single
        If scaleY < scaleX Then
            scale = scaleY
            offsetX = (destRect.Width - srcSize.Width * scale) / 2.0F
        Else
            scale = scaleX
            offsetY = (destRect.Height - srcSize.Height * scale) / 2.0F
        End If
        Dim scaledWidth As Single = srcSize.Width * scale
        Dim scaledHeight As Single = srcSize.Height * scale
        Dim finalSize As SizeF
        If maxSize = SizeF.Empty Then
            finalSize = New SizeF(scaledWidth, scaledHeight)
        ElseIf maxSize.Width = 0 Then
            finalSize = New SizeF(scaledWidth, Math.Min(scaledHeight, maxSize.Height))
        ElseIf maxSize.Height = 0 Then
            finalSize = New SizeF(Math.Min(scaledWidth, maxSize.Width), scaledHeight)
        Else
            finalSize = New SizeF(Math.Min(scaledWidth, maxSize.Width), Math.Min(scaledHeight, maxSize.Height))
        End If
        Return New RectangleF(destRect.X + offsetX, destRect.Y + offsetY, finalSize.Width, finalSize.Height)
    End Function

    Public Property HasShadow As Boolean
        Get
            Return _shadow
        End Get
        Set(value As Boolean)
            _shadow = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Strokes gp repeatedly, from radius pixels wide down to zero, each narrower stroke more
    ''' opaque, so darkness rises toward the outline. SourceCopy makes every stroke replace the
    ''' pixels beneath instead of blending. Alpha grows quadratically: with intensity 100 and radius
    ''' 20, alphaStepStep is 100/20/10 = 0.5. Alpha then runs 0, 0, 0.5, 1.5, 3 and so on, and the
    ''' last, zero-width stroke gets 95.
    ''' </summary>
    Private Shared Sub DrawShadowSmooth(gp As GraphicsPath, intensity As Integer, radius As Integer, bDest As Bitmap)
        Using g As Graphics = Graphics.FromImage(bDest)
            g.Clear(Color.Transparent)
            g.CompositingMode = CompositingMode.SourceCopy
            Dim alpha As Single = 0
            Dim alphaStep As Single = 0
            Dim alphaStepStep As Double = intensity / radius / (radius / 2D)
            For thickness As Integer = radius To 0 Step -1
                Using shadowPen As New Pen(Color.FromArgb(CInt(alpha), 0, 0, 0), thickness)
                    shadowPen.LineJoin = LineJoin.Round
                    g.DrawPath(shadowPen, gp)
                End Using
                alpha += alphaStep
                alphaStep = CSng(alphaStep + alphaStepStep)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Shared, so it draws only from its arguments; bounds is a Rectangle structure passed by
    ''' value, so the Inflate calls below never reach the caller.
    ''' </summary>
    Friend Shared Sub RoundedButtonRender(e As PaintEventArgs, bounds As Rectangle, Radius As Single, ButtonColor As Color, imageBack As Bitmap, ForeColor As Color, Text As String, Font As Font, sf As StringFormat, padding As Padding, Optional bFlatBottom As Boolean = False, Optional bFlatTop As Boolean = False, Optional bShadow As Boolean = False)
        e.Graphics.CompositingQuality = CompositingQuality.HighQuality
        e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        e.Graphics.PixelOffsetMode = PixelOffsetMode.HighQuality
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        e.Graphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
        ' Only the named Color.Transparent matches, since Color equality also compares the name; a
        ' zero-alpha color built with FromArgb still runs the fill and shadow code.
        If ButtonColor <> Color.Transparent Then
            Dim path As New GraphicsPath()
            If bShadow Then
                ' With a shadow the outline is shrunk by 4 pixels per side. Bounds is restored
                ' once the path is built, so the shadow bitmap, image and text still use the full
                ' size.
                bounds.Inflate(-4, -4)
            End If
            ' Each branch lists corners clockwise from the top-left so CloseFigure joins back to
            ' the start. Flat bottom rounds only the top corners, flat top only the bottom ones,
            ' both give a plain rectangle, and neither rounds all four.
            If bFlatBottom And Not bFlatTop Then
                path.AddArc(bounds.X, bounds.Y, Radius, Radius, 180.0F, 90.0F)
                path.AddArc(bounds.Right - Radius, bounds.Y, Radius, Radius, 270.0F, 90.0F)
                path.AddLine(bounds.Right, bounds.Y, bounds.Right, bounds.Bottom)
                path.AddLine(bounds.Right, bounds.Bottom, bounds.X, bounds.Bottom)
            ElseIf Not bFlatBottom And bFlatTop Then
                path.AddLine(bounds.X, bounds.Y, bounds.Right, bounds.Y)
                path.AddLine(bounds.Right, bounds.Y, bounds.Right, bounds.Bottom)
                path.AddArc(bounds.Right - Radius, bounds.Bottom - Radius, Radius, Radius, 0.0F, 90.0F)
                path.AddArc(bounds.X, bounds.Bottom - Radius, Radius, Radius, 90.0F, 90.0F)
            ElseIf bFlatTop And bFlatBottom Then
                path.AddLine(bounds.X, bounds.Y, bounds.Right, bounds.Y)
                path.AddLine(bounds.Right, bounds.Y, bounds.Right, bounds.Bottom)
                path.AddLine(bounds.Right, bounds.Y, bounds.Right, bounds.Bottom)
                path.AddLine(bounds.Right, bounds.Bottom, bounds.X, bounds.Bottom)
            Else
                path.AddArc(bounds.X, bounds.Y, Radius, Radius, 180.0F, 90.0F)
                path.AddArc(bounds.Right - Radius, bounds.Y, Radius, Radius, 270.0F, 90.0F)
                path.AddArc(bounds.Right - Radius, bounds.Bottom - Radius, Radius, Radius, 0.0F, 90.0F)
                path.AddArc(bounds.X, bounds.Bottom - Radius, Radius, Radius, 90.0F, 90.0F)
            End If
            path.CloseFigure()
            If bShadow Then
                bounds.Inflate(4, 4)
            End If
            Using fillBrush As New SolidBrush(ButtonColor)
                e.Graphics.FillPath(fillBrush, path)
            End Using
            ' The shadow goes on top of the fill, and its strokes follow the path, so the dark
            ' band covers the edge from both sides; drawing the bitmap at the origin lines up
            ' because OnPaint passes bounds starting at (0,0).
            If bShadow Then
                Using shadowBitmap As New Bitmap(bounds.Width, bounds.Height)
                    DrawShadowSmooth(path, 100, 20, shadowBitmap)
                    e.Graphics.DrawImage(shadowBitmap, New Point(0, 0))
                End Using
            End If
            path.Dispose()
        End If
        If imageBack IsNot Nothing Then
            ' Only the size of imageRect is used: the image is pinned to the bottom-right corner,
            ' at most 118 pixels per side. For bounds 150x80 and a 200x100 image, scale 0.75 gives
            ' 150x75, capped to 118x75. It is drawn at (32,5), stretched because only the width
            ' was capped.
            Dim imageRect As RectangleF = ScaleRect(imageBack.Size, New Rectangle(0, 0, bounds.Width, bounds.Height), New SizeF(118.0F, 118.0F))
            e.Graphics.DrawImage(imageBack, New Rectangle(CInt(Math.Max(0.0F, bounds.Right - imageRect.Width)), CInt(bounds.Bottom - imageRect.Height), CInt(imageRect.Width), CInt(imageRect.Height)), New Rectangle(Point.Empty, imageBack.Size), GraphicsUnit.Pixel)
        End If
        If Not String.IsNullOrEmpty(Text) Then
            Using textBrush As New SolidBrush(ForeColor)
                ' Text is laid out with _sf inside the padded rectangle, so TextAlign and Padding
                ' together decide where it lands.
                e.Graphics.DrawString(Text, Font, textBrush, GetClientRectangle(bounds, padding), sf)
            End Using
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Visible Then
            Try
                ' Any exception from rendering is caught and dropped, so painting stops at that
                ' point without reaching the caller. This includes a BackgroundImage that is not a
                ' Bitmap, which fails the DirectCast.
                RoundedButtonRender(e, New Rectangle(Point.Empty, Size), Radius, ButtonColor, DirectCast(BackgroundImage, Bitmap), ForeColor, Text, Font, _sf, Padding, FlatBottom, FlatTop, HasShadow)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shadows, not Overrides: the base class and callers holding a Control reference still get the
    ''' unpadded rectangle; only code typed as RoundedButton sees this one.
    ''' </summary>
    Public Shadows ReadOnly Property ClientRectangle As Rectangle
        Get
            Return GetClientRectangle(MyBase.ClientRectangle, Padding)
        End Get
    End Property

    ''' <summary>
    ''' Insets r by p on each side: a 100x40 rectangle with padding 5 all round becomes (5,5,90,30);
    ''' padding wider than r gives a negative size.
    ''' </summary>
    Private Shared Function GetClientRectangle(r As Rectangle, p As Padding) As Rectangle
        Return New Rectangle(r.X + p.Left, r.Y + p.Top, r.Width - p.Left - p.Right, r.Height - p.Top - p.Bottom)
    End Function
End Class

''' <summary>
''' Value is a fraction of the full width, so 0.5 fills half the bar. The color and threshold
''' setters do not invalidate, so their changes show only at the next repaint.
''' </summary>
Public Class StatBar
    Inherits UserControl

    Private _Value As Single = 1.0F
    Private _LessThan25 As Color
    Private _Percent25 As Single
    Private _LessThan50 As Color
    Private _Percent50 As Single
    Private _LessThan75 As Color
    Private _Percent75 As Single
    Private _LessThan100 As Color

    Public Sub New()
        LessThan25 = Color.Red
        Percent25 = 0.25F
        LessThan50 = Color.OrangeRed
        Percent50 = 0.5F
        LessThan75 = Color.Orange
        Percent75 = 0.75F
        LessThan100 = Color.Green
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Public Property Value As Single
        Get
            Return _Value
        End Get
        Set(value As Single)
            ' Positive or negative infinity becomes 0, an empty bar; any other value, including
            ' one above 1 or below 0, is stored unchanged.
            If Single.IsInfinity(value) Then
                value = 0
            End If
            _Value = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub

    Public Property LessThan25 As Color
        Get
            Return _LessThan25
        End Get
        Set(value As Color)
            _LessThan25 = value
        End Set
    End Property

    Public Property Percent25 As Single
        Get
            Return _Percent25
        End Get
        Set(value As Single)
            _Percent25 = value
        End Set
    End Property

    Public Property LessThan50 As Color
        Get
            Return _LessThan50
        End Get
        Set(value As Color)
            _LessThan50 = value
        End Set
    End Property

    Public Property Percent50 As Single
        Get
            Return _Percent50
        End Get
        Set(value As Single)
            _Percent50 = value
        End Set
    End Property

    Public Property LessThan75 As Color
        Get
            Return _LessThan75
        End Get
        Set(value As Color)
            _LessThan75 = value
        End Set
    End Property

    Public Property Percent75 As Single
        Get
            Return _Percent75
        End Get
        Set(value As Single)
            _Percent75 = value
        End Set
    End Property

    Public Property LessThan100 As Color
        Get
            Return _LessThan100
        End Get
        Set(value As Color)
            _LessThan100 = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim barColor As Color
        ' Thresholds are tested in ascending order and the first match wins, so they are expected
        ' to rise. With the defaults, Value 0.6 fails 0.25 and 0.5 but is below 0.75, giving
        ' Orange, and 0.75 or more gives LessThan100.
        If _Value < Percent25 Then
            barColor = LessThan25
        ElseIf _Value < Percent50 Then
            barColor = LessThan50
        ElseIf _Value < Percent75 Then
            barColor = LessThan75
        Else
            barColor = LessThan100
        End If
        Dim trackColor As Color = Color.FromArgb(&H80808080)
        ' The bar is drawn at one fifth width into a 2-pixel-high bitmap and stretched back when
        ' drawn, which softens its edges; a control narrower than 5 pixels gives a zero-width
        ' bitmap, which the Bitmap constructor rejects.
        Using barBitmap As New Bitmap(Me.Width \ 5, 2)
            Using fillPath As New GraphicsPath()
                Using trackPath As New GraphicsPath()
                    Using g As Graphics = Graphics.FromImage(barBitmap)
                        fillPath.AddRectangle(New RectangleF(0, 0, Me.Width * _Value, 1))
                        fillPath.CloseFigure()
                        trackPath.AddRectangle(New RectangleF(0, 0, Me.Width, 1))
                        trackPath.CloseFigure()
                        ' Maps x to 0.2x - 0.2 and y likewise, shrinking the full-width rectangles
                        ' and their 3-pixel pens into the bitmap. For Width 200 and Value 0.5, the
                        ' bitmap is 40 wide and the 100-wide fill becomes 20, which the final
                        ' stretch returns to 100 of 200.
                        Dim scaleMatrix As New Matrix(0.2F, 0, 0, 0.2F, -0.2F, -0.2F)
                        g.SmoothingMode = SmoothingMode.AntiAlias
                        g.Transform = scaleMatrix
                        Using trackPen As New Pen(trackColor, 3)
                            Using trackBrush As New SolidBrush(trackColor)
                                ' Track first, then fill, so the value color sits on top of the
                                ' track.
                                g.DrawPath(trackPen, trackPath)
                                g.FillPath(trackBrush, trackPath)
                            End Using
                        End Using
                        Using barPen As New Pen(barColor, 3)
                            Using barBrush As New SolidBrush(barColor)
                                g.DrawPath(barPen, fillPath)
                                g.FillPath(barBrush, fillPath)
                            End Using
                        End Using
                        scaleMatrix.Dispose()
                    End Using
                    e.Graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
                    e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                    ' The bitmap is stretched to full width and 4 pixels high with its top edge at
                    ' the control's vertical middle, not centered on it.
                    e.Graphics.DrawImage(barBitmap, New Rectangle(0, CInt(Me.Height / 2), Me.Width, 4), 0, 0, barBitmap.Width, barBitmap.Height, GraphicsUnit.Pixel)
                End Using
            End Using
        End Using
    End Sub
End Class

Public Interface iURLNavigate
    ''' <summary>
    ''' The only member; implementers expose the address as a readable and writable string.
    ''' </summary>
    Property Url As String
End Interface
