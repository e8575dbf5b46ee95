Partial Class PokeDex_Pokemon
    Inherits PokeDex_PokePage

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PokeDex_Pokemon))
        Me.RoundedButton1 = New PokemonButton()
        Me.btnType2_1 = New RoundedButton()
        Me.btnType1_1 = New RoundedButton()
        Me.ImageBox1 = New ImageBox()
        Me.rdoAbout = New RadioHeader()
        Me.rdoBaseStats = New RadioHeader()
        Me.rdoEvolution = New RadioHeader()
        Me.rdoMoves = New RadioHeader()
        Me.pnlContent = New System.Windows.Forms.Panel()
        Me.lstGames = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFemale = New System.Windows.Forms.TextBox()
        Me.txtMale = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtWeight = New System.Windows.Forms.TextBox()
        Me.lstEggGroups = New System.Windows.Forms.ListBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lstAbilities = New System.Windows.Forms.ListBox()
        Me.lblAbilityDesc = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtHabitat = New System.Windows.Forms.TextBox()
        Me.txtHatchCounter = New System.Windows.Forms.TextBox()
        Me.txtGrowthRate = New System.Windows.Forms.TextBox()
        Me.pnlBaseStats = New System.Windows.Forms.Panel()
        Me.statCaptureRate = New StatBar()
        Me.tableBattleMatrix = New System.Windows.Forms.TableLayoutPanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.statHappiness = New StatBar()
        Me.txtBaseHappiness = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.statSpeed = New StatBar()
        Me.txtBaseSpeed = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.statSpDef = New StatBar()
        Me.statSpAtk = New StatBar()
        Me.statDefense = New StatBar()
        Me.statAttack = New StatBar()
        Me.statHP = New StatBar()
        Me.txtBaseSpDef = New System.Windows.Forms.TextBox()
        Me.txtBaseSpAtk = New System.Windows.Forms.TextBox()
        Me.txtBaseDefense = New System.Windows.Forms.TextBox()
        Me.txtBaseAttack = New System.Windows.Forms.TextBox()
        Me.txtBaseHP = New System.Windows.Forms.TextBox()
        Me.lblBaseSpDef = New System.Windows.Forms.Label()
        Me.lblBaseSpAtk = New System.Windows.Forms.Label()
        Me.lblBaseDefense = New System.Windows.Forms.Label()
        Me.lblBaseAttack = New System.Windows.Forms.Label()
        Me.lblBaseHP = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBaseExperience = New System.Windows.Forms.TextBox()
        Me.txtCaptureRate = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlEvolution = New System.Windows.Forms.Panel()
        Me.flowEvolutionChain = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.RoundedButton2 = New RoundedButton()
        Me.PokeWait1 = New PokeWait()
        Me.lblBack = New LabelEx()
        Me.pnlLevelMoves = New PokeDex_Pokemon_Moves()
        Me.pnlMoves = New PanelEx()
        Me.rdoOther = New RadioHeader()
        Me.rdoMachine = New RadioHeader()
        Me.rdoEgg = New RadioHeader()
        Me.rdoLevel = New RadioHeader()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.pnlAbout = New System.Windows.Forms.Panel()
        Me.pnlAboutBody = New System.Windows.Forms.Panel()
        Me.RoundedButton3 = New RoundedButton()
        Me.pnlBaseStats.SuspendLayout()
        Me.pnlEvolution.SuspendLayout()
        Me.pnlMoves.SuspendLayout()
        Me.pnlAbout.SuspendLayout()
        Me.pnlAboutBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'RoundedButton1
        '
        Me.RoundedButton1.BackgroundImage = CType(resources.GetObject("RoundedButton1.BackgroundImage"), System.Drawing.Image)
        Me.RoundedButton1.ButtonColor = System.Drawing.Color.White
        Me.RoundedButton1.FlatBottom = True
        Me.RoundedButton1.FlatTop = False
        Me.RoundedButton1.Font = New System.Drawing.Font("Microsoft YaHei", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoundedButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RoundedButton1.Generation = Nothing
        Me.RoundedButton1.GenerationRect = New System.Drawing.Rectangle(-220, -38, 220, 12)
        Me.RoundedButton1.GenusFont = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoundedButton1.HasShadow = False
        Me.RoundedButton1.IsBaby = False
        Me.RoundedButton1.IsLegendary = False
        Me.RoundedButton1.IsMythical = False
        Me.RoundedButton1.Location = New System.Drawing.Point(0, 0)
        Me.RoundedButton1.MaxImageSize = New System.Drawing.Size(0, 0)
        Me.RoundedButton1.Name = "RoundedButton1"
        Me.RoundedButton1.Padding = New System.Windows.Forms.Padding(10, 25, 15, 15)
        Me.RoundedButton1.PokeIndex = -1
        Me.RoundedButton1.PokemonImage = Nothing
        Me.RoundedButton1.Radius = 30.0!
        Me.RoundedButton1.Size = New System.Drawing.Size(280, 214)
        Me.RoundedButton1.SubTextPoint = New System.Drawing.Point(16, 75)
        Me.RoundedButton1.TabIndex = 85
        Me.RoundedButton1.Text = "Missingno"
        Me.RoundedButton1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RoundedButton1.Types = Nothing
        '
        'btnType2_1
        '
        Me.btnType2_1.BackColor = System.Drawing.Color.White
        Me.btnType2_1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.btnType2_1.FlatBottom = False
        Me.btnType2_1.FlatTop = False
        Me.btnType2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.btnType2_1.HasShadow = False
        Me.btnType2_1.Location = New System.Drawing.Point(73, 62)
        Me.btnType2_1.Name = "btnType2_1"
        Me.btnType2_1.Radius = 20.0!
        Me.btnType2_1.Size = New System.Drawing.Size(58, 25)
        Me.btnType2_1.TabIndex = 88
        Me.btnType2_1.Text = "Grass"
        Me.btnType2_1.Visible = False
        '
        'btnType1_1
        '
        Me.btnType1_1.BackColor = System.Drawing.Color.White
        Me.btnType1_1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(97, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.btnType1_1.FlatBottom = False
        Me.btnType1_1.FlatTop = False
        Me.btnType1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.btnType1_1.HasShadow = False
        Me.btnType1_1.Location = New System.Drawing.Point(9, 62)
        Me.btnType1_1.Name = "btnType1_1"
        Me.btnType1_1.Radius = 20.0!
        Me.btnType1_1.Size = New System.Drawing.Size(58, 25)
        Me.btnType1_1.TabIndex = 89
        Me.btnType1_1.Text = "Grass"
        Me.btnType1_1.Visible = False
        '
        'ImageBox1
        '
        Me.ImageBox1.BackColor = System.Drawing.Color.Transparent
        Me.ImageBox1.Location = New System.Drawing.Point(50, 88)
        Me.ImageBox1.Name = "ImageBox1"
        Me.ImageBox1.Size = New System.Drawing.Size(167, 158)
        Me.ImageBox1.TabIndex = 94
        '
        'rdoAbout
        '
        Me.rdoAbout.AutoSize = True
        Me.rdoAbout.BackColor = System.Drawing.Color.Transparent
        Me.rdoAbout.Checked = True
        Me.rdoAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoAbout.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAbout.Location = New System.Drawing.Point(0, 228)
        Me.rdoAbout.Name = "rdoAbout"
        Me.rdoAbout.Size = New System.Drawing.Size(64, 26)
        Me.rdoAbout.TabIndex = 95
        Me.rdoAbout.Text = "About"
        '
        'rdoBaseStats
        '
        Me.rdoBaseStats.AutoSize = True
        Me.rdoBaseStats.BackColor = System.Drawing.Color.Transparent
        Me.rdoBaseStats.Checked = False
        Me.rdoBaseStats.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoBaseStats.Location = New System.Drawing.Point(58, 228)
        Me.rdoBaseStats.Name = "rdoBaseStats"
        Me.rdoBaseStats.Size = New System.Drawing.Size(83, 26)
        Me.rdoBaseStats.TabIndex = 96
        Me.rdoBaseStats.Text = "Base Stats"
        '
        'rdoEvolution
        '
        Me.rdoEvolution.AutoSize = True
        Me.rdoEvolution.BackColor = System.Drawing.Color.Transparent
        Me.rdoEvolution.Checked = False
        Me.rdoEvolution.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoEvolution.Location = New System.Drawing.Point(139, 228)
        Me.rdoEvolution.Name = "rdoEvolution"
        Me.rdoEvolution.Size = New System.Drawing.Size(78, 26)
        Me.rdoEvolution.TabIndex = 97
        Me.rdoEvolution.Text = "Evolution"
        '
        'rdoMoves
        '
        Me.rdoMoves.AutoSize = True
        Me.rdoMoves.BackColor = System.Drawing.Color.Transparent
        Me.rdoMoves.Checked = False
        Me.rdoMoves.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoMoves.Location = New System.Drawing.Point(212, 228)
        Me.rdoMoves.Name = "rdoMoves"
        Me.rdoMoves.Size = New System.Drawing.Size(66, 26)
        Me.rdoMoves.TabIndex = 98
        Me.rdoMoves.Text = "Moves"
        '
        'pnlContent
        '
        Me.pnlContent.AutoScroll = True
        Me.pnlContent.Location = New System.Drawing.Point(0, 270)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(280, 264)
        Me.pnlContent.TabIndex = 99
        '
        'lstGames
        '
        Me.lstGames.BackColor = System.Drawing.Color.White
        Me.lstGames.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstGames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstGames.FullRowSelect = True
        Me.lstGames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstGames.HideSelection = False
        Me.lstGames.LabelWrap = False
        Me.lstGames.Location = New System.Drawing.Point(19, 421)
        Me.lstGames.MultiSelect = False
        Me.lstGames.Name = "lstGames"
        Me.lstGames.Size = New System.Drawing.Size(230, 90)
        Me.lstGames.TabIndex = 70
        Me.lstGames.UseCompatibleStateImageBehavior = False
        Me.lstGames.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 150
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 399)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 19)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "Appearances"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(210, 327)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 19)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "steps"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(2, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(63, 19)
        Me.Label21.TabIndex = 67
        Me.Label21.Text = "Abilities"
        '
        'txtFemale
        '
        Me.txtFemale.BackColor = System.Drawing.Color.White
        Me.txtFemale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFemale.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFemale.Location = New System.Drawing.Point(197, 231)
        Me.txtFemale.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtFemale.Name = "txtFemale"
        Me.txtFemale.ReadOnly = True
        Me.txtFemale.Size = New System.Drawing.Size(40, 18)
        Me.txtFemale.TabIndex = 56
        Me.txtFemale.WordWrap = False
        '
        'txtMale
        '
        Me.txtMale.BackColor = System.Drawing.Color.White
        Me.txtMale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMale.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMale.Location = New System.Drawing.Point(128, 231)
        Me.txtMale.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.txtMale.Name = "txtMale"
        Me.txtMale.ReadOnly = True
        Me.txtMale.Size = New System.Drawing.Size(40, 18)
        Me.txtMale.TabIndex = 55
        Me.txtMale.WordWrap = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(15, 231)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(86, 17)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "Gender"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.UseMnemonic = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(4, 203)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 19)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "Breeding"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.HotPink
        Me.Label32.Location = New System.Drawing.Point(177, 231)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 21)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "♀"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(107, 230)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 21)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "♂"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHeight
        '
        Me.txtHeight.BackColor = System.Drawing.Color.White
        Me.txtHeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHeight.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.Location = New System.Drawing.Point(30, 50)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.ReadOnly = True
        Me.txtHeight.Size = New System.Drawing.Size(97, 18)
        Me.txtHeight.TabIndex = 9
        Me.txtHeight.WordWrap = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(27, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 20)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Height"
        Me.Label4.UseMnemonic = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(125, 27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(62, 20)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Weight"
        Me.Label31.UseMnemonic = False
        '
        'txtWeight
        '
        Me.txtWeight.BackColor = System.Drawing.Color.White
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWeight.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.Location = New System.Drawing.Point(126, 50)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.ReadOnly = True
        Me.txtWeight.Size = New System.Drawing.Size(116, 18)
        Me.txtWeight.TabIndex = 15
        Me.txtWeight.WordWrap = False
        '
        'lstEggGroups
        '
        Me.lstEggGroups.BackColor = System.Drawing.Color.White
        Me.lstEggGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstEggGroups.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEggGroups.FormattingEnabled = True
        Me.lstEggGroups.ItemHeight = 19
        Me.lstEggGroups.Location = New System.Drawing.Point(107, 259)
        Me.lstEggGroups.Name = "lstEggGroups"
        Me.lstEggGroups.Size = New System.Drawing.Size(134, 38)
        Me.lstEggGroups.TabIndex = 39
        Me.lstEggGroups.TabStop = False
        Me.lstEggGroups.UseTabStops = False
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(15, 259)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 23)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Egg Groups"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label18.UseMnemonic = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(15, 304)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(86, 17)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "Habitat"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.UseMnemonic = False
        '
        'lstAbilities
        '
        Me.lstAbilities.BackColor = System.Drawing.Color.White
        Me.lstAbilities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstAbilities.FormattingEnabled = True
        Me.lstAbilities.ItemHeight = 19
        Me.lstAbilities.Location = New System.Drawing.Point(19, 120)
        Me.lstAbilities.Name = "lstAbilities"
        Me.lstAbilities.Size = New System.Drawing.Size(108, 76)
        Me.lstAbilities.TabIndex = 17
        '
        'lblAbilityDesc
        '
        Me.lblAbilityDesc.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbilityDesc.ForeColor = System.Drawing.Color.Gray
        Me.lblAbilityDesc.Location = New System.Drawing.Point(128, 120)
        Me.lblAbilityDesc.Name = "lblAbilityDesc"
        Me.lblAbilityDesc.Size = New System.Drawing.Size(125, 80)
        Me.lblAbilityDesc.TabIndex = 18
        Me.lblAbilityDesc.Text = "lblAbilityDesc"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(1, 328)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 17)
        Me.Label24.TabIndex = 56
        Me.Label24.Text = "Hatch Counter"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label24.UseMnemonic = False
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(1, 351)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 17)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Growth Rate"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.UseMnemonic = False
        '
        'txtHabitat
        '
        Me.txtHabitat.BackColor = System.Drawing.Color.White
        Me.txtHabitat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHabitat.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHabitat.Location = New System.Drawing.Point(107, 303)
        Me.txtHabitat.Name = "txtHabitat"
        Me.txtHabitat.ReadOnly = True
        Me.txtHabitat.Size = New System.Drawing.Size(134, 18)
        Me.txtHabitat.TabIndex = 66
        Me.txtHabitat.WordWrap = False
        '
        'txtHatchCounter
        '
        Me.txtHatchCounter.BackColor = System.Drawing.Color.White
        Me.txtHatchCounter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHatchCounter.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHatchCounter.Location = New System.Drawing.Point(107, 327)
        Me.txtHatchCounter.Name = "txtHatchCounter"
        Me.txtHatchCounter.Size = New System.Drawing.Size(97, 18)
        Me.txtHatchCounter.TabIndex = 57
        '
        'txtGrowthRate
        '
        Me.txtGrowthRate.BackColor = System.Drawing.Color.White
        Me.txtGrowthRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGrowthRate.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrowthRate.Location = New System.Drawing.Point(107, 351)
        Me.txtGrowthRate.Name = "txtGrowthRate"
        Me.txtGrowthRate.Size = New System.Drawing.Size(134, 18)
        Me.txtGrowthRate.TabIndex = 61
        '
        'pnlBaseStats
        '
        Me.pnlBaseStats.AutoSize = True
        Me.pnlBaseStats.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlBaseStats.BackColor = System.Drawing.Color.White
        Me.pnlBaseStats.Controls.Add(Me.statCaptureRate)
        Me.pnlBaseStats.Controls.Add(Me.tableBattleMatrix)
        Me.pnlBaseStats.Controls.Add(Me.Label23)
        Me.pnlBaseStats.Controls.Add(Me.statHappiness)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseHappiness)
        Me.pnlBaseStats.Controls.Add(Me.Label15)
        Me.pnlBaseStats.Controls.Add(Me.statSpeed)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseSpeed)
        Me.pnlBaseStats.Controls.Add(Me.Label8)
        Me.pnlBaseStats.Controls.Add(Me.statSpDef)
        Me.pnlBaseStats.Controls.Add(Me.statSpAtk)
        Me.pnlBaseStats.Controls.Add(Me.statDefense)
        Me.pnlBaseStats.Controls.Add(Me.statAttack)
        Me.pnlBaseStats.Controls.Add(Me.statHP)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseSpDef)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseSpAtk)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseDefense)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseAttack)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseHP)
        Me.pnlBaseStats.Controls.Add(Me.lblBaseSpDef)
        Me.pnlBaseStats.Controls.Add(Me.lblBaseSpAtk)
        Me.pnlBaseStats.Controls.Add(Me.lblBaseDefense)
        Me.pnlBaseStats.Controls.Add(Me.lblBaseAttack)
        Me.pnlBaseStats.Controls.Add(Me.lblBaseHP)
        Me.pnlBaseStats.Controls.Add(Me.Label3)
        Me.pnlBaseStats.Controls.Add(Me.txtBaseExperience)
        Me.pnlBaseStats.Controls.Add(Me.txtCaptureRate)
        Me.pnlBaseStats.Controls.Add(Me.Label16)
        Me.pnlBaseStats.Location = New System.Drawing.Point(553, 0)
        Me.pnlBaseStats.MaximumSize = New System.Drawing.Size(260, 0)
        Me.pnlBaseStats.MinimumSize = New System.Drawing.Size(260, 260)
        Me.pnlBaseStats.Name = "pnlBaseStats"
        Me.pnlBaseStats.Size = New System.Drawing.Size(260, 260)
        Me.pnlBaseStats.TabIndex = 101
        Me.pnlBaseStats.Visible = False
        '
        'statCaptureRate
        '
        Me.statCaptureRate.LessThan100 = System.Drawing.Color.Green
        Me.statCaptureRate.LessThan25 = System.Drawing.Color.Red
        Me.statCaptureRate.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statCaptureRate.LessThan75 = System.Drawing.Color.Orange
        Me.statCaptureRate.Location = New System.Drawing.Point(130, 176)
        Me.statCaptureRate.Name = "statCaptureRate"
        Me.statCaptureRate.Percent25 = 0.5!
        Me.statCaptureRate.Percent50 = 0.25!
        Me.statCaptureRate.Percent75 = 0.5!
        Me.statCaptureRate.Size = New System.Drawing.Size(122, 21)
        Me.statCaptureRate.TabIndex = 110
        Me.statCaptureRate.Value = 0.75!
        '
        'tableBattleMatrix
        '
        Me.tableBattleMatrix.AutoSize = True
        Me.tableBattleMatrix.ColumnCount = 1
        Me.tableBattleMatrix.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableBattleMatrix.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableBattleMatrix.Location = New System.Drawing.Point(11, 234)
        Me.tableBattleMatrix.MaximumSize = New System.Drawing.Size(230, 0)
        Me.tableBattleMatrix.MinimumSize = New System.Drawing.Size(230, 12)
        Me.tableBattleMatrix.Name = "tableBattleMatrix"
        Me.tableBattleMatrix.RowCount = 1
        Me.tableBattleMatrix.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableBattleMatrix.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tableBattleMatrix.Size = New System.Drawing.Size(230, 12)
        Me.tableBattleMatrix.TabIndex = 109
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 212)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 19)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "Battle Matrix"
        '
        'statHappiness
        '
        Me.statHappiness.LessThan100 = System.Drawing.Color.Green
        Me.statHappiness.LessThan25 = System.Drawing.Color.Red
        Me.statHappiness.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statHappiness.LessThan75 = System.Drawing.Color.Orange
        Me.statHappiness.Location = New System.Drawing.Point(130, 134)
        Me.statHappiness.Name = "statHappiness"
        Me.statHappiness.Percent25 = 0.5!
        Me.statHappiness.Percent50 = 0.25!
        Me.statHappiness.Percent75 = 0.5!
        Me.statHappiness.Size = New System.Drawing.Size(122, 21)
        Me.statHappiness.TabIndex = 106
        Me.statHappiness.Value = 0.75!
        '
        'txtBaseHappiness
        '
        Me.txtBaseHappiness.BackColor = System.Drawing.Color.White
        Me.txtBaseHappiness.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseHappiness.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseHappiness.Location = New System.Drawing.Point(92, 135)
        Me.txtBaseHappiness.Name = "txtBaseHappiness"
        Me.txtBaseHappiness.ReadOnly = True
        Me.txtBaseHappiness.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseHappiness.TabIndex = 105
        Me.txtBaseHappiness.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseHappiness.WordWrap = False
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(3, 134)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 21)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Happiness"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.UseMnemonic = False
        '
        'statSpeed
        '
        Me.statSpeed.LessThan100 = System.Drawing.Color.Green
        Me.statSpeed.LessThan25 = System.Drawing.Color.Red
        Me.statSpeed.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statSpeed.LessThan75 = System.Drawing.Color.Orange
        Me.statSpeed.Location = New System.Drawing.Point(130, 113)
        Me.statSpeed.Name = "statSpeed"
        Me.statSpeed.Percent25 = 0.5!
        Me.statSpeed.Percent50 = 0.25!
        Me.statSpeed.Percent75 = 0.5!
        Me.statSpeed.Size = New System.Drawing.Size(122, 21)
        Me.statSpeed.TabIndex = 103
        Me.statSpeed.Value = 0.75!
        '
        'txtBaseSpeed
        '
        Me.txtBaseSpeed.BackColor = System.Drawing.Color.White
        Me.txtBaseSpeed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseSpeed.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseSpeed.Location = New System.Drawing.Point(92, 114)
        Me.txtBaseSpeed.Name = "txtBaseSpeed"
        Me.txtBaseSpeed.ReadOnly = True
        Me.txtBaseSpeed.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseSpeed.TabIndex = 102
        Me.txtBaseSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseSpeed.WordWrap = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 21)
        Me.Label8.TabIndex = 101
        Me.Label8.Text = "Speed"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.UseMnemonic = False
        '
        'statSpDef
        '
        Me.statSpDef.LessThan100 = System.Drawing.Color.Green
        Me.statSpDef.LessThan25 = System.Drawing.Color.Red
        Me.statSpDef.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statSpDef.LessThan75 = System.Drawing.Color.Orange
        Me.statSpDef.Location = New System.Drawing.Point(130, 92)
        Me.statSpDef.Name = "statSpDef"
        Me.statSpDef.Percent25 = 0.5!
        Me.statSpDef.Percent50 = 0.25!
        Me.statSpDef.Percent75 = 0.5!
        Me.statSpDef.Size = New System.Drawing.Size(122, 21)
        Me.statSpDef.TabIndex = 100
        Me.statSpDef.Value = 0.75!
        '
        'statSpAtk
        '
        Me.statSpAtk.LessThan100 = System.Drawing.Color.Green
        Me.statSpAtk.LessThan25 = System.Drawing.Color.Red
        Me.statSpAtk.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statSpAtk.LessThan75 = System.Drawing.Color.Orange
        Me.statSpAtk.Location = New System.Drawing.Point(130, 71)
        Me.statSpAtk.Name = "statSpAtk"
        Me.statSpAtk.Percent25 = 0.5!
        Me.statSpAtk.Percent50 = 0.25!
        Me.statSpAtk.Percent75 = 0.5!
        Me.statSpAtk.Size = New System.Drawing.Size(122, 21)
        Me.statSpAtk.TabIndex = 99
        Me.statSpAtk.Value = 0.75!
        '
        'statDefense
        '
        Me.statDefense.LessThan100 = System.Drawing.Color.Green
        Me.statDefense.LessThan25 = System.Drawing.Color.Red
        Me.statDefense.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statDefense.LessThan75 = System.Drawing.Color.Orange
        Me.statDefense.Location = New System.Drawing.Point(130, 50)
        Me.statDefense.Name = "statDefense"
        Me.statDefense.Percent25 = 0.5!
        Me.statDefense.Percent50 = 0.25!
        Me.statDefense.Percent75 = 0.5!
        Me.statDefense.Size = New System.Drawing.Size(122, 21)
        Me.statDefense.TabIndex = 98
        Me.statDefense.Value = 0.75!
        '
        'statAttack
        '
        Me.statAttack.LessThan100 = System.Drawing.Color.Green
        Me.statAttack.LessThan25 = System.Drawing.Color.Red
        Me.statAttack.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statAttack.LessThan75 = System.Drawing.Color.Orange
        Me.statAttack.Location = New System.Drawing.Point(130, 29)
        Me.statAttack.Name = "statAttack"
        Me.statAttack.Percent25 = 0.5!
        Me.statAttack.Percent50 = 0.25!
        Me.statAttack.Percent75 = 0.5!
        Me.statAttack.Size = New System.Drawing.Size(122, 21)
        Me.statAttack.TabIndex = 97
        Me.statAttack.Value = 0.75!
        '
        'statHP
        '
        Me.statHP.LessThan100 = System.Drawing.Color.Green
        Me.statHP.LessThan25 = System.Drawing.Color.Red
        Me.statHP.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statHP.LessThan75 = System.Drawing.Color.Orange
        Me.statHP.Location = New System.Drawing.Point(130, 9)
        Me.statHP.Name = "statHP"
        Me.statHP.Percent25 = 0.5!
        Me.statHP.Percent50 = 0.25!
        Me.statHP.Percent75 = 0.5!
        Me.statHP.Size = New System.Drawing.Size(122, 21)
        Me.statHP.TabIndex = 96
        Me.statHP.Value = 0.75!
        '
        'txtBaseSpDef
        '
        Me.txtBaseSpDef.BackColor = System.Drawing.Color.White
        Me.txtBaseSpDef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseSpDef.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseSpDef.Location = New System.Drawing.Point(92, 93)
        Me.txtBaseSpDef.Name = "txtBaseSpDef"
        Me.txtBaseSpDef.ReadOnly = True
        Me.txtBaseSpDef.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseSpDef.TabIndex = 57
        Me.txtBaseSpDef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseSpDef.WordWrap = False
        '
        'txtBaseSpAtk
        '
        Me.txtBaseSpAtk.BackColor = System.Drawing.Color.White
        Me.txtBaseSpAtk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseSpAtk.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseSpAtk.Location = New System.Drawing.Point(92, 72)
        Me.txtBaseSpAtk.Name = "txtBaseSpAtk"
        Me.txtBaseSpAtk.ReadOnly = True
        Me.txtBaseSpAtk.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseSpAtk.TabIndex = 56
        Me.txtBaseSpAtk.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseSpAtk.WordWrap = False
        '
        'txtBaseDefense
        '
        Me.txtBaseDefense.BackColor = System.Drawing.Color.White
        Me.txtBaseDefense.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseDefense.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseDefense.Location = New System.Drawing.Point(92, 51)
        Me.txtBaseDefense.Name = "txtBaseDefense"
        Me.txtBaseDefense.ReadOnly = True
        Me.txtBaseDefense.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseDefense.TabIndex = 55
        Me.txtBaseDefense.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseDefense.WordWrap = False
        '
        'txtBaseAttack
        '
        Me.txtBaseAttack.BackColor = System.Drawing.Color.White
        Me.txtBaseAttack.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseAttack.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseAttack.Location = New System.Drawing.Point(92, 30)
        Me.txtBaseAttack.Name = "txtBaseAttack"
        Me.txtBaseAttack.ReadOnly = True
        Me.txtBaseAttack.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseAttack.TabIndex = 54
        Me.txtBaseAttack.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseAttack.WordWrap = False
        '
        'txtBaseHP
        '
        Me.txtBaseHP.BackColor = System.Drawing.Color.White
        Me.txtBaseHP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseHP.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseHP.Location = New System.Drawing.Point(92, 10)
        Me.txtBaseHP.Name = "txtBaseHP"
        Me.txtBaseHP.ReadOnly = True
        Me.txtBaseHP.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseHP.TabIndex = 53
        Me.txtBaseHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBaseHP.WordWrap = False
        '
        'lblBaseSpDef
        '
        Me.lblBaseSpDef.Location = New System.Drawing.Point(3, 92)
        Me.lblBaseSpDef.Name = "lblBaseSpDef"
        Me.lblBaseSpDef.Size = New System.Drawing.Size(83, 21)
        Me.lblBaseSpDef.TabIndex = 51
        Me.lblBaseSpDef.Text = "Sp. Def"
        Me.lblBaseSpDef.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseSpDef.UseMnemonic = False
        '
        'lblBaseSpAtk
        '
        Me.lblBaseSpAtk.Location = New System.Drawing.Point(3, 71)
        Me.lblBaseSpAtk.Name = "lblBaseSpAtk"
        Me.lblBaseSpAtk.Size = New System.Drawing.Size(83, 21)
        Me.lblBaseSpAtk.TabIndex = 50
        Me.lblBaseSpAtk.Text = "Sp. Atk"
        Me.lblBaseSpAtk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseSpAtk.UseMnemonic = False
        '
        'lblBaseDefense
        '
        Me.lblBaseDefense.Location = New System.Drawing.Point(3, 50)
        Me.lblBaseDefense.Name = "lblBaseDefense"
        Me.lblBaseDefense.Size = New System.Drawing.Size(83, 21)
        Me.lblBaseDefense.TabIndex = 49
        Me.lblBaseDefense.Text = "Defense"
        Me.lblBaseDefense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseDefense.UseMnemonic = False
        '
        'lblBaseAttack
        '
        Me.lblBaseAttack.Location = New System.Drawing.Point(3, 29)
        Me.lblBaseAttack.Name = "lblBaseAttack"
        Me.lblBaseAttack.Size = New System.Drawing.Size(83, 21)
        Me.lblBaseAttack.TabIndex = 48
        Me.lblBaseAttack.Text = "Attack"
        Me.lblBaseAttack.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseAttack.UseMnemonic = False
        '
        'lblBaseHP
        '
        Me.lblBaseHP.Location = New System.Drawing.Point(3, 9)
        Me.lblBaseHP.Name = "lblBaseHP"
        Me.lblBaseHP.Size = New System.Drawing.Size(83, 21)
        Me.lblBaseHP.TabIndex = 47
        Me.lblBaseHP.Text = "HP"
        Me.lblBaseHP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblBaseHP.UseMnemonic = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 21)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Base Exp"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.UseMnemonic = False
        '
        'txtBaseExperience
        '
        Me.txtBaseExperience.BackColor = System.Drawing.Color.White
        Me.txtBaseExperience.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBaseExperience.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseExperience.Location = New System.Drawing.Point(92, 156)
        Me.txtBaseExperience.Name = "txtBaseExperience"
        Me.txtBaseExperience.Size = New System.Drawing.Size(32, 18)
        Me.txtBaseExperience.TabIndex = 7
        Me.txtBaseExperience.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCaptureRate
        '
        Me.txtCaptureRate.BackColor = System.Drawing.Color.White
        Me.txtCaptureRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCaptureRate.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaptureRate.Location = New System.Drawing.Point(92, 177)
        Me.txtCaptureRate.Name = "txtCaptureRate"
        Me.txtCaptureRate.Size = New System.Drawing.Size(32, 18)
        Me.txtCaptureRate.TabIndex = 35
        Me.txtCaptureRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(7, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 21)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Catch Rate"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.UseMnemonic = False
        '
        'pnlEvolution
        '
        Me.pnlEvolution.AutoSize = True
        Me.pnlEvolution.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlEvolution.BackColor = System.Drawing.Color.White
        Me.pnlEvolution.Controls.Add(Me.flowEvolutionChain)
        Me.pnlEvolution.Controls.Add(Me.Label35)
        Me.pnlEvolution.Location = New System.Drawing.Point(553, 266)
        Me.pnlEvolution.MaximumSize = New System.Drawing.Size(260, 0)
        Me.pnlEvolution.MinimumSize = New System.Drawing.Size(260, 228)
        Me.pnlEvolution.Name = "pnlEvolution"
        Me.pnlEvolution.Size = New System.Drawing.Size(260, 228)
        Me.pnlEvolution.TabIndex = 102
        Me.pnlEvolution.Visible = False
        '
        'flowEvolutionChain
        '
        Me.flowEvolutionChain.AutoSize = True
        Me.flowEvolutionChain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowEvolutionChain.BackColor = System.Drawing.Color.White
        Me.flowEvolutionChain.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowEvolutionChain.Location = New System.Drawing.Point(9, 32)
        Me.flowEvolutionChain.MaximumSize = New System.Drawing.Size(248, 0)
        Me.flowEvolutionChain.MinimumSize = New System.Drawing.Size(248, 58)
        Me.flowEvolutionChain.Name = "flowEvolutionChain"
        Me.flowEvolutionChain.Size = New System.Drawing.Size(248, 58)
        Me.flowEvolutionChain.TabIndex = 55
        Me.flowEvolutionChain.WrapContents = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(16, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 19)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "Evolution Chain"
        '
        'RoundedButton2
        '
        Me.RoundedButton2.BackColor = System.Drawing.Color.White
        Me.RoundedButton2.ButtonColor = System.Drawing.Color.White
        Me.RoundedButton2.FlatBottom = True
        Me.RoundedButton2.FlatTop = False
        Me.RoundedButton2.HasShadow = False
        Me.RoundedButton2.Location = New System.Drawing.Point(0, 214)
        Me.RoundedButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.RoundedButton2.Name = "RoundedButton2"
        Me.RoundedButton2.Radius = 30.0!
        Me.RoundedButton2.Size = New System.Drawing.Size(280, 34)
        Me.RoundedButton2.TabIndex = 104
        '
        'PokeWait1
        '
        Me.PokeWait1.BackColor = System.Drawing.Color.White
        Me.PokeWait1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!)
        Me.PokeWait1.ForeColor = System.Drawing.Color.Black
        Me.PokeWait1.Location = New System.Drawing.Point(9, 12)
        Me.PokeWait1.Name = "PokeWait1"
        Me.PokeWait1.Size = New System.Drawing.Size(271, 519)
        Me.PokeWait1.TabIndex = 0
        '
        'lblBack
        '
        Me.lblBack.BackColor = System.Drawing.Color.Transparent
        Me.lblBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBack.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblBack.Location = New System.Drawing.Point(8, 12)
        Me.lblBack.Name = "lblBack"
        Me.lblBack.Size = New System.Drawing.Size(25, 22)
        Me.lblBack.TabIndex = 105
        Me.lblBack.Text = "←"
        '
        'pnlLevelMoves
        '
        Me.pnlLevelMoves.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLevelMoves.Location = New System.Drawing.Point(0, 34)
        Me.pnlLevelMoves.MaximumSize = New System.Drawing.Size(280, 0)
        Me.pnlLevelMoves.MinimumSize = New System.Drawing.Size(260, 68)
        Me.pnlLevelMoves.Name = "pnlLevelMoves"
        Me.pnlLevelMoves.Size = New System.Drawing.Size(280, 194)
        Me.pnlLevelMoves.TabIndex = 103
        '
        'pnlMoves
        '
        Me.pnlMoves.Controls.Add(Me.rdoOther)
        Me.pnlMoves.Controls.Add(Me.rdoMachine)
        Me.pnlMoves.Controls.Add(Me.rdoEgg)
        Me.pnlMoves.Controls.Add(Me.rdoLevel)
        Me.pnlMoves.Controls.Add(Me.pnlLevelMoves)
        Me.pnlMoves.Location = New System.Drawing.Point(819, 3)
        Me.pnlMoves.MaximumSize = New System.Drawing.Size(280, 0)
        Me.pnlMoves.MinimumSize = New System.Drawing.Size(260, 228)
        Me.pnlMoves.Name = "pnlMoves"
        Me.pnlMoves.Size = New System.Drawing.Size(280, 228)
        Me.pnlMoves.TabIndex = 106
        '
        'rdoOther
        '
        Me.rdoOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoOther.Checked = False
        Me.rdoOther.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoOther.Location = New System.Drawing.Point(211, 1)
        Me.rdoOther.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoOther.Name = "rdoOther"
        Me.rdoOther.Size = New System.Drawing.Size(69, 37)
        Me.rdoOther.TabIndex = 108
        Me.rdoOther.Text = "Other Moves"
        '
        'rdoMachine
        '
        Me.rdoMachine.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rdoMachine.Checked = False
        Me.rdoMachine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoMachine.Location = New System.Drawing.Point(142, 1)
        Me.rdoMachine.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoMachine.Name = "rdoMachine"
        Me.rdoMachine.Size = New System.Drawing.Size(69, 37)
        Me.rdoMachine.TabIndex = 107
        Me.rdoMachine.Text = "Machine Moves"
        '
        'rdoEgg
        '
        Me.rdoEgg.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rdoEgg.Checked = False
        Me.rdoEgg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoEgg.Location = New System.Drawing.Point(72, 1)
        Me.rdoEgg.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoEgg.Name = "rdoEgg"
        Me.rdoEgg.Size = New System.Drawing.Size(69, 37)
        Me.rdoEgg.TabIndex = 105
        Me.rdoEgg.Text = "Egg Moves"
        '
        'rdoLevel
        '
        Me.rdoLevel.Checked = True
        Me.rdoLevel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rdoLevel.Location = New System.Drawing.Point(3, 1)
        Me.rdoLevel.Margin = New System.Windows.Forms.Padding(0)
        Me.rdoLevel.Name = "rdoLevel"
        Me.rdoLevel.Size = New System.Drawing.Size(69, 37)
        Me.rdoLevel.TabIndex = 104
        Me.rdoLevel.Text = "Level Moves"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(3, 4)
        Me.lblDesc.MaximumSize = New System.Drawing.Size(255, 0)
        Me.lblDesc.MinimumSize = New System.Drawing.Size(255, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(255, 19)
        Me.lblDesc.TabIndex = 0
        Me.lblDesc.Text = "Label1"
        Me.lblDesc.UseMnemonic = False
        '
        'pnlAbout
        '
        Me.pnlAbout.AutoSize = True
        Me.pnlAbout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAbout.Controls.Add(Me.pnlAboutBody)
        Me.pnlAbout.Controls.Add(Me.lblDesc)
        Me.pnlAbout.Location = New System.Drawing.Point(289, 0)
        Me.pnlAbout.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.pnlAbout.MinimumSize = New System.Drawing.Size(260, 0)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(262, 543)
        Me.pnlAbout.TabIndex = 1
        '
        'pnlAboutBody
        '
        Me.pnlAboutBody.AutoSize = True
        Me.pnlAboutBody.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAboutBody.BackColor = System.Drawing.Color.White
        Me.pnlAboutBody.Controls.Add(Me.Label4)
        Me.pnlAboutBody.Controls.Add(Me.Label31)
        Me.pnlAboutBody.Controls.Add(Me.lstGames)
        Me.pnlAboutBody.Controls.Add(Me.txtWeight)
        Me.pnlAboutBody.Controls.Add(Me.txtGrowthRate)
        Me.pnlAboutBody.Controls.Add(Me.txtHeight)
        Me.pnlAboutBody.Controls.Add(Me.Label28)
        Me.pnlAboutBody.Controls.Add(Me.lstEggGroups)
        Me.pnlAboutBody.Controls.Add(Me.txtHatchCounter)
        Me.pnlAboutBody.Controls.Add(Me.Label7)
        Me.pnlAboutBody.Controls.Add(Me.Label22)
        Me.pnlAboutBody.Controls.Add(Me.Label18)
        Me.pnlAboutBody.Controls.Add(Me.txtHabitat)
        Me.pnlAboutBody.Controls.Add(Me.Label32)
        Me.pnlAboutBody.Controls.Add(Me.Label21)
        Me.pnlAboutBody.Controls.Add(Me.Label27)
        Me.pnlAboutBody.Controls.Add(Me.Label25)
        Me.pnlAboutBody.Controls.Add(Me.Label33)
        Me.pnlAboutBody.Controls.Add(Me.txtFemale)
        Me.pnlAboutBody.Controls.Add(Me.lstAbilities)
        Me.pnlAboutBody.Controls.Add(Me.Label24)
        Me.pnlAboutBody.Controls.Add(Me.Label34)
        Me.pnlAboutBody.Controls.Add(Me.txtMale)
        Me.pnlAboutBody.Controls.Add(Me.lblAbilityDesc)
        Me.pnlAboutBody.Controls.Add(Me.RoundedButton3)
        Me.pnlAboutBody.Location = New System.Drawing.Point(1, 26)
        Me.pnlAboutBody.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.pnlAboutBody.MinimumSize = New System.Drawing.Size(260, 0)
        Me.pnlAboutBody.Name = "pnlAboutBody"
        Me.pnlAboutBody.Size = New System.Drawing.Size(261, 514)
        Me.pnlAboutBody.TabIndex = 107
        '
        'RoundedButton3
        '
        Me.RoundedButton3.ButtonColor = System.Drawing.Color.White
        Me.RoundedButton3.FlatBottom = False
        Me.RoundedButton3.FlatTop = False
        Me.RoundedButton3.HasShadow = True
        Me.RoundedButton3.Location = New System.Drawing.Point(8, 9)
        Me.RoundedButton3.Name = "RoundedButton3"
        Me.RoundedButton3.Radius = 20.0!
        Me.RoundedButton3.Size = New System.Drawing.Size(250, 76)
        Me.RoundedButton3.TabIndex = 71
        '
        'PokeDex_Pokemon
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PokeWait1)
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.pnlMoves)
        Me.Controls.Add(Me.lblBack)
        Me.Controls.Add(Me.pnlEvolution)
        Me.Controls.Add(Me.pnlBaseStats)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.rdoAbout)
        Me.Controls.Add(Me.rdoBaseStats)
        Me.Controls.Add(Me.rdoEvolution)
        Me.Controls.Add(Me.rdoMoves)
        Me.Controls.Add(Me.ImageBox1)
        Me.Controls.Add(Me.btnType2_1)
        Me.Controls.Add(Me.btnType1_1)
        Me.Controls.Add(Me.RoundedButton1)
        Me.Controls.Add(Me.RoundedButton2)
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.Name = "PokeDex_Pokemon"
        Me.Size = New System.Drawing.Size(291, 533)
        Me.pnlBaseStats.ResumeLayout(False)
        Me.pnlBaseStats.PerformLayout()
        Me.pnlEvolution.ResumeLayout(False)
        Me.pnlEvolution.PerformLayout()
        Me.pnlMoves.ResumeLayout(False)
        Me.pnlAbout.ResumeLayout(False)
        Me.pnlAbout.PerformLayout()
        Me.pnlAboutBody.ResumeLayout(False)
        Me.pnlAboutBody.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnType2_1 As RoundedButton
    Friend WithEvents btnType1_1 As RoundedButton
    Friend WithEvents ImageBox1 As ImageBox
    Friend WithEvents rdoAbout As RadioHeader
    Friend WithEvents rdoBaseStats As RadioHeader
    Friend WithEvents rdoEvolution As RadioHeader
    Friend WithEvents rdoMoves As RadioHeader
    Friend WithEvents pnlContent As System.Windows.Forms.Panel
    Friend WithEvents lstGames As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFemale As System.Windows.Forms.TextBox
    Friend WithEvents txtMale As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents lstEggGroups As System.Windows.Forms.ListBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lstAbilities As System.Windows.Forms.ListBox
    Friend WithEvents lblAbilityDesc As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtHabitat As System.Windows.Forms.TextBox
    Friend WithEvents txtHatchCounter As System.Windows.Forms.TextBox
    Friend WithEvents txtGrowthRate As System.Windows.Forms.TextBox
    Friend WithEvents pnlBaseStats As Panel
    Friend WithEvents statCaptureRate As StatBar
    Friend WithEvents tableBattleMatrix As TableLayoutPanel
    Friend WithEvents Label23 As Label
    Friend WithEvents statHappiness As StatBar
    Friend WithEvents txtBaseHappiness As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents statSpeed As StatBar
    Friend WithEvents txtBaseSpeed As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents statSpDef As StatBar
    Friend WithEvents statSpAtk As StatBar
    Friend WithEvents statDefense As StatBar
    Friend WithEvents statAttack As StatBar
    Friend WithEvents statHP As StatBar
    Friend WithEvents txtBaseSpDef As TextBox
    Friend WithEvents txtBaseSpAtk As TextBox
    Friend WithEvents txtBaseDefense As TextBox
    Friend WithEvents txtBaseAttack As TextBox
    Friend WithEvents txtBaseHP As TextBox
    Friend WithEvents lblBaseSpDef As Label
    Friend WithEvents lblBaseSpAtk As Label
    Friend WithEvents lblBaseDefense As Label
    Friend WithEvents lblBaseAttack As Label
    Friend WithEvents lblBaseHP As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtBaseExperience As TextBox
    Friend WithEvents txtCaptureRate As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents pnlEvolution As Panel
    Friend WithEvents flowEvolutionChain As FlowLayoutPanel
    Friend WithEvents Label35 As Label
    Friend WithEvents RoundedButton2 As RoundedButton
    Friend WithEvents PokeWait1 As PokeWait
    Friend WithEvents lblBack As LabelEx
    Friend WithEvents pnlLevelMoves As PokeDex_Pokemon_Moves
    Friend WithEvents pnlMoves As PanelEx
    Friend WithEvents rdoOther As RadioHeader
    Friend WithEvents rdoMachine As RadioHeader
    Friend WithEvents rdoEgg As RadioHeader
    Friend WithEvents rdoLevel As RadioHeader
    Friend WithEvents lblDesc As Label
    Friend WithEvents pnlAbout As Panel
    Friend WithEvents pnlAboutBody As Panel
    Friend WithEvents RoundedButton3 As RoundedButton
    Friend WithEvents RoundedButton1 As PokemonButton
End Class
