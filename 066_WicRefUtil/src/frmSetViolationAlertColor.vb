' Dialog for choosing the violation alert color, kept as the first line of a tab-separated ini
' file in the current working directory. Load and save use the same relative path, so the
' directory the program runs from decides which file is read and written. Load restores the picker
' from that line, and Save writes the chosen color back and returns OK.
Imports DRALENIA.BPDS.Windows
Imports System.IO

Public Class frmSetViolationAlertColor
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    Private mColor As New Color
    Private Sub frmSetViolationAlertColor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Const cFilePath As String = ".\SetViolationAlertColor.ini"
        Dim lines() As String = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            ' With no file present, the picker keeps its designer default color.
            If File.Exists(cFilePath) Then
                lines = File.ReadAllLines(cFilePath)
                Dim vTerms() As String = Split(lines(0), vbTab)
                Dim vColor As Color
                ' Save writes "ARGB<tab>Name" for named colors, for example "-65536<tab>Red". When
                ' a name is present it wins and the numeric field is ignored. A lone numeric
                ' field, for example "-16776961", is read as an ARGB value, and anything else
                ' falls back to white.
                If vTerms.Length > 1 Then
                    vColor = Color.FromName(vTerms(1))
                ElseIf vTerms.Length > 0 AndAlso IsNumeric(vTerms(0)) Then
                    vColor = Color.FromArgb(CInt(vTerms(0)))
                Else
                    vColor = Color.White
                End If

                ucpSelectColor.Color = vColor
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Const filePath As String = ".\SetViolationAlertColor.ini"
            Dim lines(1) As String
            ' Only named colors get a name field, so custom colors round-trip through the numeric
            ' ARGB branch on load.
            If ucpSelectColor.Color.IsNamedColor Then
                lines(0) = CStr(ucpSelectColor.Color.ToArgb) + vbTab + ucpSelectColor.Color.Name
            Else
                lines(0) = CStr(ucpSelectColor.Color.ToArgb)
            End If
            File.WriteAllLines(filePath, lines)
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
