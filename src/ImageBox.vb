''' <summary>
''' Shows its BackgroundImage in a control that lets its parent show through behind it. The
''' constructor sets the opaque, resize-redraw and transparent-back-color styles, and CreateParams
''' adds an extended window style bit. Changes to the parent's back color or background image, and
''' to the padding, invalidate the control so that OnPaint runs again. OnPaint sizes the image with
''' RoundedButton.ScaleRect, offset by the padding's left and top, and draws the whole image into
''' that rectangle.
''' </summary>
Public Class ImageBox
    Inherits System.Windows.Forms.UserControl


    Public Sub New()
        SetStyle(ControlStyles.Opaque Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
    End Sub


    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H20
            Return cp
        End Get
    End Property


    Protected Overrides Sub OnParentBackColorChanged(e As EventArgs)
        MyBase.OnParentBackColorChanged(e)
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnParentBackgroundImageChanged(e As EventArgs)
        MyBase.OnParentBackgroundImageChanged(e)
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub


    Protected Overrides Sub OnPaddingChanged(e As EventArgs)
        MyBase.OnPaddingChanged(e)
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Holds the padding as Left, Top, Right and Bottom in X, Y, Width and Height. The Padding
    ''' property converts both ways, so Padding(1, 2, 3, 4) is stored as Rectangle(1, 2, 3, 4).
    ''' </summary>
    Private rPad As Rectangle
    Public Shadows Property Padding As Padding
        Get
            Return New Padding(rPad.X, rPad.Y, rPad.Width, rPad.Height)
        End Get
        Set(value As Padding)
            rPad = New Rectangle(value.Left, value.Top, value.Right, value.Bottom)
            Me.Invalidate()
        End Set
    End Property


    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        If Me.BackgroundImage IsNot Nothing Then

            Dim rs As System.Drawing.RectangleF = RoundedButton.ScaleRect(New Size(Me.BackgroundImage.Width, Me.BackgroundImage.Height), New Rectangle(Padding.Left, Padding.Top, Me.Width, Me.Height), New SizeF(Me.Width, Me.Height))

            e.Graphics.DrawImage(Me.BackgroundImage, rs, New Rectangle(0, 0, Me.BackgroundImage.Width, Me.BackgroundImage.Height), GraphicsUnit.Pixel)
        End If

    End Sub

End Class
