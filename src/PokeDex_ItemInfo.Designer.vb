Partial Class PokeDex_ItemInfo
    Inherits PokeDex_PokePage

    Private Sub InitializeComponent()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.txtCost = New System.Windows.Forms.TextBox()
        Me.txtEffect = New System.Windows.Forms.TextBox()
        Me.lstGames = New System.Windows.Forms.ListBox()
        Me.txtFlingEffect = New System.Windows.Forms.TextBox()
        Me.txtFlingPower = New System.Windows.Forms.TextBox()
        Me.LabelEx2 = New LabelEx()
        Me.LabelEx1 = New LabelEx()
        Me.lblName = New LabelEx()
        Me.ImageBox1 = New ImageBox()
        Me.Label1 = New LabelEx()
        Me.lblEffect = New LabelEx()
        Me.lblCost = New LabelEx()
        Me.lblBack = New LabelEx()
        Me.lblCategory = New LabelEx()
        Me.imgWatermark = New ImageBox()
        Me.SuspendLayout()
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.Color.White
        Me.txtCategory.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCategory.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategory.ForeColor = System.Drawing.Color.Black
        Me.txtCategory.Location = New System.Drawing.Point(146, 45)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ReadOnly = True
        Me.txtCategory.Size = New System.Drawing.Size(123, 18)
        Me.txtCategory.TabIndex = 1
        Me.txtCategory.WordWrap = False
        '
        'txtCost
        '
        Me.txtCost.BackColor = System.Drawing.Color.White
        Me.txtCost.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCost.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.ForeColor = System.Drawing.Color.Black
        Me.txtCost.Location = New System.Drawing.Point(141, 84)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.ReadOnly = True
        Me.txtCost.Size = New System.Drawing.Size(123, 18)
        Me.txtCost.TabIndex = 3
        Me.txtCost.WordWrap = False
        '
        'txtEffect
        '
        Me.txtEffect.BackColor = System.Drawing.Color.White
        Me.txtEffect.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEffect.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEffect.ForeColor = System.Drawing.Color.Black
        Me.txtEffect.Location = New System.Drawing.Point(74, 247)
        Me.txtEffect.Multiline = True
        Me.txtEffect.Name = "txtEffect"
        Me.txtEffect.ReadOnly = True
        Me.txtEffect.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEffect.Size = New System.Drawing.Size(190, 78)
        Me.txtEffect.TabIndex = 5
        '
        'lstGames
        '
        Me.lstGames.BackColor = System.Drawing.Color.White
        Me.lstGames.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstGames.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGames.ForeColor = System.Drawing.Color.Black
        Me.lstGames.FormattingEnabled = True
        Me.lstGames.ItemHeight = 19
        Me.lstGames.Location = New System.Drawing.Point(74, 331)
        Me.lstGames.Name = "lstGames"
        Me.lstGames.Size = New System.Drawing.Size(190, 76)
        Me.lstGames.TabIndex = 7
        '
        'txtFlingEffect
        '
        Me.txtFlingEffect.BackColor = System.Drawing.Color.White
        Me.txtFlingEffect.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFlingEffect.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlingEffect.ForeColor = System.Drawing.Color.Black
        Me.txtFlingEffect.Location = New System.Drawing.Point(109, 172)
        Me.txtFlingEffect.Name = "txtFlingEffect"
        Me.txtFlingEffect.ReadOnly = True
        Me.txtFlingEffect.Size = New System.Drawing.Size(123, 18)
        Me.txtFlingEffect.TabIndex = 14
        Me.txtFlingEffect.WordWrap = False
        '
        'txtFlingPower
        '
        Me.txtFlingPower.BackColor = System.Drawing.Color.White
        Me.txtFlingPower.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFlingPower.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlingPower.ForeColor = System.Drawing.Color.Black
        Me.txtFlingPower.Location = New System.Drawing.Point(109, 196)
        Me.txtFlingPower.Name = "txtFlingPower"
        Me.txtFlingPower.ReadOnly = True
        Me.txtFlingPower.Size = New System.Drawing.Size(123, 18)
        Me.txtFlingPower.TabIndex = 16
        Me.txtFlingPower.WordWrap = False
        '
        'LabelEx2
        '
        Me.LabelEx2.BackColor = System.Drawing.Color.Transparent
        Me.LabelEx2.Location = New System.Drawing.Point(4, 195)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.Size = New System.Drawing.Size(99, 19)
        Me.LabelEx2.TabIndex = 15
        Me.LabelEx2.Text = "Fling Power"
        '
        'LabelEx1
        '
        Me.LabelEx1.BackColor = System.Drawing.Color.Transparent
        Me.LabelEx1.Location = New System.Drawing.Point(4, 171)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(99, 19)
        Me.LabelEx1.TabIndex = 13
        Me.LabelEx1.Text = "Fling Effect"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(75, 13)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(190, 26)
        Me.lblName.TabIndex = 9
        '
        'ImageBox1
        '
        Me.ImageBox1.BackColor = System.Drawing.Color.Transparent
        Me.ImageBox1.Location = New System.Drawing.Point(8, 37)
        Me.ImageBox1.Name = "ImageBox1"
        Me.ImageBox1.Size = New System.Drawing.Size(60, 60)
        Me.ImageBox1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 331)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 19)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Games"
        '
        'lblEffect
        '
        Me.lblEffect.BackColor = System.Drawing.Color.Transparent
        Me.lblEffect.Location = New System.Drawing.Point(3, 246)
        Me.lblEffect.Name = "lblEffect"
        Me.lblEffect.Size = New System.Drawing.Size(45, 19)
        Me.lblEffect.TabIndex = 4
        Me.lblEffect.Text = "Effect"
        '
        'lblCost
        '
        Me.lblCost.BackColor = System.Drawing.Color.Transparent
        Me.lblCost.Location = New System.Drawing.Point(75, 83)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(37, 19)
        Me.lblCost.TabIndex = 2
        Me.lblCost.Text = "Cost"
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
        'lblCategory
        '
        Me.lblCategory.BackColor = System.Drawing.Color.Transparent
        Me.lblCategory.Location = New System.Drawing.Point(75, 58)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(65, 19)
        Me.lblCategory.TabIndex = 0
        Me.lblCategory.Text = "Category"
        '
        'imgWatermark
        '
        Me.imgWatermark.BackColor = System.Drawing.Color.Transparent
        Me.imgWatermark.BackgroundImage = My.Resources.Pokeball_Overlay_Centered
        Me.imgWatermark.Location = New System.Drawing.Point(-31, -11)
        Me.imgWatermark.Name = "imgWatermark"
        Me.imgWatermark.Size = New System.Drawing.Size(150, 150)
        Me.imgWatermark.TabIndex = 12
        '
        'PokeDex_ItemInfo
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtFlingPower)
        Me.Controls.Add(Me.LabelEx2)
        Me.Controls.Add(Me.txtFlingEffect)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.ImageBox1)
        Me.Controls.Add(Me.lstGames)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEffect)
        Me.Controls.Add(Me.lblEffect)
        Me.Controls.Add(Me.txtCost)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.lblBack)
        Me.Controls.Add(Me.imgWatermark)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "PokeDex_ItemInfo"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblBack As LabelEx
    Friend WithEvents lblCost As LabelEx
    Friend WithEvents lblEffect As LabelEx
    Friend WithEvents Label1 As LabelEx
    Friend WithEvents lblCategory As LabelEx
    Friend WithEvents txtCategory As TextBox
    Friend WithEvents txtCost As TextBox
    Friend WithEvents txtEffect As TextBox
    Friend WithEvents lstGames As ListBox
    Friend WithEvents ImageBox1 As ImageBox
    Friend WithEvents lblName As LabelEx
    Friend WithEvents txtFlingEffect As TextBox
    Friend WithEvents LabelEx1 As LabelEx
    Friend WithEvents txtFlingPower As TextBox
    Friend WithEvents LabelEx2 As LabelEx
    Friend WithEvents imgWatermark As ImageBox
End Class
