''' <summary>
''' Sends an XML body to a web service as a synchronous HTTP POST through MSXML. It returns either
''' the response XML or a text starting with "ERROR:". Timeouts, the authentication mode and the
''' credentials all come from the shared ProgParams, so Setup_Prog_Params must have run first. A
''' reply counts as a success only when its status is 200, it parses as XML, and its second
''' top-level node is named action + object ID + "Response".
''' </summary>
Module mHTTP
    Public Function HTTP_Post(ByVal ltMxAction As String, _
                              ByVal ltXMLBody As String, _
                              ByVal ltMx_DBID_URL As String, _
                              ByVal ltTMPL_Object_ID As String) As String
        ' ===================================================================================
        '   Performs a 'Post' request to The Maximo XML Webservice
        '       RESULT          : The response text, or the text of any errors
        '       ltMxAction      : Mx action ie Create, Query ...
        '       ltMx_DBID_URL   : Full URL path to the instance ie Prod, Test, Inv ...
        ' ===================================================================================
        Dim ltResult As String = ""
        Dim xmlHTTP As MSXML2.ServerXMLHTTP60, xmlDoc As MSXML2.DOMDocument60
        xmlHTTP = Nothing : xmlDoc = Nothing

        Try

            xmlHTTP = New MSXML2.ServerXMLHTTP60
            With xmlHTTP
                ' MSXML takes these timeouts in milliseconds, in the order resolve, connect, send,
                ' receive.
                .setTimeouts(ProgParams.Mx_DBID_ResolveTimeout, _
                             ProgParams.Mx_DBID_ConnectTimeout, _
                              ProgParams.Mx_DBID_SendTimeout, _
                               ProgParams.Mx_DBID_ReceiveTimeout)

                ' The object ID is appended directly to the base URL, so that URL must already end
                ' with its separator. The final False makes send block until the reply arrives.
                .open("POST", ltMx_DBID_URL & ltTMPL_Object_ID, False)
                .setRequestHeader("User-Agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.0)")
                If ProgParams.Mx_DBID_Authentication = "Native" Then
                    ' In Native mode, "UserID:UserPwd" is Base64-encoded and sent in the MAXAUTH
                    ' header.
                    .setRequestHeader("MAXAUTH", Encode64(ProgParams.Mx_DBID_UserID & ":" & ProgParams.Mx_DBID_UserPwd))
                End If
                .send(ltXMLBody)

            End With
            If xmlHTTP.status = 200 Then
                xmlDoc = New MSXML2.DOMDocument60
                If xmlDoc.loadXML(xmlHTTP.responseText) = False Then
                    ltResult = "ERROR: HTTP_Post - Response Text: -" & vbCrLf & xmlHTTP.responseText
                End If

                Try
                    ' childNodes is zero-based, so index 1 is the second top-level node; for
                    ' example, action Create with object ID ABC expects CreateABCResponse. If that
                    ' node is missing, the catch fills the result only when no parse error was
                    ' already recorded.
                    If xmlDoc.childNodes(1).nodeName <> ltMxAction & ltTMPL_Object_ID & "Response" Then ltResult = "ERROR: HTTP_Post - Invalid Response."

                Catch ex As Exception
                    If ltResult.Length = 0 Then ltResult = "ERROR: HTTP_Post - Invalid Response."
                End Try

                If ltResult.Length = 0 Then
                    ' The raw response text is returned only when the result is still empty after
                    ' both checks.
                    ltResult = xmlHTTP.responseText
                End If
            Else
                ltResult = "ERROR: HTTP_Post - Response Status: -" & vbCrLf & xmlHTTP.statusText & vbCrLf & xmlHTTP.responseText
            End If

        Catch ep As Exception
            ' Any exception, for example a failed send, becomes the full exception text behind the
            ' ERROR prefix.
            ltResult = "ERROR: " & ep.ToString()
        Finally
            If xmlHTTP Is Nothing = False Then xmlHTTP = Nothing
            If xmlDoc Is Nothing = False Then xmlDoc = Nothing
        End Try
        Return ltResult
    End Function
End Module
