' Loads a character file into memory as one string and answers character-sheet questions by
' searching it for lines of the form TAG:Value, whose "|"-separated fields hold NAME:value pairs.
' Every public getter goes through GetTagData, which finds a line and pulls one field out of it.
' Derived figures chain getters: GetHP uses GetLevel and the Con bonus, GetAC uses the armour
' table and the Dex bonus, and GetStatBonus adjusts by GetRace. After Close clears the text, each
' getter returns an empty or zero default.
Imports System.IO

Public Class PCGFileReader

    Private myPCGFilename As String
    Private myPCGFile As String
    Private isPCGFileOpen As Boolean = False

    ''' <summary>
    ''' Armour table: column 0 is the name searched for in equipment lines, column 1 the armour
    ''' bonus and column 2 the highest Dex bonus allowed while it is worn; InitaliseConstants fills
    ''' rows 0 and 1.
    ''' </summary>
    Private Armours(31, 2) As String

    Public Sub New(ByVal Filename As String)
        If isPCGFileOpen = True Then Exit Sub

        ' The True argument lets the reader detect the encoding from a byte order mark; the whole
        ' text is kept so later lookups need no file access.
        Dim objStreamReader As New StreamReader(Filename, True)

        myPCGFilename = Filename
        myPCGFile = objStreamReader.ReadToEnd
        objStreamReader.Close()
        objStreamReader = Nothing

        isPCGFileOpen = True

        InitaliseConstants()
    End Sub

    Private Sub InitaliseConstants()
        Armours(0, 0) = "Studded Leather"
        Armours(0, 1) = "3"
        Armours(0, 2) = "5"

        Armours(1, 0) = "Chain Shirt"
        Armours(1, 1) = "4"
        Armours(1, 2) = "4"
    End Sub

    ''' <summary>
    ''' Finds the first line holding TAG:Variable at or after StartPos, up to the next line feed or
    ''' the end of the file.
    ''' </summary>
    Private Function GetTagData(ByVal Tag As String, _
        Optional ByVal Variable As String = "", _
                Optional ByVal Attribute As String = "", _
                Optional ByVal isCaps As Boolean = False, _
                Optional ByVal AddMultiple As Boolean = False, _
                Optional ByVal StartPos As Integer = 0, _
                Optional ByVal maintainCaps As Boolean = False) As String

        If isPCGFileOpen = False Then Return ""

        ' The search is case-sensitive, so the tag is upper-cased to match the file; Tag "skill"
        ' with Variable "hide" builds the key "SKILL:Hide".
        Dim TagOpen As String = Tag.ToUpper

        Dim TagClose As String = vbLf
        Dim TagData As String = ""
        Dim TagOpenPos As Integer = StartPos
        Dim TagClosePos As Integer = 0

        TagOpen &= ":"

        If Variable <> "" Then
            If maintainCaps = False Then
                If isCaps = True Then
                    TagOpen &= Variable.ToUpper
                Else
                    TagOpen &= Variable.Substring(0, 1).ToUpper & Variable.Substring(1).ToLower
                End If
            Else
                TagOpen &= Variable
            End If
        End If

        TagOpenPos = myPCGFile.IndexOf(TagOpen, TagOpenPos)

        If TagOpenPos <> -1 Then
            TagClosePos = myPCGFile.IndexOf(TagClose, TagOpenPos)
            ' A match on a last line with no trailing line feed runs to the end of the text.
            If TagClosePos = -1 Then TagClosePos = myPCGFile.Length

            TagData = myPCGFile.Substring(TagOpenPos, TagClosePos - TagOpenPos)

            If Attribute <> "" Then
                Dim resultdata As String = ""

                Dim Counter = 0
                ' The first "|" field containing the upper-cased attribute wins, and its value is
                ' the text between its first and second colon, so "RANKS:4" gives "4".
                Dim lines() As String = Split(TagData, "|")

                For Counter = 0 To lines.Length - 1
                    If lines(Counter).Contains(Attribute.ToUpper) Then
                        resultdata = Split(lines(Counter), ":")(1)
                        Exit For
                    End If
                Next Counter

                ' A missing attribute reads as "0", which also ends any AddMultiple chain.
                If resultdata = "" Then resultdata = "0"

                ' With AddMultiple the search restarts at the end of this line and the next
                ' matching line's value is added numerically, so CLASS lines with levels 3 and 2
                ' total 5; the chain ends when no further line matches, since Val of "" is 0.
                If AddMultiple = True And resultdata <> "0" Then resultdata += Val(GetTagData(Tag, Variable, Attribute, isCaps, AddMultiple, TagClosePos))

                Return resultdata
            Else
                ' Without an attribute the value is the text after the tag's colon up to any next
                ' colon, so "CHARACTERNAME:Bob" gives "Bob".
                Return Split(TagData, ":")(1)
            End If
        Else
            Return ""
        End If

    End Function

    Public Function GetCharacterName() As String
        If isPCGFileOpen = False Then Return ""

        Return GetTagData("charactername")
    End Function

    Public Function GetSkillRanks(ByVal Skill As String) As Integer
        If isPCGFileOpen = False Then Exit Function

        Return Val(GetTagData("skill", Skill, "ranks"))
    End Function

    Public Function GetRace()
        If isPCGFileOpen = False Then Return 0

        Return GetTagData("race", , "race")
    End Function

    Public Function GetStatBonus(ByVal Stat As String) As Integer
        If isPCGFileOpen = False Then Exit Function

        ' isCaps upper-cases the stat name, so "dex" searches for "STAT:DEX".
        Dim StatScore As Integer = GetTagData("stat", Stat, "score", True)
        Dim Race As String = GetRace()

        Race = Race.Trim

        ' Only an elf is adjusted: +2 to Dex and -2 to Con before the bonus is worked out.
        Select Case Stat.ToLower
            Case "dex"
                Select Case Race.ToLower
                    Case "elf"
                        StatScore += 2
                End Select
            Case "con"
                Select Case Race.ToLower
                    Case "elf"
                        StatScore -= 2
                End Select
        End Select

        Return GetBonusFromStat(StatScore)
    End Function

    Public Function GetLevel()
        If isPCGFileOpen = False Then Return 0

        ' Sums the level of every CLASS line, so levels in several classes add up.
        Return GetTagData("class", , "level", True, True)
    End Function

    Public Function GetHP()
        If isPCGFileOpen = False Then Return 0

        Dim ConScore As Integer = GetStatBonus("con")
        Dim Level As Integer = GetLevel()

        ' Hit points from every CLASSABILITIESLEVEL line are summed, then the Con bonus is added
        ' once per level: 8 + 6 at level 2 with Con bonus 1 gives 16.
        Return GetTagData("CLASSABILITIESLEVEL", , "hitpoints", True, True) + (Level * ConScore)
    End Function

    Public Function GetAC()
        If isPCGFileOpen = False Then Return 0

        Dim Counter As Integer = 0
        Dim ACBonus As Integer = 0
        Dim ArmourDex As Integer = 0

        For Counter = 0 To Armours.GetUpperBound(0)
            ' maintainCaps keeps the table name exactly as written, and a row matches only if the
            ' line's EQUIPNAME field equals it; the first matching row sets the bonus and the Dex
            ' cap.
            If GetTagData("equipname", Armours(Counter, 0), "equipname", , , , True) = Armours(Counter, 0) Then
                ACBonus = Armours(Counter, 1)
                ArmourDex = Armours(Counter, 2)
                Exit For
            End If
        Next Counter

        Dim DexScore As Integer = GetStatBonus("dex")

        ' Dex bonus 3 in a chain shirt gives 10 + 3 + 4 = 17. Without a listed armour, Dex is not
        ' capped.
        If ACBonus > 0 And DexScore > ArmourDex Then DexScore = ArmourDex

        Return 10 + DexScore + ACBonus
    End Function

    Public Function GetInitiative()
        If isPCGFileOpen = False Then Return 0

        Return GetStatBonus("dex")
    End Function

    ''' <summary>
    ''' The division is floating point, so Floor rounds negatives down: 15 gives 2 and 9 gives -1.
    ''' </summary>
    Private Function GetBonusFromStat(ByVal Stat As Integer) As Integer
        Return CInt(Math.Floor((Stat - 10) / 2))
    End Function

    ''' <summary>
    ''' Drops the loaded text; from then on the getters return their defaults.
    ''' </summary>
    Public Sub Close()
        If isPCGFileOpen = False Then Exit Sub

        myPCGFile = ""
        myPCGFilename = ""
        isPCGFileOpen = False

    End Sub
End Class
