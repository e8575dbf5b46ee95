Partial Class PokeDex_Move
    Inherits PokeDex_PokePage

    Friend WithEvents lblBack As LabelEx
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblDesc As Label
    Friend WithEvents PanelEx1 As PanelEx
    Friend WithEvents Label1 As Label
    Friend WithEvents statAccuracy As StatBar
    Friend WithEvents txtAccuracy As TextBox
    Friend WithEvents lblAccuracy As Label
    Friend WithEvents statPP As StatBar
    Friend WithEvents txtPP As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents statPower As StatBar
    Friend WithEvents txtPower As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtPriority As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lstStatChanges As ListBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtStatChance As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtTurns As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtHits As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtHeal As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtFlinch As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtDrain As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtCritRate As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnCategory As RoundedButton
    Friend WithEvents btnType As RoundedButton
    Friend WithEvents lblAilment As Label
    Friend WithEvents lblHome As Label

    Private Sub InitializeComponent()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.lblBack = New LabelEx()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.PanelEx1 = New PanelEx()
        Me.lblAilment = New System.Windows.Forms.Label()
        Me.btnCategory = New RoundedButton()
        Me.btnType = New RoundedButton()
        Me.txtStatChance = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTurns = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtHits = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtHeal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtFlinch = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDrain = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCritRate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstStatChanges = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.statPP = New StatBar()
        Me.txtPP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.statPower = New StatBar()
        Me.txtPower = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.statAccuracy = New StatBar()
        Me.txtAccuracy = New System.Windows.Forms.TextBox()
        Me.lblAccuracy = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHome
        '
        Me.lblHome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHome.BackColor = System.Drawing.Color.Transparent
        Me.lblHome.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.Location = New System.Drawing.Point(3, 65)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(274, 27)
        Me.lblHome.TabIndex = 2
        Me.lblHome.Text = "Move"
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
        Me.lblBack.TabIndex = 9
        Me.lblBack.Text = "←"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblDesc, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelEx1, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 95)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(273, 430)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDesc.Location = New System.Drawing.Point(3, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(267, 19)
        Me.lblDesc.TabIndex = 0
        Me.lblDesc.Text = "Label1"
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.lblAilment)
        Me.PanelEx1.Controls.Add(Me.btnCategory)
        Me.PanelEx1.Controls.Add(Me.btnType)
        Me.PanelEx1.Controls.Add(Me.txtStatChance)
        Me.PanelEx1.Controls.Add(Me.Label13)
        Me.PanelEx1.Controls.Add(Me.txtTurns)
        Me.PanelEx1.Controls.Add(Me.Label12)
        Me.PanelEx1.Controls.Add(Me.txtHits)
        Me.PanelEx1.Controls.Add(Me.Label11)
        Me.PanelEx1.Controls.Add(Me.txtHeal)
        Me.PanelEx1.Controls.Add(Me.Label10)
        Me.PanelEx1.Controls.Add(Me.txtFlinch)
        Me.PanelEx1.Controls.Add(Me.Label9)
        Me.PanelEx1.Controls.Add(Me.txtDrain)
        Me.PanelEx1.Controls.Add(Me.Label8)
        Me.PanelEx1.Controls.Add(Me.txtCritRate)
        Me.PanelEx1.Controls.Add(Me.Label7)
        Me.PanelEx1.Controls.Add(Me.lstStatChanges)
        Me.PanelEx1.Controls.Add(Me.Label6)
        Me.PanelEx1.Controls.Add(Me.txtPriority)
        Me.PanelEx1.Controls.Add(Me.Label5)
        Me.PanelEx1.Controls.Add(Me.statPP)
        Me.PanelEx1.Controls.Add(Me.txtPP)
        Me.PanelEx1.Controls.Add(Me.Label4)
        Me.PanelEx1.Controls.Add(Me.statPower)
        Me.PanelEx1.Controls.Add(Me.txtPower)
        Me.PanelEx1.Controls.Add(Me.Label3)
        Me.PanelEx1.Controls.Add(Me.Label1)
        Me.PanelEx1.Controls.Add(Me.statAccuracy)
        Me.PanelEx1.Controls.Add(Me.txtAccuracy)
        Me.PanelEx1.Controls.Add(Me.lblAccuracy)
        Me.PanelEx1.Location = New System.Drawing.Point(3, 22)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(267, 405)
        Me.PanelEx1.TabIndex = 1
        '
        'lblAilment
        '
        Me.lblAilment.Location = New System.Drawing.Point(9, 349)
        Me.lblAilment.Name = "lblAilment"
        Me.lblAilment.Size = New System.Drawing.Size(255, 56)
        Me.lblAilment.TabIndex = 32
        Me.lblAilment.Text = "% Chance to"
        '
        'btnCategory
        '
        Me.btnCategory.ButtonColor = System.Drawing.Color.Green
        Me.btnCategory.FlatBottom = False
        Me.btnCategory.FlatTop = False
        Me.btnCategory.Location = New System.Drawing.Point(172, 3)
        Me.btnCategory.Name = "btnCategory"
        Me.btnCategory.Radius = 20.0!
        Me.btnCategory.Size = New System.Drawing.Size(92, 24)
        Me.btnCategory.TabIndex = 30
        Me.btnCategory.Text = "Physical"
        '
        'btnType
        '
        Me.btnType.ButtonColor = System.Drawing.Color.Green
        Me.btnType.FlatBottom = False
        Me.btnType.FlatTop = False
        Me.btnType.Location = New System.Drawing.Point(78, 3)
        Me.btnType.Name = "btnType"
        Me.btnType.Radius = 20.0!
        Me.btnType.Size = New System.Drawing.Size(88, 24)
        Me.btnType.TabIndex = 29
        Me.btnType.Text = "Physical"
        '
        'txtStatChance
        '
        Me.txtStatChance.Location = New System.Drawing.Point(210, 279)
        Me.txtStatChance.Name = "txtStatChance"
        Me.txtStatChance.Size = New System.Drawing.Size(44, 25)
        Me.txtStatChance.TabIndex = 28
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(138, 285)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 19)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Stat %"
        '
        'txtTurns
        '
        Me.txtTurns.Location = New System.Drawing.Point(210, 248)
        Me.txtTurns.Name = "txtTurns"
        Me.txtTurns.Size = New System.Drawing.Size(44, 25)
        Me.txtTurns.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(138, 254)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 19)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Turns"
        '
        'txtHits
        '
        Me.txtHits.Location = New System.Drawing.Point(210, 217)
        Me.txtHits.Name = "txtHits"
        Me.txtHits.Size = New System.Drawing.Size(44, 25)
        Me.txtHits.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(138, 223)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 19)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Hits"
        '
        'txtHeal
        '
        Me.txtHeal.Location = New System.Drawing.Point(82, 310)
        Me.txtHeal.Name = "txtHeal"
        Me.txtHeal.Size = New System.Drawing.Size(44, 25)
        Me.txtHeal.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 316)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 19)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Heal"
        '
        'txtFlinch
        '
        Me.txtFlinch.Location = New System.Drawing.Point(82, 279)
        Me.txtFlinch.Name = "txtFlinch"
        Me.txtFlinch.Size = New System.Drawing.Size(44, 25)
        Me.txtFlinch.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 285)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 19)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Flinch %"
        '
        'txtDrain
        '
        Me.txtDrain.Location = New System.Drawing.Point(82, 248)
        Me.txtDrain.Name = "txtDrain"
        Me.txtDrain.Size = New System.Drawing.Size(44, 25)
        Me.txtDrain.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 254)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 19)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Drain"
        '
        'txtCritRate
        '
        Me.txtCritRate.Location = New System.Drawing.Point(80, 219)
        Me.txtCritRate.Name = "txtCritRate"
        Me.txtCritRate.Size = New System.Drawing.Size(44, 25)
        Me.txtCritRate.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 19)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Crit Rate"
        '
        'lstStatChanges
        '
        Me.lstStatChanges.FormattingEnabled = True
        Me.lstStatChanges.ItemHeight = 19
        Me.lstStatChanges.Location = New System.Drawing.Point(78, 131)
        Me.lstStatChanges.Name = "lstStatChanges"
        Me.lstStatChanges.ScrollAlwaysVisible = True
        Me.lstStatChanges.Size = New System.Drawing.Size(189, 80)
        Me.lstStatChanges.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 55)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Stat Changes"
        '
        'txtPriority
        '
        Me.txtPriority.Location = New System.Drawing.Point(78, 100)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.Size = New System.Drawing.Size(34, 25)
        Me.txtPriority.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 19)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Priority"
        '
        'statPP
        '
        Me.statPP.LessThan100 = System.Drawing.Color.Green
        Me.statPP.LessThan25 = System.Drawing.Color.Red
        Me.statPP.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statPP.LessThan75 = System.Drawing.Color.Orange
        Me.statPP.Location = New System.Drawing.Point(117, 33)
        Me.statPP.Name = "statPP"
        Me.statPP.Percent25 = 0.5!
        Me.statPP.Percent50 = 0.25!
        Me.statPP.Percent75 = 0.5!
        Me.statPP.Size = New System.Drawing.Size(150, 25)
        Me.statPP.TabIndex = 10
        Me.statPP.Value = 0!
        '
        'txtPP
        '
        Me.txtPP.Location = New System.Drawing.Point(78, 33)
        Me.txtPP.Name = "txtPP"
        Me.txtPP.Size = New System.Drawing.Size(34, 25)
        Me.txtPP.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 19)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "PP"
        '
        'statPower
        '
        Me.statPower.LessThan100 = System.Drawing.Color.Green
        Me.statPower.LessThan25 = System.Drawing.Color.Red
        Me.statPower.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statPower.LessThan75 = System.Drawing.Color.Orange
        Me.statPower.Location = New System.Drawing.Point(117, 55)
        Me.statPower.Name = "statPower"
        Me.statPower.Percent25 = 0.5!
        Me.statPower.Percent50 = 0.25!
        Me.statPower.Percent75 = 0.5!
        Me.statPower.Size = New System.Drawing.Size(150, 25)
        Me.statPower.TabIndex = 7
        Me.statPower.Value = 0!
        '
        'txtPower
        '
        Me.txtPower.Location = New System.Drawing.Point(78, 55)
        Me.txtPower.Name = "txtPower"
        Me.txtPower.Size = New System.Drawing.Size(34, 25)
        Me.txtPower.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Power"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Type"
        '
        'statAccuracy
        '
        Me.statAccuracy.LessThan100 = System.Drawing.Color.Green
        Me.statAccuracy.LessThan25 = System.Drawing.Color.Red
        Me.statAccuracy.LessThan50 = System.Drawing.Color.OrangeRed
        Me.statAccuracy.LessThan75 = System.Drawing.Color.Orange
        Me.statAccuracy.Location = New System.Drawing.Point(117, 74)
        Me.statAccuracy.Name = "statAccuracy"
        Me.statAccuracy.Percent25 = 0.5!
        Me.statAccuracy.Percent50 = 0.25!
        Me.statAccuracy.Percent75 = 0.5!
        Me.statAccuracy.Size = New System.Drawing.Size(150, 25)
        Me.statAccuracy.TabIndex = 2
        Me.statAccuracy.Value = 0!
        '
        'txtAccuracy
        '
        Me.txtAccuracy.Location = New System.Drawing.Point(78, 74)
        Me.txtAccuracy.Name = "txtAccuracy"
        Me.txtAccuracy.Size = New System.Drawing.Size(34, 25)
        Me.txtAccuracy.TabIndex = 1
        '
        'lblAccuracy
        '
        Me.lblAccuracy.AutoSize = True
        Me.lblAccuracy.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccuracy.Location = New System.Drawing.Point(6, 77)
        Me.lblAccuracy.Name = "lblAccuracy"
        Me.lblAccuracy.Size = New System.Drawing.Size(69, 19)
        Me.lblAccuracy.TabIndex = 0
        Me.lblAccuracy.Text = "Accuracy"
        '
        'PokeDex_Move
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblBack)
        Me.Controls.Add(Me.lblHome)
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(280, 0)
        Me.MinimumSize = New System.Drawing.Size(280, 533)
        Me.Name = "PokeDex_Move"
        Me.Size = New System.Drawing.Size(280, 533)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
