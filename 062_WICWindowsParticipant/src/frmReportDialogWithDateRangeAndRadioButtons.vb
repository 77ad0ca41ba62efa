''' <summary>
''' A modal report-options dialog that collects a date range for one of two reports, chosen through
''' ReportType before the form is shown. On Load, FormSetup sets default dates and shows either the
''' radio-button group with the standard destination control or the Excel-capable destination
''' control. Changing the radio selection calls SetUpDateRange, which switches the date pickers
''' between a day range and a single month. OK normalizes the range, either by ordering the two
''' dates or by expanding the month to its first and last day. It then returns DialogResult.OK, so
''' callers read the final values from uccFrom and uccTo.
''' </summary>
Public Class frmReportDialogWithDateRangeAndRadioButtons
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Enumerated Values"
    Public Enum ReportTypes
        BankReconciliationControl = 1
        OverpricedChecks = 2
    End Enum
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Defaults to 0, which matches neither enum member; FormSetup would then set nothing but
    ''' focus, so callers assign ReportType before showing the form.
    ''' </summary>
    Private mReportType As ReportTypes
    Public Property ReportType() As ReportTypes
        Get
            Return Me.mReportType
        End Get
        Set(ByVal value As ReportTypes)
            Me.mReportType = value
        End Set
    End Property
#End Region

#Region "Form Control Procedures"
    ''' <summary>
    ''' Make the form look and act according to the selected report
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormSetup()
        ' Runs once from Load, so the caller must have set ReportType first.
        Select Case Me.ReportType
            Case ReportTypes.BankReconciliationControl
                Me.uccFrom.Value = Date.Today
                Me.uccTo.Value = Date.Today

                Me.grpReportType.Text = "Report Type"
                ' The radio buttons' captions and horizontal positions are set here rather than
                ' fixed, so the group is laid out only for this report.
                With Me.radDaily
                    .Text = "Daily"
                    .Left = 24
                    .Width = 50
                End With
                With Me.radMonthlySummary
                    .Text = "Monthly Summary"
                    .Left = 106
                    .Width = 114
                End With
                With Me.radMonthlyDetail
                    .Text = "Monthly Detail"
                    .Left = 240
                    .Width = 112
                End With

                Me.grpReportType.Visible = True
                Me.grpReportDestination.Visible = True
                Me.CtlReportDestination1.Visible = True

                Me.grpReportDestWithExcel.Visible = False
                Me.CtlReportDestinationWithExcel1.Visible = False
            ' Defaults to a seven-day window ending today.
            Case ReportTypes.OverpricedChecks
                Me.uccFrom.Value = Date.Today.AddDays(-7)
                Me.uccTo.Value = Date.Today

                Me.grpReportType.Visible = False
                Me.grpReportDestination.Visible = False
                Me.CtlReportDestination1.Visible = False

                ' Moves the Excel-capable group and control into the vertical slot of the hidden
                ' standard ones, so no gap is left where those sat.
                Me.grpReportDestWithExcel.Top = Me.grpReportDestination.Top
                Me.grpReportDestWithExcel.Visible = True
                Me.CtlReportDestinationWithExcel1.Top = Me.CtlReportDestination1.Top
                Me.CtlReportDestinationWithExcel1.Visible = True
        End Select

        Me.uccFrom.Focus()
    End Sub

    ''' <summary>
    ''' Only the bank reconciliation report has the daily/monthly choice, so other report types keep
    ''' the layout FormSetup gave them.
    ''' </summary>
    Private Sub SetUpDateRange()
        If Me.ReportType = ReportTypes.BankReconciliationControl Then
            ' Monthly modes need only a month, so the To picker is hidden; btnOk_Click later
            ' derives the month's last day itself.
            If Me.radMonthlyDetail.Checked Or Me.radMonthlySummary.Checked Then
                Me.uccFrom.Format = "MMMM yyyy"
                Me.lblFrom.Text = "Month Of"
                Me.lblToDate.Visible = False
                Me.uccFrom.Width = 118
                Me.uccTo.Visible = False
            Else
                Me.uccFrom.Format = "MM/dd/yyyy"
                Me.lblFrom.Text = "From"
                Me.lblToDate.Visible = True
                Me.uccFrom.Width = 100
                Me.uccTo.Visible = True
            End If
        End If
    End Sub
#End Region

#Region "Form Event Handlers"
    Private Sub frmReportDialogWithDateRangeAndRadioButtons_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormSetup()
        Catch exp As System.Exception
            Me.HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' If either text is not a date, DialogResult stays unset and the dialog remains open.
            If IsDate(Me.uccFrom.Text) And IsDate(Me.uccTo.Text) Then
                ' Make sure the two dates are ordered correctly.
                Dim ReverseDates As String
                If Me.ReportType = ReportTypes.BankReconciliationControl Then
                    If Me.radDaily.Checked Then
                        ' Swaps the texts when From is later than To, so callers always receive an
                        ' ascending range.
                        If Convert.ToDateTime(Me.uccFrom.Text) > Convert.ToDateTime(Me.uccTo.Text) Then
                            ReverseDates = Me.uccFrom.Text
                            Me.uccFrom.Text = Me.uccTo.Text
                            Me.uccTo.Text = ReverseDates
                        End If
                    Else
                        ' For a month picked in March, From becomes the 1st and To becomes the
                        ' 31st; DaysInMonth also gives 28 or 29 for February according to the
                        ' year.
                        Dim StartDate As Date = CDate(Me.uccFrom.Value)
                        StartDate = New Date(StartDate.Year, StartDate.Month, 1)
                        Me.uccFrom.Value = StartDate.ToString("d")
                        Me.uccTo.Value = New Date(StartDate.Year, StartDate.Month, Date.DaysInMonth(StartDate.Year, StartDate.Month)).ToString("d")
                    End If
                Else
                    If Convert.ToDateTime(Me.uccFrom.Text) > Convert.ToDateTime(Me.uccTo.Text) Then
                        ReverseDates = Me.uccFrom.Text
                        Me.uccFrom.Text = Me.uccTo.Text
                        Me.uccTo.Text = ReverseDates
                    End If
                End If

                ' Setting DialogResult on a modal form closes it and hands OK back to the caller.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            ' Restores the cursor even when an exception was passed to the inherited handler.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button losing its check as well as the one gaining it.
    ''' SetUpDateRange reads only the current checked states, so repeated calls give the same
    ''' layout.
    ''' </summary>
    Private Sub radDaily_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDaily.CheckedChanged
        Me.SetUpDateRange()
    End Sub

    Private Sub radMonthlySummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonthlySummary.CheckedChanged
        Me.SetUpDateRange()
    End Sub

    Private Sub radMonthlyDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonthlyDetail.CheckedChanged
        Me.SetUpDateRange()
    End Sub
#End Region

End Class
