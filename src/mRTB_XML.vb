''' <summary>
''' Colours the XML shown in a RichTextBox by scanning the text for each pair of '&lt;' and '&gt;'
''' and recolouring ranges through selections. Inner text between tags, comments, node names,
''' attribute names and quoted values each get one of the module colour fields. Within a tag, later
''' selections override earlier ones, so the order of the steps decides the final colours. Any
''' exception stops the scan and leaves the colouring done so far.
''' </summary>
Module mRTB_XML
    Dim objColour_HC_NODE As System.Drawing.Color = System.Drawing.Color.Blue
    Dim objColour_HC_STRING As System.Drawing.Color = System.Drawing.Color.Purple
    Dim objColour_HC_ATTRIBUTE As System.Drawing.Color = System.Drawing.Color.Red
    Dim objColour_HC_COMMENT As System.Drawing.Color = System.Drawing.Color.GreenYellow
    Dim objColour_HC_INNERTEXT As System.Drawing.Color = System.Drawing.Color.Black

    Public Sub CALSARIX_RTB_ColourFormatXML(ByRef objRTB As System.Windows.Forms.RichTextBox)
        Dim ltRTB_Txt As String = objRTB.Text
        Dim liCurIdx As Integer = 0
        Dim liClosing As Integer = 0
        Dim liLastClosing As Integer = -1
        Dim ltCurStr As String = ""
        Dim liQuoteStart As Integer = -1
        Dim bInString As Boolean = False
        Dim liFormatState As Integer = 0
        Dim liNodeStart As Integer = 0
        Dim liAttributeStart As Integer = 0
        Dim liStartIdx As Integer = 0

        Try
            ' liCurIdx moves past each '>', so every tag is handled once. The loop stops at the
            ' first '<' or '>' that has no match.
            Do While liCurIdx < ltRTB_Txt.Length
                liStartIdx = ltRTB_Txt.IndexOf("<"c, liCurIdx)
                If liStartIdx < 0 Then Exit Do

                ' handle inner text
                If liLastClosing > 0 Then
                    ' Colours the gap from the previous '>' to this '<'. The check on
                    ' liLastClosing skips the first tag, which has no previous '>'.
                    objRTB.Select(liLastClosing + 1, liStartIdx - liLastClosing - 1)
                    objRTB.SelectionColor = objColour_HC_INNERTEXT
                End If

                liClosing = ltRTB_Txt.IndexOf(">"c, liStartIdx + 1)
                If liClosing < 0 Then Exit Do

                liCurIdx = liClosing + 1
                liLastClosing = liClosing

                ' handle comment tag
                If ltRTB_Txt(liStartIdx + 1) = "!" Then
                    ' A '<' followed by '!' colours the whole tag body as a comment. The index is
                    ' valid because a '>' was found after the '<'.
                    objRTB.Select(liStartIdx + 1, liClosing - liStartIdx - 1)
                    objRTB.SelectionColor = objColour_HC_COMMENT
                End If

                ' ltCurStr is the tag body without its brackets, so position p in it is text index
                ' p + liStartIdx + 1.
                ltCurStr = ltRTB_Txt.Substring(liStartIdx + 1, liClosing - liStartIdx - 1)

                ' handle tokens
                bInString = False
                liQuoteStart = -1
                liFormatState = 0
                liNodeStart = 0
                liAttributeStart = 0
                ' A state machine walks the body: state 0 waits for the name, 1 is inside the
                ' name, 2 waits for an attribute, 3 is inside the attribute name, and 4 is inside
                ' its value until the closing quote.
                For liCurPos As Integer = 0 To ltCurStr.Length - 1
                    ' bInString is True between an opening and a closing double quote. On the
                    ' closing quote, the text between the quotes is coloured as a string.
                    If ltCurStr(liCurPos) = """"c Then
                        bInString = Not bInString
                    End If

                    If bInString AndAlso ltCurStr(liCurPos) = """"c Then
                        liQuoteStart = liCurPos
                    ElseIf ltCurStr(liCurPos) = """"c Then
                        ' The +2 skips the '<' and the opening quote, and the length leaves out
                        ' both quotes. For example, in <a b="xy">, quote positions 4 and 7 give
                        ' start 6 and length 2, which is exactly xy.
                        objRTB.Select(liQuoteStart + liStartIdx + 2, liCurPos - liQuoteStart - 1)
                        objRTB.SelectionColor = objColour_HC_STRING
                    End If

                    Select Case liFormatState
                        Case 0 ' start
                            If Not Char.IsWhiteSpace(ltCurStr, liCurPos) Then
                                liNodeStart = liCurPos
                                liFormatState = 1
                            End If
                        Case 1 ' node name
                            If Char.IsWhiteSpace(ltCurStr, liCurPos) Then
                                objRTB.Select(liNodeStart + liStartIdx + 1, liCurPos - liNodeStart)
                                objRTB.SelectionColor = objColour_HC_NODE
                                liFormatState = 2
                            End If
                        Case 2 ' attribute start
                            If Not Char.IsWhiteSpace(ltCurStr, liCurPos) Then
                                liAttributeStart = liCurPos
                                liFormatState = 3
                            End If
                        Case 3 ' attribute name
                            ' An attribute name ends at whitespace or '=', so b in b="xy" is
                            ' coloured before its value starts.
                            If Char.IsWhiteSpace(ltCurStr, liCurPos) OrElse ltCurStr(liCurPos) = "="c Then
                                objRTB.Select(liAttributeStart + liStartIdx + 1, liCurPos - liAttributeStart)
                                objRTB.SelectionColor = objColour_HC_ATTRIBUTE
                                liFormatState = 4
                            End If
                        Case 4 ' attribute value
                            ' Only the closing quote, after bInString has just turned False,
                            ' returns to waiting for the next attribute.
                            If ltCurStr(liCurPos) = """"c AndAlso Not bInString Then
                                liFormatState = 2
                            End If
                    End Select
                    If liFormatState = 1 Then
                        ' While still in the name, the whole body is node-coloured. A tag such as
                        ' </a> never leaves state 1 and stays wholly that colour, while later
                        ' attribute colouring overrides this in tags that have attributes.
                        objRTB.Select(liStartIdx + 1, ltCurStr.Length)
                        objRTB.SelectionColor = objColour_HC_NODE
                    End If
                Next
            Loop
            ' Clears the selection so the last coloured range is not left highlighted.
            objRTB.Select(0, 0)
        Catch ex As Exception
        End Try
    End Sub

End Module
