''' <summary>
''' Small formatting helpers for load statistics: elapsed time as hours, minutes and seconds, a
''' progress percentage, and zero-padded numbers.
''' </summary>
Module mRoutines
    Public Function CALSARIX_Calculate_Load_Time(ByVal ldLoad_Start As DateTime, ByVal ldLoad_End As DateTime) As String
        Dim ltLoadTime As String = ""
        Try
            Dim lsLoadTime As TimeSpan = ldLoad_End.Subtract(ldLoad_Start)
            ' Fix of TotalHours lets the hours go past 24; for example, 26 h 5 min 3 s gives
            ' 26:05:03.
            ltLoadTime = Fix(lsLoadTime.TotalHours) & ":" & Format(lsLoadTime.Minutes, "00") & ":" & Format(lsLoadTime.Seconds, "00")
        Catch ex As Exception
            ltLoadTime = ""
        Finally
        End Try
        Return ltLoadTime
    End Function

    Public Function CALSARIX_Calculate_Percent(ByVal Current_Value As Int64, _
                                          ByVal Max_Value As Int64) As String
        Dim ltResult As String = ""
        Try
            ' CInt rounds halves to even, so 199 of 200 (99.5) becomes 100 and is then turned into
            ' 99% below. A Max_Value of 0 makes CInt throw, and the function returns an empty
            ' string.
            ltResult = CInt(CDbl(Current_Value) / CDbl(Max_Value) * 100).ToString & "%"
            Select Case ltResult
                Case "100%"
                    If Current_Value <> Max_Value Then
                        ltResult = "99%"
                    End If
                Case Else
                    '#Do Nothing
            End Select


        Catch ex As Exception
            Return ""
        End Try
        Return ltResult
    End Function

    Public Function CALSARIX_Format_Number_Leading_Zeros(ByVal ltNumber As String, _
                                                    ByVal liReturnLen As Int32) As String
        ' At most ten zeros are added, and Right keeps the last liReturnLen characters; for
        ' example, ("42", 5) gives 00042 and ("123456", 3) gives 456.
        ltNumber = "0000000000" & ltNumber
        Return Right(ltNumber, liReturnLen)
    End Function

End Module
