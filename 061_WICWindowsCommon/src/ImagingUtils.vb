' Shows a document to the user by writing its bytes or stream to a temporary file and opening that
' file with the system's default handler. Some byte arrays start with the ZIP signature PK while
' their extension is not already a ZIP-based format; for these, the first entry is inflated and
' previewed instead, and the raw bytes are used if that fails. TIFF files that System.Drawing
' cannot load are converted to a new TIFF before opening.
Imports WIC.Common
Imports WIC.Common.Compression
Imports WIC.Common.Drawing

Public Class ImagingUtils

    'Checks if file has native ZIP compression
    Public Shared Function HasNativeZipCompression(ByVal Extension As String) As Boolean
        ' Prefixing String.Empty turns a Nothing extension into an empty string, which falls to
        ' Case Else. Matching ignores case but needs the leading dot, so .DOCX is True while docx
        ' is False.
        Select Case (String.Empty + Extension).ToLower()
            ' These formats are already ZIP containers, so their PK signature must not trigger
            ' inflation in PreviewFile.
            Case ".zip", ".docx", ".docm", ".dotx", ".dotm", ".xlsx", ".xlsm", ".xltx", ".xltm", ".xlsb", ".xlam", ".pptx", ".pptm", ".potx", ".potm", ".ppam", ".ppsx", ".ppsm", ".sldx", ".sldm", ".thmx"
                Return True
            Case Else
                Return False
        End Select
    End Function

    'Extract file to the temp directory.
    Public Shared Sub PreviewFile(ByVal arrContents() As Byte, ByVal Extension As String)
        Dim ZipOption As Boolean = False
        Dim ZipCheck As Boolean = False

        Extension = String.Empty + Extension

        ' Inflation is considered only for extensions outside that list and only with at least
        ' four bytes. The length check also keeps the index reads below in range.
        If HasNativeZipCompression(Extension) Then
            ZipOption = False
        Else
            If Not arrContents Is Nothing AndAlso arrContents.Length >= 4 Then
                ZipOption = True
            End If
        End If

        ' PK is the start of a ZIP local file header. Entry 0 is inflated into memory and
        ' previewed under the original extension.
        If ZipOption AndAlso arrContents(0) = Asc("P") AndAlso arrContents(1) = Asc("K") Then
            Dim MyZipCompress As ZipCompressor = Nothing
            Try
                MyZipCompress = New ZipCompressor()
                Using MyMemoryStream As New System.IO.MemoryStream(arrContents)
                    Using outputStream As New System.IO.MemoryStream
                        MyZipCompress.InflateEntry(MyMemoryStream, _
                                                    outputStream, 0)
                        outputStream.Position = 0

                        PreviewFile(outputStream, Extension)
                        ' Returning here disposes both streams and skips the raw-bytes fallback.
                        ' Any exception in this block, including one from previewing the inflated
                        ' data, is swallowed, and the fallback below runs.
                        Return
                    End Using
                End Using
            Catch
            Finally
                MyZipCompress = Nothing
            End Try
        End If
        ' Nothing becomes an empty array, so the stream overload writes an empty file.
        If arrContents Is Nothing Then arrContents = New Byte() {}
        Using MyMemoryStream As New System.IO.MemoryStream(arrContents)
            PreviewFile(MyMemoryStream, Extension)
        End Using
    End Sub

    ''' <summary>
    ''' Preview File
    ''' </summary>
    ''' <param name="inStream">memory stream</param>
    ''' <param name="Extension">File Extension</param>
    Public Shared Sub PreviewFile(ByVal inStream As IO.Stream, ByVal Extension As String)
        Dim strFilepath As String = Nothing
        Dim pInfo As System.Diagnostics.ProcessStartInfo = Nothing
        Dim lPosition As Long = 0

        Try
            ' Each call gets a new temporary file carrying the extension, so the shell can choose
            ' the handler by extension.
            strFilepath = WIC.Common.Utilities.GetTemporaryFileName(Extension)
            If inStream Is Nothing OrElse inStream.Length = 0 Then
                ' Create returns an open FileStream. Disposing it at once releases the file before
                ' it is opened.
                System.IO.File.Create(strFilepath).Dispose()
            Else
                Using fs As New System.IO.FileStream(strFilepath, System.IO.FileMode.Create)
                    ' The caller's position is saved so Finally can restore it. Copying always
                    ' starts from the beginning of the stream.
                    If (inStream.CanSeek) Then
                        lPosition = inStream.Position
                        inStream.Seek(0, System.IO.SeekOrigin.Begin)
                    End If

                    ' Write the stream contents to the file
                    Dim Buffer(4095) As Byte
                    Dim lPos As Integer = 0
                    Do
                        ' Read returns 0 only at the end of the stream, which ends the loop. A
                        ' partial read writes just lPos bytes.
                        lPos = inStream.Read(Buffer, 0, Buffer.Length)
                        If lPos > 0 Then fs.Write(Buffer, 0, lPos)
                    Loop While lPos > 0
                    fs.Flush()
                End Using

                If Not Extension Is Nothing Then
                    If Extension.ToLower = ".tif" OrElse Extension.ToLower = ".tiff" Then
                        Dim bError As Boolean = False
                        Try
                            ' Image.FromFile keeps the file locked until disposed, so the Using
                            ' releases it before the file is opened. A load failure marks the file
                            ' for conversion.
                            Using img As System.Drawing.Image = _
                                            System.Drawing.Image.FromFile(strFilepath)
                                bError = False
                            End Using
                        Catch ex As Exception
                            '3944: Images with more than 256 colors not reliably supported
                            'by Windows imaging for preview.  Handle by resaving as 24-bit RGB TIFF.
                            bError = True
                        End Try
                        If bError Then
                            Dim MyEZTwainManager As EZTwainManager = Nothing
                            Try
                                Dim OldFilePath As String = strFilepath
                                ' The converted image goes to a new temporary file, and
                                ' strFilepath is switched to it, so the converted copy is what
                                ' gets opened. A failure to delete the old file is ignored.
                                strFilepath = WIC.Common.Utilities.GetTemporaryFileName(Extension)
                                MyEZTwainManager = New EZTwainManager
                                MyEZTwainManager.ConvertToUniversalTiff(OldFilePath, strFilepath, 200.0, 150.0, 150.0)
                                Try
                                    ' remove the original file.
                                    System.IO.File.Delete(OldFilePath)
                                Catch
                                End Try
                            Finally
                                If Not MyEZTwainManager Is Nothing Then
                                    Try
                                        ' Quit runs even when the conversion throws. That
                                        ' exception is not caught here, so it leaves the method
                                        ' through the outer Finally.
                                        MyEZTwainManager.Quit()
                                        MyEZTwainManager = Nothing
                                    Catch
                                    End Try
                                End If
                            End Try
                        End If
                    End If
                End If
            End If

            ' Disposing the Process object after Start releases only its handle; the opened
            ' application keeps running.
            Using p As New System.Diagnostics.Process
                p.StartInfo = New System.Diagnostics.ProcessStartInfo()
                With p.StartInfo
                    .Verb = "Open"
                    .FileName = strFilepath
                    .LoadUserProfile = True
                    .WorkingDirectory = System.IO.Path.GetDirectoryName(strFilepath)
                    ' Under Mono (6.8) the shell execute of a file that is not a program ends in "Access denied"
                    ' without running the desktop's opener, so the file is handed to xdg-open itself.
                    If Type.GetType("Mono.Runtime") IsNot Nothing Then .FileName = "xdg-open" : .Arguments = """" & strFilepath & """" : .UseShellExecute = False
                End With
                p.Start()
            End Using
        Finally
            ' Restores the position saved before copying; for an empty stream lPosition stays 0.
            If Not inStream Is Nothing AndAlso inStream.CanSeek Then
                inStream.Position = lPosition
            End If
        End Try
    End Sub

End Class
