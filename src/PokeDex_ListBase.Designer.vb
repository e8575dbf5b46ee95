Partial Class PokeDex_ListBase(Of T As PokeApiNet.ResourceBase)
    Inherits PokeDex_PokePage

    Friend WithEvents LabelEx1 As LabelEx
    Friend WithEvents lblHome As Label
    Friend WithEvents ImageBox1 As ImageBox
    Friend WithEvents btnPrev As RoundedButton
    Friend WithEvents btnNext As RoundedButton
    Friend WithEvents lblBack As LabelEx
    Friend WithEvents pnlScroll As PanelEx

    'NOTE: The following procedure is required by the component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.LabelEx1 = New LabelEx
        Me.lblHome = New System.Windows.Forms.Label
        Me.ImageBox1 = New ImageBox
        Me.btnPrev = New RoundedButton
        Me.btnNext = New RoundedButton
        Me.pnlScroll = New PanelEx
        Me.lblBack = New LabelEx
        Me.pnlScroll.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelEx1
        '
        Me.LabelEx1.BackColor = System.Drawing.Color.Transparent
        Me.LabelEx1.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEx1.ForeColor = System.Drawing.Color.Black
        Me.LabelEx1.Location = New System.Drawing.Point(237, 24)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(25, 22)
        Me.LabelEx1.TabIndex = 12
        Me.LabelEx1.Text = "☰"
        '
        'lblHome
        '
        Me.lblHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHome.BackColor = System.Drawing.Color.Transparent
        Me.lblHome.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.Location = New System.Drawing.Point(5, 77)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(272, 27)
        Me.lblHome.TabIndex = 10
        Me.lblHome.Text = "Items"
        '
        'ImageBox1
        '
        Me.ImageBox1.BackColor = System.Drawing.Color.Transparent
        Me.ImageBox1.BackgroundImage = Global.PokeApiNet.My.Resources.Resources.Pokeball_Overlay_Centered
        Me.ImageBox1.Location = New System.Drawing.Point(175, -44)
        Me.ImageBox1.Name = "ImageBox1"
        Me.ImageBox1.Size = New System.Drawing.Size(150, 150)
        Me.ImageBox1.TabIndex = 11
        '
        'btnPrev
        '
        Me.btnPrev.ButtonColor = System.Drawing.Color.Silver
        Me.btnPrev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrev.FlatBottom = False
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Location = New System.Drawing.Point(10, 112)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Radius = 20.0!
        Me.btnPrev.Size = New System.Drawing.Size(98, 50)
        Me.btnPrev.TabIndex = 8
        Me.btnPrev.Text = "Prev Page"
        Me.btnPrev.Visible = False
        '
        'btnNext
        '
        Me.btnNext.ButtonColor = System.Drawing.Color.Silver
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatBottom = False
        Me.btnNext.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(114, 112)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Radius = 20.0!
        Me.btnNext.Size = New System.Drawing.Size(110, 50)
        Me.btnNext.TabIndex = 9
        Me.btnNext.Text = "Next Page"
        Me.btnNext.Visible = False
        '
        'pnlScroll
        '
        Me.pnlScroll.AutoScroll = True
        Me.pnlScroll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlScroll.BackgroundImage = Global.PokeApiNet.My.Resources.Resources.Pokeball_Overlay_Centered
        Me.pnlScroll.BackgroundImageOffset = New System.Drawing.Point(187, -28)
        Me.pnlScroll.Controls.Add(Me.lblBack)
        Me.pnlScroll.Controls.Add(Me.LabelEx1)
        Me.pnlScroll.Controls.Add(Me.lblHome)
        Me.pnlScroll.Controls.Add(Me.btnPrev)
        Me.pnlScroll.Controls.Add(Me.btnNext)
        Me.pnlScroll.Location = New System.Drawing.Point(0, 0)
        Me.pnlScroll.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(281, 533)
        Me.pnlScroll.TabIndex = 8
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
        Me.lblBack.TabIndex = 7
        Me.lblBack.Text = "←"
        '
        'PokeDex_ListBase
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlScroll)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(280, 0)
        Me.MinimumSize = New System.Drawing.Size(280, 533)
        Me.Name = "PokeDex_ListBase"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.pnlScroll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
