' A serializable record of one fight entry, a creature or an event with a duration, holding its
' name, hit points, defences, initiative and senses; each Sub only adds to, subtracts from or
' overwrites one field.
Imports System.Runtime.Serialization.Formatters.Binary
<Serializable()> Public Class Combatant
    Public myName As String
    Public myHP, myMaxHP, myInitiative, myAC, myFort, myRef, myWill, myDuration, myspot, mylisten As Integer
    Public myState As String
    Public isPC, isEvent As Boolean

    Sub Heal(ByVal value As Integer)
        ' Hit points are not clamped, so healing can pass myMaxHP and damage can go below zero.
        myHP += value
    End Sub
    Sub Damage(ByVal value As Integer)
        myHP -= value
    End Sub
    Sub SetHP(ByVal value As Integer)
        myHP = value
    End Sub
    Sub Initiative(ByVal value As Integer)
        myInitiative = value
    End Sub
    Sub Spot(ByVal value As Integer)
        myspot = value
    End Sub
    Sub Listen(ByVal value As Integer)
        mylisten = value
    End Sub

End Class
