''' <summary>
''' The rules the jobs rest on: option parsing, the sort order, the data files' reading and
''' writing.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub GetOPTTakesTheKeyWithItsValues()
        Dim strOPT As String = "-iwad ""my doom.wad"" -file a.wad ""b c.wad"" +map 1 -fast"
        Dim strVAL() As String = Nothing

        Assert.True(GetOPT(strOPT, "-file", strVAL))
        Assert.Equal({"a.wad", "b c.wad"}, strVAL)
        Assert.Equal("-iwad ""my doom.wad"" +map 1 -fast", strOPT)

        Assert.True(GetOPT(strOPT, "-iwad", strVAL))
        Assert.Equal({"my doom.wad"}, strVAL)

        ' A part of a word is not the key.
        Assert.False(GetOPT(strOPT, "-fa", strVAL))
        Assert.Equal({""}, strVAL)
        Assert.Equal("+map 1 -fast", strOPT)

        ' A key at the end has one empty value.
        Assert.True(GetOPT(strOPT, "-fast", strVAL))
        Assert.Equal({""}, strVAL)
        Assert.Equal("+map 1", strOPT)
    End Sub

    <Fact>
    Public Sub ItemComparerOrdersByTheFirstElementBothWays()
        Dim strLOW = {"00002", "z"}
        Dim strHIG = {"00012", "a"}
        Assert.True(New ItemComparer(SortOrder.Ascending).Compare(strLOW, strHIG) < 0)
        Assert.True(New ItemComparer(SortOrder.Descending).Compare(strLOW, strHIG) > 0)
    End Sub

    <Fact>
    Public Sub TextFilesKeepShiftJisAndReportFailure()
        Dim strFLE = IO.Path.GetTempFileName()
        Dim strTXT As String = ""
        Assert.True(テキスト書込(strFLE, "設定|メモ" & vbCrLf, "Shift_JIS"))
        Assert.Equal(Text.Encoding.GetEncoding("Shift_JIS").GetBytes("設定|メモ" & vbCrLf), IO.File.ReadAllBytes(strFLE))
        Assert.True(テキスト読込(strFLE, strTXT, "Shift_JIS"))
        Assert.Equal("設定|メモ" & vbCrLf, strTXT)
        IO.File.Delete(strFLE)

        Assert.False(テキスト読込(strFLE, strTXT, "Shift_JIS"))
        Assert.False(テキスト書込(IO.Path.Combine(strFLE, "no", "dlaunch.ini"), "x", "Shift_JIS"))
    End Sub

End Class
