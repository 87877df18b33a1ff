Public Class FightFileTests

    <Fact>
    Public Sub SaveFightThenLoadFightGivesTheFightBack()
        Dim path As String = IO.Path.GetTempFileName()
        Combatants = New Collection
        AddCombatant("Goblin 1", 7, 10, 15, 1, 2, 3, 4, -1, 12)
        SaveFight(path)
        Combatants = New Collection
        LoadFight(path)
        Assert.Equal(1, Combatants.Count)
        Assert.Equal(7, Combatants("Goblin 1").myHP)
        Assert.Equal(-1, Combatants("Goblin 1").mylisten)
    End Sub

End Class
