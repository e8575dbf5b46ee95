Partial Class PokeDex_Splash
    Inherits PokeDex_PokePage

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1.Enabled = False
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'PokeDex_Splash
        '
        Me.BackColor = System.Drawing.Color.White
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "PokeDex_Splash"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.ResumeLayout(False)

    End Sub

End Class
