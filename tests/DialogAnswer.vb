''' <summary>
''' Answers the next dialog that opens, as a user would: types the file name into its file name box
''' (a file dialog's) and presses the named button. The dialog is found among the open forms; its
''' caption is added to the list returned.
''' </summary>
Module DialogAnswer

    Public Function Answer_Next_Dialog(ByVal ltButton As String, Optional ByVal ltFileName As String = Nothing) As List(Of String)
        Dim loCaptions As New List(Of String)
        Dim loBefore As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim loTimer As New Timer With {.Interval = 100}
        AddHandler loTimer.Tick, _
            Sub()
                Dim loDialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not loBefore.Contains(f) AndAlso f.Visible)
                If loDialog Is Nothing Then Exit Sub
                loTimer.Dispose()
                loCaptions.Add(loDialog.Text)
                Dim loControls As List(Of Control) = All_Controls(loDialog)
                If ltFileName IsNot Nothing Then
                    loControls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ltFileName
                End If
                loControls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = ltButton).PerformClick()
            End Sub
        loTimer.Start()
        Return loCaptions
    End Function

    Private Function All_Controls(ByVal loParent As Control) As List(Of Control)
        Dim loAll As New List(Of Control)
        For Each loChild As Control In loParent.Controls
            loAll.Add(loChild)
            loAll.AddRange(All_Controls(loChild))
        Next
        Return loAll
    End Function

End Module
