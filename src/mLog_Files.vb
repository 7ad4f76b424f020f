''' <summary>
''' Writes all logging to one text file per project per day. Every routine here funnels into
''' CALSARIX_Write_to_Log, which opens the file, writes one line and closes it again on each call.
''' Most entries start with ProgParams.Log_Divide_Line, so ProgParams must be set up before anything
''' is logged. Write_Log_Batch_Header, Write_Log_Batch and Write_Log_User show a message box when
''' they fail, while the other routines swallow their exceptions silently.
''' </summary>
Module mLog_Files
    Public Sub CALSARIX_Write_Error(ByVal liLog_Call_RoutineNameID As Int32, _
                               ByVal ltError_Summary As String, _
                               ByVal ltError_Message As String, _
                               ByVal lbShow_Error_Form As Boolean)
        Try
            ' The summary and the detail each go through Write_Log_User, so each becomes its own
            ' entry with a divide line above it.
            Write_Log_User(liLog_Call_RoutineNameID, _
                           "ERROR - " & ltError_Summary)
            Write_Log_User(liLog_Call_RoutineNameID, _
                           ltError_Message)

            ' When lbShow_Error_Form is False, the error is only logged and nothing waits for the
            ' user.
            If lbShow_Error_Form Then
                MessageBox.Show(ltError_Summary & vbCrLf & vbCrLf & _
                                ltError_Message & vbCrLf & vbCrLf & _
                                "Please refer to the Error Log for further details." _
                                , ProgParams.App_Name & " - ERROR", _
                                         MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error)
            End If
        Catch ex As Exception

        Finally
        End Try
    End Sub

    Public Sub Write_Log_Batch_Header()
        Try
            CALSARIX_Write_to_Log(ProgParams.Log_Divide_Line)
            CALSARIX_Write_to_Log("BATCH LOADER LOG  **")
            CALSARIX_Write_to_Log("*******************")
            CALSARIX_Write_to_Log("")
        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.ToString
            MessageBox.Show(ProgParams.App_Error_Msg, ProgParams.App_Name & "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Write_Log_Batch(ByVal ltMsg As String)
        Try
            CALSARIX_Write_to_Log(ProgParams.Log_Divide_Line)
            CALSARIX_Write_to_Log(ltMsg)
        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.ToString
            MessageBox.Show(ProgParams.App_Error_Msg, ProgParams.App_Name & "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' All values arrive as ready-formatted strings and are written under a header, with a single
    ''' divide line at the top.
    ''' </summary>
    Public Sub Write_Log_Batch_Summary(ByVal ltTotalToProcess As String, _
                                       ByVal ltTotal_Loaded_Count As String, _
                                       ByVal lblBatch_Overall_Start_Time As String, _
                                       ByVal lblBatch_Overall_Finish_Time As String, _
                                       ByVal lblBatch_Overall_Duration As String)
        Try
            CALSARIX_Write_to_Log(ProgParams.Log_Divide_Line)
            CALSARIX_Write_to_Log("BATCH LOADER - SUMMARY LOG  **")
            CALSARIX_Write_to_Log("*****************************")
            CALSARIX_Write_to_Log("Record Counts:")
            CALSARIX_Write_to_Log("    Total to Process: " & ltTotalToProcess)
            CALSARIX_Write_to_Log("    Loaded:           " & ltTotal_Loaded_Count)
            CALSARIX_Write_to_Log("    Start Time:       " & lblBatch_Overall_Start_Time)
            CALSARIX_Write_to_Log("    Finish Time:      " & lblBatch_Overall_Finish_Time)
            CALSARIX_Write_to_Log("    Duration:         " & lblBatch_Overall_Duration)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Write_Log_User(ByVal liLog_Call_RoutineNameID As Int32, _
                              ByVal ltMsg As String)
        Try
            CALSARIX_Write_to_Log(ProgParams.Log_Divide_Line)
            CALSARIX_Write_to_Log(ltMsg)
        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.ToString
            MessageBox.Show(ProgParams.App_Error_Msg, ProgParams.App_Name & "Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub CALSARIX_Write_to_Log(ByVal ltMsg As String)
        Dim fileNum As Integer = 0
        Try
            ' A missing folder is created first. An empty Log_Path makes CreateDirectory throw;
            ' that exception is swallowed, so nothing is logged.
            If IO.Directory.Exists(ProgParams.Log_Path) = False Then
                System.IO.Directory.CreateDirectory(ProgParams.Log_Path)
            End If
            If IO.Directory.Exists(ProgParams.Log_Path) Then

                ' The name is rebuilt from the current date on every call as
                ' Log_Path\PROJECT_NAME_yyyyMMdd.log, so a run that crosses midnight continues in
                ' a new file.
                ProgParams.Log_FN = ProgParams.Log_Path & "\" & _
                                    ProgParams.PROJECT_NAME & _
                                    "_" & _
                                    Format(Now, "yyyyMMdd") & ".log"

                ' FreeFile supplies an unused file number. The file is closed again after each
                ' line, so it is never held open between calls.
                fileNum = FreeFile()

                ' Output creates a new file, while Append adds to an existing one without
                ' truncating it.
                If My.Computer.FileSystem.FileExists(ProgParams.Log_FN) = False Then
                    FileOpen(fileNum, _
                             ProgParams.Log_FN, _
                             OpenMode.Output)
                Else
                    FileOpen(fileNum, _
                             ProgParams.Log_FN, _
                             OpenMode.Append)
                End If

                PrintLine(fileNum, ltMsg)

                FileClose(fileNum)
            End If
        Catch ex As Exception
            ' If the failure happened after FreeFile, the file number is closed so it is not left
            ' held.
            If fileNum > 0 Then FileClose(fileNum)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a single divide line into the current day's log.
    ''' </summary>
    Public Sub CALSARIX_Write_Log_Divide_Line(ByVal lt_DEU_LogFileID As String)
        Try
            CALSARIX_Write_to_Log(ProgParams.Log_Divide_Line)
        Catch ex As Exception

        End Try
    End Sub

End Module
