Imports System.Text.RegularExpressions

Public Class CheckTests

    <Fact>
    Public Sub EveryGradeFitsItsRollAndNegativeBonusesAreReadBack()
        Run(Sub(main)
                ' Even's Spot bonus of 0 keeps its shown Spot total equal to the bare roll, and
                ' its Listen of -40 forces the lowest Listen grade later.
                AddCombatant("Even", 10, 10, 0, 0, 0, 0, 0, -40, 12)
                AddCombatant("Sharp", 10, 10, 0, 0, 0, 0, 40, 0, 12)
                main.TabControl1.SelectedTab = main.TabPage2
                main.btn_ImportPCs.PerformClick()
                Dim even As ListViewItem = main.lst_Characters.Items(0)
                Dim grades As New HashSet(Of String)
                For i As Integer = 1 To 300
                    main.DoCheck("Spot")
                    Dim result As Match = Regex.Match(even.SubItems(2).Text, "^Spot: (\w+\+*) \((\d+) vs DC 15\)$")
                    Dim roll As Integer = CInt(result.Groups(2).Value)
                    ' Totals are graded against DC 15: 20 expects PASS+, 17 PASS, 12 FAIL, 8 FAIL+
                    ' and 3 FAIL++.
                    Dim expected As String = If(roll >= 20, "PASS+", If(roll >= 15, "PASS", If(roll <= 5, "FAIL++", If(roll <= 10, "FAIL+", "FAIL"))))
                    Assert.Equal(expected, result.Groups(1).Value)
                    grades.Add(expected)
                Next
                ' Three hundred checks must produce all five grades, so none of them may be
                ' unreachable.
                Assert.Equal(5, grades.Count)
                ' Sharp's +40 must reach PASS++.
                Assert.StartsWith("Spot: PASS++ (", main.lst_Characters.Items(1).SubItems(2).Text)
                Assert.Equal(Color.Green, main.lst_Characters.Items(1).ForeColor)
                main.DoCheck("Listen")
                Assert.StartsWith("Listen: FAIL++ (", even.SubItems(2).Text)
                Assert.Equal(Color.Red, even.ForeColor)
            End Sub)
    End Sub

End Class
