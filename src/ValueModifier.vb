''' <summary>
''' Small input form that applies one number from its numeric box to the combatant selected in the
''' main window's list, with ValueToModify choosing damage, healing, a new initiative or a new HP
''' value and the matching label text. The target is looked up in Core.Combatants by the text of the
''' first selected list item. Add and Enter share one routine that applies the change, refreshes and
''' re-enables the main window, then hides this form.
''' </summary>
Public Class ValueModifier

    Public ValueToModify As String

    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        doModification()
    End Sub

    Private Sub doModification()
        Select Case ValueToModify
            Case "Damage"
                Core.Combatants.Item(Main.lst_Combatants.SelectedItems(0).Text).Damage(nup_value.Value)
            Case "Heal"
                Core.Combatants.Item(Main.lst_Combatants.SelectedItems(0).Text).Heal(nup_value.Value)
            Case "Initiative"
                Core.Combatants.Item(Main.lst_Combatants.SelectedItems(0).Text).Initiative(nup_value.Value)

                'Find new highest
                Main.HighestInitiative = 0

                Dim myCombatant As Combatant

                For Each myCombatant In Core.Combatants
                    If myCombatant.myInitiative > Main.HighestInitiative Then
                        Main.HighestInitiative = myCombatant.myInitiative
                    End If
                Next

            Case "SetHP"
                Core.Combatants.Item(Main.lst_Combatants.SelectedItems(0).Text).SetHP(nup_value.Value)
        End Select

        Main.refreshlist(True)
        Main.Enabled = True
        Hide()
        Main.Focus()
    End Sub

    ''' <summary>
    ''' Runs when the button is disposed along with the form, so the main window is re-enabled even
    ''' when Cancel was not clicked.
    ''' </summary>
    Private Sub btn_Cancel_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Disposed
        Main.Enabled = True
        Main.Select()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Main.Enabled = True
        Hide()
        Main.Focus()
    End Sub

    Private Sub ValueModifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case ValueToModify
            Case "Damage"
                lbl_Label.Text = "Damage to deal:"
            Case "Heal"
                lbl_Label.Text = "Health to heal:"
            Case "Initiative"
                lbl_Label.Text = "New initiative:"
            Case "SetHP"
                lbl_Label.Text = "New health:"
        End Select

        ' Selects the first character of the box's text so a typed digit replaces it.
        nup_value.Select(0, 1)
    End Sub

    Private Sub nup_value_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nup_value.KeyDown
        If e.KeyCode = Keys.Enter Then
            doModification()
        End If
    End Sub
End Class
