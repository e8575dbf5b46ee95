Imports System.ComponentModel

#Region "Classes"
''' <summary>
''' Draws a ball emblem filling the control, with the artwork on top and the Text caption along the
''' bottom edge.
''' </summary>
Public Class PokemonImage
    Inherits UserControl

    Private _pImage As Bitmap
    ''' <summary>
    ''' The caption is pinned to the bottom edge (Far) and kept to one unclipped line. The reserved
    ''' bottom strip in OnPaint leaves room for it.
    ''' </summary>
    Private _sf As New StringFormat() With {
        .Alignment = StringAlignment.Center,
        .LineAlignment = StringAlignment.Far,
        .FormatFlags = StringFormatFlags.FitBlackBox Or StringFormatFlags.NoWrap Or StringFormatFlags.NoClip
    }

    ''' <summary>
    ''' The pokeball image with the pokemon image on top. Pokeball takes up the entire control
    ''' </summary>
    Public Sub New()
        ' Everything is painted in OnPaint, double-buffered. ResizeRedraw is needed because the
        ' layout depends on the control size.
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' The pokemon image to be used
    ''' </summary>
    ''' <returns>Bitmap</returns>
    Public Property pImage() As Bitmap
        Get
            Return _pImage
        End Get
        Set(ByVal value As Bitmap)
            _pImage = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' These attributes show Text in the designer and serialize it, so a caption set at design time
    ''' is kept.
    ''' </summary>
    <Browsable(True)>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <Bindable(True)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        ' Each read of the resource makes a new Bitmap, so it is read once and freed after use.
        Dim emblem = My.Resources.Pokeball_Overlay_Centered
        Dim iSize = emblem.Size
        Dim rect = RoundedButton.ScaleRect(iSize, New Rectangle(0, 0, Me.Width, Me.Height), iSize)

        ' The emblem is drawn first so the artwork lands on top of it. The offset centres it: with
        ' Width 100 and a fitted width of 80, it starts 10 pixels in.
        e.Graphics.DrawImage(emblem,
                             New RectangleF(rect.Left + Math.Abs(Width / 2.0F - rect.Width / 2), rect.Top + Math.Abs(Height / 2.0F - rect.Height / 2), rect.Width, rect.Height),
                             New RectangleF(Point.Empty, iSize),
                             GraphicsUnit.Pixel)
        emblem.Dispose()
        If _pImage IsNot Nothing Then
            'Draw pokemon image
            iSize = _pImage.Size
            ' The bottom 19 pixels are left out so the artwork does not cover the caption, and it
            ' is centred on the height above them.
            rect = RoundedButton.ScaleRect(iSize, New Rectangle(0, 0, Me.Width, Me.Height - 19), New SizeF(96, 96))
            e.Graphics.DrawImage(_pImage,
                                 New RectangleF(rect.Left + (Width / 2.0F - rect.Width / 2), rect.Top + ((Height - 19) / 2.0F - rect.Height / 2), rect.Width, rect.Height),
                                 New RectangleF(Point.Empty, iSize),
                                 GraphicsUnit.Pixel)
        End If
        Using brush As New SolidBrush(ForeColor)
            e.Graphics.DrawString(Text, Font, brush, ClientRectangle, _sf)
        End Using
    End Sub
End Class
#End Region
