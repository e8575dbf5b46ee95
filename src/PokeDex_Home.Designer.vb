Partial Class PokeDex_Home
    Inherits PokeDex_PokePage

    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents ImageBox1 As ImageBox
    Friend WithEvents btnPokedex As RoundedButton
    Friend WithEvents btnMoves As RoundedButton
    Friend WithEvents btnItems As RoundedButton
    Friend WithEvents btnLocations As RoundedButton
    Friend WithEvents NewsArticleList1 As NewsArticleList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.ImageBox1 = New ImageBox()
        Me.btnPokedex = New RoundedButton()
        Me.btnMoves = New RoundedButton()
        Me.btnItems = New RoundedButton()
        Me.btnLocations = New RoundedButton()
        Me.NewsArticleList1 = New NewsArticleList()
        Me.SuspendLayout()
        '
        'lblHome
        '
        Me.lblHome.BackColor = System.Drawing.Color.Transparent
        Me.lblHome.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.Location = New System.Drawing.Point(5, 40)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(200, 27)
        Me.lblHome.TabIndex = 0
        Me.lblHome.Text = "PokéDex"
        '
        'ImageBox1
        '
        Me.ImageBox1.BackColor = System.Drawing.Color.Transparent
        Me.ImageBox1.BackgroundImage = Global.PokeApiNet.My.Resources.Resources.Pokeball_Overlay_Centered
        Me.ImageBox1.Location = New System.Drawing.Point(175, -44)
        Me.ImageBox1.Name = "ImageBox1"
        Me.ImageBox1.Size = New System.Drawing.Size(150, 150)
        Me.ImageBox1.TabIndex = 1
        '
        'btnPokedex
        '
        Me.btnPokedex.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.btnPokedex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPokedex.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPokedex.ForeColor = System.Drawing.Color.White
        Me.btnPokedex.Location = New System.Drawing.Point(7, 90)
        Me.btnPokedex.Name = "btnPokedex"
        Me.btnPokedex.Radius = 20.0!
        Me.btnPokedex.Size = New System.Drawing.Size(130, 60)
        Me.btnPokedex.TabIndex = 2
        Me.btnPokedex.Text = "Pokédex"
        '
        'btnMoves
        '
        Me.btnMoves.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.btnMoves.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMoves.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnMoves.ForeColor = System.Drawing.Color.White
        Me.btnMoves.Location = New System.Drawing.Point(143, 90)
        Me.btnMoves.Name = "btnMoves"
        Me.btnMoves.Radius = 20.0!
        Me.btnMoves.Size = New System.Drawing.Size(130, 60)
        Me.btnMoves.TabIndex = 3
        Me.btnMoves.Text = "Moves"
        '
        'btnItems
        '
        Me.btnItems.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnItems.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnItems.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnItems.ForeColor = System.Drawing.Color.White
        Me.btnItems.Location = New System.Drawing.Point(7, 156)
        Me.btnItems.Name = "btnItems"
        Me.btnItems.Radius = 20.0!
        Me.btnItems.Size = New System.Drawing.Size(130, 60)
        Me.btnItems.TabIndex = 4
        Me.btnItems.Text = "Items"
        '
        'btnLocations
        '
        Me.btnLocations.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnLocations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLocations.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnLocations.ForeColor = System.Drawing.Color.White
        Me.btnLocations.Location = New System.Drawing.Point(143, 156)
        Me.btnLocations.Name = "btnLocations"
        Me.btnLocations.Radius = 20.0!
        Me.btnLocations.Size = New System.Drawing.Size(130, 60)
        Me.btnLocations.TabIndex = 5
        Me.btnLocations.Text = "Locations"
        '
        'NewsArticleList1
        '
        Me.NewsArticleList1.Location = New System.Drawing.Point(0, 226)
        Me.NewsArticleList1.Name = "NewsArticleList1"
        Me.NewsArticleList1.Size = New System.Drawing.Size(280, 307)
        Me.NewsArticleList1.TabIndex = 6
        '
        'PokeDex_Home
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.NewsArticleList1)
        Me.Controls.Add(Me.btnLocations)
        Me.Controls.Add(Me.btnItems)
        Me.Controls.Add(Me.btnMoves)
        Me.Controls.Add(Me.btnPokedex)
        Me.Controls.Add(Me.lblHome)
        Me.Controls.Add(Me.ImageBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PokeDex_Home"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.ResumeLayout(False)

    End Sub

End Class
