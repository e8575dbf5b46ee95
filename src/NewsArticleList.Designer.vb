Partial Class NewsArticleList
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PokeWait1 As PokeWait
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PokeWait1 = New PokeWait()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.MinimumSize = New System.Drawing.Size(50, 96)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(256, 96)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'PokeWait1
        '
        Me.PokeWait1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PokeWait1.BackColor = System.Drawing.Color.White
        Me.PokeWait1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.PokeWait1.ForeColor = System.Drawing.Color.Black
        Me.PokeWait1.Location = New System.Drawing.Point(0, 0)
        Me.PokeWait1.Name = "PokeWait1"
        Me.PokeWait1.Size = New System.Drawing.Size(280, 297)
        Me.PokeWait1.TabIndex = 1
        '
        'NewsArticleList
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PokeWait1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "NewsArticleList"
        Me.Size = New System.Drawing.Size(280, 297)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
