' Tracks turn order for a tabletop combat encounter and runs Spot/Listen checks. Combatants, keyed
' by name, are rebuilt into lst_Combatants by refreshlist and sorted by initiative, highest first.
' btn_Start highlights the top initiative. Each btn_Next moves the highlight to the next lower
' initiative that has a living combatant, counts down event durations, wraps to HighestInitiative
' with a new round, and autosaves. Highlights exist only as row back colours, so handlers that
' open dialogs call StoreColours first, letting refreshlist(True) put the colours back by name
' after a rebuild.
Imports System.Collections.Generic
Imports System.Windows.Forms

Public Class Main
#Region "Variables"
    ''' <summary>
    ''' The initiative whose turn is highlighted. btn_Next searches only values strictly below it,
    ''' so setting it to LOWEST_INITIATIVE forces the next click to wrap.
    ''' </summary>
    Public CurrentInitiative As Integer
    Public HighestInitiative As Integer         ' Initiative for the beginning of the next round
    ''' <summary>
    ''' Shown in lbl_Round. btn_Start and btn_Restore set it to 1, and btn_Next adds one each time
    ''' it wraps.
    ''' </summary>
    Public Rounds As Integer

    Dim lvwColumnSorter As New ListViewColumnSorter()          ' Keeps the ListView sorted.
    ''' <summary>
    ''' Keyed by row text, so combatant names must be unique for StoreColours to add every row.
    ''' </summary>
    Dim ColourList As New Collection()                          ' For storing item colours
    ''' <summary>
    ''' Pairs a row's name with its back colour. refreshlist matches on the name because rebuilt
    ''' rows are new objects.
    ''' </summary>
    Private Structure combatitem
        Dim name As String
        Dim colour As Color
    End Structure
#End Region

#Region "Subs & functions"
    ''' <summary>
    ''' Takes a snapshot of every row's highlight colour. The collection is cleared first so entries
    ''' from an earlier snapshot can't be reapplied to rows that no longer exist.
    ''' </summary>
    Private Sub StoreColours()
        ColourList.Clear()
        Dim curitem As ListViewItem
        Dim storageitem As combatitem
        For Each curitem In lst_Combatants.Items
            storageitem = New Main.combatitem
            storageitem.colour = curitem.BackColor
            storageitem.name = curitem.Text
            ColourList.Add(storageitem, storageitem.name)
        Next

    End Sub
    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        StoreColours()
        ShowAdderDialog()
    End Sub
    ''' <summary>
    ''' Rebuilds every row from Combatants. Subitem indices are fixed: 1 initiative, 2 HP, 3 max HP,
    ''' 4 AC, 5 Fort, 6 Ref, 7 Will, 8 duration. Event rows leave 2 to 7 blank so btn_Next can still
    ''' write their duration at index 8.
    ''' </summary>
    Public Sub refreshlist(Optional ByVal restore As Boolean = False)
        lst_Combatants.Items.Clear()        ' Simple enough refresh clear...
        Dim cur As Combatant
        Dim newlvi As ListViewItem
        For Each cur In Combatants
            newlvi = New ListViewItem(cur.myName)

            ' Colour coding

            If cur.isPC = True Then
                newlvi.ForeColor = Color.Green
            Else
                newlvi.ForeColor = Color.Red
            End If

            ' Checked after the PC/NPC colour so that grey wins for dead combatants.
            If cur.myState = STATE_DEAD Then
                newlvi.ForeColor = Color.Gray
                newlvi.Font = strike.Font
            End If

            ' Checked last so an event row is always black. btn_Kill relies on that black
            ' foreground to recognise events.
            If cur.isEvent Then                         ' If an item is an event, put event-themed stuff in.
                newlvi.ForeColor = Color.Black
                newlvi.SubItems.Add(cur.myInitiative)
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add("")
                newlvi.SubItems.Add(cur.myDuration)
            Else                                        ' Not an event, do normal stuff
                newlvi.SubItems.Add(cur.myInitiative)
                newlvi.SubItems.Add(cur.myHP)
                newlvi.SubItems.Add(cur.myMaxHP)
                newlvi.SubItems.Add(cur.myAC)
                newlvi.SubItems.Add(cur.myFort)
                newlvi.SubItems.Add(cur.myRef)
                newlvi.SubItems.Add(cur.myWill)
                newlvi.SubItems.Add("")
            End If

            lst_Combatants.Items.Add(newlvi)
        Next

        ' Sorting
        lvwColumnSorter.SortColumn = 1
        ' Uses the sorter attached in Main_Load, ordering by the initiative column with the
        ' highest first, so turn order reads top to bottom.
        lvwColumnSorter.Order = Windows.Forms.SortOrder.Descending
        lst_Combatants.Sort()

        ' Reset colours
        If restore Then
            Dim Storageitem As combatitem
            Dim CurItem As ListViewItem
            ' Every snapshot entry is compared with every row. Rows whose name was not in the
            ' snapshot keep their default back colour, so nothing is highlighted for them.
            For Each Storageitem In ColourList
                For Each CurItem In lst_Combatants.Items
                    If Storageitem.name = CurItem.Text Then
                        CurItem.BackColor = Storageitem.colour
                    End If
                Next
            Next
        End If
    End Sub

