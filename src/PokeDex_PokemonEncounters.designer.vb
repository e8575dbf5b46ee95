Partial Class PokeDex_PokemonEncounters
    Inherits PokeDex_PokePage

    Friend WithEvents pnlScroll As PanelEx
    Friend WithEvents lblBack As LabelEx
    Friend WithEvents lblHome As Label

    Private Sub InitializeComponent()
        Me.lblBack = New LabelEx()
        Me.pnlScroll = New PanelEx()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.pnlScroll.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.White
        Me.lblBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBack.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBack.ForeColor = System.Drawing.Color.Black
        Me.lblBack.Location = New System.Drawing.Point(8, 12)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(25, 22)
        Me.lblBack.TabIndex = 9
        Me.lblBack.Text = "←"
        '
        'pnlScroll
        '
        Me.pnlScroll.AutoScroll = True
        Me.pnlScroll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlScroll.BackgroundImage = Global.PokeApiNet.My.Resources.Resources.Pokeball_Overlay_Centered
        Me.pnlScroll.BackgroundImageOffset = New System.Drawing.Point(187, -28)
        Me.pnlScroll.Controls.Add(Me.lblBack)
        Me.pnlScroll.Controls.Add(Me.lblHome)
        Me.pnlScroll.Location = New System.Drawing.Point(0, 0)
        Me.pnlScroll.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlScroll.Size = New System.Drawing.Size(281, 533)
        Me.pnlScroll.TabIndex = 8
        '
        'lblHome
        '
        Me.lblHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHome.BackColor = System.Drawing.Color.Transparent
        Me.lblHome.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.ForeColor = System.Drawing.Color.Black
        Me.lblHome.Location = New System.Drawing.Point(5, 77)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(272, 27)
        Me.lblHome.TabIndex = 10
        Me.lblHome.Text = "Items"
        '
        'PokeDex_PokemonEncounters
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlScroll)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(280, 0)
        Me.MinimumSize = New System.Drawing.Size(280, 533)
        Me.Name = "PokeDex_PokemonEncounters"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.pnlScroll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
