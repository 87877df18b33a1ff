Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Public Class FightFileTests

    <Fact>
    Public Sub LoadFightRefusesAFileHoldingOtherTypesAndKeepsTheFight()
        Dim path As String = IO.Path.GetTempFileName()
        Using stream As New IO.FileStream(path, IO.FileMode.Create)
            ' Writes valid binary-formatted content that is an ArrayList of strings rather than a
            ' fight, so the failure comes from the content type, not from corrupt bytes.
            Call New BinaryFormatter().Serialize(stream, New ArrayList From {"Kara"})
        End Using
        Combatants = New Collection
        AddCombatant("Goblin", 10, 10, 0, 0, 0, 0, 0, 0, 12)
        Dim fight As Collection = Combatants
        Assert.Throws(Of SerializationException)(Sub() LoadFight(path))
        ' Assert.Same requires the very same collection object to survive, not just equal content.
        Assert.Same(fight, Combatants)
        Assert.Equal(1, Combatants.Count)
    End Sub

End Class
