<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PokeDex_Splash1 = New PokeDex_Splash()
        Me.SuspendLayout()
        '
        'PokeDex_Splash1
        '
        Me.PokeDex_Splash1.Animate = False
        Me.PokeDex_Splash1.BackColor = System.Drawing.Color.White
        Me.PokeDex_Splash1.CanNavigateBack = False
        Me.PokeDex_Splash1.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!)
        Me.PokeDex_Splash1.ForeColor = System.Drawing.Color.Black
        Me.PokeDex_Splash1.IncludeInHistory = False
        Me.PokeDex_Splash1.LoadingComplete = False
        Me.PokeDex_Splash1.Location = New System.Drawing.Point(0, 0)
        Me.PokeDex_Splash1.Margin = New System.Windows.Forms.Padding(0)
        Me.PokeDex_Splash1.Name = "PokeDex_Splash1"
        Me.PokeDex_Splash1.Size = New System.Drawing.Size(280, 533)
        Me.PokeDex_Splash1.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(280, 533)
        Me.Controls.Add(Me.PokeDex_Splash1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(280, 533)
        Me.Name = "Form1"
        Me.Text = "PokéDex V3"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PokeDex_Splash1 As PokeDex_Splash
End Class
