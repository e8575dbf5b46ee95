' Shows one PokeApiNet move on a page: LoadMove copies its name, effect text, type, damage class,
' numeric stats, stat changes and side-effect summary into the controls. Setting the accuracy,
' power and PP text boxes fires their TextChanged handlers, which turn that text into fractions
' for the stat bars. The PP bar depends on the ppMax field, so LoadMove computes ppMax before it
' writes the PP text. Clicking the back label passes a user-closing event to OnNavigateBack.
Partial Public Class PokeDex_Move
    Inherits PokeDex_PokePage

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(move As PokeApiNet.Move)
        ' Runs the designer constructor first so the controls exist before LoadMove fills them.
        Me.New()
        LoadMove(move)
    End Sub

    Private _move As PokeApiNet.Move
    Private ppMax As Integer

    Public Sub LoadMove(move As PokeApiNet.Move)
        _move = move
        With _move
            lblHome.Text = .NameFormatted
            If .EffectChance IsNot Nothing Then
                ' The $effect_chance placeholder in the short effect is replaced by the move's
                ' actual chance value.
                lblDesc.Text = .EffectEntries(0).ShortEffect.Replace("$effect_chance", .EffectChance.Value)
            Else
                lblDesc.Text = .EffectEntries(0).ShortEffect
            End If
            btnType.Text = .Type.NameFormatted
            btnType.ButtonColor = PokemonColor.ColorTypeResolver.ResolveColor(.Type.Name, 255)
            btnCategory.Text = .DamageClass.NameFormatted
            btnCategory.ButtonColor = PokemonColor.ColorTypeResolver.ResolveColor(.DamageClass.Name, 255)
            If .Accuracy IsNot Nothing Then
                txtAccuracy.Text = .Accuracy.Value
            End If
            If .Power IsNot Nothing Then
                txtPower.Text = .Power.Value
            End If
            If .Pp IsNot Nothing Then
                ' ppMax is PP raised by 60 percent and rounded into an Integer, so a PP of 35
                ' gives 56. It must be set before txtPP.Text changes, because the TextChanged
                ' handler divides by it.
                ppMax = .Pp.Value + (.Pp.Value * 0.6)
                txtPP.Text = .Pp.Value
            End If
            lstStatChanges.ValueMember = "Value"
            lstStatChanges.DisplayMember = "Key"
            ' Each entry shows the stat name followed by its change, and keeps the change itself
            ' as the value.
            lstStatChanges.DataSource = .StatChanges.Select(Function(a) New KeyValuePair(Of String, String)(a.Stat.NameFormatted & " " & a.Change, a.Change)).ToList
            txtPriority.Text = .Priority
            txtCritRate.Text = .Meta.CritRate
            txtDrain.Text = .Meta.Drain
            txtFlinch.Text = .Meta.FlinchChance
            txtHeal.Text = .Meta.Healing
            If .Meta.MinHits IsNot Nothing Then
                txtHits.Text = .Meta.MinHits & " - " & .Meta.MaxHits
            End If
            If .Meta.MinTurns IsNot Nothing Then
                txtTurns.Text = .Meta.MinTurns & " - " & .Meta.MaxTurns
            End If
            txtStatChance.Text = .Meta.StatChance
            If .Meta.Category.Name = "ailment" OrElse .Meta.Category.Name = "damage+ailment" Then
                ' An ailment chance of 0 is shown as 100 percent.
                lblAilment.Text = (If(.Meta.AilmentChance = 0, "100", .Meta.AilmentChance)) & "% Chance to " & .Meta.Ailment.NameFormatted
            ElseIf .Meta.Category.Name = "damage+lower" OrElse .Meta.Category.Name = "net-good-stats" Then
                Dim text(.StatChanges.Count - 1) As String
                For i As Integer = 0 To .StatChanges.Count - 1
                    ' Positive changes get a leading plus sign, so a change of 2 reads as "+2"
                    ' followed by the stat's formatted name.
                    text(i) = (If(.StatChanges(i).Change > 0, "+", "")) & .StatChanges(i).Change & " " & .StatChanges(i).Stat.NameFormatted
                Next
                lblAilment.Text = (If(.EffectChance Is Nothing, "100", .EffectChance.Value)) & "% Chance to " & Join(text, ", ")
            Else
                lblAilment.Visible = False
            End If
        End With
    End Sub

    Private Sub txtPP_TextChanged(sender As Object, e As EventArgs) Handles txtPP.TextChanged
        ' With a PP of 35 and a ppMax of 56, the bar fills to 0.625.
        statPP.Value = CDbl(txtPP.Text) / ppMax
    End Sub

    Private Sub txtPower_TextChanged(sender As Object, e As EventArgs) Handles txtPower.TextChanged
        ' Power is scaled against 100, so a power of 120 gives 1.2.
        statPower.Value = CDbl(txtPower.Text) / 100.0
    End Sub

    Private Sub txtAccuracy_TextChanged(sender As Object, e As EventArgs) Handles txtAccuracy.TextChanged
        statAccuracy.Value = CDbl(txtAccuracy.Text) / 100.0
    End Sub

    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim args As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(args)
    End Sub
End Class
