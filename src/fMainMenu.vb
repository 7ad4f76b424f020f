' Main window of a desktop tool that posts hand-edited XML to a web service and shows the reply.
' On load it reads a project INI file into two parallel 1-based arrays of database names and URLs
' and fills the database combo, so picking a name puts its URL in the URL box. The user fills the
' Post box by typing, pasting, importing a file or picking a sample menu item. Post takes the
' action and object structure name from the root tag, can adjust the query's maxItems attribute,
' calls HTTP_Post, and shows the reply indented and coloured with its record counts. The handlers
' share mbForm_Updating, which mutes the TextChanged handlers during programmatic edits, plus the
' module-level ProgParams and GetFileName state.
Imports System
Imports System.IO
Imports System.Xml
Imports System.Reflection
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports Microsoft.Win32

Public Class fMainMenu

#Region "Constants & Variables"

    ''' <summary>
    ''' Set True around programmatic text changes so the three TextChanged handlers skip their
    ''' button updates. Each path that sets it True clears it again, including in its Catch or
    ''' Finally.
    ''' </summary>
    Private mbForm_Updating As Boolean = False
#End Region

    ''' <summary>
    ''' Startup sequence. Every exception is swallowed, so a failure part-way leaves the form open
    ''' with whatever was set up before the failing step.
    ''' </summary>
    Private Sub fMainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' These run first because everything below reads ProgParams and STMsg values that
            ' these two calls set up.
            Setup_Prog_Params()

            Setup_Standard_Messages()

            With Me
                ' Restores the position saved by fMainMenu_FormClosing in the previous session.
                .Location = My.Settings.MainFormLocation
                .Text = ProgParams.App_Name
            End With

            ' New String(n) {} creates indices 0 to n. The INI routines use only 1 to n, and slot
            ' 0 is never filled by them.
            gaINI_DB_Name = New String(ProgParams.INIDBArray_MaxSize) {}
            gaINI_DB_URLs = New String(ProgParams.INIDBArray_MaxSize) {}

            ' INI_Arrays_Read reads from GetFileName.FileNamePath and builds the log folder from
            ' GetFileName.FilePath, so both must point at the default BPM.ini before it is called.
            GetFileName.FileName = "BPM.ini"
            GetFileName.FileNamePath = ProgParams.App_Path + "BPM.ini"
            GetFileName.FilePath = ProgParams.App_Path

            Call INI_Arrays_Read()

            ' Minimum pane sizes stop the splitter from squeezing either the Post or the Response
            ' side out of view.
            splMM.Panel1MinSize = 185
            splMM.Panel2MinSize = 215

            ' The leading " " entry trims to an empty string in cmdPost_Post_Click, which means
            ' "leave maxItems in the XML as it is". "ALL" means remove the attribute, and any
            ' number replaces or inserts it.
            cmbPost_MaxItems.Items.Clear()
            With cmbPost_MaxItems
                .Items.Add(" ")
                .Items.Add("1")
                .Items.Add("10")
                .Items.Add("50")
                .Items.Add("100")
                .Items.Add("500")
                .Items.Add("1000")
                .Items.Add("5000")
                .Items.Add("ALL")

                ' Index 1 is "1", so by default a Query returns at most one record unless the user
                ' changes the combo.
                .SelectedIndex = 1
            End With

            ' Hidden until the URL box holds text. CALSARIX_Set_txbDB_URL_TextChanged shows it
            ' again.
            With cmdPost_TestConn
                .Enabled = False
                .Visible = False
            End With

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' bFormAllOK starts True and nothing here changes it, so closing goes ahead and only the
    ''' location is saved.
    ''' </summary>
    Private Sub fMainMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim bFormAllOK As Boolean = True

        Try
            If bFormAllOK = False Then
                e.Cancel = True

                Exit Sub
            Else
                Try
                    With My.Settings
                        ' Persists the current position so fMainMenu_Load can put the window back
                        ' in the same place next time.
                        .MainFormLocation = Location
                        .Save()
                    End With
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the raw Post text, not any formatting. A clipboard failure is reported to the user
    ''' rather than swallowed.
    ''' </summary>
    Private Sub cmdPost_Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdPost_Copy.Click
        Try
            My.Computer.Clipboard.SetText(rtbPost_XML.Text)
        Catch ex As Exception
            MessageBox.Show("Failed to Copy the 'Post' text to the Clipboard." + vbNewLine + STMsg.ERROR_ERROR + ex.Message, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Accepts only plain text from the clipboard. Anything else, such as an image, produces the
    ''' "unable to paste" message and leaves the Post box unchanged.
    ''' </summary>
    Private Sub cmdPost_Paste_Click(sender As System.Object, e As System.EventArgs) Handles cmdPost_Paste.Click
        ' Read before the Try, so an exception while getting the clipboard object is not caught by
        ' this handler's Catch.
        Dim ltClipboardData As IDataObject = Clipboard.GetDataObject

        Try ' to Copy the Text from the Clipboard to the App.
            If ltClipboardData IsNot Nothing AndAlso ltClipboardData.GetDataPresent(DataFormats.Text) Then
                rtbPost_XML.Text = CStr(ltClipboardData.GetData(DataFormats.Text))

                ' Setting Text above fires rtbPost_XML_TextChanged, which updates the buttons.
                ' This call then re-colours the new XML.
                Call CALSARIX_XML_Format_Text_Colour()
            Else
                MessageBox.Show(STMsg.Unable_to_Paste_Data, STMsg.Paste_Data, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Validates the input, takes the action and object structure name from the XML, optionally
    ''' rewrites maxItems for queries, then posts through HTTP_Post and shows the result. The outer
    ''' Try always resets the status bar to Ready, including on the early Exit Sub paths. The inner
    ''' Try logs and shows any exception. ltDBName is taken from the URL box once at the start, and
    ''' that value is what gets posted.
    ''' </summary>
    Private Sub cmdPost_Post_Click(sender As Object, e As System.EventArgs) Handles cmdPost_Post.Click
        Dim ltHTTPAction As String = ""
        Dim ltDBName As String = txbDB_URL.Text
        Dim ltOSID As String = ""
        Dim ltResponse As String = ""
        Dim ltKey As String = ""

        Dim liPosStart As Integer = 0
        Dim liPosEnd As Integer = 0

        Dim ltWork As String = ""

        Dim liMaxItemsPos As Integer = 0
        Dim liMaxItemsStart As Integer = 0
        Dim liMaxItemsEnd As Integer = 0

        Dim ltMaxItems As String = ""
        Dim ltDbl As String = """"c

        Try ' Tidy Up.
            Try ' to Post the Data.
                With lblPost_Action
                    .Text = ""
                    .Refresh()
                End With

                With lblResp_rsStart
                    .Text = ""
                    .Refresh()
                End With

                With lblResp_rsTotal
                    .Text = ""
                    .Refresh()
                End With

                With lblResp_rsCount
                    .Text = ""
                    .Refresh()
                End With

                rtbResp_XML.Text = ""

                ' Credentials are demanded only in Native mode. Under "None" the user ID and
                ' password stored in ProgParams are left untouched.
                If ProgParams.Mx_DBID_Authentication = "Native" Then
                    If txbUserID.TextLength = 0 Then
                        MsgBox(STMsg.AppMsg_Please_enter_your_User & STMsg.AppMsg_Name & ".", MsgBoxStyle.Information, STMsg.AppMsg_No_User & STMsg.AppMsg_Name)

                        txbUserID.Focus()

                        Exit Sub
                    End If

                    If txbUserPwd.TextLength = 0 Then
                        MsgBox(STMsg.AppMsg_Please_enter_your_User & STMsg.AppMsg_Password & ".", MsgBoxStyle.Information, STMsg.AppMsg_No_User & STMsg.AppMsg_Password)

                        txbUserPwd.Focus()

                        Exit Sub
                    End If

                    ' Stored in ProgParams rather than passed as arguments, so HTTP_Post must read
                    ' them from there.
                    ProgParams.Mx_DBID_UserID = txbUserID.Text
                    ProgParams.Mx_DBID_UserPwd = txbUserPwd.Text
                End If

                ' From here on ProgParams.XMLBody, not the text box, is the body that gets edited
                ' and posted.
                ProgParams.XMLBody = rtbPost_XML.Text

                If ProgParams.XMLBody.Length = 0 Then
                    MessageBox.Show("Please enter some XML data.", STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The first space ends the root tag name. If the XML has no space, or starts
                    ' with one, liPosEnd is 0 or less and the "failed to find action" message is
                    ' shown.
                    liPosEnd = ProgParams.XMLBody.IndexOf(" ")

                    If liPosEnd > 0 Then
                        ' Skips character 0, the opening "<". For "<QueryMXASSET xmlns..." the
                        ' first space is at 13, so Substring(1, 12) gives "QueryMXASSET", which
                        ' upper-cases to "QUERYMXASSET".
                        ltKey = ProgParams.XMLBody.Substring(1, liPosEnd - 1).ToUpper ' Extract the HTTP Action & the Object Structure Name.

                        ' The object structure name is whatever follows the action word.
                        ' "QUERYMXASSET" matches QUERY and Substring(5) leaves "MXASSET", and
                        ' "SYNCMXOPERLOC" leaves "MXOPERLOC". Because ltKey was upper-cased, the
                        ' name is always in upper case.
                        If ltKey.StartsWith("SYNC") Then
                            ltHTTPAction = HTTPPostActions.Sync
                            ltOSID = ltKey.Substring(4)
                        ElseIf ltKey.StartsWith("CREATE") Then
                            ltHTTPAction = HTTPPostActions.Create
                            ltOSID = ltKey.Substring(6)
                        ElseIf ltKey.StartsWith("UPDATE") Then
                            ltHTTPAction = HTTPPostActions.Update
                            ltOSID = ltKey.Substring(6)
                        ElseIf ltKey.StartsWith("QUERY") Then
                            ltHTTPAction = HTTPPostActions.Query
                            ltOSID = ltKey.Substring(5)
                        ElseIf ltKey.StartsWith("DELETE") Then
                            ltHTTPAction = HTTPPostActions.Delete
                            ltOSID = ltKey.Substring(6)

                            ' The one action that asks first. Answering No leaves without posting,
                            ' and the Finally still resets the status bar.
                            If MessageBox.Show("You have selected the action 'Delete' are you really, really sure that you want to do this?", "Action Validation: Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                                Exit Sub
                            End If
                        Else
                            ' ltHTTPAction stays empty here, so the block below is skipped and
                            ' nothing is posted.
                            MessageBox.Show(STMsg.Failed_to_Find_Action, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        ' The action text is shown at once. Refresh paints the label before the
                        ' possibly slow post starts.
                        If ltHTTPAction.Length > 0 Then
                            With lblPost_Action
                                .Text = ltHTTPAction
                                .Refresh()
                            End With

                            If chkExtractOS_ID.Checked Then
                                ' For example, with the URL ".../os/MXASSET" and OS ID "MXASSET",
                                ' the URL becomes ".../os/", so HTTP_Post gets the base URL and
                                ' the name separately. EndsWith is case-sensitive, so the URL must
                                ' end with the upper-case name.
                                If ltDBName.EndsWith(ltOSID) Then
                                    ltDBName = ltDBName.Substring(0, ltDBName.Length - ltOSID.Length)
                                Else
                                    ' ltDBName was read before this point, so this click still
                                    ' posts to the URL as typed. The text box now shows URL + "/"
                                    ' + OS ID, so the next click takes the trimming branch above.
                                    ' The change also fires txbDB_URL_TextChanged.
                                    If txbDB_URL.Text.EndsWith("/") = False Then
                                        txbDB_URL.Text = txbDB_URL.Text + "/"
                                    End If

                                    txbDB_URL.Text = txbDB_URL.Text + ltOSID
                                End If
                            End If

                            ' maxItems is changed only for Query actions. Other actions post the
                            ' XML exactly as typed.
                            If ltHTTPAction = HTTPPostActions.Query Then
                                ltMaxItems = cmbPost_MaxItems.Text.Trim

                                ' An empty value, from the " " combo entry, skips all maxItems
                                ' changes.
                                If ltMaxItems.Length > 0 Then
                                    ' Here the flag records whether XMLBody was changed and so
                                    ' must be copied back into the Post box.
                                    mbForm_Updating = False

                                    ' Finds the first "maxItems" anywhere in the body,
                                    ' case-sensitive. A match at position 0 counts as not found,
                                    ' which is harmless because the body starts with "<".
                                    liMaxItemsPos = ProgParams.XMLBody.IndexOf("maxItems")

                                    If ltMaxItems = "ALL" Then
                                        If liMaxItemsPos > 0 Then
                                            'Delete the 'maxItems' entry from the XML
                                            liMaxItemsStart = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsPos) + 1
                                            ' Starts at the "m" of maxItems and ends at the
                                            ' closing quote of its value. In `transLanguage="EN"
                                            ' maxItems="10">` the cut removes `maxItems="10"` and
                                            ' leaves `transLanguage="EN" >`, with the space that
                                            ' came before it.
                                            liMaxItemsEnd = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsStart)

                                            ' liMaxItemsEnd + 1 skips the closing quote, so no
                                            ' stray quote is left behind.
                                            ProgParams.XMLBody = ProgParams.XMLBody.Substring(0, liMaxItemsPos) + ProgParams.XMLBody.Substring(liMaxItemsEnd + 1)

                                            mbForm_Updating = True
                                        End If
                                    Else
                                        If liMaxItemsPos > 0 Then
                                            'Replace the 'maxItems' value with the one on the form
                                            liMaxItemsPos = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsPos) + 1
                                            ' liMaxItemsPos now points just after the opening
                                            ' quote and liMaxItemsEnd at the closing one. With the
                                            ' combo on "50", `maxItems="10"` becomes
                                            ' `maxItems="50"`, and both quotes are kept.
                                            liMaxItemsEnd = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsPos)

                                            ProgParams.XMLBody = ProgParams.XMLBody.Substring(0, liMaxItemsPos) + ltMaxItems + ProgParams.XMLBody.Substring(liMaxItemsEnd)

                                            mbForm_Updating = True
                                        Else
                                            ' With no maxItems present, the attribute is inserted
                                            ' after transLanguage. All the sample templates
                                            ' contain transLanguage, but typed XML may not, and
                                            ' then the warning below is shown and the query is
                                            ' posted without a limit.
                                            liMaxItemsPos = ProgParams.XMLBody.IndexOf("transLanguage")

                                            If liMaxItemsPos > 0 Then
                                                'Now Insert the 'maxItems' into the XML
                                                liMaxItemsPos = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsPos) + 1
                                                ' The first quote after transLanguage opens its
                                                ' value and the next one closes it. Adding 1 puts
                                                ' the insert point just after the closing quote, so
                                                ' `transLanguage="EN" >` becomes `transLanguage="EN"
                                                ' maxItems="1" >`.
                                                liMaxItemsStart = ProgParams.XMLBody.IndexOf(ltDbl, liMaxItemsPos) + 1

                                                ProgParams.XMLBody = ProgParams.XMLBody.Substring(0, liMaxItemsStart) + " maxItems=" + """" + ltMaxItems + """" + ProgParams.XMLBody.Substring(liMaxItemsStart)

                                                mbForm_Updating = True
                                            Else
                                                MessageBox.Show("Unable to insert the 'maxItems' into the XML.", STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            End If
                                        End If
                                    End If

                                    ' Setting Text while the flag is True stops
                                    ' rtbPost_XML_TextChanged from running its button logic. The
                                    ' Finally clears the flag even if colouring fails.
                                    If mbForm_Updating Then
                                        Try ' tp Update the XML.
                                            rtbPost_XML.Text = ProgParams.XMLBody

                                            Call CALSARIX_XML_Format_Text_Colour()
                                        Catch ex As Exception
                                        Finally
                                            mbForm_Updating = False
                                        End Try
                                    End If
                                End If
                            End If

                            ' A key that is exactly an action word, such as "<Query xmlns...",
                            ' leaves an empty OS ID. That case is refused here, after any maxItems
                            ' edit has already been made.
                            If ltOSID.Length > 0 Then
                                Call CALSARIX_PrintStatusMessageSB(STMsg.Post_XML)

                                ' Gets the action label, the possibly edited body, the URL
                                ' (trimmed if the OS ID was extracted) and the OS ID. The reply
                                ' comes back as a string.
                                ltResponse = HTTP_Post(ltHTTPAction, ProgParams.XMLBody, ltDBName, ltOSID)

                                Dim ltText As String = ""

                                ' A reply starting with "ERROR:" is shown raw, without XML parsing
                                ' or colouring, and the record-count labels stay blank.
                                If ltResponse.StartsWith("ERROR:") Then
                                    ltText = "Error"

                                    rtbResp_XML.Text = ltResponse
                                Else
                                    Select Case ltHTTPAction
                                        Case HTTPPostActions.Query
                                            Dim ltRecCount As String = "rsCount"
                                            Dim ltRecStart As String = "rsStart"
                                            Dim ltRecTotal As String = "rsTotal"

                                            ' Each count is the text between the first pair of
                                            ' double quotes after the attribute name. From
                                            ' `rsStart="0" rsTotal="12" rsCount="12"` the three
                                            ' labels get "0", "12" and "12". A name that is
                                            ' missing leaves its label empty.
                                            liPosStart = ltResponse.IndexOf(ltRecStart)

                                            If liPosStart > 0 Then
                                                liPosStart = (ltResponse.IndexOf(ltDbl, liPosStart) + 1)
                                                liPosEnd = ltResponse.IndexOf(ltDbl, liPosStart)

                                                ltText = ltResponse.Substring(liPosStart, liPosEnd - liPosStart)
                                            End If

                                            With lblResp_rsStart
                                                ' ltText is a string, so the "{0:N}" placeholder
                                                ' shows it as found.
                                                .Text = String.Format("{0:N}", ltText)
                                                .Refresh()
                                            End With

                                            ltText = ""
                                            liPosStart = ltResponse.IndexOf(ltRecTotal)

                                            If liPosStart > 0 Then
                                                liPosStart = (ltResponse.IndexOf(ltDbl, liPosStart) + 1)
                                                liPosEnd = ltResponse.IndexOf(ltDbl, liPosStart)

                                                ltText = ltResponse.Substring(liPosStart, liPosEnd - liPosStart)
                                            End If

                                            With lblResp_rsTotal
                                                .Text = String.Format("{0:N}", ltText)
                                                .Refresh()
                                            End With

                                            ltText = ""
                                            liPosStart = ltResponse.IndexOf(ltRecCount)

                                            If liPosStart > 0 Then
                                                liPosStart = (ltResponse.IndexOf(ltDbl, liPosStart) + 1)
                                                liPosEnd = ltResponse.IndexOf(ltDbl, liPosStart)

                                                ltText = ltResponse.Substring(liPosStart, liPosEnd - liPosStart)
                                            End If

                                            With lblResp_rsCount
                                                .Text = String.Format("{0:N}", ltText)
                                                .Refresh()
                                            End With

                                        Case Else
                                            ltText = "Excepted"
                                    End Select

                                    ' A reply that is not well-formed XML makes the converter show
                                    ' an error and return "", so the Response box is left empty.
                                    rtbResp_XML.Text = CALSARIX_XML_Convert_Flat_to_Hierarchy_Structure(ltResponse)
                                    CALSARIX_RTB_ColourFormatXML(rtbResp_XML)
                                End If

                                ' Moves the caret to the start so the top of the reply is in view.
                                rtbResp_XML.Select(0, 0)
                            Else
                                MessageBox.Show("The 'Object Structure' name is missing.", STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End If
                    Else
                        MessageBox.Show(STMsg.Failed_to_Find_Action, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If

            Catch ex As Exception
                ' Any failure in validation, editing or posting is written to the batch log and
                ' also shown to the user.
                ProgParams.App_Error_Msg = ex.Message
                Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
                MessageBox.Show(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Finally
            ' Runs on every exit, including the early Exit Sub returns above.
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Posts a fixed query to check that the URL answers. The button is only visible while the URL
    ''' box holds text.
    ''' </summary>
    Private Sub cmdPost_TestConn_Click(sender As Object, e As System.EventArgs) Handles cmdPost_TestConn.Click
        Dim ltResponse As String = ""
        Dim ltDBName As String = txbDB_URL.Text
        Dim blContinue As Boolean = True

        ' WHERE 1=0 matches no rows, so a successful reply proves the connection without fetching
        ' any data.
        Dim ltPostBody As String = _
            "<QueryMXWO xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
            "  <MXWOQuery>" + vbNewLine + _
            "    <WHERE>1=0</WHERE>" + vbNewLine + _
            "  </MXWOQuery>" + vbNewLine + _
            "</QueryMXWO>"

        Try
            ' HTTP_Post is given "MXWO" separately, so a URL that already ends in an object
            ' structure name would be wrong. A URL ending in "/" skips the question, and answering
            ' No cancels the test.
            If ltDBName.EndsWith("/") = False Then
                If MessageBox.Show("Please confirm that the URL does not also include the 'Object Structure': -" + vbNewLine + ltDBName, "Validate URL", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
                    blContinue = False
                End If
            End If

            If blContinue Then
                ' Success is judged only by the "ERROR:" prefix. Only a failed reply is written to
                ' the Response box.
                ltResponse = HTTP_Post("Query", ltPostBody, ltDBName, "MXWO")

                If ltResponse.StartsWith("ERROR:") Then
                    rtbResp_XML.Text = ltResponse
                    MessageBox.Show("Test Connection Failed.", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("Test Connection Successful.", "Test Connection", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the Post copy, but for the reply text.
    ''' </summary>
    Private Sub cmdResp_Copy_Click(sender As System.Object, e As System.EventArgs) Handles cmdResp_Copy.Click
        Try
            My.Computer.Clipboard.SetText(rtbResp_XML.Text)
        Catch ex As Exception
            MessageBox.Show("Failed to Copy the 'Response' text to the Clipboard." + vbNewLine + STMsg.ERROR_ERROR + ex.Message, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a file chosen by the user into the Post box as plain text.
    ''' </summary>
    Private Sub ctxrtbPost_ImportXMLFile_Click(sender As Object, e As System.EventArgs) Handles ctxrtbPost_ImportXMLFile.Click
        Dim ltLastFilePath As String = GetFileName.FileLastPath

        Try
            Try ' to Import XML data into the App.
                ' Falls back to the application folder when no file has been opened yet this
                ' session.
                If ltLastFilePath.Length = 0 Then ltLastFilePath = ProgParams.App_Path

                ' The dialog helper writes its result into GetFileName. An empty FileName
                ' afterwards means the user cancelled or the dialog failed.
                Call CALSARIX_Get_FileName_Open("Open a XML File", "XML File (*.xml)|*.xml|All Files (*.*)|*.*", ltLastFilePath)

                If GetFileName.FileName.Length > 0 Then
                    Call CALSARIX_PrintStatusMessageSB(STMsg.Import_XMLFile)

                    ' Mutes rtbPost_XML_TextChanged during the load. The colouring and button
                    ' update then run once, explicitly, after the text is in place.
                    mbForm_Updating = True

                    rtbPost_XML.LoadFile(GetFileName.FileNamePath, RichTextBoxStreamType.PlainText)

                    mbForm_Updating = False

                    Call CALSARIX_XML_Format_Text_Colour()

                    ' Called directly because the handler was muted during the load. It enables
                    ' the Post and Copy buttons for the new text.
                    Call CALSARIX_Set_rtbPost_XML_TextChanged()
                End If
            Catch ex As Exception
                mbForm_Updating = False
                ProgParams.App_Error_Msg = ex.Message
                Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
            End Try
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the Response box out as plain text, so the saved file matches what is shown, not the
    ''' RTF colouring.
    ''' </summary>
    Private Sub ctxrtbResp_SaveXMLFile_Click(sender As Object, e As System.EventArgs) Handles ctxrtbResp_SaveXMLFile.Click
        Dim ltLastFilePath As String = GetFileName.FileLastPath

        Try
            Try ' to Save the Response XML data to a file.
                If ltLastFilePath.Length = 0 Then ltLastFilePath = ProgParams.App_Path

                ' The empty default name leaves the dialog's name field blank. The save helper
                ' does not update FileLastPath, so the next dialog still starts in the last folder
                ' opened.
                Call CALSARIX_Get_FileName_Save("Save XML File", "XML File (*.xml)|*.xml|All Files (*.*)|*.*", ltLastFilePath, "")

                If GetFileName.FileName.Length > 0 Then
                    Call CALSARIX_PrintStatusMessageSB(STMsg.Import_XMLFile)

                    mbForm_Updating = True

                    ' Failures such as a write-protected file are logged but not shown, and the
                    ' Finally still resets the status bar.
                    rtbResp_XML.SaveFile(GetFileName.FileNamePath, RichTextBoxStreamType.PlainText)

                    mbForm_Updating = False
                End If
            Catch ex As Exception
                mbForm_Updating = False
                ProgParams.App_Error_Msg = ex.Message
                Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
            End Try
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Combo position 0 holds the INI entry numbered 1, hence the +1. With no selection, index -1
    ''' maps to slot 0, which INI_Arrays_Read never fills.
    ''' </summary>
    Private Sub cmbDB_Name_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDB_Name.SelectedIndexChanged
        Try
            ' Changing the URL here fires txbDB_URL_TextChanged, which updates the Post and Test
            ' buttons.
            txbDB_URL.Text = gaINI_DB_URLs(cmbDB_Name.SelectedIndex + 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Skips the button updates while mbForm_Updating is set.
    ''' </summary>
    Private Sub txbDB_URL_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbDB_URL.TextChanged
        If mbForm_Updating Then
        Else
            Call CALSARIX_Set_txbDB_URL_TextChanged()
        End If
    End Sub
    ''' <summary>
    ''' Post needs both a URL and XML, while Test Connection needs only a URL.
    ''' </summary>
    Private Sub CALSARIX_Set_txbDB_URL_TextChanged()
        Call CALSARIX_Cmd_Post_Enable_Disable()

        'Use the Database Name to determine if the Test Button should be turned on
        If txbDB_URL.TextLength = 0 Then
            With cmdPost_TestConn
                .Enabled = False
                .Visible = False
            End With
        Else
            With cmdPost_TestConn
                .Enabled = True
                .Visible = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Re-colours whatever the user typed once they leave the box, then resets the status bar that
    ''' the colouring changed.
    ''' </summary>
    Private Sub rtbPost_XML_LostFocus(sender As Object, e As System.EventArgs) Handles rtbPost_XML.LostFocus
        Try
            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every keystroke unless muted by mbForm_Updating.
    ''' </summary>
    Private Sub rtbPost_XML_TextChanged(sender As Object, e As EventArgs) Handles rtbPost_XML.TextChanged
        If mbForm_Updating Then
        Else
            Call CALSARIX_Set_rtbPost_XML_TextChanged()
        End If
    End Sub
    ''' <summary>
    ''' Copy is shown only when there is Post text to copy.
    ''' </summary>
    Private Sub CALSARIX_Set_rtbPost_XML_TextChanged()
        Call CALSARIX_Cmd_Post_Enable_Disable()

        'Use the XML Data to determine if the Copy Button should be turned on
        If rtbPost_XML.TextLength = 0 Then
            With cmdPost_Copy
                .Enabled = False
                .Visible = False
            End With
        Else
            With cmdPost_Copy
                .Enabled = True
                .Visible = True
            End With
        End If
    End Sub
    ''' <summary>
    ''' Skips the button updates while mbForm_Updating is set. Reply text set by cmdPost_Post_Click
    ''' arrives here with the flag cleared.
    ''' </summary>
    Private Sub rtbResp_XML_TextChanged(sender As Object, e As System.EventArgs) Handles rtbResp_XML.TextChanged
        If mbForm_Updating Then
        Else
            Call CALSARIX_Set_rtbResp_XML_TextChanged()
        End If
    End Sub
    ''' <summary>
    ''' Copy and Save are both hidden when the reply is empty, so neither can act on an empty box.
    ''' </summary>
    Private Sub CALSARIX_Set_rtbResp_XML_TextChanged()
        'Use the Response XML Data to determine if the Copy Button & Menu Item should be turned on
        If rtbResp_XML.TextLength = 0 Then
            With cmdResp_Copy
                .Enabled = False
                .Visible = False
            End With

            With ctxrtbResp_SaveXMLFile
                .Enabled = False
                .Visible = False
            End With
        Else
            With cmdResp_Copy
                .Enabled = True
                .Visible = True
            End With

            With ctxrtbResp_SaveXMLFile
                .Enabled = True
                .Visible = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Switches to another project INI file chosen by the user.
    ''' </summary>
    Private Sub mnuFile_OpenProject_Click(sender As System.Object, e As System.EventArgs) Handles mnuFile_OpenProject.Click
        Dim ltLastFilePath As String = GetFileName.FileLastPath

        If ltLastFilePath.Length = 0 Then ltLastFilePath = ProgParams.App_Path

        Call CALSARIX_Get_FileName_Open("Open a BPM Project", "BPM Project (*.ini)|*.ini|All Files (*.*)|*.*", ltLastFilePath)

        If GetFileName.FileName.Length > 0 Then
            ' INI_Arrays_Read uses the GetFileName values just set by the dialog, so the chosen
            ' file replaces the current lists and its folder becomes the log folder base.
            Call INI_Arrays_Read()
        End If
    End Sub
    ''' <summary>
    ''' Ends the application.
    ''' </summary>
    Private Sub mnuFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile_Exit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Each sample handler sets the Post box to a fixed template and colours it. Setting Text fires
    ''' rtbPost_XML_TextChanged, which updates the buttons. The root tag of each template carries
    ''' the action and object structure name that cmdPost_Post_Click splits out, for example
    ''' "DeleteMXRBDL_3000" gives action Delete and name "MXRBDL_3000".
    ''' </summary>
    Private Sub mnuOptions_XMLSample_BDL_Delete_Click(sender As Object, e As EventArgs) Handles mnuOptions_XMLSample_BDL_Delete.Click
        Try
            rtbPost_XML.Text = _
                "<DeleteMXRBDL_3000 xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "  <MXRBDL_3000Set action=""Delete"">" + vbNewLine + _
                "    <LOCATIONS action=""Delete"">" + vbNewLine + _
                "      <LOCATION>CALSARIX01</LOCATION>" + vbNewLine + _
                "      <SITEID>OPS</SITEID>" + vbNewLine + _
                "    </LOCATIONS>" + vbNewLine + _
                "  </MXRBDL_3000Set>" + vbNewLine + _
                "</DeleteMXRBDL_3000>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Query template. Its transLanguage attribute is where cmdPost_Post_Click inserts maxItems.
    ''' </summary>
    Private Sub mnuOptions_XMLSample_BDL_Query_Locations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_XMLSample_BDL_Query_Locations.Click
        Try
            rtbPost_XML.Text = _
                "<QueryMXRBDL_3000 xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "  <MXRBDL_3000Query>" + vbNewLine + _
                "    <WHERE>LOCATION = 'CALSARIX01' and SITEID = 'OPS'</WHERE>" + vbNewLine + _
                "  </MXRBDL_3000Query>" + vbNewLine + _
                "</QueryMXRBDL_3000>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    ''' <summary>
    ''' Sync template using AddChange on both the set and the record.
    ''' </summary>
    Private Sub mnuOptions_XMLSample_BDL_Sync_Locations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOptions_XMLSample_BDL_Sync_Locations.Click
        Try
            rtbPost_XML.Text = _
                "<SyncMXRBDL_3000 xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "<MXRBDL_3000Set action=""AddChange"">" + vbNewLine + _
                "  <LOCATIONS action=""AddChange"">" + vbNewLine + _
                "    <LOCATION>CALSARIX01</LOCATION>" + vbNewLine + _
                "    <SITEID>OPS</SITEID>" + vbNewLine + _
                "    <ORGID></ORGID>" + vbNewLine + _
                "    <DESCRIPTION>CALSARIX01 - Test Location</DESCRIPTION>" + vbNewLine + _
                "  </LOCATIONS>" + vbNewLine + _
                "</MXRBDL_3000Set>" + vbNewLine + _
                "</SyncMXRBDL_3000>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub

    ''' <summary>
    ''' Query template. A Query post splits the root tag into action Query and object structure name
    ''' "MXASSET".
    ''' </summary>
    Private Sub mnuOptions_XMLSample_Maximo_Query_Asset_Click(sender As Object, e As EventArgs) Handles mnuOptions_XMLSample_Maximo_Query_Asset.Click
        Try
            rtbPost_XML.Text = _
                "<QueryMXASSET xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "  <MXASSETQuery>" + vbNewLine + _
                "    <WHERE>ASSETNUM = 'CALSARIX01'</WHERE>" + vbNewLine + _
                "  </MXASSETQuery>" + vbNewLine + _
                "</QueryMXASSET>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    Private Sub mnuOptions_XMLSample_Maximo_Query_Locations_Click(sender As Object, e As EventArgs) Handles mnuOptions_XMLSample_Maximo_Query_Locations.Click
        Try
            rtbPost_XML.Text = _
                "<QueryMXOPERLOC xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "  <MXOPERLOCQuery>" + vbNewLine + _
                "    <WHERE>LOCATION = 'CALSARIX01'</WHERE>" + vbNewLine + _
                "  </MXOPERLOCQuery>" + vbNewLine + _
                "</QueryMXOPERLOC>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    Private Sub mnuOptions_XMLSample_Maximo_Sync_Asset_Click(sender As Object, e As EventArgs) Handles mnuOptions_XMLSample_Maximo_Sync_Asset.Click
        Try
            rtbPost_XML.Text = _
                "<SyncMXASSET xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "<MXASSETSet action=""AddChange"">" + vbNewLine + _
                "  <ASSET action=""AddChange"">" + vbNewLine + _
                "    <ASSETNUM>CALSARIX01</ASSETNUM>" + vbNewLine + _
                "    <SITEID>OPS</SITEID>" + vbNewLine + _
                "    <ORGID></ORGID>" + vbNewLine + _
                "    <DESCRIPTION>CALSARIX01 - Test Asset</DESCRIPTION>" + vbNewLine + _
                "  </ASSET>" + vbNewLine + _
                "</MXASSETSet>" + vbNewLine + _
                "</SyncMXASSET>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub
    Private Sub mnuOptions_XMLSample_Maximo_Sync_Locations_Click(sender As Object, e As EventArgs) Handles mnuOptions_XMLSample_Maximo_Sync_Locations.Click
        Try
            rtbPost_XML.Text = _
                "<SyncMXOPERLOC xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""http://www.ibm.com/maximo"" baseLanguage=""EN"" transLanguage=""EN"" >" + vbNewLine + _
                "<MXOPERLOCSet action=""AddChange"">" + vbNewLine + _
                "  <LOCATIONS action=""AddChange"">" + vbNewLine + _
                "    <LOCATION>CALSARIX01</LOCATION>" + vbNewLine + _
                "    <SITEID>OPS</SITEID>" + vbNewLine + _
                "    <ORGID></ORGID>" + vbNewLine + _
                "    <DESCRIPTION>CALSARIX01 - Test Location</DESCRIPTION>" + vbNewLine + _
                "  </LOCATIONS>" + vbNewLine + _
                "</MXOPERLOCSet>" + vbNewLine + _
                "</SyncMXOPERLOC>"

            Call CALSARIX_XML_Format_Text_Colour()
        Catch ex As Exception
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub

    ''' <summary>
    ''' The mode is read by cmdPost_Post_Click. Native requires both the user ID and the password
    ''' boxes to be filled.
    ''' </summary>
    Private Sub mnuOptions_Authentication_Native_Click(sender As Object, e As System.EventArgs) Handles mnuOptions_Authentication_Native.Click
        ProgParams.Mx_DBID_Authentication = "Native"

        ' Keeps the two menu check marks in step with the mode just set.
        Call CALSARIX_Set_Authentication()
    End Sub
    Private Sub mnuOptions_Authentication_None_Click(sender As Object, e As System.EventArgs) Handles mnuOptions_Authentication_None.Click
        ProgParams.Mx_DBID_Authentication = "None"

        Call CALSARIX_Set_Authentication()
    End Sub

    ''' <summary>
    ''' Moves the window to the screen origin. The new position is saved when the form closes.
    ''' </summary>
    Private Sub mnuOptions_PositionAppTopLeft_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptions_PositionAppTopLeft.Click
        Try
            With Me
                .Top = 0
                .Left = 0
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shown modally, then disposed once closed, because With New holds the only reference to the
    ''' dialog.
    ''' </summary>
    Private Sub mnuHelp_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp_About.Click
        Try
            With New fAboutCALSARIX
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
        End Try
    End Sub
#Region "Routines"

#Region "Common"
    ''' <summary>
    ''' Formats every status text the same way: "Ready" becomes " Ready.". It writes to the first
    ''' item of StatusBar only.
    ''' </summary>
    Public Sub CALSARIX_PrintStatusMessageSB(ByVal ltMessNum As String)
        Try
            With StatusBar
                .Items(0).Text = " " + ltMessNum + "."
                .Refresh()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both TextChanged helpers, so Post is enabled only while both the URL and the Post
    ''' XML hold text.
    ''' </summary>
    Private Sub CALSARIX_Cmd_Post_Enable_Disable()
        'Use the Database Name and Post XML Data to determine if the Post Button should be turned on
        If txbDB_URL.TextLength > 0 And rtbPost_XML.TextLength > 0 Then
            With cmdPost_Post
                .Enabled = True
                .Refresh()
            End With
        Else
            With cmdPost_Post
                .Enabled = False
                .Refresh()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Puts the chosen file into GetFileName. FileName and FileNamePath are cleared first, so
    ''' callers treat an empty FileName as cancelled or failed.
    ''' </summary>
    Public Sub CALSARIX_Get_FileName_Open(ByVal ltTitle As String, ByVal ltFilter As String, ByVal ltDefaultFolder As String)
        Dim liPos As Long = 0

        Try
            GetFileName.FileName = ""
            GetFileName.FileNamePath = ""

            'Launch the Open File Dialog box
            With OpenFileDialog1
                If ltDefaultFolder.Length > 0 Then
                    .InitialDirectory = ltDefaultFolder
                Else
                    .InitialDirectory = System.Environment.SpecialFolder.MyComputer
                End If

                .FileName = ""
                .Filter = ltFilter
                .Multiselect = False
                .Title = ltTitle
                ' Only existing files can be chosen, so the later LoadFile or INI read gets a real
                ' path.
                .CheckFileExists = True

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    GetFileName.FileName = OpenFileDialog1.SafeFileName
                    GetFileName.FileNamePath = OpenFileDialog1.FileName

                    ' The folder is the full path up to the first occurrence of the file name.
                    ' "D:\Work\q.xml" with name "q.xml" gives "D:\Work\".
                    liPos = GetFileName.FileNamePath.IndexOf(GetFileName.FileName)
                    GetFileName.FilePath = GetFileName.FileNamePath.Substring(0, liPos)
                    GetFileName.Title = ""
                    GetFileName.DefaultFolder = ""

                    ' Only the open dialog records the last folder. The save dialog does not.
                    GetFileName.FileLastPath = GetFileName.FilePath
                End If
            End With

        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.Message
            Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)

            GetFileName.FileName = ""
            GetFileName.FileNamePath = ""
        End Try
    End Sub
    ''' <summary>
    ''' Save version of the helper. It also fills GetFileName, but unlike the open version it has no
    ''' Try, so dialog errors reach the caller's handler.
    ''' </summary>
    Public Sub CALSARIX_Get_FileName_Save(ByVal ltTitle As String, ByVal ltFilter As String, ByVal ltDefaultFolder As String, ByVal ltDefaultFileName As String)
        Dim liPos As Long = 0

        GetFileName.FileName = ""
        GetFileName.FileNamePath = ""

        'Launch the Save File Dialog box
        With SaveFileDialog1
            If ltDefaultFolder.Length > 0 Then
                .InitialDirectory = ltDefaultFolder
            Else
                .InitialDirectory = System.Environment.SpecialFolder.MyComputer
            End If

            If ltDefaultFileName.Length = 0 Then
                .FileName = ""
            Else
                .FileName = ltDefaultFileName
            End If

            .Filter = ltFilter
            .Title = ltTitle
            ' Allows a new file name to be typed.
            .CheckFileExists = False

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                GetFileName.FileNamePath = SaveFileDialog1.FileName
                ' Path.GetFileName takes the last part of the chosen path, and the folder is found
                ' the same way as in the open helper.
                GetFileName.FileName = Path.GetFileName(SaveFileDialog1.FileName)

                liPos = GetFileName.FileNamePath.IndexOf(GetFileName.FileName)
                GetFileName.FilePath = GetFileName.FileNamePath.Substring(0, liPos)
                GetFileName.Title = ""
                GetFileName.DefaultFolder = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Any mode other than "None" is shown as Native, matching cmdPost_Post_Click, which tests only
    ''' for "Native".
    ''' </summary>
    Public Sub CALSARIX_Set_Authentication()
        Try
            Select Case ProgParams.Mx_DBID_Authentication
                Case "None"
                    mnuOptions_Authentication_Native.Checked = False
                    mnuOptions_Authentication_None.Checked = True

                Case Else
                    mnuOptions_Authentication_None.Checked = False
                    mnuOptions_Authentication_Native.Checked = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Parses the flat reply text and writes it back out indented, one element per line. On any
    ''' failure it logs the error, shows it, and returns "".
    ''' </summary>
    Private Function CALSARIX_XML_Convert_Flat_to_Hierarchy_Structure(ByVal ltXMLBody As String) As String
        Dim ltXMLReformat As String = ""

        Dim ltXMLDoc As New XmlDocument

        Try
            'Read the XML Body into the XMLDocument Object
            ltXMLDoc.XmlResolver = Nothing
            ' XmlResolver is set to Nothing first, so any external resources referenced by the
            ' reply are not fetched while loading.
            ltXMLDoc.LoadXml(ltXMLBody)

            'Display the XMLDocument Object
            Using ltXMLwriter As New StringWriter()
                Using ltXMLTextwriter As New XmlTextWriter(ltXMLwriter)
                    ' Indented output puts each child element on its own line under its parent.
                    ltXMLTextwriter.Formatting = Formatting.Indented

                    ltXMLDoc.WriteTo(ltXMLTextwriter)

                    ltXMLTextwriter.Flush()

                    ltXMLReformat = ltXMLwriter.ToString()
                End Using
            End Using

        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.Message
            Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
            MessageBox.Show(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg, STMsg.ERROR_UCase, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' ltXMLReformat is still "" if loading or writing failed.
        Return ltXMLReformat
    End Function
    ''' <summary>
    ''' Sets the status bar to "formatting" and colours the Post box. Callers reset the status to
    ''' Ready afterwards.
    ''' </summary>
    Private Sub CALSARIX_XML_Format_Text_Colour()
        Try
            Call CALSARIX_PrintStatusMessageSB(STMsg.FormattingXML)

            CALSARIX_RTB_ColourFormatXML(rtbPost_XML)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "INI File Routines"

    ''' <summary>
    ''' Empties slots 1 to INIDBArray_MaxSize of both arrays, so entries from a previously loaded
    ''' project cannot outlive a shorter new list.
    ''' </summary>
    Public Sub INI_Arrays_Clear()
        Dim liCount As Integer = 1

        Try
            For liCount = 1 To ProgParams.INIDBArray_MaxSize
                gaINI_DB_Name(liCount) = ""
                gaINI_DB_URLs(liCount) = ""
            Next liCount
        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.Message
            Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the project named by GetFileName.FileNamePath. It clears the arrays and the combo,
    ''' sets the title and log folder, then reads numbered name/URL pairs.
    ''' </summary>
    Public Sub INI_Arrays_Read()
        Dim liCount As Integer = 1

        Dim ltIniItemCount As String = ""
        Dim ltIniItemData As String = ""

        Try
            Call CALSARIX_PrintStatusMessageSB("Loading Project Details..")

            ' Clearing first is what makes a project switch from mnuFile_OpenProject_Click replace
            ' the old list instead of merging with it.
            Call INI_Arrays_Clear()

            ' A missing PROJECT_NAME leaves the title as it was, which is the plain App_Name set
            ' at load, or the previous project's title after a switch.
            ProgParams.PROJECT_NAME = INIFile_Read(GetFileName.FileNamePath, ProgParams.INISec_PD, "PROJECT_NAME", "")

            If ProgParams.PROJECT_NAME.Length > 0 Then
                Me.Text = ProgParams.App_Name + " - " + ProgParams.PROJECT_NAME
            End If

            ' Log files go beside the project INI, not the application, so switching projects also
            ' switches the log folder.
            ProgParams.Log_Path = GetFileName.FilePath + "Log_Files"

            cmbDB_Name.Items.Clear()

            ' Entries are numbered from 1 with CALSARIX_Format_Number_Leading_Zeros at width 2.
            ' Reading stops at the first missing or empty name, so the numbers must run without
            ' gaps. A name with no matching URL entry gets "".
            For liCount = 1 To ProgParams.INIDBArray_MaxSize
                ' Zero-padding to width 2 turns 1 into "01", so keys look like <section>_01,
                ' <section>_02 and so on.
                ltIniItemCount = CALSARIX_Format_Number_Leading_Zeros(CStr(liCount), 2)

                ltIniItemData = INIFile_Read(GetFileName.FileNamePath, ProgParams.INISec_DB_Name, ProgParams.INISec_DB_Name + "_" + ltIniItemCount, "")

                If ltIniItemData.Length = 0 Then
                    Exit For ' from the For loop.
                Else
                    gaINI_DB_Name(liCount) = ltIniItemData
                    cmbDB_Name.Items.Add(ltIniItemData)

                    ' The URL key uses the same number as the name, which keeps both arrays and
                    ' the combo aligned by position.
                    ltIniItemData = INIFile_Read(GetFileName.FileNamePath, ProgParams.INISec_DB_URLs, ProgParams.INISec_DB_URLs + "_" + ltIniItemCount, "")

                    gaINI_DB_URLs(liCount) = ltIniItemData
                End If
            Next liCount

        Catch ex As Exception
            ProgParams.App_Error_Msg = ex.Message
            Write_Log_Batch(STMsg.ERROR_ERROR + ControlChars.NewLine + ProgParams.App_Error_Msg)
        Finally
            Call CALSARIX_PrintStatusMessageSB(STMsg.Ready)
        End Try
    End Sub

#End Region

#End Region

End Class
