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
            Assert.Contains("transLanguage=""EN"" maxItems=""10"" >", loForm.rtbPost_XML.Text)

            loForm.cmbPost_MaxItems.SelectedItem = "500"
            loForm.cmdPost_Post.PerformClick()
            Assert.Contains("transLanguage=""EN"" maxItems=""500"" >", loForm.rtbPost_XML.Text)

            loForm.cmbPost_MaxItems.SelectedItem = "ALL"
            loForm.cmdPost_Post.PerformClick()
            Assert.DoesNotContain("maxItems", loForm.rtbPost_XML.Text)
            Assert.Contains("<QueryMXOPERLOCResponse", loForm.rtbResp_XML.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_Removes_The_Record()
        Setup_Prog_Params()
        ProgParams.Mx_DBID_Authentication = "None"
        Dim ltRecord As String = "Set><LOCATIONS><LOCATION>DEL01</LOCATION><SITEID>OPS</SITEID></LOCATIONS></MXRBDL_3000Set>"
        Dim ltQuery As String = "<QueryMXRBDL_3000><MXRBDL_3000Query><WHERE>LOCATION = 'DEL01'</WHERE></MXRBDL_3000Query></QueryMXRBDL_3000>"

        HTTP_Post("Sync", "<SyncMXRBDL_3000><MXRBDL_3000" & ltRecord & "</SyncMXRBDL_3000>", mtURL, "MXRBDL_3000")
        Assert.Contains("rsTotal=""1""", HTTP_Post("Query", ltQuery, mtURL, "MXRBDL_3000"))

        Dim ltReply As String = HTTP_Post("Delete", "<DeleteMXRBDL_3000><MXRBDL_3000" & ltRecord & "</DeleteMXRBDL_3000>", mtURL, "MXRBDL_3000")
        Assert.Contains("<DeleteMXRBDL_3000Response", ltReply)
        Assert.Contains("rsTotal=""0""", HTTP_Post("Query", ltQuery, mtURL, "MXRBDL_3000"))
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

        Dim loProbe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        loProbe.Start()
        Dim ltNobody As String = "http://127.0.0.1:" & CType(loProbe.LocalEndpoint, Net.IPEndPoint).Port & "/meaweb/os/"
        loProbe.Stop()
        Assert.StartsWith("ERROR: System.Net.WebException", HTTP_Post("Sync", ltSync, ltNobody, "MXASSET"))
    End Sub

End Class
