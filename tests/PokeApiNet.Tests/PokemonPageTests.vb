Imports System.Reflection

''' <summary>
''' Joins the collection that StandInCollection defines, so one StandInFixture is built before these
''' tests run and its server and settings are shared by them, while xUnit runs tests of one
''' collection one after another.
''' </summary>
<Collection("stand-in")>
Public Class PokemonPageTests
    ''' <summary>
    ''' Fetches the Pokémon with a fresh client before handing it to the form, then waits until
    ''' Form1 shows a PokeDex_Pokemon page and its PokeWait1 is hidden, which every test here treats
    ''' as the page being loaded.
    ''' </summary>
    Private Shared Function OpenPokemon(form As Form1, id As Integer) As PokeDex_Pokemon
        form.LoadPokemon(New PokeApiClient().GetResource(Of Pokemon)(id))
        Dim pokemonPage = Page(Of PokeDex_Pokemon)(form)
        WaitFor(Function() Not pokemonPage.PokeWait1.Visible)
        Return pokemonPage
    End Function

    Private Shared Function Chips(pokemonPage As PokeDex_Pokemon, flowName As String) As String()
        Return pokemonPage.tableBattleMatrix.Controls(flowName).Controls.Cast(Of Control).Select(Function(c) c.Text).OrderBy(Function(t) t).ToArray
    End Function

    ''' <summary>
    ''' Reads a private field by name through reflection, so renaming PokemonOrdered breaks this
    ''' helper.
    ''' </summary>
    Private Shared Function EvolutionNames(item As PokemonEvolutionItem) As String()
        Return DirectCast(PrivateField(item, "PokemonOrdered"), Pokemon()).Select(Function(p) p.Name).ToArray
    End Function

    <Fact>
    Public Sub PokemonPageShowsAboutAndBaseStats()
        Using form = OpenHome()
            Dim pokemonPage = OpenPokemon(form, 1)
            With pokemonPage
                Assert.Equal({"Bulbasaur", "Seed Pokemon", "generation-i"}, {.RoundedButton1.Text, .RoundedButton1.Genus, .RoundedButton1.Generation})
                Assert.Equal({"Grass", "Poison"}, {.btnType1_1.Text, .btnType2_1.Text})
                Assert.Equal("A strange seed was planted on its back at birth. The plant sprouts and grows with this POKeMON.", .lblDesc.Text)
                Assert.Equal({"0.7 m", "6.9 kg", "87.5%", "12.5%"}, {.txtHeight.Text, .txtWeight.Text, .txtMale.Text, .txtFemale.Text})
                Assert.Equal({"Overgrow", "Chlorophyll"}, .lstAbilities.Items.Cast(Of NamedApiResource(Of Ability)).Select(Function(a) a.NameFormatted))
                ' The ability text arrives after the list is filled, so it is polled rather than
                ' asserted at once.
                WaitFor(Function() .lblAbilityDesc.Text = "Strengthens grass moves to inflict 1.5x damage at 1/3 max HP or less.")
                Assert.Equal({"Monster", "Plant"}, .lstEggGroups.Items.Cast(Of NamedApiResource(Of EggGroup)).Select(Function(a) a.NameFormatted))
                Assert.Equal({"45", "64", "50", "Medium Slow", "Grassland", "5,355"}, {.txtCaptureRate.Text, .txtBaseExperience.Text, .txtBaseHappiness.Text, .txtGrowthRate.Text, .txtHabitat.Text, .txtHatchCounter.Text})
                Assert.Equal({"National #001", "Kanto #001"}, .lstGames.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text))

                Assert.Equal({"45", "49", "49", "65", "65", "45"}, {.txtBaseHP.Text, .txtBaseAttack.Text, .txtBaseDefense.Text, .txtBaseSpAtk.Text, .txtBaseSpDef.Text, .txtBaseSpeed.Text})
                ' Precision 3 rounds both sides to three decimals, so 45 / 255 = 0.17647… must
                ' match a bar value that rounds to 0.176.
                Assert.Equal(45 / 255, .statHP.Value, 3)
                Assert.Equal({"Fire", "Flying", "Ice", "Psychic"}, Chips(pokemonPage, "flowBattleMatrix"))
                Assert.Equal({"Electric", "Fairy", "Fighting", "Grass", "Water"}, Chips(pokemonPage, "flowBattleMatrix2"))
                Assert.Null(.tableBattleMatrix.Controls("flowBattleMatrix3"))
                Assert.Equal({"Fairy", "Water"}, Chips(pokemonPage, "flowBattleMatrix4"))
                Assert.Equal({"Bug", "Dragon", "Fire", "Flying", "Ghost", "Poison"}, Chips(pokemonPage, "flowBattleMatrix5"))
                Assert.Equal({"Steel"}, Chips(pokemonPage, "flowBattleMatrix6"))
            End With

            ' Hustle has no English effect, so it shows none.
            Dim togepi = OpenPokemon(form, 175)
            Assert.Equal("Hustle", togepi.lstAbilities.Text)
            ' Pumps messages for half a second so that any late description would have arrived
            ' before the empty text is checked.
            Settle()
            Assert.Equal("", togepi.lblAbilityDesc.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EvolutionTabShowsTheChainAndOpensAPokemonFromIt()
        Using form = OpenHome()
            Dim pokemonPage = OpenPokemon(form, 1)
            Dim item = pokemonPage.flowEvolutionChain.Controls.OfType(Of PokemonEvolutionItem).Single
            Assert.Equal({"bulbasaur", "ivysaur", "venusaur"}, EvolutionNames(item))
            Assert.Equal({"Lv. 16", "Lv. 32"}, PrivateField(item, "LevelOrdered"))
            ' PokemonRect is an indexed property; index 1 is the chain's second entry, ivysaur,
            ' and its value is rounded up to whole pixels.
            Dim ivysaur = Rectangle.Ceiling(item.GetType.GetProperty("PokemonRect", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(item, {1}))
            ' Integer division gives the centre, e.g. X 100 and Width 51 give 125.
            Dim center = New Point(ivysaur.X + ivysaur.Width \ 2, ivysaur.Y + ivysaur.Height \ 2)
            item.GetType.GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item, {New MouseEventArgs(MouseButtons.Left, 1, center.X, center.Y, 0)})
            ' Passes once any page on the form shows Ivysaur as its name.
            WaitFor(Function() form.Controls.OfType(Of PokeDex_Pokemon).Any(Function(p) p.RoundedButton1.Text = "Ivysaur"))

            Dim togepi = OpenPokemon(form, 175).flowEvolutionChain.Controls.OfType(Of PokemonEvolutionItem).Single
            Assert.Equal({"togepi", "togetic"}, EvolutionNames(togepi))
            Assert.Equal({"Happiness 220"}, PrivateField(togepi, "LevelOrdered"))
            ' An empty flow panel means no PokemonEvolutionItem is added for 151.
            Assert.Empty(OpenPokemon(form, 151).flowEvolutionChain.Controls)

            ' One built without its Pokémon paints nothing.
            Using blank As New PokemonEvolutionItem, canvas As New Bitmap(100, 100), g = Graphics.FromImage(canvas)
                ' Nothing is asserted, so the test fails only if OnPaint throws.
                blank.GetType.GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(blank, {New PaintEventArgs(g, New Rectangle(0, 0, 100, 100))})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MovesTabListsEachLearnMethod()
        Using form = OpenHome()
            Dim pokemonPage = OpenPokemon(form, 1)
            ' The lambda is re-evaluated on each call, so it always reads the list as it stands
            ' now.
            Dim moves = Function() pokemonPage.pnlLevelMoves.flow.Controls.OfType(Of PokemonMoveItem).Select(Function(m) DirectCast(PrivateField(m, "_moveData"), Move).Name).ToArray
            Assert.Equal({"growl", "tackle", "vine-whip", "razor-leaf", "solar-beam"}, moves())
            pokemonPage.rdoEgg.Checked = True
            WaitFor(Function() moves().SequenceEqual({"vine-whip"}))
            ' A header chosen while the list is still filling for another one.
            pokemonPage.rdoLevel.Checked = True
            ' Choosing Machine right after Level tests that the earlier load does not leave its
            ' moves behind.
            pokemonPage.rdoMachine.Checked = True
            WaitFor(Function() moves().SequenceEqual({"razor-leaf", "solar-beam"}))
            ' After waiting for requests still under way, the list is checked again so that
            ' results arriving late from the Level load would show up as a failure.
            Settle()
            Assert.Equal({"razor-leaf", "solar-beam"}, moves())
            pokemonPage.rdoOther.Checked = True
            WaitFor(Function() moves().SequenceEqual({"growl"}))
            ' Unchecking a header leaves the others as they are.
            pokemonPage.rdoBaseStats.Checked = False
            ' Unchecking rdoBaseStats does not move the check off rdoAbout, which stays checked.
            Assert.True(pokemonPage.rdoAbout.Checked)

            ' A type badge whose request fails shows the error.
            Dim client As New PokeApiClient
            Dim growl = client.GetResource(Of Move)(45)
            ' Points the move's type at an address where nothing listens, so the badge's request
            ' fails.
            growl.Type.Url = Unreachable & "api/v2/type/1/"
            Using row As New PokemonMoveItem(client, growl, 1) With {.Width = 300}
                ' Clicks at (200, 35) in the 300-wide row; the test passes once a message box
                ' opens, and that box is then closed.
                AwaitMessageBox(Sub() Mouse(row, "OnMouseClick", New Point(200, 35)))
            End Using
        End Using
    End Sub
End Class
