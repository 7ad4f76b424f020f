''' <summary>
''' The main window's jobs other than the Post, through its menus, buttons and context menus.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Moves the selection to the one character at liPos and reads its colour, so the box's
    ''' selection is changed as a side effect.
    ''' </summary>
    Private Shared Function Colour_At(ByVal loBox As RichTextBox, ByVal liPos As Integer) As Drawing.Color
        loBox.Select(liPos, 1)
        Return loBox.SelectionColor
    End Function

    <Fact>
    Public Sub Each_XML_Sample_Fills_The_Post_Pane_Coloured()
        Using loForm As New fMainMenu
            loForm.Show()
            ' Each sample menu item is paired with the root element name its XML must open and
            ' close with.
            Dim loSamples As New Dictionary(Of ToolStripMenuItem, String) From {
                {loForm.mnuOptions_XMLSample_BDL_Query_Locations, "QueryMXRBDL_3000"},
                {loForm.mnuOptions_XMLSample_BDL_Sync_Locations, "SyncMXRBDL_3000"},
                {loForm.mnuOptions_XMLSample_BDL_Delete, "DeleteMXRBDL_3000"},
                {loForm.mnuOptions_XMLSample_Maximo_Query_Asset, "QueryMXASSET"},
                {loForm.mnuOptions_XMLSample_Maximo_Query_Locations, "QueryMXOPERLOC"},
                {loForm.mnuOptions_XMLSample_Maximo_Sync_Asset, "SyncMXASSET"},
                {loForm.mnuOptions_XMLSample_Maximo_Sync_Locations, "SyncMXOPERLOC"}}

            For Each loSample As KeyValuePair(Of ToolStripMenuItem, String) In loSamples
                loSample.Key.PerformClick()
                Dim ltText As String = loForm.rtbPost_XML.Text

                Assert.StartsWith("<" & loSample.Value & " xmlns:xsi=", ltText)
                Assert.EndsWith("</" & loSample.Value & ">", ltText)
                ' Position 1 is the first letter after "<", so the element name must be blue; the
                ' attribute name baseLanguage must be red and the namespace URL value purple.
                Assert.Equal(Drawing.Color.Blue, Colour_At(loForm.rtbPost_XML, 1))
                Assert.Equal(Drawing.Color.Red, Colour_At(loForm.rtbPost_XML, ltText.IndexOf("baseLanguage")))
                Assert.Equal(Drawing.Color.Purple, Colour_At(loForm.rtbPost_XML, ltText.IndexOf("http://www.ibm.com")))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Copy_And_Paste_Go_Through_The_Clipboard_And_Post_Needs_A_URL_And_XML()
        Using loForm As New fMainMenu
            loForm.Show()
            ' Post stays disabled until both the URL box and the XML pane hold text: XML alone is
            ' not enough, and filling the URL enables it.
            Assert.False(loForm.cmdPost_Post.Enabled)

            Clipboard.SetText("<QueryMXASSET a=""1"">")
            loForm.cmdPost_Paste.PerformClick()
            Assert.Equal("<QueryMXASSET a=""1"">", loForm.rtbPost_XML.Text)
            Assert.False(loForm.cmdPost_Post.Enabled)
            loForm.txbDB_URL.Text = "http://localhost/os/"
            Assert.True(loForm.cmdPost_Post.Enabled)

            loForm.rtbPost_XML.Text = "<SyncMXASSET/>"
            loForm.cmdPost_Copy.PerformClick()
            Assert.Equal("<SyncMXASSET/>", Clipboard.GetText())

            loForm.rtbResp_XML.Text = "<SyncMXASSETResponse/>"
            loForm.cmdResp_Copy.PerformClick()
            Assert.Equal("<SyncMXASSETResponse/>", Clipboard.GetText())

            Clipboard.Clear()
            ' Arms the answer before the click: the empty-clipboard dialog is modal and
            ' PerformClick does not return until it closes, so the timer, ticking inside the
            ' dialog's message loop, must already be running.
            Dim loCaptions As List(Of String) = Answer_Next_Dialog("OK")
            loForm.cmdPost_Paste.PerformClick()
            Assert.Equal({"Paste Data"}, loCaptions)
            ' The empty-clipboard paste leaves the pane with what it held before, here the text
            ' set at the copy step.
            Assert.Equal("<SyncMXASSET/>", loForm.rtbPost_XML.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Import_Reads_And_Save_Writes_Plain_Text()
        Dim ltFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(ltFolder)
        Try
            ' The file content holds "{\rtf1}", which would change if it were loaded as rich text,
            ' so an exact match shows the import reads plain text.
            IO.File.WriteAllText(IO.Path.Combine(ltFolder, "in.xml"), "<QueryMXASSET a=""{\rtf1}"">")
            Using loForm As New fMainMenu
                loForm.Show()
                Answer_Next_Dialog("Open", IO.Path.Combine(ltFolder, "in.xml"))
                loForm.ctxrtbPost_ImportXMLFile.PerformClick()
                Assert.Equal("<QueryMXASSET a=""{\rtf1}"">", loForm.rtbPost_XML.Text)

                loForm.rtbResp_XML.Text = "<QueryMXASSETResponse/>"
                Answer_Next_Dialog("Save", IO.Path.Combine(ltFolder, "out.xml"))
                loForm.ctxrtbResp_SaveXMLFile.PerformClick()
                ' TrimEnd allows for a line ending added when the pane is saved.
                Assert.Equal("<QueryMXASSETResponse/>", IO.File.ReadAllText(IO.Path.Combine(ltFolder, "out.xml")).TrimEnd())
            End Using
        Finally
            IO.Directory.Delete(ltFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Open_Project_Reads_Another_INI_File()
        Dim ltFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim ltINI As String = IO.Path.Combine(ltFolder, "Other.ini")
        IO.Directory.CreateDirectory(ltFolder)
        Try
            INIFile_Write(ltINI, "BPM_PARAMETERS", "PROJECT_NAME", "Other")
            INIFile_Write(ltINI, "DB_NAME", "DB_NAME_01", "Test")
            INIFile_Write(ltINI, "DB_NAME", "DB_NAME_02", "Prod")
            INIFile_Write(ltINI, "DB_URL", "DB_URL_02", "http://prod/os/")
            ' DB_NAME_03 is left out, so "After a gap" must not appear in the list: the assertion
            ' below expects the names to stop at the first missing number.
            INIFile_Write(ltINI, "DB_NAME", "DB_NAME_04", "After a gap")
            Using loForm As New fMainMenu
                loForm.Show()
                Answer_Next_Dialog("Open", ltINI)
                loForm.mnuFile_OpenProject.PerformClick()

                Assert.Equal("BRAID Post Master - (BPM) - Other", loForm.Text)
                Assert.Equal(New Object() {"Test", "Prod"}, loForm.cmbDB_Name.Items.Cast(Of Object)().ToArray())
                loForm.cmbDB_Name.SelectedIndex = 1
                Assert.Equal("http://prod/os/", loForm.txbDB_URL.Text)
                loForm.cmbDB_Name.SelectedIndex = 0
                ' Only DB_URL_02 was written, so choosing the first name clears the URL box
                ' instead of keeping the previous URL.
                Assert.Equal("", loForm.txbDB_URL.Text)

                Write_Log_User(0, "Opened")
                ' After opening the project, the log goes to a Log_Files folder beside the opened
                ' INI file and is named by that file's PROJECT_NAME.
                Assert.True(IO.File.Exists(IO.Path.Combine(ltFolder, "Log_Files", "Other_" & Format(Now, "yyyyMMdd") & ".log")))
            End Using
        Finally
            IO.Directory.Delete(ltFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Authentication_Position_And_Exit_Keep_Their_Settings()
        Using loForm As New fMainMenu
            loForm.Show()
            ' The two authentication items work as a pair: clicking one sets
            ' Mx_DBID_Authentication and unchecks the other.
            loForm.mnuOptions_Authentication_None.PerformClick()
            Assert.Equal("None", ProgParams.Mx_DBID_Authentication)
            Assert.True(loForm.mnuOptions_Authentication_None.Checked)
            Assert.False(loForm.mnuOptions_Authentication_Native.Checked)
            loForm.mnuOptions_Authentication_Native.PerformClick()
            Assert.Equal("Native", ProgParams.Mx_DBID_Authentication)
            Assert.True(loForm.mnuOptions_Authentication_Native.Checked)
            Assert.False(loForm.mnuOptions_Authentication_None.Checked)

            loForm.Location = New Drawing.Point(140, 60)
            loForm.mnuOptions_PositionAppTopLeft.PerformClick()
            Assert.Equal(New Drawing.Point(0, 0), loForm.Location)

            ' File > Exit closes the forms through Application.Exit, which would end every later
            ' dialog of this test run; closing the form runs the same FormClosing.
            loForm.Location = New Drawing.Point(140, 60)
            ' Closing runs FormClosing, which saves the position just set back to 140, 60; the
            ' second form below must open there to show the position was kept.
            loForm.Close()
        End Using
        Using loForm As New fMainMenu
            loForm.Show()
            Assert.Equal(New Drawing.Point(140, 60), loForm.Location)
        End Using
    End Sub

    <Fact>
    Public Sub About_Shows_Name_Version_And_Text()
        Using loForm As New fAboutCALSARIX
            loForm.Show()
            Assert.Equal(ProgParams.App_Name & " - About", loForm.Text)
            Assert.Equal(ProgParams.App_Name, loForm.lblInfo_App_Name.Text)
            ' The version shown must be the assembly version of the application that holds
            ' fMainMenu, not of the test assembly.
            Assert.Equal(GetType(fMainMenu).Assembly.GetName().Version.ToString(), loForm.lblInfo_App_Version.Text)
            Assert.NotEqual("", loForm.lblInfo_App_OS.Text)
            Assert.StartsWith("The " & ProgParams.App_Name & " application is for the Posting of XML data", loForm.lblAbout_Txt.Text)
            Assert.NotNull(loForm.pbxEAMS.Image)
        End Using
    End Sub

End Class
