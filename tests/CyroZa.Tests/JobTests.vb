''' <summary>One short test for each job in the order the program offers them.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartShowsTheWindowWithItsTabsAndCheckLists()
        Run(Sub(main)
                Assert.Equal("CyroZa v0.5b", main.Text)
                Assert.Equal({"Combat", "Checks"}, main.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
                ' The list has 42 entries, starting DC 5, DC 10, DC 11 and ending DC 50 at index
                ' 41; one DC 5 plus each DC from 10 to 50 would make 1 + 41 = 42.
                Assert.Equal(42, main.cb_DC.Items.Count)
                Assert.Equal({"DC 5", "DC 10", "DC 11"}, main.cb_DC.Items.Cast(Of String)().Take(3).ToArray())
                Assert.Equal("DC 50", main.cb_DC.Items(41))
                ' DC 15 and Spot are the defaults, which the check tests read back as Spot results
                ' against DC 15 without choosing either.
                Assert.Equal("DC 15", main.cb_DC.SelectedItem)
                Assert.Equal("Spot", main.cb_CheckType.SelectedItem)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddCombatantAddsNumberedCopiesInInitiativeOrder()
        Run(Sub(main)
                AddThroughAdder(main, "Goblin", 10, 12, Sub(a)
                                                            a.nup_ac.Value = 15
                                                            a.nup_spot.Value = 4
                                                            a.nup_listen.Value = -1
                                                            ' A count of 3 gives numbered copies with AC 15,
                                                            ' Spot 4 and Listen -1; the negative Listen is read
                                                            ' back on Goblin 2 below.
                                                            a.nup_count.Value = 3
                                                        End Sub)
                AddThroughAdder(main, "Kara", 20, 18, Sub(a) a.chk_PC.Checked = True)
                ' Kara's 18 beats the goblins' 12, so she is the first row; the goblins tie, so
                ' their names are sorted before comparing.
                Assert.Equal("Kara", main.lst_Combatants.Items(0).Text)
                Assert.Equal({"Goblin 1", "Goblin 2", "Goblin 3"}, Names(main.lst_Combatants).Skip(1).OrderBy(Function(n) n).ToArray())
                Assert.Equal(Color.Green, Row(main, "Kara").ForeColor)
                Dim goblin As ListViewItem = Row(main, "Goblin 2")
                Assert.Equal(Color.Red, goblin.ForeColor)
                ' The first five columns are the name, initiative 12, the two HP values of 10 and
                ' AC 15.
                Assert.Equal({"Goblin 2", "12", "10", "10", "15"}, goblin.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(5).Select(Function(s) s.Text).ToArray())
                Assert.Equal(-1, Combatants("Goblin 2").mylisten)
                Assert.False(Application.OpenForms.OfType(Of Adder)().Any(Function(f) f.Visible))
                Assert.True(main.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddCombatantRefusesANameAlreadyFighting()
        Dim message As String = ""
        Run(Sub(main)
                AddThroughAdder(main, "Kara", 20, 18)
                ' WhenMessage is armed inside the second Adder's handler, so its timer starts only
                ' once that Adder is open and catches the message box raised by the duplicate
                ' name.
                AddThroughAdder(main, "Kara", 5, 3, Sub(a) WhenMessage(Sub(text) message = text))
            End Sub)
        Assert.Contains("That player/NPC is already in the fight.", message)
        ' The refused second Kara leaves one combatant, still with Max HP 20 rather than 5.
        Assert.Equal(1, Combatants.Count)
        Assert.Equal(20, Combatants("Kara").myMaxHP)
        message = ""
        Run(Sub(main)
                AddThroughAdder(main, "Goblin", 10, 12, Sub(a) a.nup_count.Value = 2)
                AddThroughAdder(main, "Goblin", 5, 3, Sub(a)
                                                          a.nup_count.Value = 3
                                                          WhenMessage(Sub(text) message = text)
                                                      End Sub)
            End Sub)
        Assert.Contains("That player/NPC is already in the fight.", message)
        ' The two copies from the first batch remain, and none of the second batch's three is
        ' added.
        Assert.Equal(2, Combatants.Count)
    End Sub

    <Fact>
    Public Sub AdderImportFillsTheFieldsFromAPCGFile()
        Dim path As String = KaraPcg()
        Run(Sub(main)
                WhenShown(Of Adder)(Sub(a)
                                        ' The file dialog watcher is armed inside the Adder
                                        ' handler, just before Import opens the dialog, and picks
                                        ' the generated Kara file.
                                        WhenFileDialog(path)
                                        a.btn_Import.PerformClick()
                                        Assert.Equal("Kara", a.txt_Name.Text)
                                        ' 10 + 4 hit points, and five levels at Con 12 (+1).
                                        Assert.Equal(19D, a.nup_hpmax.Value)
                                        ' Ranks 5 and 2 with Wis 9 (-1).
                                        Assert.Equal(4D, a.nup_spot.Value)
                                        Assert.Equal(1D, a.nup_listen.Value)
                                        ' Dex 16 (+3), and a chain shirt (+4, Dex up to +4).
                                        Assert.Equal(3D, a.nup_init.Value)
                                        Assert.Equal(17D, a.nup_ac.Value)
                                    End Sub)
                ' This click opens the Adder that the handler waits for; the handler never presses
                ' the Adder's Add, so WhenShown closes the form afterwards and nobody joins the
                ' fight.
                main.btn_Add.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub AddEventAddsABlackRowWithItsDurationAndRefusesItsNameAgain()
        Dim message As String = ""
        Run(Sub(main)
                ' The same event name is added twice, with durations 2 and then 5; the second must
                ' be refused.
                For Each duration As Integer In {2, 5}
                    WhenShown(Of EventAdder)(Sub(a)
                                                 a.txt_eventname.Text = "Web"
                                                 a.nup_duration.Value = duration
                                                 a.nup_eventinit.Value = 15
                                                 ' The message watcher is set up on the second pass
                                                 ' only, so the first Web goes in without a message.
                                                 If duration = 5 Then WhenMessage(Sub(text) message = text)
                                                 a.btn_Add.PerformClick()
                                             End Sub)
                    main.btn_AddEvent.PerformClick()
                Next
                Dim web As ListViewItem = Row(main, "Web")
                Assert.Equal(Color.Black, web.ForeColor)
                ' Column 1 holds initiative 15 and column 8 holds duration 2, both from the first,
                ' accepted Web.
                Assert.Equal("15", web.SubItems(1).Text)
                Assert.Equal("2", web.SubItems(8).Text)
                Assert.True(main.Enabled)
            End Sub)
        Assert.Contains("That event is already in the fight.", message)
        Assert.True(Combatants("Web").isEvent)
    End Sub

    <Fact>
    Public Sub StartBeginsRoundOneAtTheHighestInitiative()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Bran", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                main.refreshlist()
                main.btn_Start.PerformClick()
                Assert.Equal("1", main.lbl_Round.Text)
                ' Kara and Bran share the top initiative of 18, so both are highlighted and Goblin
                ' at 12 is not; Highlighted sorts names, so Bran comes first.
                Assert.Equal({"Bran", "Kara"}, Highlighted(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub NextInitiativeMovesDownAndAutosaves()
        Dim autosave As String = ""
        Run(Sub(main)
                ' The autosave goes to the program's directory; deleting it first means the load
                ' after Run can only find two combatants if Next wrote the file.
                autosave = Global.CyroZa.My.MyProject.Application.Info.DirectoryPath & "/autosave.twf"
                IO.File.Delete(autosave)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                main.refreshlist()
                main.btn_Start.PerformClick()
                main.btn_Next.PerformClick()
                Assert.Equal({"Goblin"}, Highlighted(main))
            End Sub)
        ' The collection is emptied before loading, so both combatants must come from the
        ' autosave.
        Combatants = New Collection
        LoadFight(autosave)
        Assert.Equal(2, Combatants.Count)
    End Sub

    <Fact>
    Public Sub KillGreysAndStrikesTheRowAndRaiseBringsItBack()
        Run(Sub(main)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                ' Web is added as an event with initiative 15 and duration 2, to show Kill
                ' treating it differently.
                AddCombatant("Web", 0, 0, 0, 0, 0, 0, 0, 0, 15, False, True, 2)
                main.refreshlist()
                Row(main, "Goblin").Selected = True
                main.btn_Kill.PerformClick()
                Assert.Equal(Color.Gray, Row(main, "Goblin").ForeColor)
                Assert.True(Row(main, "Goblin").Font.Strikeout)
                Assert.Equal("Dead", Combatants("Goblin").myState)
                Row(main, "Web").Selected = True
                main.btn_Kill.PerformClick()
                ' Killing an event leaves it black with its state Nothing, unlike the greyed,
                ' struck-out Goblin.
                Assert.Equal(Color.Black, Row(main, "Web").ForeColor)
                Assert.Null(Combatants("Web").myState)
                Row(main, "Goblin").Selected = True
                main.btn_Res.PerformClick()
                Assert.Equal(Color.Red, Row(main, "Goblin").ForeColor)
                Assert.False(Row(main, "Goblin").Font.Strikeout)
                ' Raise turns Goblin red and unstruck again and sets its state to an empty string,
                ' not Nothing.
                Assert.Equal("", Combatants("Goblin").myState)
            End Sub)
    End Sub

    <Fact>
    Public Sub SetHealthSetsTheSelectedCombatantsHP()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                main.refreshlist()
                Row(main, "Kara").Selected = True
                WhenShown(Of ValueModifier)(Sub(v)
                                                ' main.btn_Damage opens the box labelled New health:
                                                ' and replaces HP outright, so 20 becomes 7;
                                                ' ShowValueModifier with Damage in
                                                ' ValueModifierTests subtracts instead.
                                                Assert.Equal("New health:", v.lbl_Label.Text)
                                                v.nup_value.Value = 7
                                                v.btn_Add.PerformClick()
                                            End Sub)
                main.btn_Damage.PerformClick()
                Assert.Equal("7", Row(main, "Kara").SubItems(2).Text)
                Row(main, "Kara").Selected = True
                ' Answer fills in 150, above the Max HP of 20, and that value is kept as it is,
                ' both in the row and, after Run, in the collection.
                Answer(150, Sub(v) v.btn_Add.PerformClick())
                main.btn_Damage.PerformClick()
                Assert.Equal("150", Row(main, "Kara").SubItems(2).Text)
                Assert.True(main.Enabled)
            End Sub)
        Assert.Equal(150, Combatants("Kara").myHP)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRowAndCombatant()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                main.refreshlist()
                Row(main, "Goblin").Selected = True
                main.btn_Remove.PerformClick()
                Assert.Equal({"Kara"}, Names(main.lst_Combatants))
            End Sub)
        Assert.False(Combatants.Contains("Goblin"))
    End Sub

    <Fact>
    Public Sub SaveCombatThenLoadCombatGivesTheFightBackFromTheTop()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".twf")
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                main.refreshlist()
                WhenFileDialog(path)
                main.btn_Save.PerformClick()
                ' After saving, the fight is started and advanced, and Kara is removed from the
                ' collection, so what Restore shows must come from the file.
                main.btn_Start.PerformClick()
                main.btn_Next.PerformClick()
                Combatants.Remove("Kara")
                WhenFileDialog(path)
                main.btn_Restore.PerformClick()
                Assert.Equal({"Kara", "Goblin"}, Names(main.lst_Combatants))
                main.btn_Next.PerformClick()
                ' Restore gives both combatants back in initiative order, and the first Next after
                ' it highlights Kara at 18, so the restored fight runs from the top rather than
                ' from where the live one stood.
                Assert.Equal({"Kara"}, Highlighted(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportCombatAddsTheNewNamesAndLeavesOutTheClashingOnes()
        Dim path As String = IO.Path.GetTempFileName()
        Dim message As String = ""
        Combatants = New Collection
        AddCombatant("Kara", 1, 1, 0, 0, 0, 0, 0, 0, 5, True)
        AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
        AddCombatant("wolf", 10, 10, 0, 0, 0, 0, 0, 0, 8)
        ' The file holds Kara with HP 1, Goblin and a lowercase wolf; Run then starts from an
        ' empty collection.
        SaveFight(path)
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                ' The live fight already has Kara and Wolf, so the file's Kara and wolf clash with
                ' them, the second by case only.
                AddCombatant("Wolf", 10, 10, 0, 0, 0, 0, 0, 0, 9)
                WhenFileDialog(path)
                WhenMessage(Sub(text) message = text)
                main.btn_Import.PerformClick()
                ' Only Goblin is added: Kara keeps HP 20, the live Wolf keeps its capital, and a
                ' single message reports the clashing names.
                Assert.Equal({"Kara", "Goblin", "Wolf"}, Names(main.lst_Combatants))
            End Sub)
        Assert.Contains("Some combatants in the imported fight had identical names", message)
        Assert.Equal(20, Combatants("Kara").myHP)
    End Sub

    <Fact>
    Public Sub ChecksImportBonusesAndGradeARollAgainstTheDC()
        Dim path As String = KaraPcg()
        Run(Sub(main)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 40, -1, 12)
                ' A dead combatant and an event are set up so that importing PCs must leave both
                ' out of the Checks list.
                AddCombatant("Dead", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                AddCombatant("Web", 0, 0, 0, 0, 0, 0, 0, 0, 15, False, True, 2)
                Combatants("Dead").myState = "Dead"
                main.TabControl1.SelectedTab = main.TabPage2
                main.btn_ImportPCs.PerformClick()
                WhenFileDialog(path)
                main.btn_ImportPCG.PerformClick()
                Assert.Equal({"Goblin", "Kara"}, Names(main.lst_Characters))
                Assert.Equal("Spot: +40, Listen: -1", main.lst_Characters.Items(0).SubItems(1).Text)
                ' Kara's +4 and +1 match what the Adder reads from the same generated file.
                Assert.Equal("Spot: +4, Listen: +1", main.lst_Characters.Items(1).SubItems(1).Text)
                main.btn_DoCheck.PerformClick()
                ' Goblin's +40 clears DC 15 at the top grade on any roll, so its grade is fixed;
                ' Kara's depends on the roll, so only the text's form is checked.
                Assert.Matches("^Spot: PASS\+\+ \(\d+ vs DC 15\)$", main.lst_Characters.Items(0).SubItems(2).Text)
                Assert.Matches("^Spot: (PASS|FAIL)\+{0,2} \(\d+ vs DC 15\)$", main.lst_Characters.Items(1).SubItems(2).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SorterOrdersTheChosenColumnByNumber()
        Dim sorter As New ListViewColumnSorter With {.SortColumn = 1, .Order = SortOrder.Ascending}
        Dim nine As New ListViewItem({"Kara", "9"})
        Dim ten As New ListViewItem({"Goblin", "10"})
        ' Compared as text, "9" would sort after "10"; by number 9 comes first, so an ascending
        ' Compare is negative.
        Assert.True(sorter.Compare(nine, ten) < 0)
    End Sub

End Class
