''' <summary>
''' A Panel that draws its BackgroundImage once, unscaled, with its top-left corner at
''' BackgroundImageOffset.
''' </summary>
Public Class PanelEx : Inherits System.Windows.Forms.Panel
    Private _BackgroundImageOffset As Point

    Property BackgroundImageOffset As Point
        Get
            Return _BackgroundImageOffset
        End Get
        Set(ByVal value As Point)
            _BackgroundImageOffset = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        Using b As New SolidBrush(BackColor)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        If BackgroundImage IsNot Nothing Then
            e.Graphics.DrawImage(BackgroundImage, New Rectangle(BackgroundImageOffset, BackgroundImage.Size))
        End If
    End Sub
End Class