#End Region

#Region "Event methods"
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = nameApplication & " v" & versionApplication               ' Change text on window

        ' Only lst_Combatants is sorted. lst_Characters keeps its rows in the order they were
        ' added.
        lst_Combatants.ListViewItemSorter = lvwColumnSorter     ' Attach the sorter to the ListView
        lst_Characters.ListViewItemSorter = Nothing

        ' Populate DC lists
        cb_DC.Items.Clear()
        ' The list holds "DC 5", "DC 10", then "DC 11" to "DC 50". DoCheck reads the number after
        ' the space.
        cb_DC.Items.Add("DC 5")
        cb_DC.Items.Add("DC 10")

        Dim i As Integer
        For i = 11 To 50
            cb_DC.Items.Add("DC " + CStr(i))
        Next

        cb_CheckType.SelectedIndex = 0
        ' Index 6 counts DC 5, DC 10, 11, 12, 13, 14, so it selects "DC 15".
        cb_DC.SelectedIndex = 6
    End Sub
    ''' <summary>
    ''' Advances the turn. It searches downward from CurrentInitiative for the first value that has
    ''' a living row. Every living row at that value is highlighted, and any event among them loses
    ''' a round. When no value is found, play wraps to HighestInitiative and a new round begins.
    ''' </summary>
    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Next.Click
        Dim cur As ListViewItem
        For Each cur In lst_Combatants.Items                    ' Erase any existing highlighting
            cur.BackColor = Color.White
        Next
        Dim searching As Boolean
        Dim countdown As Integer
        Dim rowinitiative As Integer
        ' Only initiatives below the current one and at or above LOWEST_INITIATIVE are visited.
        For countdown = CurrentInitiative - 1 To LOWEST_INITIATIVE Step -1      ' Count down starting from one step below the value already stored in CurrentInitiative
            For Each cur In lst_Combatants.Items                        ' For every combatant listed
                ' Initiative is read from the row text, so the rows must have been built by
                ' refreshlist with a numeric column 1.
                rowinitiative = CInt(cur.SubItems(1).Text)                         ' Get that combatant's initiative
                ' Dead combatants are skipped, so their turn is passed over. The inner loop does
                ' not stop at a match, so ties at the same initiative are all highlighted.
                If rowinitiative = countdown And Combatants(cur.Text).myState = STATE_OK Then                ' And see if it's equal to the currently being examined previous initiative value (The indentation is getting ridiculous.)
                    If Combatants(cur.Text).isEvent = True Then                     ' Also see if it's an event...
                        ' A duration of 0 means this is the event's final round, so it is dropped
                        ' from both Combatants and the list instead of being counted down.
                        If Combatants(cur.Text).myDuration = 0 Then                     ' And if it ends now...
                            Combatants.Remove(cur.Text)                                     ' Remove it
                            cur.Remove()                                                ' Remove it from the list
                        Else                                                            ' Otherwise
                            Combatants(cur.Text).myDuration -= 1                            ' Simply subtract a round
                            cur.SubItems.Item(8).Text = Combatants(cur.Text).myDuration     ' And update the list
                        End If
                    End If
                    cur.BackColor = Color.LightBlue
                    CurrentInitiative = countdown
                    searching = True
                End If
            Next
            ' Stops after the first initiative value that produced a match, so only one step is
            ' taken per click.
            If searching Then Exit For
        Next
        ' Example with initiatives 18, 12 and 5, and CurrentInitiative at 5: counting down from 4
        ' finds nothing, so CurrentInitiative becomes 18 and Rounds goes up by one.
        If searching = False Then                               ' If nothing is found, set to top initiative and increment rounds by 1
            CurrentInitiative = HighestInitiative

            Rounds += 1                                         ' Round counter

            lbl_Round.Text = Rounds
            For Each cur In lst_Combatants.Items
                ' Compares the column text with an integer, which relies on the text converting to
                ' a number.
                If cur.SubItems(1).Text = CurrentInitiative And Combatants(cur.Text).myState = STATE_OK Then
                    cur.BackColor = Color.LightBlue
                    'Check for expired events and reduce by a round if they are not
                    If Combatants(cur.Text).isEvent = True Then
                        If Combatants(cur.Text).myDuration = 0 Then
                            Combatants.Remove(cur.Text)
                            cur.Remove()
                        Else
                            Combatants(cur.Text).myDuration -= 1                            ' Simply subtract a round
                            cur.SubItems.Item(8).Text = Combatants(cur.Text).myDuration     ' And update the list
                        End If
                    End If
                End If
            Next
        End If
        '  AutoSave
        SaveFight(My.Application.Info.DirectoryPath & "\autosave.twf")
    End Sub
    ''' <summary>
    ''' Sets up round 1. The highest initiative is taken from all of Combatants, including dead
    ''' combatants and events. If only dead combatants hold that value, no row is highlighted.
    ''' </summary>
    Private Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click
        Dim person As Combatant
        lst_Combatants.Sort()
        ' Cleared first, so a value left from an earlier fight can't exceed every combatant's.
        CurrentInitiative = LOWEST_INITIATIVE
        For Each person In Combatants
            ' Example: initiatives 7, 15 and 3 leave CurrentInitiative at 15, which also becomes
            ' HighestInitiative.
            If person.myInitiative > CurrentInitiative Then CurrentInitiative = person.myInitiative
        Next

        ' Sets the highest initiative
        HighestInitiative = CurrentInitiative
        ' Set round # to 1
        Rounds = 1
        lbl_Round.Text = Rounds

        ' Clear highlighting
        Dim cur As ListViewItem
        For Each cur In lst_Combatants.Items
            cur.BackColor = Color.White
        Next

        ' Highlight highest initiative

        For Each cur In lst_Combatants.Items
            If cur.SubItems(1).Text = CurrentInitiative And Combatants(cur.Text).myState = STATE_OK Then cur.BackColor = Color.LightBlue
        Next
    End Sub
    ''' <summary>
    ''' Marks the selected rows dead by changing their look and state in place, without a rebuild,
    ''' so highlights survive.
    ''' </summary>
    Private Sub btn_Kill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Kill.Click
        If CheckSelected() Then
            Dim cur As ListViewItem
            For Each cur In lst_Combatants.SelectedItems
                ' A black foreground marks an event row, so events can't be killed.
                If cur.ForeColor <> Color.Black Then
                    cur.ForeColor = Color.Gray
                    cur.Font = strike.Font
                    Combatants(cur.Text).myState = STATE_DEAD
                End If
            Next
        End If
        lst_Combatants.Focus()
    End Sub
    ''' <summary>
    ''' True when at least one row is selected. Each handler that acts on a selection checks this
    ''' first.
    ''' </summary>
    Private Function CheckSelected()
        If lst_Combatants.SelectedItems.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub btn_Damage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Damage.Click
        StoreColours()
        If CheckSelected() Then
            ' The form is disabled before the dialog opens for damage and initiative changes.
            ' btn_Heal_Click does not do this.
            Me.Enabled = False
            ShowValueModifier("SetHP")
        End If
    End Sub
    Private Sub btn_Heal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Heal.Click
        StoreColours()
        If CheckSelected() Then
            ShowValueModifier("Heal")
        End If
    End Sub
    Private Sub btn_AddEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddEvent.Click
        StoreColours()
        ShoweventAdderDialog()
    End Sub

    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
        If CheckSelected() Then
            ' Only the first selected row is removed, first from Combatants by name and then from
            ' the list.
            Combatants.Remove(lst_Combatants.SelectedItems(0).Text)
            lst_Combatants.SelectedItems(0).Remove()
        End If
        lst_Combatants.Focus()
    End Sub

    ''' <summary>
    ''' Loads a saved fight and starts it at round 1. HighestInitiative keeps the value last set by
    ''' btn_Start.
    ''' </summary>
    Private Sub btn_Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Restore.Click
        Select Case ofd.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                LoadFight(ofd.FileName)
                refreshlist()
                Me.Rounds = 1
                ' With CurrentInitiative at LOWEST_INITIATIVE the countdown in btn_Next is empty, so
                ' the next click wraps to HighestInitiative.
                Me.CurrentInitiative = LOWEST_INITIATIVE
            Case Windows.Forms.DialogResult.Cancel
        End Select
        lst_Combatants.Focus()
    End Sub

    Private Sub btn_ChangeInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeInit.Click
        StoreColours()
        If CheckSelected() Then
            Me.Enabled = False
            ShowValueModifier("Initiative")
        End If
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Select Case sfd.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                SaveFight(sfd.FileName)
            Case Windows.Forms.DialogResult.Cancel
        End Select
        lst_Combatants.Focus()
    End Sub

    ''' <summary>
    ''' Revives the selected rows: the PC/NPC colour and an unstruck font are put back, and the
    ''' state returns to OK.
    ''' </summary>
    Private Sub btn_Res_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Res.Click
        If CheckSelected() Then
            Dim cur As ListViewItem
            For Each cur In lst_Combatants.SelectedItems
                If Combatants(cur.Text).isPC = True Then
                    cur.ForeColor = Color.Green
                Else
                    cur.ForeColor = Color.Red
                End If
                cur.Font = nostrike.Font
                Combatants(cur.Text).myState = STATE_OK
            Next
        End If
        lst_Combatants.Focus()
    End Sub

    ''' <summary>
    ''' Lists every living, non-event combatant, NPCs included, with Spot and Listen bonuses in the
    ''' text format that DoCheck parses. Rows for dead combatants or events are built but never
    ''' added.
    ''' </summary>
    Private Sub btn_ImportPCs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ImportPCs.Click
        lst_Characters.Items.Clear()
        Dim cur As Combatant
        Dim lvi As ListViewItem
        For Each cur In Combatants
            lvi = New ListViewItem(cur.myName)
            If cur.myState <> STATE_DEAD And cur.isEvent = False Then
                ' CStr gives no sign for positive values, so "+" is added here.
                Dim spotstr As String = "+" + CStr(cur.myspot)
                Dim listenstr As String = "+" + CStr(cur.mylisten)
                ' A negative value is rebuilt from its absolute value. Without this, -2 would come
                ' out as "+-2"; with it, the text is "-2".
                If cur.myspot < 0 Then
                    spotstr = "-" + CStr(Math.Abs(cur.myspot))
                End If
                If cur.mylisten < 0 Then
                    listenstr = "-" + CStr(Math.Abs(cur.mylisten))
                End If
                lvi.SubItems.Add("Spot: " + spotstr + ", Listen: " + listenstr)
                lvi.SubItems.Add("")
                lst_Characters.Items.Add(lvi)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rolls a check for every character row. Example: the text "Spot: +3, Listen: -1" splits on
    ''' "," and then ":" to give spot 3 and listen -1. With "DC 15" and a roll of 12, Spot gives 15,
    ''' written as "Spot: PASS (15 vs DC 15)". If checktype is neither Spot nor Listen, result stays
    ''' 0 and is judged against the DC.
    ''' </summary>
    Public Sub DoCheck(ByVal checktype As String)
        Dim spot, listen, dc, result As Integer
        Dim output As String
        Dim individualbonuses As String()
        Dim chartext As ListViewItem
        For Each chartext In lst_Characters.Items
            spot = 0
            listen = 0
            dc = 0
            result = 0
            output = ""
            individualbonuses = Split(chartext.SubItems.Item(1).Text, ",")
            spot = CInt(Split(individualbonuses(0), ":")(1))
            listen = CInt(Split(individualbonuses(1), ":")(1))
            ' The DC is parsed from the selected item inside the loop, so every row is checked
            ' against the same DC.
            dc = CInt(Split(cb_DC.SelectedItem.ToString, " ")(1))
            If checktype = "Spot" Then
                result = d20() + spot
            ElseIf checktype = "Listen" Then
                result = d20() + listen
            End If
            output = checktype + ": "
            If result >= dc Then
                output += "PASS"
                chartext.ForeColor = Color.Green
                ' Beating the DC by 10 or more adds "++", and by 5 to 9 adds "+". Example: DC 15
                ' and result 21 gives "PASS+".
                If result >= (dc + 10) Then                                     ' Critical success
                    output += "++"
                ElseIf result >= (dc + 5) Then                                  ' Minor success
                    output += "+"
                End If
            Else
                output += "FAIL"
                chartext.ForeColor = Color.Red
                ' Failures are graded the same way by how far the result falls short. Example: DC
                ' 15 and result 4 gives "FAIL++".
                If result <= (dc - 10) Then                                     ' Critical failure
                    output += "++"
                ElseIf result <= (dc - 5) Then                                  ' Minor failure
                    output += "+"
                End If
            End If
            output += " (" + CStr(result) + " vs DC " + CStr(dc) + ")"
            chartext.SubItems.Item(2).Text = output
        Next
        lst_Characters.Refresh()
    End Sub

    Private Sub btn_DoCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_DoCheck.Click
        DoCheck(cb_CheckType.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' Reads a character file with PCGFileReader and adds one row to lst_Characters only, not to
    ''' Combatants. Spot and Listen both take the "wis" bonus added to their skill ranks.
    ''' </summary>
    Private Sub btn_ImportPCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ImportPCG.Click
        Select Case ofd_pcg.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                Dim lvi As New ListViewItem
                Dim Listenrank, Listenstat, spotrank, spotstat As Integer
                Dim SpotBonus, listenbonus As String
                Dim stats As New PCGFileReader(ofd_pcg.FileName)
                spotrank = stats.GetSkillRanks("spot")
                spotstat = stats.GetStatBonus("wis")
                SpotBonus = CStr(spotrank + spotstat)
                Listenrank = stats.GetSkillRanks("listen")
                Listenstat = stats.GetStatBonus("wis")
                listenbonus = CStr(Listenrank + Listenstat)
                ' Only non-negative totals need a "+" here. Example: rank 4 and wis -1 gives "+3",
                ' while rank 0 and wis -2 already reads "-2".
                If spotrank + spotstat >= 0 Then SpotBonus = "+" + SpotBonus
                If Listenrank + Listenstat >= 0 Then listenbonus = "+" + listenbonus
                lvi.Text = stats.GetCharacterName
                lvi.SubItems.Add("Spot: " + SpotBonus + ", Listen: " + listenbonus)
                lvi.SubItems.Add("")
                lst_Characters.Items.Add(lvi)
                ' Closed only after the name has been read, because GetCharacterName is used just
                ' above.
                stats.Close()
            Case Windows.Forms.DialogResult.Cancel
        End Select

    End Sub

    ''' <summary>
    ''' Adds a fight from file and rebuilds the list without restoring highlights. Unlike
    ''' btn_Restore, it leaves Rounds and CurrentInitiative unchanged.
    ''' </summary>
    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click
        Select Case ofd.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                ImportFight(ofd.FileName)
                refreshlist()
            Case Windows.Forms.DialogResult.Cancel
        End Select
        lst_Combatants.Focus()
    End Sub
#End Region
  
End Class
