''' <summary>
''' Reads and writes single key values in an INI file through the Windows profile-string API.
''' Neither function lets an exception escape to the caller.
''' </summary>
Module mINIFile
    Public Function INIFile_Read(ByVal ltINIFileName As String, _
                                 ByVal ltSection As String, _
                                 ByVal ltParamName As String, _
                                 ByVal ltParamDefault As String) As String
        Dim ltParamValue As String = ""
        ' The API copies the value into this 1024-character buffer, so a longer value is cut to
        ' fit.
        Dim buffer As String = Space(1024)
        Dim llRet As Long = 0
        Try
            llRet = GetPrivateProfileString(ltSection, _
                                            ltParamName, _
                                            ltParamDefault, _
                                            buffer, _
                                            Len(buffer), _
                                            ltINIFileName)
            ' The return value is the number of characters copied, so Left drops the space
            ' padding. A missing key yields ltParamDefault, and an exception yields an empty
            ' string.
            ltParamValue = Left(buffer, llRet)
        Catch ex As Exception
        End Try
        Return ltParamValue
    End Function

    Public Function INIFile_Write(ByVal ltINIFileName As String, _
                                  ByVal ltSection As String, _
                                  ByVal ltParamName As String, _
                                  ByVal ltParamValue As String) As Int32
        ' The function returns -1 only when the call itself throws. Otherwise it returns the API
        ' result, which is nonzero on success and zero on failure.
        Dim liRetVal As Int32 = -1
        Try
            liRetVal = WritePrivateProfileString(ltSection, _
                                                 ltParamName, _
                                                 ltParamValue, _
                                                 ltINIFileName)
        Catch ex As Exception
        Finally
        End Try
        Return liRetVal
    End Function

End Module
