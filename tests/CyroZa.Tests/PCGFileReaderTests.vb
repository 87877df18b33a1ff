Public Class PCGFileReaderTests

    <Fact>
    Public Sub AHumanGetsNoRaceChangesAndArmourCapsDex()
        Dim reader As New PCGFileReader(PcgFile("CHARACTERNAME:Bran", "RACE:Human", "STAT:DEX|SCORE:20", "STAT:CON|SCORE:10",
                                                "STAT:WIS|SCORE:13", "CLASS:Fighter|LEVEL:2", "CLASSABILITIESLEVEL:Fighter=1|HITPOINTS:10",
                                                "CLASSABILITIESLEVEL:Fighter=2|HITPOINTS:7", "EQUIPNAME:Longsword", "EQUIPNAME:Chain Shirt"))
        Assert.Equal(5, reader.GetInitiative())
        ' Dex +5, held to the chain shirt's +4.
        Assert.Equal(18, reader.GetAC())
        Assert.Equal(17, reader.GetHP())
        ' 13 gives +1: the half is dropped.
        Assert.Equal(1, reader.GetStatBonus("wis"))
    End Sub

End Class
