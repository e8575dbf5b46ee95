' Draws and runs an animated splash screen: a red top half, a texture tiled and scrolled across
' both halves, a gently pulsing logo, credits, and a loading or start prompt. A timer moves the
' texture and changes the logo's scale on each tick, then repaints, and OnPaint reads that state.
' The mouse handler records which credit link lies under the pointer, and a click opens that link
' or, anywhere else, raises the normal click. Setting LoadingComplete swaps the prompt text, and
' Animate starts or stops the timer.
Imports System.Drawing.Text
Imports System.Net.Http

Partial Public Class PokeDex_Splash
#Region "Located on WWW.PROVIDED.LINKS"
    ''' <summary>
    ''' Targets opened by a click; entry i belongs to linkAreas(i), so both lists must keep the same
    ''' order and length.
    ''' </summary>
    Private links() As String = {
            "https://dribbble.com/shots/6540871-Pokedex-App",
            "https://dribbble.com/shots/5619897-Pok-dex-Gengar",
            "https://pokeapi.co/",
            "https://www.taldarixsoftware.com",
            "https://bulbapedia.bulbagarden.net/"
        }
    ''' <summary>
    ''' Client-coordinate hot spots over the credit lines drawn from y 360 downward; a point inside
    ''' one selects the link with the same index.
    ''' </summary>
    Private linkAreas As List(Of Rectangle) = New List(Of Rectangle) From {
        Rectangle.FromLTRB(100, 361, 179, 371),
        Rectangle.FromLTRB(205, 361, 266, 371),
        Rectangle.FromLTRB(71, 375, 123, 383),
        Rectangle.FromLTRB(93, 386, 181, 397),
        Rectangle.FromLTRB(125, 401, 202, 409)
    }
    ''' <summary>
    ''' Index of the hot spot under the pointer, or -1 when there is none; the mouse handler sets it
    ''' and OnClick reads it.
    ''' </summary>
    Dim areaIndex As Integer = -1

#End Region

#Region "Animation"
    ''' <summary>
    ''' Position of the first texture tile, sized from the control at construction and shifted left
    ''' by the timer.
    ''' </summary>
    Private textureRect As RectangleF
    ''' <summary>
    ''' Direction of the logo pulse: True while the scale grows.
    ''' </summary>
    Private bUp As Boolean
    ''' <summary>
    ''' Logo scale factor, kept by the timer between 1.0 and about 1.025.
    ''' </summary>
    Private breathe As Single = 1.0

    ''' <summary>
    ''' Cubic ease-out; near x = 1 it returns about 1, so the timer's pulse step stays close to
    ''' 0.0005 per tick.
    ''' </summary>
    Private Function easeOutCubic(x As Single) As Single
        Return 1 - Math.Pow(1.0F - x, 3)
    End Function
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using b As New SolidBrush(Color.Red)
            ' The top half is filled red before the texture and overlay are layered over it.
            e.Graphics.FillRectangle(b, 0.0F, 0.0F, Me.Width, Me.Height / 2.0F)
        End Using
        e.Graphics.DrawImage(My.Resources.texture, textureRect)
        ' A second tile one width to the right fills the gap the scroll leaves, so two copies
        ' cover the strip while X runs from 0 down to -Width.
        Dim block As New RectangleF(textureRect.Right, textureRect.Y, textureRect.Width, textureRect.Height)
        e.Graphics.DrawImage(My.Resources.texture, block)
        ' The lower half repeats the same pair of tiles, starting at half height.
        Dim lowerBlock As New RectangleF(textureRect.X, Me.Height / 2, textureRect.Width, textureRect.Height)
        e.Graphics.DrawImage(My.Resources.texture, lowerBlock)
        block.Y = lowerBlock.Y
        e.Graphics.DrawImage(My.Resources.texture, block)

        e.Graphics.DrawLine(SystemPens.Control, 0.0F, Me.Height / 2.0F, Me.Width, Me.Height / 2.0F)

        ' Fits the logo into the client area less 10 pixels on each side; the badge rectangle is
        ' taken from this unscaled position, so the badge does not pulse.
        Dim logoRect As RectangleF = RoundedButton.ScaleRect(My.Resources.Resources.Pokedex_logo.Size, New Rectangle(10, 0, Me.DisplayRectangle.Width - 20, Me.DisplayRectangle.Height), SizeF.Empty)
        Dim V3Rect As New Rectangle(170, logoRect.Y - 40, My.Resources.Resources.V3.Width, My.Resources.Resources.V3.Height)
        ' Half the growth from breathe, subtracted from X to keep the logo centred: a 200-wide
        ' logo at 1.025 becomes 205 wide and moves 2.5 pixels left.
        Dim bOff As Single = (logoRect.Width * breathe - logoRect.Width) / 2.0
        logoRect.Size = New SizeF(logoRect.Width * breathe, logoRect.Height * breathe)
        logoRect.X -= bOff
        ' Lifts the logo 120 pixels above its fitted spot.
        logoRect.Y -= 120

        ' The overlay is stretched over the whole control, between the texture and the logo.
        e.Graphics.DrawImage(My.Resources.Resources.TopLayer, New Rectangle(0, 0, Me.Width, Me.Height))
        e.Graphics.DrawImage(My.Resources.Resources.Pokedex_logo, logoRect)
        e.Graphics.DrawImage(My.Resources.Resources.V3, V3Rect)
        Using b As New SolidBrush(Color.Black)
            Using sf As New StringFormat(), small As New Font(Me.Font.FontFamily, Me.Font.SizeInPoints * 0.75!), large As New Font(Me.Font.FontFamily, Me.Font.SizeInPoints * 1.8!, FontStyle.Bold, GraphicsUnit.Pixel)
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                sf.FormatFlags = StringFormatFlags.NoClip Or StringFormatFlags.NoWrap
                ' Credits go in a box from y 360, the band that the hot spots in linkAreas cover.
                e.Graphics.DrawString("Design inspired by Mira Example and Theo Sample" & vbNewLine _
                                      & "Powered by PokeAPI.co" & vbNewLine _
                                      & "Programmed by TaldaRix Software" & vbNewLine _
                                      & "News feed provided by bulbagarden.net" & vbNewLine _
                                      & vbNewLine _
                                      & "Pokémon © 2002–2023 Pokémon © 1995–2023 Nintendo/Creatures Inc./GAME FREAK inc. TM, ® and Pokémon character names are trademarks of Nintendo. No copyright or trademark infringement is intended.", small, b, New Rectangle(10, 360, Me.Width - 20, 130))
                sf.Alignment = StringAlignment.Center
                ' The prompt follows LoadingComplete, whose setter triggers this repaint.
                If _loadComplete Then
                    e.Graphics.DrawString("Click to Start!", large, b, New Rectangle(0, 300, Me.Width, 32), sf)
                Else
                    e.Graphics.DrawString("Loading...", large, b, New Rectangle(0, 300, Me.Width, 32), sf)
                End If
            End Using
        End Using

    End Sub
