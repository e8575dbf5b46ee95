Partial Class PokeDex_Generation
    Inherits PokeDex_PokePage

    Friend WithEvents RoundedButton1 As RoundedButton
    Friend WithEvents lblBack As LabelEx

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.RoundedButton1 = New RoundedButton()
        Me.lblBack = New LabelEx()
        Me.SuspendLayout()
        '
        'RoundedButton1
        '
        Me.RoundedButton1.BackColor = System.Drawing.Color.Silver
        Me.RoundedButton1.ButtonColor = System.Drawing.Color.White
        Me.RoundedButton1.FlatBottom = True
        Me.RoundedButton1.FlatTop = False
        Me.RoundedButton1.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoundedButton1.ForeColor = System.Drawing.Color.Black
        Me.RoundedButton1.HasShadow = False
        Me.RoundedButton1.Location = New System.Drawing.Point(0, 0)
        Me.RoundedButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.RoundedButton1.Name = "RoundedButton1"
        Me.RoundedButton1.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.RoundedButton1.Radius = 30!
        Me.RoundedButton1.Size = New System.Drawing.Size(280, 533)
        Me.RoundedButton1.TabIndex = 0
        Me.RoundedButton1.Text = "Generations"
        Me.RoundedButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.Transparent
        Me.lblBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBack.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBack.ForeColor = System.Drawing.Color.Black
        Me.lblBack.Location = New System.Drawing.Point(8, 12)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(25, 22)
        Me.lblBack.TabIndex = 10
        Me.lblBack.Text = "←"
        '
        'PokeDex_Generation
        '
        Me.Controls.Add(Me.lblBack)
        Me.Controls.Add(Me.RoundedButton1)
        Me.Name = "PokeDex_Generation"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.ResumeLayout(False)

    End Sub

End Class
