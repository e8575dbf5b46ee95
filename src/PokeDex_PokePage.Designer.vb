Partial Class PokeDex_PokePage
    Inherits UserControl

    Private Sub InitializeComponent()
        SuspendLayout()
        ' 
        ' PokeDex_PokePage
        ' 
        Name = "PokeDex_PokePage"
        Size = New Size(295, 430)
        ResumeLayout(False)
    End Sub

End Class
