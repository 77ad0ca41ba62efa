' Checks whether remote services can be reached and sends e-mail and fax messages that arrive as
' XML strings. Server names pass through IPAddresses.GetIPAddress first; for fax, a loopback
' result becomes Nothing. The two availability checks swallow every exception and return False.
' SendEmail passes failures to HandleEmailException, which always throws, and SendFax rethrows
' after disconnecting. Clients, connections and messages are released in Finally blocks.
Imports FAXCOMEXLib

Namespace WIC.Common
    Public Class RemoteCommunication
        ''' <summary>
        ''' Returns True only when a TCP connection to the resolved address and port completes
        ''' within the timeout, 1500 ms by default. Parse errors, resolution errors and refused
        ''' connections all end in False.
        ''' </summary>
        Public Shared Function IsServerAvailable(ByVal pServer As String, ByVal pPort As String, Optional ByVal pTimeoutInMilliseconds As Integer = 1500) As Boolean

            Dim lIPAddress As Net.IPAddress = Nothing
            Dim lTcpClientConnection As Net.Sockets.TcpClient = Nothing

            Try
                lIPAddress = Net.IPAddress.Parse(IPAddresses.GetIPAddress(pServer))

                lTcpClientConnection = New Net.Sockets.TcpClient
                lTcpClientConnection.NoDelay = True

                ' BeginConnect lets the wait be bounded by pTimeoutInMilliseconds instead of the
                ' socket's own connect timeout.
                Dim lasyncResult As IAsyncResult = lTcpClientConnection.BeginConnect(lIPAddress, pPort, Nothing, Nothing)

                ' The handle is also signalled when the attempt fails, so Connected is checked as
                ' well. On timeout the pending attempt is left and the socket is closed in
                ' Finally.
                If lasyncResult.AsyncWaitHandle.WaitOne(pTimeoutInMilliseconds, True) AndAlso lTcpClientConnection.Connected Then
                    Return True
                End If

            Catch ex As Exception
                ' Ignore
            Finally
                lIPAddress = Nothing
                If lTcpClientConnection IsNot Nothing Then
                    Try
                        lTcpClientConnection.Close()
                    Catch exIgnore As Exception
                        ' Ignore
                    End Try
                    lTcpClientConnection = Nothing
                End If
            End Try

            Return False
        End Function

        ''' <summary>
        ''' Only probes: even on the True path, Finally disconnects again.
        ''' </summary>
        Public Shared Function IsFaxServerAvailable(ByVal pFaxServer As String) As Boolean

            Dim lIPAddress As String = Nothing
            Dim lFaxServer As FaxServerClass = Nothing

            Try
                lIPAddress = IPAddresses.GetIPAddress(pFaxServer)
                ' The loopback address is swapped for Nothing, so Connect gets no server name
                ' instead of 127.0.0.1.
                If lIPAddress = "127.0.0.1" Then lIPAddress = Nothing

                lFaxServer = New FaxServerClass

                lFaxServer.Connect(lIPAddress)

                ' Success
                Return True

            Catch ex As Exception
                ' Failure
                ' Ignore
            Finally
                lIPAddress = Nothing
                If lFaxServer IsNot Nothing Then
                    lFaxServer.Disconnect()
                    lFaxServer = Nothing
                End If
            End Try

            Return False
        End Function

        ''' <summary>
        ''' The XML is parsed before the server is resolved, so malformed XML fails before any
        ''' network work. A pSMTPPort that CInt cannot convert also ends in HandleEmailException.
        ''' </summary>
        Public Shared Sub SendEmail(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String)

            Dim lSMTPServerIP As String = Nothing
            Dim lSMTPClient As Net.Mail.SmtpClient = Nothing
            Dim lmailMessage As EmailDocument = Nothing

            Try
                Using lstringReader As New System.IO.StringReader(pMailMessageXml)
                    Using lxmlReader As System.Xml.XmlReader = Xml.XmlReader.Create(lstringReader)
                        lmailMessage = New EmailDocument
                        lmailMessage.ReadXml(lxmlReader)
                    End Using
                End Using

                lSMTPServerIP = IPAddresses.GetIPAddress(pSMTPServer)

                lSMTPClient = New Net.Mail.SmtpClient(lSMTPServerIP, CInt(pSMTPPort))

                lSMTPClient.Send(lmailMessage)

            Catch ex As Exception
                HandleEmailException(ex)
            Finally
                lSMTPServerIP = Nothing
                If lmailMessage IsNot Nothing Then lmailMessage.Dispose()
                lmailMessage = Nothing
                If lSMTPClient IsNot Nothing Then lSMTPClient.Dispose()
                lSMTPClient = Nothing
            End Try

        End Sub

        Private Shared Sub HandleEmailException(ByVal ex As Exception)

            Dim lNotExistExceptionList As Net.Mail.SmtpFailedRecipientsException
            Dim lErrorMessage As String

            ' SmtpFailedRecipientsException derives from SmtpFailedRecipientException, which
            ' derives from SmtpException. The checks must therefore run from most to least
            ' specific.
            If TypeOf (ex) Is Net.Mail.SmtpFailedRecipientsException Then

                lNotExistExceptionList = CType(ex, Net.Mail.SmtpFailedRecipientsException)
                lErrorMessage = ""
                For Each lNotExistException As Net.Mail.SmtpFailedRecipientException In lNotExistExceptionList.InnerExceptions

                    If lErrorMessage.Length > 0 Then
                        lErrorMessage += vbCrLf
                    End If

                    ' Each failure adds one CrLf-separated line. Prefixing "" turns a Nothing
                    ' recipient into an empty string before the angle brackets are removed, so
                    ' <name> is reported as name.
                    lErrorMessage += "The recipient e-mail address " & ("" & lNotExistException.FailedRecipient).Replace("<", "").Replace(">", "") & " does not exist."
                Next

                ' An empty inner list leaves the message empty, and the original exception is
                ' rethrown.
                If Not String.IsNullOrEmpty(lErrorMessage) Then
                    ' Throw a formatted error message
                    Throw New Exception(lErrorMessage)
                Else
                    ' Re-throw
                    Throw ex
                End If
            End If

            If TypeOf (ex) Is Net.Mail.SmtpFailedRecipientException Then

                lErrorMessage = "The recipient e-mail address " & ("" & CType(ex, Net.Mail.SmtpFailedRecipientException).FailedRecipient).Replace("<", "").Replace(">", "") & " does not exist."
                ' Throw a formatted error message
                Throw New Exception(lErrorMessage)

            ElseIf TypeOf (ex) Is Net.Mail.SmtpException Then

                lErrorMessage = "An SMTP server exeption occured." & vbCrLf & _
                                "The SMTP server returned a status code of " & CStr(CType(ex, Net.Mail.SmtpException).StatusCode) & "." & vbCrLf & _
                                "Please contact the help desk."
                ' Throw a formatted error message
                Throw New Exception(lErrorMessage)
            End If

            ' Re-throw
            Throw ex
        End Sub

        Public Shared Sub SendFax(ByVal pFaxServer As String, ByVal pFaxMessageXml As String)

            Dim lFaxServerName As String = Nothing
            Dim lFaxServer As FaxServerClass = Nothing
            Dim lfaxMessage As FaxDocument = Nothing

            Try
                Using lstringReader As New System.IO.StringReader(pFaxMessageXml)
                    Using lxmlReader As System.Xml.XmlReader = Xml.XmlReader.Create(lstringReader)
                        lfaxMessage = New FaxDocument
                        lfaxMessage.ReadXml(lxmlReader)
                    End Using
                End Using

                lFaxServerName = IPAddresses.GetIPAddress(pFaxServer)
                If lFaxServerName = "127.0.0.1" Then lFaxServerName = Nothing

                lFaxServer = New FaxServerClass
                lFaxServer.Connect(lFaxServerName)
                lfaxMessage.ConnectedSubmit(lFaxServer)

            Catch ex As Exception
                ' Setting the variable to Nothing stops Finally from disconnecting a second time.
                If lFaxServer IsNot Nothing Then
                    lFaxServer.Disconnect()
                    lFaxServer = Nothing
                End If

                ' Re-throw
                Throw ex

            Finally
                If lFaxServer IsNot Nothing Then
                    lFaxServer.Disconnect()
                    lFaxServer = Nothing
                End If
                ' The body is treated as a file path, and an existing file is deleted after both
                ' successful and failed submissions.
                If lfaxMessage IsNot Nothing AndAlso _
                   Not String.IsNullOrEmpty(lfaxMessage.Body) AndAlso _
                   System.IO.File.Exists(lfaxMessage.Body) Then
                    System.IO.File.Delete(lfaxMessage.Body)
                End If
                lfaxMessage = Nothing
            End Try

        End Sub
    End Class
End Namespace
