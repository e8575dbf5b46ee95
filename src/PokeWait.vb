' Draws a rotating overlay image as a busy indicator, turned a little on each timer tick. Enabled,
' Visible and the timer are kept in step, so disabling the control hides it and stops the
' animation. In the designer the timer stays off, so the image is not animated there.
Imports System.ComponentModel

Public Class PokeWait

    Sub New()
        InitializeComponent()
        ' Double buffering with painting only in WM_PAINT keeps the repaint on every tick from
        ' flickering.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)

        If LicenseManager.UsageMode = LicenseUsageMode.Designtime Then
            Me.Timer1.Enabled = False
        Else
            Me.Timer1.Enabled = True
        End If
    End Sub

    Protected Overrides Sub OnEnabledChanged(e As EventArgs)
        MyBase.OnEnabledChanged(e)
        ' Setting Visible raises OnVisibleChanged, which sets Enabled to the same value it already
        ' has, so the two handlers do not keep calling each other.
        Me.Timer1.Enabled = Me.Enabled
        Me.Visible = Me.Enabled
    End Sub

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
        MyBase.OnVisibleChanged(e)
        ' A hidden parent hides this control too without its own state changing, so only a change
        ' seen while the parent is shown follows through.
        If Me.Parent Is Nothing OrElse Me.Parent.Visible Then Me.Enabled = Me.Visible

    End Sub


    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)

        ' Centres the image's pixel size in the control, for example a 64 by 64 image in a 100 by
        ' 100 control starts at (18, 18).
        Dim imgRect = New Rectangle(Width / 2 - My.Resources.Pokeball_Overlay_Centered.Width / 2, Height / 2 - My.Resources.Pokeball_Overlay_Centered.Height / 2, My.Resources.Pokeball_Overlay_Centered.Width, My.Resources.Pokeball_Overlay_Centered.Height)
        imgRect = Rectangle.Ceiling(RoundedButton.ScaleRect(imgRect.Size, imgRect, Nothing))

        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Moving the origin to the centre, rotating, then moving it back turns the image about the
        ' control's centre rather than its top-left corner.
        e.Graphics.TranslateTransform(Width / 2, Height / 2)
        e.Graphics.RotateTransform(rotateAt)
        e.Graphics.TranslateTransform(-Width / 2, -Height / 2)
        e.Graphics.DrawImage(My.Resources.Pokeball_Overlay_Centered, imgRect, New Rectangle(0, 0, My.Resources.Pokeball_Overlay_Centered.Width, My.Resources.Pokeball_Overlay_Centered.Height), GraphicsUnit.Pixel)

    End Sub

    Private rotateAt As Single
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' RotateTransform takes degrees, so each tick adds about 3.14 degrees; after 115 ticks the
        ' angle is about 361.3, which is past 360, so it resets to 0.
        rotateAt += Math.PI
        If rotateAt > 360 Then rotateAt = 0
        Invalidate()
    End Sub

End Class
