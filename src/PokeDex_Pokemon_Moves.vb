''' <summary>
''' Fills a flow panel with move items, each sized to the panel width less 24 and 86 pixels tall,
''' using the control's font.
''' </summary>
Public Class PokeDex_Pokemon_Moves
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnAutoSizeChanged(e As EventArgs)
        MyBase.OnAutoSizeChanged(e)
    End Sub


    Public Sub Clear()
        flow.Controls.Clear()
    End Sub
    Public Sub Add(p As PokemonMoveItem)
        p.Width = flow.Width - 24
        p.Height = 86
        p.Font = Me.Font
        flow.Controls.Add(p)
    End Sub
End Class
