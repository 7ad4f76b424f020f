''' <summary>
''' The start and the project INI file it reads.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_Shows_The_Default_Project_And_Its_Environments()
        ' Disposing the form at the end of the Using block releases it even when an assertion
        ' fails.
        Using loForm As New fMainMenu
            loForm.Show()

            Assert.Equal("BRAID Post Master - (BPM) - BPM", loForm.Text)
            Assert.Equal(ProgParams.App_Path & "Log_Files", ProgParams.Log_Path)
            Assert.Equal(New Object() {"Local"}, loForm.cmbDB_Name.Items.Cast(Of Object)().ToArray())

            ' The URL box is only checked after an environment is selected, so selecting index 0
            ' is what should fill it.
            loForm.cmbDB_Name.SelectedIndex = 0
            Assert.Equal("http://localhost:9080/meaweb/os/", loForm.txbDB_URL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub INI_Write_Then_Read_Round_Trips_And_A_Missing_Key_Gives_The_Default()
        ' A fresh GUID name keeps each run from reading values left by another run.
        Dim ltFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
        Try
            Assert.NotEqual(0, INIFile_Write(ltFile, "DB_URL", "DB_URL_01", "http://host/os/"))
            Assert.NotEqual(0, INIFile_Write(ltFile, "DB_NAME", "DB_NAME_01", "Test"))
            Assert.NotEqual(0, INIFile_Write(ltFile, "db_url", "DB_URL_01", "http://other/os/"))

            Assert.Equal("http://other/os/", INIFile_Read(ltFile, "DB_URL", "db_url_01", ""))
            Assert.Equal("Test", INIFile_Read(ltFile, "DB_NAME", "DB_NAME_01", ""))
            ' The key is absent, so the supplied default should come back.
            Assert.Equal("none", INIFile_Read(ltFile, "DB_URL", "DB_URL_02", "none"))
            Assert.Equal("none", INIFile_Read(ltFile & ".missing", "DB_URL", "DB_URL_01", "none"))
        Finally
            ' Runs whether or not the assertions pass.
            IO.File.Delete(ltFile)
        End Try
    End Sub

End Class
