''' <summary>
''' Stand-in for the Maximo XML web service (the host), which can't be had here. It listens on
''' 127.0.0.1 and answers a POST to .../&lt;OS ID&gt; whose root element is the action (Sync, Create,
''' Update, Delete or Query) followed by that OS ID, keeping the records of each OS ID in memory.
''' Every reply is computed from the request.
''' </summary>
Public Class MaximoService
    Private Shared ReadOnly maActions() As String = {"Sync", "Create", "Update", "Delete", "Query"}

    Private ReadOnly moListener As New Net.HttpListener
    Private ReadOnly mtMaxAuth As String
    Private ReadOnly moRecords As New Dictionary(Of String, List(Of XElement))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' A MAXAUTH header, when sent, must be the Base64 of user:password. With no user given, any
    ''' MAXAUTH header is refused.
    ''' </summary>
    Public Sub New(ByVal liPort As Integer, ByVal ltUser As String, ByVal ltPassword As String)
        If ltUser IsNot Nothing Then mtMaxAuth = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(ltUser & ":" & ltPassword))
        ' Requests name the host either way; both prefixes bind to 127.0.0.1 alone.
        moListener.Prefixes.Add("http://127.0.0.1:" & liPort & "/")
        moListener.Prefixes.Add("http://localhost:" & liPort & "/")
    End Sub

    Public Sub Start()
        moListener.Start()
        Dim loThread As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        loThread.Start()
    End Sub

    Public Sub [Stop]()
        moListener.Close()
    End Sub

    Private Sub Listen()
        Do While moListener.IsListening
            Dim loContext As Net.HttpListenerContext
            Try
                loContext = moListener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim liStatus As Integer = 200
            Dim ltReply As String
            Try
                ltReply = Answer(loContext.Request, liStatus)
            Catch ex As Exception
                liStatus = 500
                ltReply = "Error: " & ex.Message
            End Try
            Dim lbReply As Byte() = Text.Encoding.UTF8.GetBytes(ltReply)
            With loContext.Response
                .StatusCode = liStatus
                .ContentType = If(liStatus = 200, "text/xml; charset=UTF-8", "text/plain; charset=UTF-8")
                .ContentLength64 = lbReply.Length
                .OutputStream.Write(lbReply, 0, lbReply.Length)
                .Close()
            End With
        Loop
    End Sub

    Private Function Answer(ByVal loRequest As Net.HttpListenerRequest, ByRef liStatus As Integer) As String
        If loRequest.HttpMethod <> "POST" Then
            liStatus = 405
            Return "Error: only POST is accepted."
        End If
        Dim ltMaxAuth As String = loRequest.Headers("MAXAUTH")
        If ltMaxAuth IsNot Nothing AndAlso ltMaxAuth <> mtMaxAuth Then
            liStatus = 401
            Return "Error: the user name or password is not valid."
        End If

        Dim ltOSID As String = loRequest.Url.Segments.Last().Trim("/"c)
        Dim ltBody As String
        Using loReader As New IO.StreamReader(loRequest.InputStream, Text.Encoding.UTF8)
            ltBody = loReader.ReadToEnd()
        End Using
        Dim loRoot As XElement = XDocument.Parse(ltBody).Root
        Dim ltAction As String = maActions.FirstOrDefault(Function(a) loRoot.Name.LocalName = a & ltOSID)
        If ltAction Is Nothing Then Throw New ArgumentException("the root element '" & loRoot.Name.LocalName & "' is not an action followed by the object structure '" & ltOSID & "'.")

        Dim ns As XNamespace = loRoot.Name.Namespace
        If Not moRecords.ContainsKey(ltOSID) Then moRecords(ltOSID) = New List(Of XElement)
        Dim loStore As List(Of XElement) = moRecords(ltOSID)
        Dim loReply As New XElement(ns + (ltAction & ltOSID & "Response"))

        If ltAction = "Query" Then
            Dim loWhere As XElement = loRoot.Element(ns + (ltOSID & "Query"))?.Element(ns + "WHERE")
            Dim loFound As List(Of XElement) = loStore.Where(Function(r) Matches(r, If(loWhere?.Value, ""))).ToList()
            Dim loShown As List(Of XElement) = loFound
            If loRoot.Attribute("maxItems") IsNot Nothing Then loShown = loFound.Take(CInt(loRoot.Attribute("maxItems").Value)).ToList()
            ' rsStart is always 0 in the reply here, whatever the request asked for, unlike
            ' Maximo, which reports the row the returned set starts at.
            loReply.Add(New XAttribute("rsStart", 0), New XAttribute("rsCount", loShown.Count), New XAttribute("rsTotal", loFound.Count), _
                        New XElement(ns + (ltOSID & "Set"), loShown.Select(Function(r) New XElement(r))))
        Else
            Dim loSet As New XElement(ns + (ltOSID & "Set"))
            For Each loRecord As XElement In loRoot.Elements(ns + (ltOSID & "Set")).Elements()
                Dim loStored As XElement = loStore.FirstOrDefault(Function(r) Key(r) = Key(loRecord))
                If ltAction = "Delete" Then
                    If loStored IsNot Nothing Then loStore.Remove(loStored)
                    loStored = loRecord
                ElseIf loStored Is Nothing Then
                    loStored = New XElement(loRecord.Name, loRecord.Elements())
                    loStore.Add(loStored)
                Else
                    For Each loField As XElement In loRecord.Elements()
                        loStored.SetElementValue(loField.Name, loField.Value)
                    Next
                End If
                loSet.Add(New XElement(loStored))
            Next
            loReply.Add(loSet)
        End If
        Return New XDeclaration("1.0", "UTF-8", Nothing).ToString() & vbCrLf & loReply.ToString(SaveOptions.DisableFormatting)
    End Function

    ''' <summary>
    ''' A record's key: its first field, with SITEID where it has one.
    ''' </summary>
    Private Shared Function Key(ByVal loRecord As XElement) As String
        Dim loSite As XElement = loRecord.Elements().FirstOrDefault(Function(f) f.Name.LocalName = "SITEID")
        ' The key is the first field plus SITEID, whereas Maximo matches records on the key
        ' attributes of the object, so records that Maximo keeps apart can be merged here when
        ' their first fields match.
        Return loRecord.Elements().First().Value & "|" & If(loSite?.Value, "")
    End Function

    ''' <summary>
    ''' WHERE holds conditions FIELD = 'value' joined by "and", or 1=0, which matches nothing. An
    ''' empty WHERE matches every record.
    ''' </summary>
    Private Shared Function Matches(ByVal loRecord As XElement, ByVal ltWhere As String) As Boolean
        ' Only FIELD = 'value' conditions joined by "and", plus 1=0, are understood; Maximo runs
        ' WHERE as an SQL where clause, so conditions that Maximo accepts (LIKE, OR, other
        ' operators) throw here and come back as status 500.
        For Each ltCondition As String In Text.RegularExpressions.Regex.Split(ltWhere, "\s+and\s+", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If ltCondition.Trim().Length = 0 Then Continue For
            If ltCondition.Replace(" ", "") = "1=0" Then Return False
            Dim loMatch As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(ltCondition, "^\s*(\w+)\s*=\s*'([^']*)'\s*$")
            If Not loMatch.Success Then Throw New ArgumentException("the condition '" & ltCondition & "' can't be read.")
            Dim loField As XElement = loRecord.Elements().FirstOrDefault(Function(f) String.Equals(f.Name.LocalName, loMatch.Groups(1).Value, StringComparison.OrdinalIgnoreCase))
            If loField Is Nothing OrElse loField.Value <> loMatch.Groups(2).Value Then Return False
        Next
        Return True
    End Function

End Class

Module Program
    ''' <summary>
    ''' MaximoStandIn.exe [port [user password]]: port 9080 by default.
    ''' </summary>
    Sub Main(ByVal args() As String)
        Dim liPort As Integer = If(args.Length > 0, CInt(args(0)), 9080)
        Dim loService As New MaximoService(liPort, If(args.Length > 2, args(1), Nothing), If(args.Length > 2, args(2), Nothing))
        loService.Start()
        Console.WriteLine("Maximo stand-in listening on http://127.0.0.1:" & liPort & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
