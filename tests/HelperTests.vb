''' <summary>
''' The log writers and the helper modules mRoutines and mBase64.
''' </summary>
Public Class HelperTests

    <Fact>
    Public Sub Log_Writers_Append_Each_Entry_After_The_Divide_Line()
        Setup_Prog_Params()
        ProgParams.PROJECT_NAME = "LogTest"
        ' A new folder under the temp path for each run means the log file starts empty, so the
        ' assertion below sees exactly the three entries written here; the Finally removes the
        ' folder.
        ProgParams.Log_Path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Try
            Write_Log_User(1, "First")
            CALSARIX_Write_Error(2, "Summary", "Message", False)
            Write_Log_Batch("Last")

            Dim ltLog As String = IO.Path.Combine(ProgParams.Log_Path, "LogTest_" & Format(Now, "yyyyMMdd") & ".log")
            Dim ltDivide As String = ProgParams.Log_Divide_Line
            ' Each writer puts the divide line before what it writes, and the error writer writes
            ' two blocks, "ERROR - " plus the summary and then the message, which gives eight
            ' lines from three calls.
            Assert.Equal({ltDivide, "First", ltDivide, "ERROR - Summary", ltDivide, "Message", ltDivide, "Last"}, IO.File.ReadAllLines(ltLog))
        Finally
            IO.Directory.Delete(ProgParams.Log_Path, True)
        End Try
    End Sub

    <Fact>
    Public Sub Routines_Format_Time_Percent_And_Leading_Zeros()
        Dim ldStart As New DateTime(2026, 1, 1, 8, 0, 0)
        ' 3903 seconds is 1 hour (3600), 5 minutes (300) and 3 seconds, so hours show without
        ' padding and minutes and seconds with two digits.
        Assert.Equal("1:05:03", CALSARIX_Calculate_Load_Time(ldStart, ldStart.AddSeconds(3903)))
        Assert.Equal("0:00:00", CALSARIX_Calculate_Load_Time(ldStart, ldStart))

        Assert.Equal("33%", CALSARIX_Calculate_Percent(1, 3))
        ' 999/1000 gives 99%, not 100%, so the percent is cut down rather than rounded; a zero
        ' total gives an empty string instead of throwing.
        Assert.Equal("99%", CALSARIX_Calculate_Percent(999, 1000))
        Assert.Equal("100%", CALSARIX_Calculate_Percent(1000, 1000))
        Assert.Equal("", CALSARIX_Calculate_Percent(5, 0))

        Assert.Equal("00042", CALSARIX_Format_Number_Leading_Zeros("42", 5))
        Assert.Equal("12", CALSARIX_Format_Number_Leading_Zeros("12", 2))
    End Sub

    <Fact>
    Public Sub Base64_Round_Trips_And_XOR_Twice_Restores_The_Input()
        Assert.Equal("bXvvkhPcXN22x1ShblX0", Encode64("mxintadm:secret"))
        Assert.Equal("mxintadm:secret", Decode64("bXvvkhPcXN22x1ShblX0"))
        ' Text that is not Base64 decodes to an empty string, with no exception.
        Assert.Equal("", Decode64("not base64!"))
        Assert.Equal("Café", Decode64(Encode64("Café")))

        Assert.Equal("X", CALSARIX_Encryt_XOR("A"))
        ' Applying the XOR twice gives the input back, which is the only property checked apart
        ' from the single-character case.
        Assert.Equal("Post Master", CALSARIX_Encryt_XOR(CALSARIX_Encryt_XOR("Post Master")))
    End Sub

End Class
