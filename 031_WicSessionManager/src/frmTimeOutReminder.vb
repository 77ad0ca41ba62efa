' Countdown dialog for an idle session: Timer1 lowers the number in lblTimeOut on each tick and
' returns Cancel when it reaches zero, as the Log Off button also does. Continue rewrites
' SessionTimeout.txt, resetting the activity time that frmMain measures, and returns OK.
Imports System.IO
Imports System.Reflection

Public Class frmTimeOutReminder


    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Try
            Dim fileName As String = Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), "SessionTimeout.txt")
            ' The file is only rewritten if it already exists, since frmMain creates it at load.
            If File.Exists(fileName) Then
                Dim file As New StreamWriter(fileName, False)
                file.Write(Now())
                file.Close()
            End If
            ' Setting DialogResult closes the modal dialog and passes this value to ShowDialog's
            ' caller.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmTimeOutReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Timer1.Start()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try

            ' Val turns non-numeric text into 0, which ends the countdown; a label starting at 3
            ' goes 2, 1, 0 and then cancels on the next tick.
            If Val(lblTimeOut.Text) > 0 Then
                lblTimeOut.Text = CStr(CInt(lblTimeOut.Text) - 1)
            Else
                Timer1.Stop()
                DialogResult = DialogResult.Cancel

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnLogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogOff.Click
        Try
            DialogResult = DialogResult.Cancel
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
