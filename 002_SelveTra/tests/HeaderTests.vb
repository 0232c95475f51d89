Public Class HeaderTests
    ' The Modbus request "read one holding register at 0 from slave 1".
    Private Const Request As String = "010300000001"

    Private Shared Function AsCharacters(ByVal hexPairs As String) As String
        Dim s As String = ""
        For i = 0 To hexPairs.Length - 1 Step 2
            s &= ChrW(Convert.ToInt32(hexPairs.Substring(i, 2), 16))
        Next
        Return s
    End Function

    <Fact>
    Public Sub SumChecksumIsTheTwosComplementOfTheCharacterSum()
        ' &H41 + &H42 + &H43 = &HC6, and &HC6 + &H3A = &H100.
        Assert.Equal("3A", Mkchecksum("ABC"))
    End Sub

    <Fact>
    Public Sub XorChecksumCombinesEveryCharacter()
        Assert.Equal("40", Mkchecksum2("ABC"))
    End Sub

    <Fact>
    Public Sub LrcSumsTheHexBytePairs()
        ' 1 + 3 + 0 + 0 + 0 + 1 = 5, and 5 + &HFB = &H100.
        Assert.Equal("FB", Mkchecksum3(Request))
    End Sub

    <Fact>
    Public Sub Crc16OverHexPairsGivesTheModbusCrcLowByteFirst()
        Assert.Equal("840A", Mkchecksum4(Request))
    End Sub

    <Fact>
    Public Sub Crc16OverCharactersGivesTheSameCrcAsTwoCharacters()
        Assert.Equal(ChrW(&H84) & ChrW(&HA), Mkchecksum5(AsCharacters(Request)))
    End Sub

    <Fact>
    Public Sub TimerCountsMilliseconds()
        Dim start As Long = timeGetTime()
        Threading.Thread.Sleep(50)
        Assert.InRange(timeGetTime() - start, 40L, 5000L)
    End Sub

    <Fact>
    Public Sub EdgeCasesFollowTheStatedRules()
        ' One byte pair gets its LRC too: &H3A + &HC6 = &H100.
        Assert.Equal("C6", Mkchecksum3("3A"))
        ' No bytes leave the CRC register at its start value.
        Assert.Equal("FFFF", Mkchecksum4(""))
        ' &H7A * 3 = &H16E keeps &H6E within a byte, and &H6E + &H92 = &H100.
        Assert.Equal("92", Mkchecksum("zzz"))
    End Sub
End Class
