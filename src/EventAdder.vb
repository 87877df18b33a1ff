''' <summary>
''' Adds an event to the fight with zero stats and the chosen initiative and duration, refusing a
''' name already present; on success it refreshes the main list and closes.
''' </summary>
Public Class EventAdder

    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        If Combatants.Contains(txt_eventname.Text) = False Then
            AddCombatant(txt_eventname.Text, 0, 0, 0, 0, 0, 0, 0, 0, nup_eventinit.Value, False, True, nup_duration.Value)

            Main.refreshlist(True)
            Me.Close()
        Else
            MsgBox("That event is already in the fight.")
        End If
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
