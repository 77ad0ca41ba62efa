' Stores and restores a chosen background colour for an offline clinic in a text file,
' MIMETOBackColor.txt, whose relative path resolves against the process's current directory. Two
' lazily created menu items run the select and reset functions. Select opens a ColorDialog, writes
' the colour's ARGB integer to the file and raises MIMETOBackColorSelected. Reset deletes the file
' and raises the same event with the default colour. Reading falls back to
' SystemColors.ActiveCaption when there is no file or it holds no integer, and diagnostics go out
' only through the Log event.
Imports System.IO
Public Class MIMETOPreferences

    Dim mMIMETOBackColorFileName As String = "MIMETOBackColor.txt"
    Dim mCanResetMIMETOBackColor As Boolean = False

    ''' <summary>
    ''' Created on first access by the properties below, so repeated reads return the same menu
    ''' item.
    ''' </summary>
    Dim mmiSelectBackgroundColorforOfflineClinic As MenuItem = Nothing
    Dim mmiResetBackgroundColorforOfflineClinic As MenuItem = Nothing

    Public Event Log(ByVal sLog As String)
    Public Event MIMETOBackColorSelected(ByVal pNewColor As Color)


    Public ReadOnly Property miSelectBackgroundColorforOfflineClinic As MenuItem
        Get
            If mmiSelectBackgroundColorforOfflineClinic Is Nothing Then
                ' VB's relaxed delegate conversion lets this parameterless function act as the
                ' click handler; its returned colour is discarded.
                mmiSelectBackgroundColorforOfflineClinic = New MenuItem("&Select Background Color for Offline Clinic", AddressOf Me.SelectBackColorForOfflineMIMETOClinic)
            End If
            Return mmiSelectBackgroundColorforOfflineClinic
        End Get
    End Property

    Public ReadOnly Property miResetBackgroundColorforOfflineClinic As MenuItem
        Get
            If mmiResetBackgroundColorforOfflineClinic Is Nothing Then
                mmiResetBackgroundColorforOfflineClinic = New MenuItem("&Reset Background Color for Offline Clinic", AddressOf Me.ResetBackColorForOfflineMIMETOClinic)
            End If
            Return mmiResetBackgroundColorforOfflineClinic
        End Get
    End Property


    Public ReadOnly Property DefaultMIMETOBackColor As Color
        Get
            Return SystemColors.ActiveCaption
        End Get
    End Property

    ''' <summary>
    ''' Up to the first 25 characters of the first line are parsed as an integer and passed to
    ''' Color.FromArgb. For example, "-1" gives opaque white, and "red" logs a message and keeps the
    ''' default.
    ''' </summary>
    Public ReadOnly Property GetBackColorForOfflineMIMETOClinic As Color
        Get
            Dim newBackColor As Color
            'Set Default MIMETO Color 
            newBackColor = DefaultMIMETOBackColor

            Dim file As FileInfo = GetMIMETOBackColorFile()
            If Not file.Exists Then
                Return newBackColor
            End If

            LogThis(String.Format("Getting MIMETO Back Color From:{0}", file.FullName))

            Dim allLines() As String = System.IO.File.ReadAllLines(file.FullName)

            If allLines.Count > 0 Then
                Try
                    Dim firstLine As String
                    Dim iReturn As Integer
                    ' Left returns the whole string when it is shorter than 25 characters.
                    firstLine = Left(allLines(0), 25)
                    LogThis(String.Format("Color From First Line Of File: {0}", firstLine))
                    iReturn = 0
                    If Integer.TryParse(firstLine, iReturn) Then
                        newBackColor = System.Drawing.Color.FromArgb(iReturn)
                    Else
                        LogThis("Color Not An Integer, Cannot Use!")
                    End If

                Catch ex As Exception
                    LogThis(String.Format("Exception in {0}:{1}", System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message))
                End Try
            End If
            Return newBackColor

        End Get
    End Property
    ''' <summary>
    ''' Returns the current stored colour if the dialog is cancelled. The dialog starts on the saved
    ''' colour only when that colour differs from the default.
    ''' </summary>
    Public Function SelectBackColorForOfflineMIMETOClinic() As System.Drawing.Color
        Dim colorDialog1 As ColorDialog
        ' This placeholder is overwritten on the next assignment.
        SelectBackColorForOfflineMIMETOClinic = New System.Drawing.Color
        colorDialog1 = New ColorDialog
        SelectBackColorForOfflineMIMETOClinic = Me.GetBackColorForOfflineMIMETOClinic

        If SelectBackColorForOfflineMIMETOClinic <> Me.DefaultMIMETOBackColor Then
            colorDialog1.Color = Me.GetBackColorForOfflineMIMETOClinic
        End If

        If (colorDialog1.ShowDialog() = DialogResult.OK) Then
            WriteMIMETOBackColorToFile(colorDialog1.Color)
            SelectBackColorForOfflineMIMETOClinic = colorDialog1.Color
            RaiseEvent MIMETOBackColorSelected(SelectBackColorForOfflineMIMETOClinic)
        End If

    End Function

    ''' <summary>
    ''' Always returns the default colour. The event is raised only when the lookup and the delete
    ''' do not throw.
    ''' </summary>
    Public Function ResetBackColorForOfflineMIMETOClinic() As System.Drawing.Color
        Dim file As FileInfo
        'Set Default MIMETO Color 
        ResetBackColorForOfflineMIMETOClinic = DefaultMIMETOBackColor

        Try
            file = GetMIMETOBackColorFile()
            If file.Exists Then
                LogThis(String.Format("Deleting MIMETO Back Color File :{0}", file.FullName))
                System.IO.File.Delete(file.FullName)
            End If
            RaiseEvent MIMETOBackColorSelected(ResetBackColorForOfflineMIMETOClinic)
        Catch ex As Exception
            LogThis(String.Format("Exception in {0}:{1}", System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message))
        End Try
        Return ResetBackColorForOfflineMIMETOClinic
    End Function


    ''' <summary>
    ''' Overwrites the file with the decimal ARGB value, which is the same form the read property
    ''' parses back.
    ''' </summary>
    Private Sub WriteMIMETOBackColorToFile(ByVal pColor As Color)
        Try
            Dim file As FileInfo = GetMIMETOBackColorFile()
            LogThis(String.Format("Writing Color To:{0}", file.FullName))
            System.IO.File.WriteAllText(file.FullName, pColor.ToArgb.ToString())
        Catch ex As Exception
            LogThis(String.Format("Exception in {0}:{1}", System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message))
        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing, after logging, if the FileInfo cannot be built.
    ''' </summary>
    Private Function GetMIMETOBackColorFile() As FileInfo
        Try
            Dim file As New FileInfo(mMIMETOBackColorFileName)
            Return file
        Catch ex As Exception
            LogThis(String.Format("Exception in {0}:{1}", System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message))
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' If no handler is attached to Log, the message is simply dropped.
    ''' </summary>
    Private Sub LogThis(ByVal s As String)
        RaiseEvent Log(s)
    End Sub

End Class
