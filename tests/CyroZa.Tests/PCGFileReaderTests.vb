''' <summary>
''' Builds small PCG files with PcgFile and checks what PCGFileReader derives from them: initiative,
''' AC, HP, stat bonuses and skill ranks.
''' </summary>
Public Class PCGFileReaderTests

    <Fact>
    Public Sub AHumanGetsNoRaceChangesAndArmourCapsDex()
        Dim reader As New PCGFileReader(PcgFile("CHARACTERNAME:Bran", "RACE:Human", "STAT:DEX|SCORE:20", "STAT:CON|SCORE:10",
                                                "STAT:WIS|SCORE:13", "CLASS:Fighter|LEVEL:2", "CLASSABILITIESLEVEL:Fighter=1|HITPOINTS:10",
                                                "CLASSABILITIESLEVEL:Fighter=2|HITPOINTS:7", "EQUIPNAME:Longsword", "EQUIPNAME:Chain Shirt"))
        ' Dex 20 gives +5, with no change for a human.
        Assert.Equal(5, reader.GetInitiative())
        ' Dex +5, held to the chain shirt's +4.
        Assert.Equal(18, reader.GetAC())
        ' Hit points of 10 and 7 with Con 10 (+0) give 17.
        Assert.Equal(17, reader.GetHP())
        ' 13 gives +1: the half is dropped.
        Assert.Equal(1, reader.GetStatBonus("wis"))
    End Sub

    <Fact>
    Public Sub WithoutArmourDexCountsInFullAndUnlistedSkillsHaveNoRanks()
        ' Either no listed armour, or no equipment at all.
        For Each equipment As String In {"EQUIPNAME:Longsword", ""}
            Dim reader As New PCGFileReader(PcgFile("CHARACTERNAME:Bran", "RACE:Human", "STAT:DEX|SCORE:14", equipment))
            ' Dex 14 (+2) on the base of 10 gives 12, with no armour to cap it.
            Assert.Equal(12, reader.GetAC())
            ' No SKILL line names Listen, so its ranks are 0.
            Assert.Equal(0, reader.GetSkillRanks("listen"))
        Next
    End Sub

    <Fact>
    Public Sub ATagOnALastLineWithoutALineFeedIsRead()
        Dim path As String = IO.Path.GetTempFileName()
        ' The file ends without a line feed, unlike the files PcgFile writes.
        IO.File.WriteAllText(path, "RACE:Human" & vbLf & "SKILL:Spot|RANKS:5.0")
        Assert.Equal(5, New PCGFileReader(path).GetSkillRanks("spot"))
    End Sub

End Class
