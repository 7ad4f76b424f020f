''' <summary>
''' Stand-in for the MSXML 6.0 COM objects that mHTTP uses, which can't be had here (no COM): the
''' HTTP request is made for real with System.Net, and the reply is parsed with System.Xml.
''' </summary>
Namespace MSXML2

    Public Class ServerXMLHTTP60
        Private moRequest As Net.HttpWebRequest
        Private mlConnectTimeout As Long = 60000
        Private mlSendTimeout As Long = 30000
        Private mlReceiveTimeout As Long = 30000

        Public Property status As Integer
        Public Property statusText As String = ""
        Public Property responseText As String = ""

        ''' <summary>
        ''' Milliseconds. Name resolution is part of connecting here.
        ''' </summary>
        Public Sub setTimeouts(ByVal resolveTimeout As Long, ByVal connectTimeout As Long, ByVal sendTimeout As Long, ByVal receiveTimeout As Long)
            mlConnectTimeout = resolveTimeout + connectTimeout
            mlSendTimeout = sendTimeout
            mlReceiveTimeout = receiveTimeout
        End Sub

        ''' <summary>
        ''' Only synchronous requests are made: send blocks until the reply arrives.
        ''' </summary>
        Public Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, ByVal varAsync As Boolean)
            moRequest = CType(Net.WebRequest.Create(bstrUrl), Net.HttpWebRequest)
            moRequest.Method = bstrMethod
            ' As the server-side object, no proxy is used unless one is configured for it.
            moRequest.Proxy = Nothing
        End Sub

        Public Sub setRequestHeader(ByVal bstrHeader As String, ByVal bstrValue As String)
            If String.Equals(bstrHeader, "User-Agent", StringComparison.OrdinalIgnoreCase) Then
                moRequest.UserAgent = bstrValue
            Else
                moRequest.Headers(bstrHeader) = bstrValue
            End If
        End Sub

        ''' <summary>
        ''' A reply of any status fills status, statusText and responseText. A failure to connect
        ''' throws.
        ''' </summary>
        Public Sub send(ByVal varBody As String)
            Dim loResponse As Net.HttpWebResponse
            moRequest.Timeout = CInt(Math.Min(mlConnectTimeout + mlReceiveTimeout, Integer.MaxValue))
            moRequest.ReadWriteTimeout = CInt(Math.Min(Math.Max(mlSendTimeout, mlReceiveTimeout), Integer.MaxValue))
            Dim lbBody As Byte() = Text.Encoding.UTF8.GetBytes(If(varBody, ""))
            moRequest.ContentLength = lbBody.Length
            Using loStream As IO.Stream = moRequest.GetRequestStream()
                loStream.Write(lbBody, 0, lbBody.Length)
            End Using
            Try
                loResponse = CType(moRequest.GetResponse(), Net.HttpWebResponse)
            Catch ex As Net.WebException When ex.Response IsNot Nothing
                loResponse = CType(ex.Response, Net.HttpWebResponse)
            End Try
            Using loResponse
                status = CInt(loResponse.StatusCode)
                statusText = loResponse.StatusDescription
                Using loReader As New IO.StreamReader(loResponse.GetResponseStream(), Text.Encoding.UTF8)
                    responseText = loReader.ReadToEnd()
                End Using
            End Using
        End Sub
    End Class

    Public Class DOMDocument60
        Private ReadOnly moDoc As New Xml.XmlDocument With {.XmlResolver = Nothing}

        ''' <summary>
        ''' False when the text is not well-formed XML.
        ''' </summary>
        Public Function loadXML(ByVal bstrXML As String) As Boolean
            Try
                moDoc.LoadXml(bstrXML)
                Return True
            Catch ex As Xml.XmlException
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The top-level nodes: an XML declaration is node 0, named "xml". Past the last node, the
        ''' node has no name to read.
        ''' </summary>
        Public ReadOnly Property childNodes(ByVal index As Integer) As XMLDOMNode
            Get
                Return New XMLDOMNode(moDoc.ChildNodes(index))
            End Get
        End Property
    End Class

    Public Class XMLDOMNode
        Private ReadOnly moNode As Xml.XmlNode

        Friend Sub New(ByVal oNode As Xml.XmlNode)
            moNode = oNode
        End Sub

        Public ReadOnly Property nodeName As String
            Get
                Return moNode.Name
            End Get
        End Property
    End Class

End Namespace
