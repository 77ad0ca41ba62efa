' Shows an About dialog with a logo chosen by the state profile's code and the running program's
' version. It can also launch the system information tool. The System Information button calls
' GetMsinfo32Path, which fills a ByRef path and returns whether that file exists. Both handlers
' pass any exception to HandleException with the form caption.
Imports Microsoft.Win32
Imports System.IO
Imports WIC.Common
Imports WIC.ServiceAgents

Public Class frmAbout
    Private mResourceManager As New ResourceManager

#Region "Event Handlers"

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim imagePath As String = ""
            Dim oResourceManager As New ResourceManager

            ' The state code picks the logo. For example, "MN" loads image 91, and any code not
            ' listed falls back to image 36.
            Dim objProfileDetail As Utilities.StateProfileDetail = Instance.SystemServicesAgent.GetStateProfileDetail

            If (objProfileDetail.StateCode = "MT") Then
                Me.PictureBox1.Image = oResourceManager.GetImage(90)
            ElseIf (objProfileDetail.StateCode = "MN") Then
                Me.PictureBox1.Image = oResourceManager.GetImage(91)
            ElseIf (objProfileDetail.StateCode = "MO") Then
                Me.PictureBox1.Image = oResourceManager.GetImage(94)
                ' Only for "MO", the picture box is scaled to 99% of its width and keeps its full
                ' height after image 94 is loaded.
                Dim myFactor As New SizeF(0.99, 1)
                Me.PictureBox1.Scale(myFactor)
            Else
                Me.PictureBox1.Image = oResourceManager.GetImage(36)
            End If


            Me.lblVersion.Text = "Version " & System.Reflection.Assembly.GetEntryAssembly.GetName().Version().ToString()

        Catch oException As Exception
            HandleException(oException, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub

    Private Sub btnSystemInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemInformation.Click

        Try

            Dim sMsinfo32Path As String = String.Empty

            ' The path is launched only when the function returns True, which means the file was
            ' found on disk.
            If GetMsinfo32Path(sMsinfo32Path) Then
                Dim psiInfo As New ProcessStartInfo

                psiInfo.FileName = sMsinfo32Path
                psiInfo.WindowStyle = ProcessWindowStyle.Maximized
                psiInfo.CreateNoWindow = True
                Process.Start(psiInfo)
            Else
                MsgBox("System information is unavailable at this time.", MsgBoxStyle.Critical, Me.Text)
            End If

        Catch oException As Exception
            HandleException(oException, Me.Text)

        End Try

    End Sub

#End Region


    ' Get the Msinfo32.exe path. The preferred location is under
    '   HKLM/Software/Microsoft/Shared Tools/MSInfo/Path, if this fails, then
    '   the other possible location is under
    '   HKLM/Software/Microsoft/Shared Tools Location/MSInfo.
    Private Function GetMsinfo32Path(ByRef strPath As String) As Boolean
        Dim msinfo As Object = Nothing
        Dim fileInfo As FileInfo
        strPath = String.Empty

        Dim reg As RegistryKey

        reg = Registry.LocalMachine
        If Not reg Is Nothing Then
            ' The preferred value, "Path", is taken as the full path to the executable.
            reg = reg.OpenSubKey("Software\Microsoft\Shared Tools\MSInfo")

            If Not reg Is Nothing Then
                msinfo = reg.GetValue("Path")
                reg.Close()
            End If

            If msinfo Is Nothing Then
                ' The fallback value names a folder, so "MSInfo32.exe" is appended to it below.
                reg = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Shared Tools Location")
                If Not reg Is Nothing Then
                    msinfo = reg.GetValue("MSInfo")
                    reg.Close()
                    If Not msinfo Is Nothing Then
                        strPath = Path.Combine(msinfo.ToString, "MSInfo32.exe")
                    End If
                End If
            Else
                strPath = msinfo.ToString
            End If

            ' If both lookups fail, strPath is empty. FileInfo then throws ArgumentException,
            ' which is caught here, and the path is cleared.
            Try
                fileInfo = New FileInfo(strPath)
                Return fileInfo.Exists
            Catch argEx As ArgumentException
                strPath = String.Empty
            End Try
        End If

        ' This is reached after an invalid path, so callers get False with strPath left empty.
        Return False
    End Function

End Class
