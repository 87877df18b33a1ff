''' <summary>
''' Drives whole rounds with Start and Next on the running program. It then reads the highlighted
''' rows, the round label, the event durations in column 8 and which rows remain. The first test
''' covers tied initiatives, dead combatants and the wrap into a new round. The second counts events
''' down until they leave both the list and the collection.
''' </summary>
Public Class TurnTests

    <Fact>
    Public Sub SharedInitiativesGoTogetherDeadOnesAreSkippedAndTheRoundWraps()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin 1", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                AddCombatant("Goblin 2", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                AddCombatant("Orc", 10, 10, 0, 0, 0, 0, 0, 0, 8)
                AddCombatant("Wolf", 10, 10, 0, 0, 0, 0, 0, 0, 5)
                main.refreshlist()
                main.btn_Start.PerformClick()
                Row(main, "Orc").Selected = True
                main.btn_Kill.PerformClick()
                main.btn_Next.PerformClick()
                ' Start highlighted Kara at 18, and Next moves to both goblins at 12 together.
                Assert.Equal({"Goblin 1", "Goblin 2"}, Highlighted(main))
                main.btn_Next.PerformClick()
                ' Orc at 8 is dead, so Next passes it for Wolf at 5.
                Assert.Equal({"Wolf"}, Highlighted(main))
                main.btn_Next.PerformClick()
                Assert.Equal({"Kara"}, Highlighted(main))
                ' Past the lowest initiative, Next wraps to Kara and the round becomes 2.
                Assert.Equal("2", main.lbl_Round.Text)
                ' A dead leader is not highlighted when the round wraps or starts again.
                Row(main, "Kara").Selected = True
                main.btn_Kill.PerformClick()
                main.btn_Next.PerformClick()
                main.btn_Next.PerformClick()
                main.btn_Next.PerformClick()
                ' The three Nexts go to the goblins, then Wolf, then the wrap into round 3.
                Assert.Equal("3", main.lbl_Round.Text)
                Assert.Empty(Highlighted(main))
                main.btn_Start.PerformClick()
                Assert.Empty(Highlighted(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub EventsCountDownOnTheirTurnsAndGoOnTheTurnAfterZero()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Web", 0, 0, 0, 0, 0, 0, 0, 0, 15, False, True, 2)
                ' At the top of the order, Fog's turns come when the round wraps.
                AddCombatant("Fog", 0, 0, 0, 0, 0, 0, 0, 0, 20, False, True, 1)
                main.refreshlist()
                main.btn_Start.PerformClick()
                main.btn_Next.PerformClick()
                main.btn_Next.PerformClick()
                ' Start highlights Fog at 20, and the second Next reaches Web, whose duration
                ' drops from 2 to 1.
                Assert.Equal("1", Row(main, "Web").SubItems(8).Text)
                main.btn_Next.PerformClick()
                ' The wrap back to Fog lowers its duration from 1 to 0.
                Assert.Equal("0", Row(main, "Fog").SubItems(8).Text)
                main.btn_Next.PerformClick()
                main.btn_Next.PerformClick()
                ' Two more Nexts, for Kara and then Web, bring Web to 0.
                Assert.Equal("0", Row(main, "Web").SubItems(8).Text)
                main.btn_Next.PerformClick()
                ' Fog's next turn, with its count already at 0, removes it.
                Assert.Equal({"Kara", "Web"}, Names(main.lst_Combatants))
                main.btn_Next.PerformClick()
                main.btn_Next.PerformClick()
                ' After Kara's turn, Web's turn at 0 removes it, leaving only Kara in both the
                ' list and the collection.
                Assert.Equal({"Kara"}, Names(main.lst_Combatants))
                Assert.Equal(1, Combatants.Count)
            End Sub)
    End Sub

End Class
