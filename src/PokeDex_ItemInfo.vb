''' <summary>
''' Shows one item's details on a form. LoadItem stores the client, awaits the sprite image, fills
''' the text fields and games list, then rebuilds a four-column grid of attribute buttons below the
''' cost box. Every RoundedButton on the form is removed and disposed first, so a later LoadItem
''' call replaces the previous grid. Clicking the back label passes a cancellable user-closing
''' argument to OnNavigateBack.
''' </summary>
Public Class PokeDex_ItemInfo

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim args As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(args)
        If args.Cancel Then
            Return
        End If
    End Sub

    Dim _client As PokeApiClient

    Public Async Sub LoadItem(client As PokeApiClient, item As Item)
        _client = client

        ImageBox1.BackgroundImage = Await _client.GetImageAsync(item.Sprites.Default, Nothing)

        lblName.Text = item.NameFormatted
        txtCategory.Text = item.Category.NameFormatted
        txtCost.Text = Format(item.Cost, "#,###")
        ' Only the first effect entry is shown. With no entries, the box is emptied.
        txtEffect.Text = If(item.EffectEntries.Count <> 0, item.EffectEntries.FirstOrDefault.Effect, "")
        txtFlingEffect.Text = If(item.FlingEffect Is Nothing, "", item.FlingEffect.NameFormatted)
        txtFlingPower.Text = item.FlingPower
        lstGames.DisplayMember = "NameFormatted"
        lstGames.ValueMember = "Url"
        lstGames.DataSource = item.GameIndices.Select(Function(g) g.Generation).ToArray()

        ' ToArray takes a copy because removing controls while enumerating Controls itself would
        ' break the loop.
        For Each oldButton In Controls.OfType(Of RoundedButton)().ToArray()
            Controls.Remove(oldButton)
            oldButton.Dispose()
        Next

        Dim attribIndex = 0
        For Each attrib In item.Attributes
            Dim column = attribIndex Mod 4
            Dim btn As New RoundedButton()
            btn.Text = attrib.NameFormatted
            btn.Tag = attrib
            btn.Size = New Size(64, 32)
            btn.BackColor = Color.White
            btn.ButtonColor = Color.Pink
            btn.Font = New Font(Font.FontFamily, Font.SizeInPoints * 0.75)
            btn.ForeColor = ForeColor
            With btn
                ' For index 5: column 1, row 5\4 = 1, so x = Width/4 and y = txtCost.Bottom + 20 +
                ' 36.
                .Location = New Drawing.Point(column * (Width / 4), txtCost.Bottom + 20 + (.Height + 4) * (attribIndex \ 4))
            End With
            Controls.Add(btn)
            attribIndex = attribIndex + 1
        Next

    End Sub

End Class
