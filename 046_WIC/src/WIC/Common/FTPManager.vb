Namespace WIC.Common

    ''' <summary>
    ''' A session with an FTP server: sign on, change to a folder, list the files that match a
    ''' mask, and download a file under its own name into the current folder.
    ''' </summary>
    Public Class FTPManager

        Private mServerName As String
        Private mUserID As String
        Private mPassword As String
        Private mFolder As String = String.Empty
        Private mConnected As Boolean

        Public Sub New(ByVal serverName As String, ByVal userID As String, ByVal password As String)
            mServerName = serverName
            mUserID = userID
            mPassword = password
        End Sub

        ''' <summary>
        ''' Signs on by listing the server's top folder. Returns False when the server cannot be
        ''' reached or refuses the sign-on.
        ''' </summary>
        Public Function Connect() As Boolean
            mFolder = String.Empty
            Try
                Using response As System.Net.FtpWebResponse = CType(CreateRequest(String.Empty, System.Net.WebRequestMethods.Ftp.ListDirectory).GetResponse(), System.Net.FtpWebResponse)
                End Using
                mConnected = True
            Catch ex As System.Net.WebException
                mConnected = False
            End Try
            Return mConnected
        End Function

        ''' <summary>The folder, relative to the server's top folder, that later calls work in.</summary>
        Public Sub ChangeFolder(ByVal folder As String)
            If folder Is Nothing Then folder = String.Empty
            mFolder = folder.Replace("\", "/").Trim("/"c)
        End Sub

        ''' <summary>
        ''' The names of the files in the current folder that match mask ("*.xml"; an empty mask
        ''' matches every file).
        ''' </summary>
        Public Function GetFileList(ByVal mask As String) As String()
            Dim names As New List(Of String)
            Using response As System.Net.FtpWebResponse = CType(CreateRequest(String.Empty, System.Net.WebRequestMethods.Ftp.ListDirectory).GetResponse(), System.Net.FtpWebResponse)
                Using reader As New System.IO.StreamReader(response.GetResponseStream())
                    Dim line As String = reader.ReadLine()
                    Do While line IsNot Nothing
                        Dim name As String = System.IO.Path.GetFileName(line.Trim())
                        If name.Length > 0 AndAlso (String.IsNullOrEmpty(mask) OrElse name.ToUpper() Like mask.ToUpper()) Then
                            names.Add(name)
                        End If
                        line = reader.ReadLine()
                    Loop
                End Using
            End Using
            Return names.ToArray()
        End Function

        ''' <summary>Copies fileName from the current folder to the current local folder.</summary>
        Public Sub DownloadFile(ByVal fileName As String)
            Using response As System.Net.FtpWebResponse = CType(CreateRequest(fileName, System.Net.WebRequestMethods.Ftp.DownloadFile).GetResponse(), System.Net.FtpWebResponse)
                Using source As System.IO.Stream = response.GetResponseStream()
                    Using target As New System.IO.FileStream(System.IO.Path.Combine(Environment.CurrentDirectory, fileName), System.IO.FileMode.Create)
                        source.CopyTo(target)
                    End Using
                End Using
            End Using
        End Sub

        ''' <summary>Ends the session; each request above signs on for itself.</summary>
        Public Sub Disconnect()
            mConnected = False
        End Sub

        Private Function CreateRequest(ByVal fileName As String, ByVal method As String) As System.Net.FtpWebRequest
            Dim server As String = mServerName.Trim().TrimEnd("/"c)
            If Not server.ToLower().StartsWith("ftp://") Then server = "ftp://" & server
            Dim path As String = server & "/"
            If mFolder.Length > 0 Then path &= mFolder & "/"
            path &= fileName
            Dim request As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(path), System.Net.FtpWebRequest)
            request.Method = method
            request.Credentials = New System.Net.NetworkCredential(mUserID, mPassword)
            Return request
        End Function

    End Class

End Namespace
