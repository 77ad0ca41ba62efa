' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' SoapServer: HTTP on this machine (HttpListener). Each request is a SOAP 1.1 document/literal wrapped call of
' <Service>.asmx, gzip-framed when the client's CompressionSoapExtension framed it; the caller gives Basic credentials
' of a user of the central database and the call runs as that user.

Imports System.Net
Imports System.Threading
Imports System.IO.Compression

Namespace Global.WicServicesStandIn

    ''' <summary>
    ''' Accepts HTTP requests on localhost and answers each one on its own background thread; a port
    ''' of 0 is swapped for a free port found by briefly opening a TcpListener. A request whose URL
    ''' file name is EBTProcessor goes to EbtProcessor.Answer with no credentials check. Any other
    ''' request needs a Basic Authorization header: the user must be found by SecurityManager, be
    ''' allowed to log in, and have a password that encrypts with the GetParts key to the stored
    ''' value, or the reply is 401. Once the user passes, Dispatcher.RunAs sets that user, and
    ''' Dispatcher.Invoke is called with the service name and the first element of the SOAP Body. A
    ''' body that starts with the gzip magic bytes is unzipped, and the reply is zipped the same
    ''' way. Errors become SOAP faults with status 500.
    ''' </summary>
    Public Class SoapServer

        Public Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

        Private ReadOnly mListener As New HttpListener()
        Public ReadOnly Url As String

        ''' <summary>Port 0 takes a free port.</summary>
        Public Sub New(ByVal port As Integer)
            If port = 0 Then
                Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
                probe.Start()
                port = CType(probe.LocalEndpoint, IPEndPoint).Port
                probe.Stop()
            End If
            Url = "http://localhost:" & port & "/Wic.Services/"
            mListener.Prefixes.Add("http://localhost:" & port & "/")
            mListener.AuthenticationSchemes = AuthenticationSchemes.Anonymous
            mListener.Start()
        End Sub

        Public Sub Run()
            Do
                Dim context As HttpListenerContext = mListener.GetContext()
                Dim t As New Thread(Sub() Answer(context))
                t.IsBackground = True
                t.Start()
            Loop
        End Sub

        Private Sub Answer(ByVal context As HttpListenerContext)
            Dim response As HttpListenerResponse = context.Response
            Try
                Dim request As HttpListenerRequest = context.Request
                Dim service As String = Path.GetFileNameWithoutExtension(request.Url.AbsolutePath)
                If service = "EBTProcessor" Then
                    AnswerEbtProcessor(request, response)
                    Return
                End If

                Dim user As WIC.Security.IUser = Authenticate(request.Headers("Authorization"))
                If user Is Nothing Then
                    If Program.Trace Then Program.Log("401 " & service & " " & If(request.Headers("Authorization"), "(no credentials)"))
                    response.StatusCode = 401
                    response.AddHeader("WWW-Authenticate", "Basic realm=""WicServices""")
                    response.Close()
                    Return
                End If
                Dispatcher.RunAs(user)

                Dim body() As Byte
                Using buffer As New MemoryStream()
                    request.InputStream.CopyTo(buffer)
                    body = buffer.ToArray()
                End Using
                ' CompressionSoapExtension gzips the whole message; the answer goes back framed the same way.
                Dim compressed As Boolean = body.Length > 2 AndAlso body(0) = &H1F AndAlso body(1) = &H8B
                If compressed Then body = Gunzip(body)

                Dim envelope As New XmlDocument()
                envelope.LoadXml(Text.Encoding.UTF8.GetString(body))
                Dim operation As XmlElement = FirstElement(FirstElement(envelope.DocumentElement, "Body"), Nothing)
                Dim answer As String
                Try
                    If operation Is Nothing Then Throw New InvalidOperationException("No operation in the SOAP body of " & service & ".asmx")
                    If Program.Trace Then Program.Log(user.UserId & " " & service & "." & operation.LocalName)
                    answer = Dispatcher.Invoke(service, operation)
                    response.StatusCode = 200
                Catch ex As Exception
                    Dim inner As Exception = ex
                    While TypeOf inner Is Reflection.TargetInvocationException AndAlso inner.InnerException IsNot Nothing
                        inner = inner.InnerException
                    End While
                    Program.Log(service & "." & If(operation Is Nothing, "?", operation.LocalName) & ": " & inner.GetType().Name & ": " & inner.Message)
                    answer = Fault(inner.Message)
                    response.StatusCode = 500
                End Try

                Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & answer)
                If compressed Then bytes = Gzip(bytes)
                response.ContentType = "text/xml; charset=utf-8"
                response.ContentLength64 = bytes.Length
                response.OutputStream.Write(bytes, 0, bytes.Length)
                response.Close()
            Catch ex As Exception
                Program.Log("request failed: " & ex.ToString())
                Try
                    response.StatusCode = 500
                    response.Close()
                Catch
                End Try
            End Try
        End Sub

        ''' <summary>The EBT processor's gateway (EbtProcessor): plain SOAP messages, without credentials.</summary>
        Private Sub AnswerEbtProcessor(ByVal request As HttpListenerRequest, ByVal response As HttpListenerResponse)
            Dim answer As String
            Using reader As New StreamReader(request.InputStream, Text.Encoding.UTF8)
                Try
                    answer = EbtProcessor.Answer(reader.ReadToEnd())
                    response.StatusCode = 200
                Catch ex As NotSupportedException
                    ' A message the stand-in does not serve: the processor is not available for it (no answer).
                    Program.Log("EBTProcessor: " & ex.Message)
                    answer = ""
                    response.StatusCode = 503
                Catch ex As Exception
                    Program.Log("EBTProcessor: " & ex.Message)
                    answer = Fault(ex.Message)
                    response.StatusCode = 500
                End Try
            End Using
            Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(answer)
            response.ContentType = "text/xml; charset=utf-8"
            response.ContentLength64 = bytes.Length
            response.OutputStream.Write(bytes, 0, bytes.Length)
            response.Close()
        End Sub

        ''' <summary>
        ''' The user of a Basic Authorization header, checked as the login checks it (058 ApplicationManager.Login): a
        ''' user of the central database, allowed to log in, whose password encrypts to the stored one. Nothing when
        ''' the header is missing or the check fails.
        ''' </summary>
        Private Function Authenticate(ByVal header As String) As WIC.Security.IUser
            If header Is Nothing OrElse Not header.StartsWith("Basic ", StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Dim pair As String = Text.Encoding.UTF8.GetString(Convert.FromBase64String(header.Substring(6).Trim()))
            Dim colon As Integer = pair.IndexOf(":"c)
            If colon <= 0 Then Return Nothing
            Dim userId As String = pair.Substring(0, colon)
            Dim password As String = pair.Substring(colon + 1)
            Try
                Thread.CurrentPrincipal = New System.Security.Principal.GenericPrincipal(New System.Security.Principal.GenericIdentity(userId), Nothing)
                Dim user As WIC.Security.IUser = New WIC.Security.SecurityManager().GetUser(userId)
                If Not CType(user, WIC.Security.User).HasAllowedToLogin Then Return Nothing
                Dim key As String = Nothing, vector As String = Nothing
                WIC.Common.Utilities.GetParts(key, vector)
                If New DRALENIA.BPDS.Security.CryptographicProvider().Encrypt(password, key, vector) <> user.Password Then Return Nothing
                Return user
            Catch ex As WIC.Security.UserAuthenticationException
                Return Nothing
            End Try
        End Function

        Private Shared Function FirstElement(ByVal parent As XmlElement, ByVal localName As String) As XmlElement
            If parent Is Nothing Then Return Nothing
            For Each n As XmlNode In parent.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso (localName Is Nothing OrElse n.LocalName = localName) Then Return CType(n, XmlElement)
            Next
            Return Nothing
        End Function

        Public Shared Function Envelope(ByVal bodyXml As String) As String
            Return "<soap:Envelope xmlns:soap=""" & SoapNamespace & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body>" & bodyXml & "</soap:Body></soap:Envelope>"
        End Function

        Private Shared Function Fault(ByVal message As String) As String
            Return Envelope("<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & System.Security.SecurityElement.Escape(message) & "</faultstring><detail /></soap:Fault>")
        End Function

        Private Shared Function Gunzip(ByVal data() As Byte) As Byte()
            Using input As New GZipStream(New MemoryStream(data), CompressionMode.Decompress), output As New MemoryStream()
                input.CopyTo(output)
                Return output.ToArray()
            End Using
        End Function

        Private Shared Function Gzip(ByVal data() As Byte) As Byte()
            Using output As New MemoryStream()
                Using zip As New GZipStream(output, CompressionMode.Compress)
                    zip.Write(data, 0, data.Length)
                End Using
                Return output.ToArray()
            End Using
        End Function

    End Class

End Namespace
