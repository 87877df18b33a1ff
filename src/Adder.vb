''' <summary>
''' A dialog that adds one or more combatants to the fight, using values typed in or imported from a
''' character file. The Add handler rejects the request if the name is already in Combatants.
''' Otherwise it can vary HP and initiative for each copy and passes each copy to AddCombatant. It
''' then refreshes Main's list and closes. Focus handlers select a number box's whole text so that
''' typing replaces it.
''' </summary>
Public Class Adder
    Private Function DoRandomHP(ByVal MaxHP As Integer) As Integer
        Dim Variance As Integer = 0
        ' Fix truncates a fifth of MaxHP, so MaxHP 23 gives 4.6, then 4. The result is MaxHP plus
        ' whatever RandomNumber returns for the bounds 4 and -4.
        Variance = Fix(MaxHP / 5)
        Variance = RandomNumber(Variance, -Variance)
        Return MaxHP + Variance
    End Function
    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        ' With a count above 1, the numbered copies like "Goblin 1" are checked too.
        If Not Combatants.Contains(txt_Name.Text) And Not (nup_count.Value > 1 AndAlso Enumerable.Range(1, nup_count.Value).Any(Function(i) Combatants.Contains(txt_Name.Text & " " & i))) Then
            Dim HP As Integer = nup_hpmax.Value
            Dim Init As Integer = nup_init.Value
            If nup_count.Value > 1 Then
                Dim NewName As String = ""
                Dim Iteration As Integer = 1
                ' With count 3 and name "Goblin", this adds "Goblin 1" to "Goblin 3". When the
                ' boxes are ticked, HP and initiative are rolled anew for each copy.
                For Iteration = 1 To nup_count.Value
                    NewName = txt_Name.Text & " " & Iteration
                    If cb_randomhp.Checked Then
                        HP = DoRandomHP(nup_hpmax.Value)
                    Else
                        HP = nup_hpmax.Value
                    End If
                    If cb_randominit.Checked Then
                        ' The d20 roll is added to the initiative value in the box.
                        Init = d20() + nup_init.Value
                    Else
                        Init = nup_init.Value
                    End If
                    ' The same HP value fills both HP arguments. The last two arguments are always
                    ' False and 0 from this dialog.
                    AddCombatant(NewName, HP, HP, nup_ac.Value, nup_fort.Value, nup_ref.Value, nup_will.Value, nup_spot.Value, nup_listen.Value, Init, chk_PC.Checked, False, 0)
                Next
            Else
                If cb_randomhp.Checked Then
                    HP = DoRandomHP(nup_hpmax.Value)
                Else
                    HP = nup_hpmax.Value
                End If
                If cb_randominit.Checked Then
                    Init = d20() + nup_init.Value
                Else
                    Init = nup_init.Value
                End If
                ' A single combatant keeps the name exactly as typed, with no number suffix.
                AddCombatant(txt_Name.Text, HP, HP, nup_ac.Value, nup_fort.Value, nup_ref.Value, nup_will.Value, nup_spot.Value, nup_listen.Value, Init, chk_PC.Checked, False, 0)
            End If
            Main.refreshlist(True)
            Close()
        Else
            MsgBox("That player/NPC is already in the fight.")
        End If
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub


    Private Sub btn_Cancel_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Disposed
        Me.Dispose()
    End Sub

    Private Sub nup_count_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nup_count.GotFocus
        ' Str puts a leading space before a positive number, so a value of 12 gives " 12" with
        ' length 3. That selection covers the digits "12".
        nup_count.Select(0, Str(nup_count.Value).Length)
    End Sub

    Private Sub nup_init_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nup_init.GotFocus
        nup_init.Select(0, Str(nup_init.Value).Length)
    End Sub

    Private Sub nup_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles nup_ac.Enter, nup_ref.Enter, nup_will.Enter, nup_fort.Enter
        ' Late-bound on sender and uses ToString, which adds no leading space, so the selection
        ' length equals the digit count.
        sender.Select(0, sender.Value.ToString().Length)
    End Sub

    Private Sub nup_ac_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nup_ac.GotFocus
        nup_ac.Select(0, Str(nup_ac.Value).Length)
    End Sub

    Private Sub nup_hpmax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nup_hpmax.GotFocus
        nup_hpmax.Select(0, Str(nup_hpmax.Value).Length)
    End Sub

    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click
        Dim iRes As DialogResult = ofd_pcg.ShowDialog()
        If iRes = Windows.Forms.DialogResult.OK Then
            Dim PCGReader As New PCGFileReader(ofd_pcg.FileName)
            txt_Name.Text = PCGReader.GetCharacterName()
            nup_hpmax.Value = PCGReader.GetHP()
            ' Spot and listen are each skill ranks plus the wisdom bonus.
            nup_spot.Value = PCGReader.GetSkillRanks("spot") + PCGReader.GetStatBonus("wis")
            nup_listen.Value = PCGReader.GetSkillRanks("listen") + PCGReader.GetStatBonus("wis")
            nup_init.Value = PCGReader.GetInitiative()
            nup_ac.Value = PCGReader.GetAC()
            PCGReader.Close()
        End If
    End Sub
End Class
