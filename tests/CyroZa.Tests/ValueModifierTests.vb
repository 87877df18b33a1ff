''' <summary>
''' Opens ValueModifier through ShowValueModifier and main.btn_Damage and answers it with Answer.
''' The tests check that healing adds, damage subtracts, Enter accepts and Cancel changes nothing.
''' They also check that a new initiative re-sorts the list and lowers the highest initiative.
''' </summary>
Public Class ValueModifierTests

    ''' <summary>Presses Enter in the box, as a person typing there does.</summary>
    Private Shared Sub PressEnter(box As NumericUpDown)
        ' OnKeyDown is protected on Control, so it is reached by reflection to raise the box's
        ' KeyDown as a real key press would.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub HealAddsDamageSubtractsEnterAcceptsAndCancelChangesNothing()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                main.refreshlist()
                Row(main, "Kara").Selected = True
                Answer(5, Sub(v) v.btn_Add.PerformClick())
                ShowValueModifier("Heal")
                ' 20 plus 5 gives 25; healing is not held to the Max HP of 20.
                Assert.Equal(25, Combatants("Kara").myHP)
                ' Rebuilding the list clears the selection.
                Row(main, "Kara").Selected = True
                Answer(8, Sub(v) PressEnter(v.nup_value))
                ShowValueModifier("Damage")
                ' 25 minus 8 gives 17.
                Assert.Equal("17", Row(main, "Kara").SubItems(2).Text)
                Row(main, "Kara").Selected = True
                Answer(1, Sub(v) v.btn_Cancel.PerformClick())
                main.btn_Damage.PerformClick()
                Assert.Equal(17, Combatants("Kara").myHP)
                Assert.True(main.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewInitiativeResortsAndLowersTheHighestInitiative()
        Run(Sub(main)
                AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
                AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
                main.refreshlist()
                main.btn_Start.PerformClick()
                Row(main, "Kara").Selected = True
                Answer(5, Sub(v) v.btn_Add.PerformClick())
                main.btn_ChangeInit.PerformClick()
                ' Kara drops from 18 to 5, below Goblin's 12, so she moves after it and the
                ' highest initiative becomes 12.
                Assert.Equal({"Goblin", "Kara"}, Names(main.lst_Combatants))
                Assert.Equal(12, main.HighestInitiative)
                Assert.True(main.Enabled)
            End Sub)
    End Sub

End Class