#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        textureRect = New Rectangle(0, 0, Me.Width, Me.Height / 2)
        ' The timer never runs in the designer; at run time it follows Animate's stored value.
        If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then Timer1.Enabled = False Else Timer1.Enabled = _animate

    End Sub

    ''' <summary>
    ''' Both overrides return False from their getters whatever is set, while their setters still
    ''' pass the value on to the base class.
    ''' </summary>
    Public Overrides Property IncludeInHistory As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
            MyBase.IncludeInHistory = value
        End Set
    End Property

    Public Overrides Property CanNavigateBack As Boolean
        Get
            Return False
        End Get
        Set(value As Boolean)
            MyBase.CanNavigateBack = value
        End Set
    End Property

    Private _animate As Boolean
    Public Property Animate As Boolean
        Get
            Return _animate
        End Get
        Set(value As Boolean)
            _animate = value
            ' Enabling or disabling the timer here starts or freezes both the scroll and the
            ' pulse.
            Timer1.Enabled = _animate
        End Set
    End Property

    Private _loadComplete As Boolean
    Public Property LoadingComplete As Boolean
        Get
            Return _loadComplete
        End Get
        Set(value As Boolean)
            _loadComplete = value
            ' Repaints so the prompt switches between the loading text and the start text.
            Me.Invalidate()
        End Set
    End Property

    Private Sub me_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Dim cursor As Cursor = Cursors.Default
        Dim ind As Integer = -1
        ' The first hot spot that contains the pointer wins; if none does, the index stays -1 and
        ' the cursor is the default one.
        For i As Integer = 0 To linkAreas.Count - 1
            If linkAreas(i).Contains(e.Location) Then
                ind = i
                cursor = Cursors.Hand
                Exit For
            End If
        Next
        ' The cursor is assigned only when it actually changes.
        If Me.Cursor IsNot cursor Then Me.Cursor = cursor
        If areaIndex <> ind Then areaIndex = ind
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        ' Away from every link, the click goes to the normal Click handlers instead of opening
        ' anything.
        If areaIndex = -1 Then
            MyBase.OnClick(e)
            Return
        End If
        ' Mono hands no URL to the desktop's browser on Linux; xdg-open does.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", links(areaIndex)) Else Process.Start(links(areaIndex))
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Moves the texture 2 pixels left per tick.
        textureRect.X -= 2
        If bUp Then
            ' Near a scale of 1 the eased step is about 0.0005, so a swing from 1.0 to 1.025, or
            ' back, takes roughly 50 ticks.
            breathe += easeOutCubic(breathe) * 0.0005F
            If breathe >= 1.025F Then bUp = False
        Else
            breathe -= easeOutCubic(breathe) * 0.0005F
            If breathe <= 1.0 Then bUp = True
        End If


        ' Once a full tile width has scrolled past, jumping back to 0 looks seamless because the
        ' second tile was showing the same image at that spot.
        If textureRect.X <= -textureRect.Width Then
            textureRect.X = 0
        End If
        ' Repaints with the new offset and scale.
        Invalidate()
    End Sub
End Class
