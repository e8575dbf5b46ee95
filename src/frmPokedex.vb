''' <summary>
''' Browses pokedexes fetched through PokeApiClient. On load it fetches one page of named pokedex
''' resources synchronously and binds the results to the combo box by name and url. Each selection
''' clears the form, cancels the previous request's token source and awaits the chosen pokedex by
''' url. Only a request whose token is still uncancelled fills in the count, id, name, region,
''' main-series flag, entry list and version groups. Closing the form closes the client.
''' </summary>
Public Class frmPokedex
    Private pokeClient As New PokeApiClient
    ''' <summary>
    ''' The request of the latest selection; a new selection cancels the one before.
    ''' </summary>
    Private selection As New System.Threading.CancellationTokenSource

    Private Sub frmPokedex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboPokedexRegions.DisplayMember = "name"
        cboPokedexRegions.ValueMember = "url"

        Dim cts As New System.Threading.CancellationTokenSource

        Dim pokedexes As NamedApiResourceList(Of Pokedex) = pokeClient.GetNamedResourcePage(Of Pokedex)(cts.Token)

        cboPokedexRegions.DataSource = pokedexes.Results
    End Sub

    Private Sub ClearScreen()
        txtId.Clear()
        txtName.Clear()
        txtRegion.Clear()
        chkMainSeries.Checked = False
        txtCount.Clear()
        ListView1.Items.Clear()
        lstVersionGroups.DataSource = Nothing
    End Sub

    Private Sub frmPokedex_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        pokeClient.Close()
    End Sub

    Private Sub frmPokedex_Closed(sender As Object, e As EventArgs) Handles Me.Closed

    End Sub

    Private Async Sub cboPokedexRegions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPokedexRegions.SelectedIndexChanged
        ClearScreen()
        ' Cancel before replacing the field, so that a slower earlier request sees the
        ' cancellation and neither shows an error nor overwrites the newer result.
        selection.Cancel()
        Dim cts As New System.Threading.CancellationTokenSource
        selection = cts
        Dim pokedex As Pokedex = Nothing
        Try
            pokedex = Await pokeClient.GetResourceByUrlAsync(Of Pokedex)(CStr(cboPokedexRegions.SelectedValue), cts.Token)
        Catch ex As Exception When Not cts.IsCancellationRequested
            MsgBox(ex.Message)
        Catch
            ' A later selection cancelled this one.
        End Try

        ' Only the latest selection fills the form.
        If pokedex IsNot Nothing AndAlso Not cts.IsCancellationRequested Then
            With pokedex
                txtCount.Text = .PokemonEntries.Count
                txtId.Text = .Id
                txtName.Text = .Name
                ' Region may be Nothing, and the box then stays empty from ClearScreen.
                If .Region IsNot Nothing Then
                    txtRegion.Text = .Region.Name
                End If
                chkMainSeries.Checked = .IsMainSeries
                For Each pokeentry As PokemonEntry In .PokemonEntries
                    ' Entry numbers are zero-padded to three digits, so entry 7 shows as 007
                    ' followed by the species name.
                    ListView1.Items.Add($"{Format(pokeentry.EntryNumber, "000")} {pokeentry.PokemonSpecies.Name}")
                Next
                lstVersionGroups.DisplayMember = "Name"
                lstVersionGroups.ValueMember = "Url"
                lstVersionGroups.DataSource = .VersionGroups
            End With
        End If

    End Sub

End Class
