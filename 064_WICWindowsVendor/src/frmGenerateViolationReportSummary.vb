' Collects a From/To date range in a dialog and accepts it with OK only when the range passes its
' checks. On load the form sets its title and help file and blanks both date fields. The OK click
' runs Verify, which gathers every failed check into one Rules list and throws it as a
' FormVerificationException. The click handler passes that exception to HandleException, so
' DialogResult is set only when Verify finds nothing.
Option Explicit On

Imports DRALENIA.BPDS
Imports WIC.Common.ExceptionHandlerModule

Imports WIC.Windows.Common
Imports WIC.Common

Public Class frmGenerateViolationReportSummary
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " FormTitle "
    'D1238 (RFR #16) 12/08/2008 - change the form title from Generate Violation Report to Generate Violation Report Summary
    Const FormTitle As String = "Generate Violation Report Summary"
#End Region

    ''' <summary>
    ''' Blanks both the text and the null-date label of each end of the range, so the form opens
    ''' with no dates shown.
    ''' </summary>
    Private Sub ClearDate()
        Try

            CtlDateRange.uccFrom.Text = ""
            CtlDateRange.uccFrom.NullDateLabel = ""


            CtlDateRange.uccTo.Text = ""
            CtlDateRange.uccTo.NullDateLabel = ""

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Checks only enabled fields, and records every failure instead of stopping at the first. Each
    ''' rule carries the Tag of the field it concerns.
    ''' </summary>
    Public Sub Verify()

        Dim objRules As New Rules
        Dim objResource As New WIC.Common.ResourceManager


        Try
            objRules.Clear()

            ClearHalo()

            If CtlDateRange.uccFrom.Enabled And CtlDateRange.uccFrom.Value Is DBNull.Value Then

                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResource.GetString(10032D).Replace("{Control Label}", "From Date"), "", CStr(CtlDateRange.uccFrom.Tag))

            End If

            ' 7/29/2008: Added check for final null value for To Date as well
            If CtlDateRange.uccTo.Enabled And CtlDateRange.uccTo.Value Is DBNull.Value Then

                objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResource.GetString(10032D).Replace("{Control Label}", "To Date"), "", CStr(CtlDateRange.uccTo.Tag))

            End If


            If (Not CtlDateRange.uccFrom.Value Is DBNull.Value) And CtlDateRange.uccFrom.Enabled Then
                ' A date after today is rejected; if today is the 10th, a From date of the 11th
                ' adds message 10126.
                If CtlDateRange.uccFrom.Value > Date.Today Then

                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResource.GetString(10126D), "", CStr(CtlDateRange.uccFrom.Tag))

                End If
            End If

            If (Not CtlDateRange.uccTo.Value Is DBNull.Value) And CtlDateRange.uccTo.Enabled Then
                If CtlDateRange.uccTo.Value > Date.Today Then

                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResource.GetString(10126D), "", CStr(CtlDateRange.uccTo.Tag))

                End If
            End If

            ' Order is checked only when both ends hold values and are enabled. From the 5th with
            ' To the 3rd fails and the rule is tied to the From field, while equal dates pass.
            If (Not CtlDateRange.uccFrom.Value Is DBNull.Value) And (Not CtlDateRange.uccTo.Value Is DBNull.Value) And CtlDateRange.uccFrom.Enabled And CtlDateRange.uccTo.Enabled Then
                If CtlDateRange.uccTo.Value < CtlDateRange.uccFrom.Value Then

                    objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, objResource.GetString(10012D), "", CStr(CtlDateRange.uccFrom.Tag))

                End If

            End If

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so the caller still receives a
            ' FormVerificationException rather than the raw exception.
            objRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If objRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(objRules)
            End If

            objResource = Nothing
        End Try
    End Sub

    Private Sub frmGenerateViolationReportSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.Cursor = Cursors.WaitCursor
        ' The help file is found one folder above the application's base directory, in its help
        ' folder.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + ("..\help\Vendor.chm")

        Try

            Me.Text = FormTitle

            ClearDate()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
