''' <summary>
''' Drives the Adder form in the running program and then checks the Combatants collection. A count
''' of one keeps the typed name. Larger counts make copies whose names start with the name and a
''' space. Each randomised field is checked in two ways: every value must fall in its range, and
''' there must be more than one distinct value, so a batch of identical copies fails.
''' </summary>
Public Class AdderTests

    <Fact>
    Public Sub ASingleCombatantKeepsItsNameAndRandomisedCopiesVary()
        Run(Sub(main)
                AddThroughAdder(main, "Orc", 15, 2, Sub(a) a.nup_count.Value = 1)
                AddThroughAdder(main, "Goblin", 100, 5, Sub(a)
                                                            a.nup_count.Value = 10
                                                            a.cb_randomhp.Checked = True
                                                            a.cb_randominit.Checked = True
                                                        End Sub)
            End Sub)
        Assert.Equal(15, Combatants("Orc").myHP)
        Dim goblins = Combatants.Cast(Of Combatant)().Where(Function(c) c.myName.StartsWith("Goblin ")).ToList()
        Assert.Equal(10, goblins.Count)
        ' HP varies by a fifth of Max HP; initiative is the box's value plus a roll of 1 to 20.
        Assert.All(goblins, Sub(g)
                                ' Max HP 100 and a fifth of it, 20, give the range 80 to 119
                                ' asserted here.
                                Assert.InRange(g.myHP, 80, 119)
                                Assert.Equal(g.myHP, g.myMaxHP)
                                ' An initiative box of 5 plus a roll of 1 to 20 gives 6 to 25.
                                Assert.InRange(g.myInitiative, 6, 25)
                            End Sub)
        Assert.True(goblins.Select(Function(g) g.myHP).Distinct().Count() > 1)
        Assert.True(goblins.Select(Function(g) g.myInitiative).Distinct().Count() > 1)
    End Sub

    <Fact>
    Public Sub RandomInitiativeRollsReachTwenty()
        Run(Sub(main)
                For Each name As String In {"Goblin", "Orc", "Wolf"}
                    AddThroughAdder(main, name, 10, 0, Sub(a)
                                                           a.nup_count.Value = 100
                                                           a.cb_randominit.Checked = True
                                                       End Sub)
                Next
            End Sub)
        Dim rolls = Combatants.Cast(Of Combatant)().Select(Function(c) c.myInitiative).ToList()
        ' Three names of 100 copies each give 300 rolls, and with the box at 0 the lowest and
        ' highest must be exactly 1 and 20, so rolls that never reach 20 fail.
        Assert.Equal(300, rolls.Count)
        Assert.Equal(1, rolls.Min())
        Assert.Equal(20, rolls.Max())
    End Sub

End Class
