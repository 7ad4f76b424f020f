''' <summary>
''' Starts the Maximo stand-in on a free port, with user mxintadm and password secret.
''' </summary>
Public Class StandInFixture
    Implements IDisposable

    Public ReadOnly URL As String
    Private ReadOnly moService As MaximoStandIn.MaximoService

    Public Sub New()
        Dim loProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        loProbe.Start()
        Dim liPort As Integer = CType(loProbe.LocalEndpoint, Net.IPEndPoint).Port
        loProbe.Stop()
        moService = New MaximoStandIn.MaximoService(liPort, "mxintadm", "secret")
        moService.Start()
        URL = "http://localhost:" & liPort & "/meaweb/os/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        moService.Stop()
    End Sub
End Class

''' <summary>
''' The Post job: fMainMenu and HTTP_Post against the stand-in service.
''' </summary>
Public Class PostTests
    Implements IClassFixture(Of StandInFixture)

    Private ReadOnly mtURL As String

    Public Sub New(ByVal oFixture As StandInFixture)
        mtURL = oFixture.URL
    End Sub

    Private Function Open_Form(ByVal ltPassword As String) As fMainMenu
        Dim loForm As New fMainMenu
        loForm.Show()
        loForm.txbDB_URL.Text = mtURL
        loForm.txbUserID.Text = "mxintadm"
        loForm.txbUserPwd.Text = ltPassword
        Return loForm
    End Function

    <Fact>
    Public Sub Sync_Then_Query_Shows_The_Record_With_Its_Counts()
        Using loForm As fMainMenu = Open_Form("secret")
            loForm.mnuOptions_XMLSample_Maximo_Sync_Asset.PerformClick()
            loForm.cmdPost_Post.PerformClick()

            Assert.Equal("Sync", loForm.lblPost_Action.Text)
            Assert.Contains("<SyncMXASSETResponse", loForm.rtbResp_XML.Text)
            Assert.Contains(vbLf & "  <MXASSETSet>", loForm.rtbResp_XML.Text.Replace(vbCr, ""))
            ' Extract OS ID: the URL box now names the object structure.
            Assert.Equal(mtURL & "MXASSET", loForm.txbDB_URL.Text)

            loForm.mnuOptions_XMLSample_Maximo_Query_Asset.PerformClick()
            loForm.cmbPost_MaxItems.SelectedItem = "ALL"
            loForm.cmdPost_Post.PerformClick()

            Assert.Contains("<ASSETNUM>CALSARIX01</ASSETNUM>", loForm.rtbResp_XML.Text)
            Assert.Equal("0", loForm.lblResp_rsStart.Text)
            Assert.Equal("1", loForm.lblResp_rsTotal.Text)
            Assert.Equal("1", loForm.lblResp_rsCount.Text)
            Assert.Equal(mtURL & "MXASSET", loForm.txbDB_URL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Query_MaxItems_Is_Inserted_Replaced_And_Removed_Before_Sending()
        Using loForm As fMainMenu = Open_Form("secret")
            loForm.mnuOptions_XMLSample_Maximo_Query_Locations.PerformClick()

            loForm.cmbPost_MaxItems.SelectedItem = "10"
            loForm.cmdPost_Post.PerformClick()
            ' The form writes maxItems into the Post pane right after transLanguage="EN", with a
            ' space before ">", before sending.
            Assert.Contains("transLanguage=""EN"" maxItems=""10"" >", loForm.rtbPost_XML.Text)

            loForm.cmbPost_MaxItems.SelectedItem = "500"
            loForm.cmdPost_Post.PerformClick()
            ' The second Post replaces 10 with 500 rather than adding a second attribute.
            Assert.Contains("transLanguage=""EN"" maxItems=""500"" >", loForm.rtbPost_XML.Text)

            loForm.cmbPost_MaxItems.SelectedItem = "ALL"
            loForm.cmdPost_Post.PerformClick()
            Assert.DoesNotContain("maxItems", loForm.rtbPost_XML.Text)
            Assert.Contains("<QueryMXOPERLOCResponse", loForm.rtbResp_XML.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_Asks_First_And_Removes_The_Record()
        Using loForm As fMainMenu = Open_Form("secret")
            loForm.mnuOptions_XMLSample_BDL_Sync_Locations.PerformClick()
            loForm.cmdPost_Post.PerformClick()

            loForm.mnuOptions_XMLSample_BDL_Delete.PerformClick()
            ' Answering No to the delete question must cancel the Post: no response is shown and
            ' the Query below still finds the synced record, so rsTotal stays 1.
            Dim loCaptions As List(Of String) = Answer_Next_Dialog("No")
            loForm.cmdPost_Post.PerformClick()
            Assert.Equal({"Action Validation: Delete"}, loCaptions)
            Assert.Equal("", loForm.rtbResp_XML.Text)
            loForm.mnuOptions_XMLSample_BDL_Query_Locations.PerformClick()
            loForm.cmdPost_Post.PerformClick()
            Assert.Equal("1", loForm.lblResp_rsTotal.Text)

            loForm.mnuOptions_XMLSample_BDL_Delete.PerformClick()
            Answer_Next_Dialog("Yes")
            loForm.cmdPost_Post.PerformClick()
            Assert.Contains("<DeleteMXRBDL_3000Response", loForm.rtbResp_XML.Text)
            loForm.mnuOptions_XMLSample_BDL_Query_Locations.PerformClick()
            loForm.cmdPost_Post.PerformClick()
            Assert.Equal("0", loForm.lblResp_rsTotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub A_Missing_Sign_In_Action_Or_OS_ID_Is_Reported_And_Nothing_Is_Sent()
        Using loForm As fMainMenu = Open_Form("")
            Dim loCaptions As List(Of String)
            ' Each case gives the user ID (or None to switch authentication off), the XML, the
            ' caption of the error dialog expected, and the action label expected; the password is
            ' always empty from Open_Form("").
            For Each ltCase As String() In {New String() {"mxintadm", "<QueryMXASSET a=""1"">", "No User Password", ""},
                                            New String() {"", "<QueryMXASSET a=""1"">", "No User Name", ""},
                                            New String() {"None", "<Fetch a=""1"">", "ERROR", ""},
                                            New String() {"None", "<Create a=""1"">", "ERROR", "Create"}}
                ' Once None is clicked it stays chosen for the later cases, so the user ID and
                ' password checks no longer apply to them.
                If ltCase(0) = "None" Then loForm.mnuOptions_Authentication_None.PerformClick() Else loForm.txbUserID.Text = ltCase(0)
                loForm.rtbPost_XML.Text = ltCase(1)
                loCaptions = Answer_Next_Dialog("OK")
                loForm.cmdPost_Post.PerformClick()
                Assert.Equal({ltCase(2)}, loCaptions)
                ' "Fetch" is no action, so the label stays empty; "Create" is read as the action,
                ' but with nothing after it there is no OS ID, and that alone raises the error.
                Assert.Equal(ltCase(3), loForm.lblPost_Action.Text)
                Assert.Equal("", loForm.rtbResp_XML.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Test_Connection_Reports_Success_Or_Failure()
        Using loForm As fMainMenu = Open_Form("")
            ' The test posts with the sign-in of the last Post; None sends none.
            loForm.mnuOptions_Authentication_None.PerformClick()
            Dim loCaptions As List(Of String) = Answer_Next_Dialog("OK")
            ' A successful test shows its result only in a dialog captioned "Test Connection" and
            ' leaves the response pane empty.
            loForm.cmdPost_TestConn.PerformClick()
            Assert.Equal({"Test Connection"}, loCaptions)
            Assert.Equal("", loForm.rtbResp_XML.Text)

            ' Nothing is expected to listen on this port, so the connection fails and the
            ' exception text goes into the response pane.
            loForm.txbDB_URL.Text = "http://127.0.0.1:1/meaweb/os/"
            Answer_Next_Dialog("OK")
            loForm.cmdPost_TestConn.PerformClick()
            Assert.StartsWith("ERROR: System.Net.WebException", loForm.rtbResp_XML.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Native_Sends_The_Password_And_None_Sends_No_Header()
        Using loForm As fMainMenu = Open_Form("wrong")
            loForm.mnuOptions_XMLSample_Maximo_Sync_Locations.PerformClick()
            loForm.cmdPost_Post.PerformClick()
            Assert.StartsWith("ERROR: HTTP_Post - Response Status: -", loForm.rtbResp_XML.Text)
            Assert.Contains("Unauthorized", loForm.rtbResp_XML.Text)

            loForm.mnuOptions_Authentication_None.PerformClick()
            loForm.cmdPost_Post.PerformClick()
            Assert.Contains("<SyncMXOPERLOCResponse", loForm.rtbResp_XML.Text)
        End Using
    End Sub

    <Fact>
    Public Sub A_Reply_With_The_Wrong_Root_Or_No_Service_Is_An_Error()
        Setup_Prog_Params()
        ProgParams.Mx_DBID_Authentication = "None"
        Dim ltSync As String = "<SyncMXASSET><MXASSETSet><ASSET><ASSETNUM>R1</ASSETNUM></ASSET></MXASSETSet></SyncMXASSET>"

        Assert.Equal("ERROR: HTTP_Post - Invalid Response.", HTTP_Post("Update", ltSync, mtURL, "MXASSET"))

        ' A port taken from the system and freed at once should have nothing listening on it, so
        ' the Post fails to connect and the WebException is returned as text rather than thrown.
        Dim loProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        loProbe.Start()
        Dim ltNobody As String = "http://127.0.0.1:" & CType(loProbe.LocalEndpoint, Net.IPEndPoint).Port & "/meaweb/os/"
        loProbe.Stop()
        Assert.StartsWith("ERROR: System.Net.WebException", HTTP_Post("Sync", ltSync, ltNobody, "MXASSET"))
    End Sub

End Class
