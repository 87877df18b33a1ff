' Keeps the fight's combatants in one module-level Collection keyed by name, fills it through
' AddCombatant, and saves, loads or merges it as binary files. Loading and importing both
' deserialize through FightFileBinder, which resolves only a fixed list of types plus plain
' System.Globalization types from the core library, and throws for anything else. LoadFight
' replaces the whole collection, while ImportFight adds only entries whose names do not clash with
' a current combatant. The module also opens the adder and value-modifier dialogs and draws random
' rolls from one shared generator.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary

Module Core

    Public Const nameApplication = "CyroZa"
    Public Const versionApplication = "0.5b"

    Public Const STATE_OK As String = ""
    Public Const STATE_DEAD As String = "Dead"
    Public Const STATE_DYING As String = "Dying"

    ' The lowest initiative the Adder takes; btn_Next counts down to it.
    Public Const LOWEST_INITIATIVE As Integer = -100

    ''' <summary>
    ''' Keys are combatant names, and Collection keys compare without regard to case, so adding a
    ''' second combatant with the same name throws.
    ''' </summary>
    Public Combatants As Collection = New Collection
    ''' <summary>
    ''' The seed comes from the millisecond part of the clock, so it is always between 0 and 999.
    ''' </summary>
    Dim r As Random = New Random(DateTime.Now.Millisecond)

    Private Class FightFileBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' Only the simple assembly name is kept, so version, culture and key token in the
            ' stream do not affect the match.
            Dim asmName As String = New AssemblyName(assemblyName).Name
            Dim allowed As Type() = {GetType(Collection), GetType(Combatant), GetType(String), GetType(Object), GetType(Integer), GetType(Boolean), GetType(String()), GetType(Object())}
            For Each t As Type In allowed
                If t.FullName = typeName AndAlso t.Assembly.GetName().Name = asmName Then
                    Return t
                End If
            Next
            Dim baseLibrary As Assembly = GetType(Object).Assembly
            ' A name holding '[' or ',' is refused here, which keeps generic types and
            ' assembly-qualified type arguments out of this branch.
            If asmName = baseLibrary.GetName().Name AndAlso typeName.StartsWith("System.Globalization.", StringComparison.Ordinal) AndAlso typeName.IndexOfAny(New Char() {"["c, ","c}) < 0 Then
                Dim found As Type = baseLibrary.GetType(typeName, False)
                If found IsNot Nothing Then
                    Return found
                End If
            End If
            ' The exception leaves Deserialize, so LoadFight or ImportFight fails before changing
            ' Combatants.
            Throw New SerializationException("Unexpected type in fight file: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Callers should check Combatants.Contains first, because a name already in use makes
    ''' Collection.Add throw; values are stored as given, with no check that hp is within maxhp.
    ''' </summary>
    Public Sub AddCombatant(ByVal name As String, ByVal hp As Integer, ByVal maxhp As Integer, ByVal ac As Integer, ByVal fort As Integer, ByVal ref As Integer, ByVal will As Integer, ByVal spot As Integer, ByVal listen As Integer, Optional ByVal init As Integer = 0, Optional ByVal ispc As Boolean = False, Optional ByVal isevent As Boolean = False, Optional ByVal duration As Integer = 0)

        Dim newCombatant As New Combatant
        With newCombatant
            .myHP = hp
            .myMaxHP = maxhp
            .myName = name
            .myInitiative = init
            .myAC = ac
            .myFort = fort
            .myRef = ref
            .myWill = will
            .isPC = ispc
            .isEvent = isevent
            .myDuration = duration
            .myspot = spot
            .mylisten = listen
        End With

        Combatants.Add(newCombatant, name)
    End Sub

    Public Sub SaveFight(ByVal path As String)
        ' FileMode.Create overwrites any existing file at the path.
        Dim myfilestream As New FileStream(path, FileMode.Create)
        Dim mybinaryformatter As New BinaryFormatter()
        mybinaryformatter.Serialize(myfilestream, Combatants)
        myfilestream.Close()
    End Sub

    Public Sub LoadFight(ByVal path As String)

        Using myfilestream As New FileStream(path, FileMode.Open)
            Dim mybinaryformatter As New BinaryFormatter()
            mybinaryformatter.Binder = New FightFileBinder()
            ' If Deserialize throws, the assignment never runs and the current fight stays as it
            ' was.
            Combatants = mybinaryformatter.Deserialize(myfilestream)
        End Using
    End Sub
    Public Sub ImportFight(ByVal path As String)
        Dim newCombatants As Collection

        Using myfilestream As New FileStream(path, FileMode.Open)
            Dim mybinaryformatter As New BinaryFormatter()
            mybinaryformatter.Binder = New FightFileBinder()
            newCombatants = mybinaryformatter.Deserialize(myfilestream)
        End Using

        Dim nofoundissues As Boolean = True

        ' First pass: every imported entry whose name matches a current combatant, ignoring case,
        ' is renamed to the marker so the second pass skips it.
        For Each newcombatant As Combatant In newCombatants
            For Each combatant As Combatant In Combatants
                If String.Equals(newcombatant.myName, combatant.myName, StringComparison.OrdinalIgnoreCase) Then
                    newcombatant.myName = "_remove_"
                    nofoundissues = False
                End If
            Next
        Next

        ' Second pass adds the survivors, each keyed by its own name.
        For Each newcombatant As Combatant In newCombatants
            If newcombatant.myName <> "_remove_" Then
                Combatants.Add(newcombatant, newcombatant.myName)
            End If
        Next

        If nofoundissues = False Then
            MsgBox("Some combatants in the imported fight had identical names to those already fighting. They were not added.")
        End If

    End Sub

    Public Sub ShowAdderDialog()
        Dim Adder As New Adder
        Adder.ShowDialog()

    End Sub

    Public Sub ShoweventAdderDialog()
        Dim EventAdder As New EventAdder
        EventAdder.ShowDialog()

    End Sub

    Public Sub ShowValueModifier(ByVal valuetomodify As String)
        Dim valuemodifier As New ValueModifier
        valuemodifier.ValueToModify = valuetomodify

        valuemodifier.ShowDialog()
    End Sub

    ''' <summary>
    ''' Random.Next excludes its upper bound and the bounds are swapped when given in reverse, so
    ''' RandomNumber(3, 8) returns 3 to 7.
    ''' </summary>
    Public Function RandomNumber(ByVal MaxNumber As Integer, Optional ByVal MinNumber As Integer = 0) As Integer
        If MinNumber > MaxNumber Then
            Dim newtemp As Integer = MinNumber
            MinNumber = MaxNumber
            MaxNumber = newtemp
        End If

        Return r.Next(MinNumber, MaxNumber)
    End Function
    Public Function d20() As Integer
        ' Next(1, 21) yields 1 through 20, one face of a twenty-sided die.
        Return RandomNumber(21, 1)
    End Function


End Module
