<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPokedex
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboPokedexRegions = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtId = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkMainSeries = New System.Windows.Forms.CheckBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstVersionGroups = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cboPokedexRegions
        '
        Me.cboPokedexRegions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPokedexRegions.FormattingEnabled = True
        Me.cboPokedexRegions.Location = New System.Drawing.Point(113, 12)
        Me.cboPokedexRegions.Name = "cboPokedexRegions"
        Me.cboPokedexRegions.Size = New System.Drawing.Size(262, 23)
        Me.cboPokedexRegions.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Choose Pokedex"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(135, 50)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(240, 23)
        Me.txtId.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.UseMnemonic = False
        '
        'chkMainSeries
        '
        Me.chkMainSeries.AutoCheck = False
        Me.chkMainSeries.AutoSize = True
        Me.chkMainSeries.Location = New System.Drawing.Point(135, 79)
        Me.chkMainSeries.Name = "chkMainSeries"
        Me.chkMainSeries.Size = New System.Drawing.Size(97, 19)
        Me.chkMainSeries.TabIndex = 6
        Me.chkMainSeries.Text = "Is Main Series"
        Me.chkMainSeries.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(135, 104)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 23)
        Me.txtName.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(5, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.UseMnemonic = False
        '
        'txtRegion
        '
        Me.txtRegion.Location = New System.Drawing.Point(135, 133)
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.Size = New System.Drawing.Size(240, 23)
        Me.txtRegion.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Region"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.UseMnemonic = False
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.Location = New System.Drawing.Point(391, 12)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(694, 645)
        Me.ListView1.TabIndex = 11
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'txtCount
        '
        Me.txtCount.Location = New System.Drawing.Point(135, 162)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(240, 23)
        Me.txtCount.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Pokemon Count"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.UseMnemonic = False
        '
        'lstVersionGroups
        '
        Me.lstVersionGroups.FormattingEnabled = True
        Me.lstVersionGroups.ItemHeight = 15
        Me.lstVersionGroups.Location = New System.Drawing.Point(135, 191)
        Me.lstVersionGroups.Name = "lstVersionGroups"
        Me.lstVersionGroups.Size = New System.Drawing.Size(240, 64)
        Me.lstVersionGroups.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Game Appearances"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.UseMnemonic = False
        '
        'frmPokedex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1128, 759)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lstVersionGroups)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.txtRegion)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkMainSeries)
        Me.Controls.Add(Me.txtId)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboPokedexRegions)
        Me.Name = "frmPokedex"
        Me.Text = "frmPokedex"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cboPokedexRegions As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtId As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents chkMainSeries As CheckBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRegion As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents txtCount As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lstVersionGroups As ListBox
    Friend WithEvents Label6 As Label
End Class
