Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.FoodInstruments

''' <summary>
''' Report dialog for the average participants per formula type report: a From month and year and a
''' To month and year (twelve months at most) and where the report goes. OK fetches the number of
''' participants issued each formula in every month of the range, with their average, and sends the
''' report. Opened from a clinic's report list (ReportType set) it covers the staff member's clinic,
''' otherwise the whole state.
''' </summary>
Public Class frmReportDialogWithTwoMonthsTwoYears

    Private Const MaximumMonths As Integer = 12

    Private mReportType As WIC.Participant.ClinicReportTypeEnum
    Private mReportTypeSet As Boolean
    Private mResourceManager As New ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        LoadMonths(cboFromMonth)
        LoadMonths(cboToMonth)
        cboFromMonth.SelectedValue = Date.Today.Month
        cboToMonth.SelectedValue = Date.Today.Month
        nudFromYear.Value = Date.Today.Year
        nudToYear.Value = Date.Today.Year
    End Sub

#Region " Properties "

    ''' <summary>
    ''' The clinic report this dialog makes; set by the clinic's report list.
    ''' </summary>
    Public Property ReportType() As WIC.Participant.ClinicReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal value As WIC.Participant.ClinicReportTypeEnum)
            mReportType = value
            mReportTypeSet = True
        End Set
    End Property

    ''' <summary>
    ''' The first day of the From month.
    ''' </summary>
    Public ReadOnly Property StartDate() As Date
        Get
            Return New Date(CInt(nudFromYear.Value), CInt(cboFromMonth.SelectedValue), 1)
        End Get
    End Property

    ''' <summary>
    ''' The last day of the To month.
    ''' </summary>
    Public ReadOnly Property EndDate() As Date
        Get
            Return New Date(CInt(nudToYear.Value), CInt(cboToMonth.SelectedValue), 1).AddMonths(1).AddDays(-1)
        End Get
    End Property

    ''' <summary>
    ''' The months from the From month to the To month, both included.
    ''' </summary>
    Public ReadOnly Property NumberOfMonths() As Integer
        Get
            Return (EndDate.Year - StartDate.Year) * 12 + EndDate.Month - StartDate.Month + 1
        End Get
    End Property

#End Region

#Region " Methods "

    Private Shared Sub LoadMonths(ByVal combo As ComboBox)
        Dim months As New List(Of KeyValuePair(Of Integer, String))
        For month As Integer = 1 To 12
            months.Add(New KeyValuePair(Of Integer, String)(month, Globalization.DateTimeFormatInfo.CurrentInfo.GetMonthName(month)))
        Next
        combo.DisplayMember = "Value"
        combo.ValueMember = "Key"
        combo.DataSource = months
    End Sub

    ''' <summary>
    ''' The To month may not come before the From month, and the range may hold twelve months at
    ''' most.
    ''' </summary>
    Private Sub Verify()
        Dim lRules As New DRALENIA.BPDS.Rules
        ClearHalo()
        If StartDate > EndDate Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.GetString(10012D), String.Empty, CStr(cboFromMonth.Tag))
        ElseIf NumberOfMonths > MaximumMonths Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.GetString(10065D).Replace("{Control Label}", grpMonths.Text), String.Empty, CStr(cboToMonth.Tag))
        End If
        If lRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(lRules)
        End If
    End Sub

    ''' <summary>
    ''' Fetches the report's rows for the chosen months and sends the report where chosen; shows a
    ''' message instead when no rows come back.
    ''' </summary>
    Private Sub GenerateReport()
        ' Up to twelve month and year pairs; months beyond the range are sent as 0.
        Dim months(MaximumMonths - 1) As Integer
        Dim years(MaximumMonths - 1) As Integer
        For index As Integer = 0 To NumberOfMonths - 1
            Dim month As Date = StartDate.AddMonths(index)
            months(index) = month.Month
            years(index) = month.Year
        Next

        Dim location As WIC.Security.Location = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location
        Dim reportBy As StateOfficeReportEnum = If(mReportTypeSet, StateOfficeReportEnum.Clinic, StateOfficeReportEnum.State)

        Dim ds As DataSet = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetAverageParticipantsPerFormulaType( _
            months(0), years(0), months(1), years(1), months(2), years(2), months(3), years(3), _
            months(4), years(4), months(5), years(5), months(6), years(6), months(7), years(7), _
            months(8), years(8), months(9), years(9), months(10), years(10), months(11), years(11), _
            StartDate, EndDate, NumberOfMonths, reportBy, location.ClinicId, location.AgencyId)

        Dim items As AverageParticipantsPerFormulaItems = AverageParticipantsPerFormulaItems.FromDataSet(ds)
        If items.Count = 0 Then
            MsgBox(ResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If

        Dim reportParameters As New List(Of IReportParameter)
        reportParameters.Add(New ReportParameter("RPTHEADING", WIC.LocalCache.BusinessRules.GetReportHeading()))
        reportParameters.Add(New ReportParameter("RPTPERIOD", StartDate.ToString("MMMM yyyy") & " - " & EndDate.ToString("MMMM yyyy")))
        reportParameters.Add(New ReportParameter("USERNAME", WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name))
        For index As Integer = 0 To MaximumMonths - 1
            ' The heading of each month column, blank for the months beyond the range.
            reportParameters.Add(New ReportParameter("MONTH" & (index + 1).ToString(), If(months(index) = 0, String.Empty, New Date(years(index), months(index), 1).ToString("MMM yyyy"))))
        Next

        Dim definition As New AverageParticipantsPerFormulaReportDefinition(items, reportParameters.ToArray())
        Select Case CtlReportDestination.OutputDestination
            Case OutputDestination.Printer
                ReportManager.SendReportToPrinter(definition, WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
            Case OutputDestination.File
                ReportManager.SendReportToFile(definition, OutputFileFormat.PDF, Nothing)
            Case Else
                ReportManager.SendReportToViewer(definition, WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Landscape, False)
        End Select
    End Sub

#End Region

#Region " Events "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            GenerateReport()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
