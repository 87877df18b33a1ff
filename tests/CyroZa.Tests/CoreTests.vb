''' <summary>
''' Calls the shared combat helpers directly, with no window. A second name that differs only by
''' case must throw and leave the first combatant untouched. The random helpers must produce every
''' value in their range.
''' </summary>
Public Class CoreTests

    <Fact>
    Public Sub AddCombatantRefusesANameInUseWhateverItsCase()
        Combatants = New Collection
        AddCombatant("Kara", 20, 20, 0, 0, 0, 0, 0, 0, 18, True)
        Assert.Throws(Of ArgumentException)(Sub() AddCombatant("kara", 5, 5, 0, 0, 0, 0, 0, 0, 3))
        Assert.Equal(20, Combatants("Kara").myHP)
    End Sub

    <Fact>
    Public Sub RandomNumbersStayInTheirBounds()
        ' Reversed bounds are swapped; the upper one is left out.
        Dim numbers = Enumerable.Range(1, 400).Select(Function(i) RandomNumber(1, 5)).ToList()
        Assert.Equal({1, 2, 3, 4}, numbers.Distinct().OrderBy(Function(n) n).ToArray())
        Dim rolls = Enumerable.Range(1, 2000).Select(Function(i) d20()).ToList()
        ' Two thousand rolls must hit each value from 1 to 20 and nothing else.
        Assert.Equal(Enumerable.Range(1, 20).ToArray(), rolls.Distinct().OrderBy(Function(n) n).ToArray())
    End Sub

End Class
