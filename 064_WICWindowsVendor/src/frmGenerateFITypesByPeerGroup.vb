' Collects a date range and a report type for the Top 10 Food Instrument Types by Peer Group
' report. On load the form sets up help and empties both date fields. When OK is clicked, Verify
' checks the dates, and the dialog result is set to OK only if no rule fails. ReportType maps the
' three radio buttons to and from FIByPeerGroupsReportType.
Imports Wic.Reporting
Imports WIC.Common
Imports DRALENIA.BPDS

Public Class frmGenerateFITypesByPeerGroup

    Private Sub frmGenerateFITypesByPeerGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Generate Top 10 Food Instrument Types by Peer Group Report"
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "29200")

        ' Both dates start blank, so the user must enter each one before Verify will pass.
        CtlDateRange.uccFrom.Text = ""
        CtlDateRange.uccFrom.NullDateLabel = ""
        CtlDateRange.uccTo.Text = ""
        CtlDateRange.uccTo.NullDateLabel = ""

        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ReportManageVendorsByFveFiType)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' If Verify throws, the DialogResult assignment is skipped and the exception goes to
            ' HandleException, so a form shown modally stays open for correction.
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Public Sub Verify()
        ' Failures are collected rather than thrown one at a time, so one call can report problems
        ' in both fields together.
        Dim rules As New Rules()

        Try
            rules.Clear()
            ClearHalo()

            ' From Date is REQUIRED; must be a valid date; cannot be later than today's date
            If Not IsDate(CtlDateRange.uccFrom.Value) Then
                rules.Add(Rule.LevelTypeEnum.Field, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateRequired).Replace("{Control Label}", "From date"), "", "From")
            Else
                If CDate(CtlDateRange.uccFrom.Value) > Date.Today Then
                    rules.Add(Rule.LevelTypeEnum.Field, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.M_61809_MaxSysdate).Replace("{0}", "From"), "", "From")
                End If
            End If

            ' To Date is REQUIRED; must be a valid date; cannot be later than today's date
            If Not IsDate(CtlDateRange.uccTo.Value) Then
                rules.Add(Rule.LevelTypeEnum.Field, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateRequired).Replace("{Control Label}", "To date"), "", "To")
            Else
                If CDate(CtlDateRange.uccTo.Value) > Date.Today Then
                    rules.Add(Rule.LevelTypeEnum.Field, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.M_61809_MaxSysdate).Replace("{0}", "To"), "", "To")
                End If
            End If

            ' if both From and To Date are valid, then From date cannot be greater than To date
            If IsDate(CtlDateRange.uccFrom.Value) AndAlso IsDate(CtlDateRange.uccTo.Value) Then
                If CDate(CtlDateRange.uccTo.Value) < CDate(CtlDateRange.uccFrom.Value) Then
                    rules.Add(Rule.LevelTypeEnum.Field, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.M_61105_FromGreaterthanToDate).Replace("{0}", "From date").Replace("{1}", "To date"), "", "From")
                End If
            End If

        Catch ex As Exception
            ' Any unexpected error during the checks becomes a rule with no field name, so it
            ' still ends in FormVerificationException.
            rules.Add(Rule.LevelTypeEnum.Field, ex.Message, "", "")

        Finally
            If rules.Count > 0 Then
                Throw New FormVerificationException(rules)

            End If
        End Try
    End Sub

    Public Property ReportType() As FIByPeerGroupsReportType
        Get
            ' If no button is checked, no case matches and the getter returns the enum's default
            ' value of zero, which is TotalNumberPaid.
            Select Case True
                Case rbReportByTotalNumber.Checked
                    Return FIByPeerGroupsReportType.TotalNumberPaid

                Case rbReportByAverageAmount.Checked
                    Return FIByPeerGroupsReportType.AverageAmountPaid

                Case rbReportByTotalAmount.Checked
                    Return FIByPeerGroupsReportType.TotalAmountPaid

            End Select
        End Get
        Set(ByVal Value As FIByPeerGroupsReportType)
            ' A value outside the three members leaves the radio buttons unchanged.
            Select Case Value
                Case FIByPeerGroupsReportType.TotalNumberPaid
                    rbReportByTotalNumber.Checked = True

                Case FIByPeerGroupsReportType.AverageAmountPaid
                    rbReportByAverageAmount.Checked = True

                Case FIByPeerGroupsReportType.TotalAmountPaid
                    rbReportByTotalAmount.Checked = True

            End Select
        End Set
    End Property

    Enum FIByPeerGroupsReportType
        TotalNumberPaid
        AverageAmountPaid
        TotalAmountPaid

    End Enum

End Class
