Partial Class PokeDex_NewsArticle
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents StatBar1 As StatBar

    Private Sub InitializeComponent()
        Me.StatBar1 = New StatBar()
        Me.SuspendLayout()
        '
        'StatBar1
        '
        Me.StatBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatBar1.LessThan100 = System.Drawing.Color.Gray
        Me.StatBar1.LessThan25 = System.Drawing.Color.Red
        Me.StatBar1.LessThan50 = System.Drawing.Color.OrangeRed
        Me.StatBar1.LessThan75 = System.Drawing.Color.Orange
        Me.StatBar1.Location = New System.Drawing.Point(3, 98)
        Me.StatBar1.Name = "StatBar1"
        Me.StatBar1.Percent25 = 0.5!
        Me.StatBar1.Percent50 = 0.25!
        Me.StatBar1.Percent75 = 0.5!
        Me.StatBar1.Size = New System.Drawing.Size(274, 4)
        Me.StatBar1.TabIndex = 0
        Me.StatBar1.Value = 1.0!
        '
        'PokeDex_NewsArticle
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.StatBar1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "PokeDex_NewsArticle"
        Me.Size = New System.Drawing.Size(280, 102)
        Me.ResumeLayout(False)

    End Sub

End Class
