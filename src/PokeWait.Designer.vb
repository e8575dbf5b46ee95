Partial Class PokeWait
    Inherits UserControl

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Private components As System.ComponentModel.IContainer


    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        Me.Timer1.Enabled = False
        Me.SuspendLayout()
        '
        'PokeWait
        '
        Me.Timer1.Enabled = True
        Me.BackColor = System.Drawing.Color.White
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "PokeWait"
        Me.Size = New System.Drawing.Size(121, 104)
        Me.ResumeLayout(False)

    End Sub

End Class
