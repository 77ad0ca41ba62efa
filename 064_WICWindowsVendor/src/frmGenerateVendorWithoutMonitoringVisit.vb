' Dialog that collects a "no monitoring visit within N days" threshold and a From/To date range
' for the vendors-without-monitoring-visits report. Clicking OK runs Verify, which gathers every
' failed field check into one rule list and throws it as a FormVerificationException. Only when
' Verify passes does the handler store the day count in NoMonotoringVisitDays and close the dialog
' with DialogResult.OK. A caller can then read the property.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Utility.LegacyUtility
Imports System.Windows.Forms
Imports WIC.Common.Utilities
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Common.ControlArrayExtenders
Imports WIC.Shared.Constants
Public Class frmGenerateVendorWithoutMonitoringVisit
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Const FormTitle As String = "Generate Vendors without Monitoring Visits Report"

    ''' <summary>
    ''' Written only by btnOK_Click after Verify succeeds, so it stays 0 unless the dialog returned
    ''' OK.
    ''' </summary>
    Private mNoMonotoringVisitDays As Integer

    Public Property NoMonotoringVisitDays() As Integer
        Get
            Return mNoMonotoringVisitDays
        End Get
        Set(ByVal value As Integer)
            mNoMonotoringVisitDays = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on load so both date pickers start empty, with no text and no placeholder label.
    ''' </summary>
    Private Sub ClearDate()
        Try
            Me.CtlDateRange.uccFrom.Text = ""
            Me.CtlDateRange.uccFrom.NullDateLabel = ""
            Me.CtlDateRange.uccTo.Text = ""
            Me.CtlDateRange.uccTo.NullDateLabel = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Adds each failed check as a rule instead of stopping at the first one, so the user sees all
    ''' field errors at once.
    ''' </summary>
    Public Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

        Try
            rules.Clear()
            ClearHalo()

            If txtWithinDays.Text = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10032D).Replace("{Control Label}", "No Monitoring visit within day(s) of compliance activity"), "", CStr(txtWithinDays.Tag))
            End If
            ' Non-empty values below 1 are rejected, so "0" gives Val 0 and adds a rule, while "5"
            ' passes.
            If Not txtWithinDays.Text = String.Empty And Val(txtWithinDays.Text) < 1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10533D), "", CStr(txtWithinDays.Tag))
            End If
            ' Date checks apply only to enabled pickers, so a disabled picker is never required or
            ' range-checked.
            If CtlDateRange.uccFrom.Enabled And CtlDateRange.uccFrom.Value Is DBNull.Value Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10032D).Replace("{Control Label}", "From"), "", "From")
            End If
            If CtlDateRange.uccTo.Enabled And CtlDateRange.uccTo.Value Is DBNull.Value Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10032D).Replace("{Control Label}", "To"), "", "To")
            End If
            If Not CtlDateRange.uccFrom.Value Is DBNull.Value And CtlDateRange.uccFrom.Enabled Then
                ' The test is strictly later than today, so a date equal to today is accepted.
                If CtlDateRange.uccFrom.Value > Date.Today Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10126D), "", "From")
                End If
            End If
            If Not CtlDateRange.uccTo.Value Is DBNull.Value And CtlDateRange.uccTo.Enabled Then
                If CtlDateRange.uccTo.Value > Date.Today Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10126D), "", "To")
                End If
            End If
            If Not CtlDateRange.uccFrom.Value Is DBNull.Value And Not CtlDateRange.uccTo.Value Is DBNull.Value And CtlDateRange.uccFrom.Enabled And CtlDateRange.uccTo.Enabled Then
                ' Equal From and To dates pass, and only a To earlier than From is rejected.
                If CtlDateRange.uccTo.Value < CtlDateRange.uccFrom.Value Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, mResourceManager.GetString(10012D), "", "To")
                End If
            End If


        Catch ex As System.Exception
            ' An unexpected error becomes one more rule, so callers see it through the same
            ' verification exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Field, ex.Message, "", "")
        Finally
            ' Throwing in Finally reports both the collected field rules and any caught error.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            mResourceManager = Nothing
        End Try

    End Sub


    Private Sub frmGenerateVendorHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Help is looked up one folder above the application base directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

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
            ' Reached only when Verify threw nothing, which means the text was present and at
            ' least 1.
            NoMonotoringVisitDays = CInt(txtWithinDays.Text.Trim)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub txtWithinDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWithinDays.KeyPress
        ' Setting Handled to True discards any keystroke that is not accepted as a numeric
        ' character.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub
End Class
