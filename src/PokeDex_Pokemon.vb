' Shows one pokemon's details, fetched with a PokeApiNet client, on a page with four overlaid
' panels (about, base stats, evolution, moves) that radio buttons switch between. LoadPokemon
' first resets the page's controls through ClearPokemon and then fills the page in order: header
' and abilities, the move list, species data with the evolution chain, base stats, types with the
' damage table, and finally the artwork. The move list can also be rebuilt by the learn-method
' filter radios. Both kinds of fill share the movesFill token source, and a fill that finds a
' newer source in that field adds no more moves. Clicks on evolution items are re-raised as this
' page's PokemonClick event.
Partial Public Class PokeDex_Pokemon
    Inherits PokeDex_PokePage

    ''' <summary>
    ''' Client kept from the last LoadPokemon call, so that later handlers (the ability lookup and
    ''' the move refill) fetch through the same one.
    ''' </summary>
    Private _client As PokeApiNet.PokeApiClient
    ''' <summary>
    ''' The pokemon last passed to LoadPokemon. The move filter handler rebuilds the list from it
    ''' and does nothing while it is Nothing.
    ''' </summary>
    Private _loadedPokemon As PokeApiNet.Pokemon
    ''' <summary>
    ''' The token source of the latest fill of the move list; an earlier fill stops adding moves.
    ''' </summary>
    Private movesFill As Threading.CancellationTokenSource
    ''' <summary>
    ''' The four content panels are placed at the origin of pnlContent so that they overlay one
    ''' another, and rdoAbout_CheckChanged decides which of them is visible. The wait overlay is
    ''' sized to cover the whole control.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        Me.pnlAbout.Location = Point.Empty
        Me.pnlBaseStats.Location = Point.Empty
        Me.pnlEvolution.Location = Point.Empty
        Me.pnlMoves.Location = Point.Empty

        Me.pnlContent.Controls.Add(pnlAbout)
        Me.pnlContent.Controls.Add(pnlBaseStats)
        Me.pnlContent.Controls.Add(pnlEvolution)
        Me.pnlContent.Controls.Add(pnlMoves)

        PokeWait1.Bounds = New Rectangle(0, 0, Me.Width, Me.Height)
    End Sub

    ''' <summary>
    ''' Keeps the wait overlay covering the whole control after a resize. The Nothing check covers
    ''' size changes raised before InitializeComponent has created the overlay.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        If Me.PokeWait1 IsNot Nothing Then
            Me.PokeWait1.Bounds = New Rectangle(0, 0, Me.Width, Me.Height)
        End If
    End Sub

    ''' <summary>
    ''' Walks Parent's children recursively and resets each known input type to empty; the caller
    ''' passes the root, here Me. txtId is skipped. Radio buttons do not derive from CheckBox, so
    ''' the selected panel and move filter keep their state. Only Panel-derived containers are
    ''' descended into, so controls inside a container such as a GroupBox keep their values.
    ''' </summary>
    Private Sub ClearPokemon(Optional Parent As Control = Nothing)
        ' ChildControl is typed Object by the control collection's enumerator, so the member calls
        ' below are late-bound and each one relies on the TypeOf test before it.
        For Each ChildControl In Parent.Controls
            If ChildControl.name = "txtId" Then
                Continue For
            End If
            ' The order of these tests matters: FlowLayoutPanel and TableLayoutPanel derive from
            ' Panel, so they must come before the Panel branch, or their children would be
            ' recursed into instead of removed and disposed.
            If TypeOf ChildControl Is TextBox Then
                ChildControl.clear
            ElseIf TypeOf ChildControl Is ListBox Then
                ChildControl.datasource = Nothing
            ElseIf TypeOf ChildControl Is CheckBox Then
                ChildControl.checked = False
            ElseIf TypeOf ChildControl Is ComboBox Then
                ChildControl.datasource = Nothing
            ElseIf TypeOf ChildControl Is ListView Then
                ChildControl.items.clear
            ElseIf TypeOf ChildControl Is StatBar Then
                ' StatBar values are fractions, and 0 shows an empty bar.
                ChildControl.value = 0
            ElseIf TypeOf ChildControl Is FlowLayoutPanel Then
                ' Clearing raises ControlRemoved for each evolution item, which unhooks its
                ' PokemonClick handler. The removed items are then freed.
                Dim removed = DirectCast(ChildControl, Control).Controls.Cast(Of Control).ToArray
                ChildControl.controls.clear
                For Each item In removed : item.Dispose() : Next
            ElseIf TypeOf ChildControl Is TableLayoutPanel Then
                With DirectCast(ChildControl, TableLayoutPanel)
                    ' The children are copied to an array first, because Clear empties the
                    ' collection that would otherwise be needed to dispose them.
                    Dim removed = .Controls.Cast(Of Control).ToArray
                    .Controls.Clear()
                    For Each item In removed : item.Dispose() : Next
                    ' RowCount goes back to 0, so that LoadPokemon's row arithmetic for the battle
                    ' table starts from an empty table.
                    .RowCount = 0
                End With
            ElseIf TypeOf ChildControl Is Panel Then
                ' Plain panels are cleared in place, recursing to any depth.
                ClearPokemon(ChildControl)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared by the four page radios. It runs for the radio being unchecked as well as the one
    ''' being checked, and each run sets all four panels' visibility from the current Checked
    ''' states. Layout is suspended so the swap is laid out once, and the scroll position is reset
    ''' so that a newly shown panel starts at its top.
    ''' </summary>
    Private Sub rdoAbout_CheckChanged(sender As Object, e As EventArgs) Handles rdoAbout.CheckChanged, rdoBaseStats.CheckChanged, rdoMoves.CheckChanged, rdoEvolution.CheckChanged
        Me.SuspendLayout()
        pnlAbout.Visible = rdoAbout.Checked
        pnlBaseStats.Visible = rdoBaseStats.Checked
        pnlEvolution.Visible = rdoEvolution.Checked
        pnlMoves.Visible = rdoMoves.Checked
        pnlContent.AutoScrollPosition = Point.Empty
        ImageBox1.Invalidate()
        Me.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Drives the capture-rate bar from the text set by LoadPokemon, scaled as a fraction of 255;
    ''' for example, 45 gives about 0.176. Empty text, as left by ClearPokemon, leaves the bar
    ''' unchanged.
    ''' </summary>
    Private Sub txtCaptureRate_TextChanged(sender As Object, e As EventArgs) Handles txtCaptureRate.TextChanged
        If Not String.IsNullOrEmpty(sender.text) Then
            statCaptureRate.Value = CSng(sender.text) / 255
        End If
    End Sub

    ''' <summary>
    ''' Keeps RoundedButton2's background in step with the header button's colour, which LoadPokemon
    ''' sets from the species colour.
    ''' </summary>
    Private Sub RoundedButton1_ButtonColorChanged(sender As Object, e As EventArgs) Handles RoundedButton1.ButtonColorChanged
        RoundedButton2.BackColor = sender.buttoncolor
    End Sub

    ''' <summary>
    ''' Matches the back label's text colour to the header button, for example black when
    ''' LoadPokemon sees a white species.
    ''' </summary>
    Private Sub RoundedButton1_ForeColorChanged(sender As Object, e As EventArgs) Handles RoundedButton1.ForeColorChanged
        lblBack.ForeColor = sender.forecolor
    End Sub

    ''' <summary>
    ''' Asks the base page to navigate back, passing user-closing arguments that are not cancelled,
    ''' the same shape as a form close request.
    ''' </summary>
    Private Sub lblBack_Click(sender As Object, e As EventArgs) Handles lblBack.Click
        Dim args As New FormClosingEventArgs(CloseReason.UserClosing, False)
        OnNavigateBack(args)
    End Sub

    ''' <summary>
    ''' Every control added to the evolution flow panel is cast to PokemonEvolutionItem, so only
    ''' such items may be added. Each item's click is forwarded through PokeDex_EvolutionClick.
    ''' </summary>
    Private Sub flowEvolutionChain_ControlAdded(sender As Object, e As System.Windows.Forms.ControlEventArgs) Handles flowEvolutionChain.ControlAdded
        AddHandler CType(e.Control, PokemonEvolutionItem).PokemonClick, AddressOf PokeDex_EvolutionClick
    End Sub

    ''' <summary>
    ''' The counterpart of ControlAdded. ClearPokemon's Controls.Clear raises this event for each
    ''' item, so the handlers are removed before the items are disposed.
    ''' </summary>
    Private Sub flowEvolutionChain_ControlRemoved(sender As Object, e As System.Windows.Forms.ControlEventArgs) Handles flowEvolutionChain.ControlRemoved
        RemoveHandler CType(e.Control, PokemonEvolutionItem).PokemonClick, AddressOf PokeDex_EvolutionClick
    End Sub

    ''' <summary>
    ''' Raised with the evolution item as sender when the user picks a pokemon in the evolution
    ''' chain. The args are passed on unchanged from the item.
    ''' </summary>
    Public Event PokemonClick As EventHandler(Of PokeDex_PokeDex.PokemonArgs)

    Private Sub PokeDex_EvolutionClick(sender As Object, e As PokeDex_PokeDex.PokemonArgs)
        RaiseEvent PokemonClick(sender, e)
    End Sub

    ''' <summary>
    ''' The description label resizes with its text, so the body below it is moved to stay 9 pixels
    ''' under it.
    ''' </summary>
    Private Sub lblDesc_SizeChanged(sender As Object, e As EventArgs) Handles lblDesc.SizeChanged
        pnlAboutBody.Top = lblDesc.Height + 9
    End Sub

    ''' <summary>
    ''' Combined damage multipliers keyed by formatted type name. From collects the given types'
    ''' "from" relations and To their "to" relations. Each entry starts at 1 and is multiplied once
    ''' per relation across all given types, so an entry that ends at exactly 1 falls into none of
    ''' LoadPokemon's groups.
    ''' </summary>
    Public Class DamageMatrix
        Public Property [To] As New Dictionary(Of String, Single)
        Public Property From As New Dictionary(Of String, Single)
        Public Sub New(baseType1 As PokeApiNet.Type)
            calc(baseType1)
        End Sub
        ''' <summary>
        ''' Takes the ArrayList of PokeApiNet.Type objects built by LoadPokemon. Each element is
        ''' passed late-bound to calc, so an element of another type fails there. An empty list
        ''' leaves both dictionaries empty.
        ''' </summary>
        Public Sub New(baseType As ArrayList)
            For Each baseTypeRecord In baseType
                calc(baseTypeRecord)
            Next
        End Sub
        ''' <summary>
        ''' Folds one type's relations into the running products: a double relation multiplies by 2,
        ''' a half relation divides by 2, and a no-damage relation multiplies by 0. Multiplication
        ''' commutes, so neither the order of the types nor the order of these loops changes the
        ''' result, and a 0 stays 0. With two types: both double-from X gives From(X) = 4; one
        ''' double-from and one half-from X gives 1; any no-damage-from X gives 0.
        ''' </summary>
        Private Sub calc(baseType As PokeApiNet.Type)
            For Each dt In baseType.DamageRelations.DoubleDamageFrom
                ' A missing key is added as the neutral 1 before the factor is applied.
                If Not From.ContainsKey(dt.NameFormatted) Then From.Add(dt.NameFormatted, 1)
                From(dt.NameFormatted) *= 2
            Next
            For Each dt In baseType.DamageRelations.DoubleDamageTo
                If Not [To].ContainsKey(dt.NameFormatted) Then [To].Add(dt.NameFormatted, 1)
                [To](dt.NameFormatted) *= 2
            Next
            For Each dt In baseType.DamageRelations.HalfDamageFrom
                If Not From.ContainsKey(dt.NameFormatted) Then From.Add(dt.NameFormatted, 1)
                From(dt.NameFormatted) /= 2
            Next
            For Each dt In baseType.DamageRelations.HalfDamageTo
                If Not [To].ContainsKey(dt.NameFormatted) Then [To].Add(dt.NameFormatted, 1)
                [To](dt.NameFormatted) /= 2
            Next
            For Each dt In baseType.DamageRelations.NoDamageFrom
                If Not From.ContainsKey(dt.NameFormatted) Then From.Add(dt.NameFormatted, 1)
                From(dt.NameFormatted) *= 0
            Next
            For Each dt In baseType.DamageRelations.NoDamageTo
                If Not [To].ContainsKey(dt.NameFormatted) Then [To].Add(dt.NameFormatted, 1)
                [To](dt.NameFormatted) *= 0
            Next
        End Sub
        ''' <summary>
        ''' Two-type form; it gives the same result as the list form given those two types.
        ''' </summary>
        Public Sub New(baseType1 As PokeApiNet.Type, baseType2 As PokeApiNet.Type)
            calc(baseType1)
            calc(baseType2)
        End Sub
    End Class
    ''' <summary>
    ''' Fills the page for pokemon using client. As an Async Sub it returns to its caller at the
    ''' first Await, and when called from the UI thread the rest resumes there, so a second call can
    ''' start before the first finishes. Only the move list guards against that, through movesFill.
    ''' Passing Nothing clears the page and hides the wait overlay without loading anything.
    ''' </summary>
    Async Sub LoadPokemon(client As PokeApiNet.PokeApiClient, pokemon As PokeApiNet.Pokemon)
        Me.PokeWait1.Enabled = True
        ' The page is cleared before the new pokemon is stored, so nothing shown from the previous
        ' pokemon remains.
        Me.ClearPokemon(Me)
        Me._loadedPokemon = pokemon
        Me._client = client

        ' A fresh source for each call. Storing it in movesFill marks any earlier fill as stale.
        Dim cancellationTokenSource As New Threading.CancellationTokenSource()
        movesFill = cancellationTokenSource

        If pokemon IsNot Nothing Then
            Me.RoundedButton1.PokeIndex = pokemon.Id
            Me.RoundedButton1.Text = StrConv(pokemon.Name, VbStrConv.ProperCase)

            ' BaseExperience is optional. When it is absent, the box keeps the empty text left by
            ' ClearPokemon.
            If pokemon.BaseExperience.HasValue Then Me.txtBaseExperience.Text = pokemon.BaseExperience.Value
            Me.txtHeight.Text = pokemon.HeightFormatted
            Me.txtWeight.Text = pokemon.WeightFormatted

            'Abilities
            Me.lstAbilities.DisplayMember = "NameFormatted"
            ' The list value is the ability's Url, which lstAbilities_SelectedIndexChanged fetches
            ' when the selection changes.
            Me.lstAbilities.ValueMember = "Url"
            Dim abilities As New ArrayList
            For Each abilityEntry In pokemon.Abilities
                abilities.Add(abilityEntry.Ability)
            Next
            Me.lstAbilities.DataSource = abilities

            'Moves
            Dim moveItems As New Dictionary(Of Integer, PokeApiNet.PokemonMove())
            For Each move As PokemonMove In pokemon.Moves
                Dim levelLearnedAt As Integer = -1
                For Each versionGroup In move.VersionGroupDetails
                    If versionGroup.MoveLearnMethod.Name = "level-up" Or versionGroup.MoveLearnMethod.Name = "form-change" Then
                        levelLearnedAt = versionGroup.LevelLearnedAt
                        Exit For
                    End If
                Next

                If levelLearnedAt > -1 Then
                    If Not moveItems.ContainsKey(levelLearnedAt) Then
                        moveItems.Add(levelLearnedAt, {move})
                    Else
                        ' Grows the level's array by one and stores the move in the new last slot.
                        ReDim Preserve moveItems(levelLearnedAt)(UBound(moveItems(levelLearnedAt)) + 1)
                        moveItems(levelLearnedAt)(UBound(moveItems(levelLearnedAt))) = move
                    End If

                End If
            Next

            ' Levels are taken in ascending order, and moves by formatted name within a level.
            ' Each move's flags collect the learn methods across all its version groups, with
            ' form-change and any unlisted method counting as other.
            For Each levelLearnedAt In moveItems.Keys.OrderBy(Function(n) n)
                For Each moveEntry In moveItems(levelLearnedAt).OrderBy(Function(n) n.Move.NameFormatted)
                    Dim _levelUp As Boolean = False
                    Dim _egg As Boolean = False
                    Dim _machine As Boolean = False
                    Dim _other As Boolean = False

                    For Each versionGroup In moveEntry.VersionGroupDetails
                        Select Case versionGroup.MoveLearnMethod.Name
                            Case "level-up"
                                _levelUp = True
                            Case "egg"
                                _egg = True
                            Case "machine"
                                _machine = True
                            Case Else
                                _other = True
                        End Select
                    Next
                    ' Moves are fetched one at a time. After each await, finding a newer source in
                    ' movesFill makes this fill skip adding, but it keeps iterating and fetching
                    ' to the end.
                    Dim pokeMove = Await _client.GetResourceByUrlAsync(Of PokeApiNet.Move)(moveEntry.Move.Url, cancellationTokenSource.Token)
                    If movesFill IsNot cancellationTokenSource Then Continue For

                    ' A move is added when any checked filter matches one of its flags.
                    If (Me.rdoLevel.Checked And _levelUp) _
                        OrElse (Me.rdoEgg.Checked And _egg) _
                        OrElse (Me.rdoMachine.Checked And _machine) _
                        OrElse (Me.rdoOther.Checked And _other) Then
                        Me.pnlLevelMoves.Add(New PokemonMoveItem(_client, pokeMove, levelLearnedAt))
                    End If
                Next
            Next

            ' The species data feeds the about panel, the evolution chain and the header colour.
            Dim pokemonSpecies = Await Me._client.GetResourceByUrlAsync(Of PokeApiNet.PokemonSpecies)(pokemon.Species.Url, cancellationTokenSource.Token)

            If pokemonSpecies IsNot Nothing Then
                With pokemonSpecies
                    Me.RoundedButton1.Generation = .Generation.Name

                    For Each dexnumber In .PokedexNumbers
                        ' Each entry gets a bold sub-item with its number padded to three digits,
                        ' so 7 becomes #007. The list height is reset to one item row per entry.
                        Me.lstGames.Items.Add(dexnumber.Pokedex.NameFormatted).SubItems.Add("#" & Format(dexnumber.EntryNumber, "000"), Me.ForeColor, Me.BackColor, New Font(Me.Font, FontStyle.Bold))
                        Me.lstGames.Height = Me.lstGames.GetItemRect(0).Height * .PokedexNumbers.Count
                    Next
                    Me.txtBaseHappiness.Text = .BaseHappiness
                    ' Happiness is scaled as a fraction of 255, so 70 gives about 0.27. Setting
                    ' txtCaptureRate just below drives its own bar through
                    ' txtCaptureRate_TextChanged.
                    Me.statHappiness.Value = .BaseHappiness / 255
                    Me.txtCaptureRate.Text = .CaptureRate
                    Me.lstEggGroups.DisplayMember = "NameFormatted"
                    Me.lstEggGroups.ValueMember = "Url"
                    Me.lstEggGroups.DataSource = .EggGroups

                    ' Uses the English genus when there is one, else the first genus in any
                    ' language; with no genera, Genus is left as it was. Count converts to
                    ' Boolean, so any non-zero count is true.
                    Dim genusTable = From genus In .Genera Where genus.Language.Name = "en"
                    If genusTable.Count Then
                        Me.RoundedButton1.Genus = genusTable.First.Genus
                    ElseIf .Genera.Count Then
                        Me.RoundedButton1.Genus = .Genera.First.Genus
                    End If

                    ' Uses the same English-first choice for the description, with empty text when
                    ' there are no entries.
                    Dim flavorTextTable = From flavorText In .FlavorTextEntries Where flavorText.Language.Name = "en"
                    If flavorTextTable.Count Then
                        Me.lblDesc.Text = flavorTextTable.First.FlavorTextFormatted
                    ElseIf .FlavorTextEntries.Count Then
                        Me.lblDesc.Text = .FlavorTextEntries.First.FlavorTextFormatted
                    Else
                        Me.lblDesc.Text = ""
                    End If

                    If .GenderRate = -1 Then
                        'This species is gender- less.
                        Me.txtMale.Text = "--%"
                        Me.txtFemale.Text = "--%"
                    Else
                        If .GenderRate = 0 Then
                            'This species is male only.
                            'Gender rate 0 should mean 0 female, 100% male
                            Me.txtMale.Text = "100%"
                            Me.txtFemale.Text = "0%"
                        Else
                            'Some species bizarrely have 1 female: 7 male ratio. In pokeapi, that's represented by the gender_rate 1 instead of using 0.125 as you'd reasonably expect.
                            Me.txtMale.Text = 100 - .GenderRate / 8 * 100 & "%"
                            Me.txtFemale.Text = .GenderRate / 8 * 100 & "%"
                        End If
                    End If

                    Me.RoundedButton1.IsLegendary = .IsLegendary
                    Me.RoundedButton1.IsBaby = .IsBaby
                    Me.RoundedButton1.IsMythical = .IsMythical

                    If .GrowthRate IsNot Nothing Then Me.txtGrowthRate.Text = .GrowthRate.NameFormatted
                    If .Habitat IsNot Nothing Then Me.txtHabitat.Text = .Habitat.NameFormatted
                    ' Shown as 255 times one more than HatchCounter, with digit grouping;
                    ' HatchCounter 20 gives 5,355.
                    Me.txtHatchCounter.Text = FormatNumber(255 * (.HatchCounter + 1), 0, , , TriState.True)

                    'Evolution Chain
                    Dim _evolutionchain = Await Me._client.GetResourceByUrlAsync(Of PokeApiNet.EvolutionChain)(.EvolutionChain.Url, cancellationTokenSource.Token)
                    ' Builds one evolution item for each branch leaving the chain root. Each item
                    ' holds the base pokemon, one second-stage pokemon and, when present, a
                    ' third-stage one. Each pokemon is looked up by the id of its species.
                    If _evolutionchain IsNot Nothing Then
                        Dim evolutionDetailLabel = ""
                        Dim thirdEvolutionDetailLabel = ""
                        Dim _baseSpecies = _client.GetResourceByUrl(Of PokeApiNet.PokemonSpecies)(_evolutionchain.Chain.Species.Url, cancellationTokenSource.Token)
                        Dim _basePokemon = _client.GetResource(Of PokeApiNet.Pokemon)(_baseSpecies.Id, cancellationTokenSource.Token)

                        Dim evolutionChainLink = _evolutionchain.Chain.EvolvesTo.ToArray
                        For Each evolutionChainItem In evolutionChainLink
                            Dim _secondSpecies = _client.GetResourceByUrl(Of PokeApiNet.PokemonSpecies)(evolutionChainItem.Species.Url, cancellationTokenSource.Token)
                            Dim _secondPokemon = _client.GetResource(Of PokeApiNet.Pokemon)(_secondSpecies.Id, cancellationTokenSource.Token)

                            If evolutionChainItem.EvolutionDetails IsNot Nothing AndAlso evolutionChainItem.EvolutionDetails.Count Then
                                ' The label comes from the branch's first evolution detail.
                                evolutionDetailLabel = evolutionChainItem.EvolutionDetails(0).ToLabel(True)
                            End If

                            Dim _thirdPokemon As PokeApiNet.Pokemon = Nothing
                            ' When a branch has several third-stage entries, each is looked up,
                            ' but only the last one reaches the item.
                            If evolutionChainItem.EvolvesTo IsNot Nothing AndAlso evolutionChainItem.EvolvesTo.Count Then
                                Dim _thirdEvolutionChainLink = evolutionChainItem.EvolvesTo.ToArray
                                For Each thirdEvolutionChainItem In _thirdEvolutionChainLink
                                    _secondSpecies = _client.GetResourceByUrl(Of PokeApiNet.PokemonSpecies)(thirdEvolutionChainItem.Species.Url, cancellationTokenSource.Token)
                                    If thirdEvolutionChainItem.EvolutionDetails IsNot Nothing AndAlso thirdEvolutionChainItem.EvolutionDetails.Count Then
                                        thirdEvolutionDetailLabel = thirdEvolutionChainItem.EvolutionDetails(0).ToLabel(True)
                                    End If
                                    _thirdPokemon = _client.GetResource(Of PokeApiNet.Pokemon)(_secondSpecies.Id, cancellationTokenSource.Token)

                                    If thirdEvolutionChainItem.EvolvesTo IsNot Nothing AndAlso thirdEvolutionChainItem.EvolvesTo.Count Then
                                        MsgBox("Third level?")
                                    End If

                                Next
                            End If

                            ' Adding the item raises flowEvolutionChain_ControlAdded, which hooks
                            ' its click. The item's width is the panel's client width less 65
                            ' pixels.
                            Me.flowEvolutionChain.Controls.Add(New PokemonEvolutionItem(
                                                               _client,
                                                               _basePokemon,
                                                               _secondPokemon,
                                                               _thirdPokemon,
                                                               evolutionDetailLabel,
                                                               thirdEvolutionDetailLabel,
                                                               Await PokemonEvolutionItem.GetImageAsync(Me._client, _basePokemon),
                                                               Await PokemonEvolutionItem.GetImageAsync(Me._client, _secondPokemon),
                                                               Await PokemonEvolutionItem.GetImageAsync(Me._client, _thirdPokemon)) With {
                                                               .Width = Me.flowEvolutionChain.ClientSize.Width - 65,
                                                               .Height = 86,
                                                               .Font = Me.Font,
                                                               .FontSmall = New Font(Me.Font.FontFamily, 9)})
                        Next
                    End If

                    ' The colour is looked up by the species colour name. Yellow is replaced with
                    ' a fixed shade, and white gets black text on the header and type buttons. The
                    ' type buttons take this colour as their background, and the type loop further
                    ' down sets their ButtonColor.
                    Me.RoundedButton1.ButtonColor = System.Drawing.Color.FromName(.Color.Name)
                    If .Color.Name = "yellow" Then Me.RoundedButton1.ButtonColor = System.Drawing.Color.FromArgb(255, 206, 74)
                    If .Color.Name = "white" Then
                        Me.RoundedButton1.ForeColor = Color.Black
                        Me.btnType1_1.ForeColor = Color.Black
                        Me.btnType2_1.ForeColor = Color.Black
                    End If
                    Me.btnType1_1.BackColor = Me.RoundedButton1.ButtonColor
                    Me.btnType2_1.BackColor = Me.RoundedButton1.ButtonColor

                End With
            End If

            ' Each bar is the base stat over a per-stat divisor; attack 95 gives 95 / 190 = 0.5.
            ' Stat names not listed here are ignored.
            For Each pokemonStat In pokemon.Stats
                Select Case pokemonStat.Stat.Name
                    Case "hp"
                        Me.txtBaseHP.Text = pokemonStat.BaseStat
                        Me.statHP.Value = pokemonStat.BaseStat / 255
                    Case "attack"
                        Me.txtBaseAttack.Text = pokemonStat.BaseStat
                        Me.statAttack.Value = pokemonStat.BaseStat / 190
                    Case "defense"
                        Me.txtBaseDefense.Text = pokemonStat.BaseStat
                        Me.statDefense.Value = pokemonStat.BaseStat / 230
                    Case "special-attack"
                        Me.txtBaseSpAtk.Text = pokemonStat.BaseStat
                        Me.statSpAtk.Value = pokemonStat.BaseStat / 194
                    Case "special-defense"
                        Me.txtBaseSpDef.Text = pokemonStat.BaseStat
                        Me.statSpDef.Value = pokemonStat.BaseStat / 230
                    Case "speed"
                        Me.txtBaseSpeed.Text = pokemonStat.BaseStat
                        Me.statSpeed.Value = pokemonStat.BaseStat / 180
                End Select
            Next

            ' Types are taken in slot order, and the button name is built from how many types are
            ' done: with two types, the first fills btnType1_1 and the second btnType2_1.
            ' Me.Controls(name) searches only the direct children of this control. Each type is
            ' then fetched in full for the damage matrix.
            Dim arrPokeType As New ArrayList
            Dim iPokeTypeCount As Integer = pokemon.Types.Count
            For Each pokeType In pokemon.Types.OrderBy(Function(n) n.Slot)
                Dim thisControl = Me.Controls("btnType" & (pokemon.Types.Count - iPokeTypeCount + 1) & "_1")
                With DirectCast(thisControl, RoundedButton)
                    .Text = pokeType.Type.NameFormatted
                    .Visible = True
                    .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(pokeType.Type.Name, 128)
                End With
                iPokeTypeCount -= 1

                Dim currentType = Await Me._client.GetResourceByUrlAsync(Of PokeApiNet.Type)(pokeType.Type.Url, cancellationTokenSource.Token)

                arrPokeType.Add(currentType)
            Next

            ' Weaknesses are From entries above 1, resistances are entries between 0 and 1, and
            ' immunities are entries of exactly 0; the To side is split the same way. Each group
            ' that has entries adds a label row and a flow panel of type buttons in column 1 of
            ' tableBattleMatrix.
            Dim calcMatrix As New DamageMatrix(arrPokeType)

            Dim mtxFromTable = From mtx In calcMatrix.From Where mtx.Value > 1
            If mtxFromTable.Count Then
                ' The first group sets RowCount to 2 and puts its label at row 1 and its buttons
                ' at row 2. Each later group adds 2 rows and uses RowCount - 1 for the label and
                ' RowCount for the buttons. With both weakness and resistance present, the labels
                ' go to rows 1 and 3 and the buttons to rows 2 and 4.
                Me.tableBattleMatrix.RowCount = 2
                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "Weakness To", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                ' A MaximumSize height of 0 means unbounded, so the AutoSize panel keeps the
                ' table's width and wraps its buttons onto more lines.
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}
                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, 2)
            End If

            ' From entries strictly between 0 and 1, for example 0.5 or 0.25, are listed as
            ' resistances.
            mtxFromTable = From mtx In calcMatrix.From Where mtx.Value > 0 AndAlso mtx.Value < 1
            If mtxFromTable.Count Then
                With Me.tableBattleMatrix
                    .RowCount += 2
                End With

                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "Resistant To", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix2", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}

                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, Me.tableBattleMatrix.RowCount)
            End If

            ' From entries of exactly 0 come from a no-damage-from relation on at least one type.
            mtxFromTable = From mtx In calcMatrix.From Where mtx.Value = 0
            If mtxFromTable.Count Then
                With Me.tableBattleMatrix
                    .RowCount += 2
                End With

                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "Immune To", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix3", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}

                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, Me.tableBattleMatrix.RowCount)
            End If

            ' One spacer row holding a blank label separates the From groups above from the To
            ' groups below.
            Me.tableBattleMatrix.RowCount += 1
            Me.tableBattleMatrix.Controls.Add(New Label With {.Text = " ", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount)

            ' The To side runs through the same row arithmetic, continuing from the spacer row.
            mtxFromTable = From mtx In calcMatrix.To Where mtx.Value > 1
            If mtxFromTable.Count Then
                With Me.tableBattleMatrix
                    .RowCount += 2
                End With

                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "Strong Against", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix4", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}

                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, Me.tableBattleMatrix.RowCount)
            End If

            mtxFromTable = From mtx In calcMatrix.To Where mtx.Value > 0 AndAlso mtx.Value < 1
            If mtxFromTable.Count Then
                With Me.tableBattleMatrix
                    .RowCount += 2
                End With

                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "Resistant Against", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix5", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}

                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, Me.tableBattleMatrix.RowCount)
            End If

            ' To entries of 0 are listed under No Effect.
            mtxFromTable = From mtx In calcMatrix.To Where mtx.Value = 0
            If mtxFromTable.Count Then
                With Me.tableBattleMatrix
                    .RowCount += 2
                End With

                Me.tableBattleMatrix.Controls.Add(New Label With {.Text = "No Effect", .Width = Me.tableBattleMatrix.Width}, 1, Me.tableBattleMatrix.RowCount - 1)
                Dim flowBattleMatrix As New FlowLayoutPanel With {.Name = "flowBattleMatrix6", .MaximumSize = New Size(Me.tableBattleMatrix.Width, 0), .Width = Me.tableBattleMatrix.Width, .AutoSize = True}

                For Each mtx In mtxFromTable
                    With flowBattleMatrix.Controls
                        .Add(New RoundedButton With {.Text = mtx.Key, .Size = New Size(58, 25), .ButtonColor = PokeApiNet.PokemonColor.ColorTypeResolver.ResolveColor(mtx.Key, 255)})
                    End With
                Next
                Me.tableBattleMatrix.Controls.Add(flowBattleMatrix, 1, Me.tableBattleMatrix.RowCount)
            End If

            'Images
            Me.ImageBox1.BackgroundImage = Await Me._client.GetImageAsync(pokemon.Sprites.Other.OfficialArtwork.FrontDefault, cancellationTokenSource.Token)
            ' Checking About last shows the about panel through rdoAbout_CheckChanged, when it was
            ' not already checked.
            Me.rdoAbout.Checked = True
        End If

        ' The overlay is hidden after the last section is filled, and also when pokemon is
        ' Nothing.
        Me.PokeWait1.Visible = False
    End Sub

    ''' <summary>
    ''' SelectedValue is the ability Url set as ValueMember in LoadPokemon. An index of -1, as when
    ''' the list is cleared, empties the description.
    ''' </summary>
    Private Async Sub lstAbilities_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAbilities.SelectedIndexChanged
        If Me.lstAbilities.SelectedIndex = -1 Then
            Me.lblAbilityDesc.Text = ""
        Else
            Dim cancellationTokenSource As New Threading.CancellationTokenSource()
            Dim ability = Await Me._client.GetResourceByUrlAsync(Of PokeApiNet.Ability)(Me.lstAbilities.SelectedValue, cancellationTokenSource.Token)
            ' An ability with no English effect entry shows no description.
            Me.lblAbilityDesc.Text = ability.EffectEntries.Where(Function(n) n.Language.Name = "en").FirstOrDefault?.ShortEffect
        End If
    End Sub

    ''' <summary>
    ''' Shared by the four move filter radios. It runs for both the radio losing the check and the
    ''' one gaining it, and only the checked one proceeds, so the unchecking call does nothing.
    ''' Nothing happens before a pokemon has been loaded.
    ''' </summary>
    Private Async Sub rdoLevel_CheckChanged(sender As Object, e As EventArgs) Handles rdoLevel.CheckChanged, rdoEgg.CheckChanged, rdoMachine.CheckChanged, rdoOther.CheckChanged
        If Me._loadedPokemon Is Nothing OrElse Not sender.checked Then Exit Sub

        Dim cancellationTokenSource As New Threading.CancellationTokenSource()
        ' Replacing movesFill makes any fill still running, whether from LoadPokemon or an earlier
        ' switch, stop adding moves.
        movesFill = cancellationTokenSource

        ' Uses the same grouping by level-up or form-change level as LoadPokemon.
        Dim moveItems As New Dictionary(Of Integer, PokeApiNet.PokemonMove())
        For Each move As PokemonMove In Me._loadedPokemon.Moves
            Dim levelLearnedAt As Integer = -1
            For Each versionGroup In move.VersionGroupDetails
                If versionGroup.MoveLearnMethod.Name = "level-up" Or versionGroup.MoveLearnMethod.Name = "form-change" Then
                    levelLearnedAt = versionGroup.LevelLearnedAt
                    Exit For
                End If
            Next

            If levelLearnedAt > -1 Then
                If Not moveItems.ContainsKey(levelLearnedAt) Then
                    moveItems.Add(levelLearnedAt, {move})
                Else
                    ReDim Preserve moveItems(levelLearnedAt)(UBound(moveItems(levelLearnedAt)) + 1)
                    moveItems(levelLearnedAt)(UBound(moveItems(levelLearnedAt))) = move
                End If
            End If
        Next

        ' The list is cleared after grouping and before the first await, so the old moves
        ' disappear at once.
        Me.pnlLevelMoves.Clear()

        For Each levelLearnedAt In moveItems.Keys.OrderBy(Function(n) n)
            For Each moveEntry In moveItems(levelLearnedAt).OrderBy(Function(n) n.Move.NameFormatted)
                Dim _levelUp As Boolean = False
                Dim _egg As Boolean = False
                Dim _machine As Boolean = False
                Dim _other As Boolean = False

                For Each versionGroup In moveEntry.VersionGroupDetails
                    Select Case versionGroup.MoveLearnMethod.Name
                        Case "level-up"
                            _levelUp = True
                        Case "egg"
                            _egg = True
                        Case "machine"
                            _machine = True
                        Case Else
                            _other = True
                    End Select
                Next
                Dim pokeMove = Await Me._client.GetResourceByUrlAsync(Of PokeApiNet.Move)(moveEntry.Move.Url, cancellationTokenSource.Token)
                ' Unlike LoadPokemon's loop, a stale refill here leaves at once instead of
                ' skipping the remaining moves.
                If movesFill IsNot cancellationTokenSource Then Exit Sub

                ' A move is kept when any checked filter matches one of its flags, as in
                ' LoadPokemon.
                If (Me.rdoLevel.Checked And _levelUp) _
                    OrElse (Me.rdoEgg.Checked And _egg) _
                    OrElse (Me.rdoMachine.Checked And _machine) _
                    OrElse (Me.rdoOther.Checked And _other) Then
                    Me.pnlLevelMoves.Add(New PokemonMoveItem(Me._client, pokeMove, levelLearnedAt))
                End If
            Next
        Next
    End Sub

End Class
