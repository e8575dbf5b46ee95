''' <summary>
''' Shows frmPokedex and checks the fields it fills for the chosen entry of its pokedex combo box,
''' since each selection fetches that pokedex and fills the form afterwards. The test covers the
''' first entry, a change to the second, two quick changes in a row, and a data source whose only
''' entry cannot be reached.
''' </summary>
<Collection("stand-in")>
Public Class PokedexFormTests
    <Fact>
    Public Sub PokedexFormShowsTheChosenPokedex()
        Using form As New frmPokedex
            form.Show()
            WaitFor(Function() form.txtName.Text = "national")
            Assert.Equal({"national", "kanto"}, form.cboPokedexRegions.Items.Cast(Of NamedApiResource(Of Pokedex)).Select(Function(p) p.Name))
            ' The national entry has no region, so its region box stays empty.
            Assert.Equal({"1", "9", ""}, {form.txtId.Text, form.txtCount.Text, form.txtRegion.Text})
            form.cboPokedexRegions.SelectedIndex = 1
            WaitFor(Function() form.txtName.Text = "kanto")
            Assert.Equal({"2", "6", "kanto"}, {form.txtId.Text, form.txtCount.Text, form.txtRegion.Text})
            Assert.True(form.chkMainSeries.Checked)
            ' Each entry shows a three-digit number and the name, so 25 appears as 025.
            Assert.Equal({"001 bulbasaur", "002 ivysaur", "003 venusaur", "025 pikachu", "026 raichu", "151 mew"}, form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal({"red-blue", "yellow"}, form.lstVersionGroups.Items.Cast(Of NamedApiResource(Of VersionGroup)).Select(Function(v) v.Name))

            ' Two selections in a row: only the later one fills the form.
            form.cboPokedexRegions.SelectedIndex = 0
            form.cboPokedexRegions.SelectedIndex = 1
            WaitFor(Function() form.txtName.Text = "kanto")
            Settle()
            Assert.Equal({"kanto", "6"}, {form.txtName.Text, form.txtCount.Text})
            Assert.Equal(6, form.ListView1.Items.Count)

            ' A request that fails shows its error, and the form stays open.
            AwaitMessageBox(Sub() form.cboPokedexRegions.DataSource = {New NamedApiResource(Of Pokedex) With {.Name = "gone", .Url = Unreachable & "api/v2/pokedex/9/"}}.ToList)
            Assert.False(form.IsDisposed)
            ' After the failed request the name box is cleared.
            Assert.Equal("", form.txtName.Text)
        End Using
    End Sub
End Class
