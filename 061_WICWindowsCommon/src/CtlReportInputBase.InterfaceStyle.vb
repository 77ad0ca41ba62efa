Imports WIC.Common

''' -----------------------------------------------------------------------------
''' <summary>
''' The rows a report shows: taken from the invoker's InterfaceStyle, or, for a report opened by
''' type alone, from the default style of its report type.
''' </summary>
''' -----------------------------------------------------------------------------
Partial Public Class CtlReportInputBase
    Inherits BaseUserControl

#Region " Generic radio buttons "

    ''' <summary>
    ''' Position (1 to 3) of the checked generic radio button; 0 when none is checked.
    ''' </summary>
    Public ReadOnly Property GenericRadioButtonIndex() As Integer
        Get
            If rdoGeneric1.Checked Then Return 1
            If rdoGeneric2.Checked Then Return 2
            If rdoGeneric3.Checked Then Return 3
            Return 0
        End Get
    End Property

#End Region

#Region " OnReportInvokerChanged / OnReportTypeChanged "

    ''' <summary>
    ''' A new invoker brings its report type and its interface style.
    ''' </summary>
    Protected Overridable Sub OnReportInvokerChanged()
        If mReportInvoker Is Nothing Then Exit Sub
        mReportType = mReportInvoker.ReportType
        ApplyInterfaceStyle(mReportInvoker.InterfaceStyle)
    End Sub

    ''' <summary>
    ''' With an invoker its style stays in charge; without one the report type's default style is
    ''' shown.
    ''' </summary>
    Protected Overridable Sub OnReportTypeChanged()
        If mReportInvoker IsNot Nothing AndAlso mReportInvoker.InterfaceStyle IsNot Nothing Then
            ApplyInterfaceStyle(mReportInvoker.InterfaceStyle)
        Else
            ApplyInterfaceStyle(GetDefaultInterfaceStyle(mReportType))
        End If
    End Sub

    ''' <summary>
    ''' The selection a report opened by type alone asks for (staff activity, mid-certification
    ''' assessment, food center distribution); any other report asks for a date range and a
    ''' destination.
    ''' </summary>
    Private Function GetDefaultInterfaceStyle(ByVal reportType As CrystalReportTypeEnum) As ReportInvokerInterfaceStyleBase
        Dim style As New ReportInvokerInterfaceStyleBase
        With style
            Select Case reportType
                Case CrystalReportTypeEnum.StateOffice
                    .ShowMonthYear = True
                    .ShowReportBy = True
                    .ShowReportByAgency = True
                    .ShowAgencyDropDown = True
                    .ShowClinicListBox = True
                    .ShowReportDestination = True
                Case CrystalReportTypeEnum.MidCertificationAssessmentReportClinic
                    .ShowDateRange = True
                    .UseCurrentAgency = True
                    .ShowClinicListBox = True
                    .ShowWicCategoryListBox = True
                    .ShowIncludeMidCertifications = True
                    .ShowReportDestinationWithExcel = True
                Case CrystalReportTypeEnum.CROneToOneParticipation
                    .ShowDateRange = True
                    .ShowReportBy = True
                    .ShowReportByState = True
                    .ShowGranteeDropDown = True
                    .ShowAgencyDropDown = True
                    .ShowClinicListBox = True
                    .ShowWicCategoryListBox = True
                    .ShowIncludeMidCertifications = True
                    .ShowReportDestinationWithExcel = True
                Case CrystalReportTypeEnum.FoodCenterToAgency, CrystalReportTypeEnum.AgencyToProxy, _
                     CrystalReportTypeEnum.StateToAgency, CrystalReportTypeEnum.StateFoodDistributionReport
                    .ShowDateRange = True
                    .ShowDetailSummary = True
                    .ShowReportBy = True
                    .ShowAgencyDropDown = True
                    .ShowFoodCenterListBox = True
                    .ShowReportDestination = True
                Case Else
                    .ShowDateRange = True
                    .ShowReportDestination = True
            End Select
        End With
        Return style
    End Function

    ''' <summary>
    ''' Shows the rows the style asks for (every other row hidden), with every shown input required,
    ''' the destinations, report types, mid-certification and selection options it disables turned
    ''' off, its date bounds and its generic radio button captions.
    ''' </summary>
    Private Sub ApplyInterfaceStyle(ByVal style As ReportInvokerInterfaceStyleBase)
        If style Is Nothing Then Exit Sub

        HideAllRows()
        RequireAllRows()

        With style
            UseCurrentAgency = .UseCurrentAgency

            ShowMonthRange = .ShowMonthRange
            ShowMonthYear = .ShowMonthYear
            ShowSummaryDetail = .ShowSummaryDetail
            ShowDetailSummary = .ShowDetailSummary
            If .ShowReportBy Then
                ShowReportBy = True
                rdoReportByAll.Visible = .ShowReportByAll
                rdoReportByState.Visible = .ShowReportByState
                rdoReportByAgency.Visible = True
            End If
            ShowGranteeDropDown = .ShowGranteeDropDown
            ShowAgencyDropDown = .ShowAgencyDropDown
            ShowClinicDropDown = .ShowClinicDropDown
            ShowClinicListBox = .ShowClinicListBox
            ShowFoodCenterListBox = .ShowFoodCenterListBox
            ShowWicCategoryListBox = .ShowWicCategoryListBox
            WicCategoryRadioButtons = .ShowWicCategoryRadioButtons
            ' Only one of the two date range rows holds the date range control.
            If .ShowDateRange2 Then
                ShowDateRange2 = True
            ElseIf .ShowDateRange Then
                ShowDateRange = True
            End If
            ShowIncludeMidCertification = .ShowIncludeMidCertifications
            ShowPartipationSelection1 = .ShowParticipantSelection1 OrElse .ShowInfantSelectionCriteria
            ShowSelectionCriteria = .ShowSelectionCriteria

            ' Destinations: the plain group, or the group with an Excel choice captioned for a
            ' workbook, a spreadsheet or the raw data.
            If .ShowReportDestinationWithExcel OrElse .ShowReportDestinationWithSpreadSheet OrElse .ShowReportDestinationWithRawData Then
                ShowReportDestinationWithExcel = True
                If .ShowReportDestinationWithRawData Then
                    ShowSaveRawDataAsSpreadsheet = True
                ElseIf .ShowReportDestinationWithSpreadSheet Then
                    ShowSaveAsSpreadsheet = True
                Else
                    ShowSaveAsExcel = True
                End If
            ElseIf .ShowReportDestination Then
                ShowReportDestinationWithoutExcel = True
            End If
            EnableDestinations(Not .DisableDisplayOnScreen, Not .DisableSendToPrinter, Not .DisableSaveAsPDF, Not .DisableSaveAsExcel)

            rdoReportTypeDetail.Enabled = Not .DisableReportTypeDetail
            rdoSummaryDetailIsDetail.Enabled = Not .DisableReportTypeDetail
            rdoReportTypeSummary.Enabled = Not .DisableReportTypeSummary
            rdoSummaryDetailIsSummary.Enabled = Not .DisableReportTypeSummary
            If .DisableReportTypeDetail AndAlso Not .DisableReportTypeSummary Then
                rdoReportTypeSummary.Checked = ShowDetailSummary
                rdoSummaryDetailIsSummary.Checked = ShowSummaryDetail
            End If

            rdoIncludeAllMidcertifications.Enabled = Not .DisableIncludeAllMidCertifications
            rdoIncludeCompletedMidCertifications.Enabled = Not .DisableIncludeCompletedMidCertifications
            rdoIncludeDueMidCertifications.Enabled = Not .DisableIncludeDueMidCertifications
            rdoIncludeMissedMidCertifications.Enabled = Not .DisableIncludeMissedMidCertifications

            rdoSelectionCriteriaEnrolled.Enabled = Not .DisableSelectionCriteriaEnrolled
            rdoSelectionCriteriaEnrolledTo.Enabled = Not .DisableSelectionCriteriaEnrolledTo
            rdoSelectionCriteriaParticipating.Enabled = Not .DisableSelectionCriteriaParticipating
            rdoSelectionCriteriaParticipatingTo.Enabled = Not .DisableSelectionCriteriaParticipatingTo

            ' The first caption titles the group, the others caption the buttons; the first button
            ' starts checked.
            If .GenericRadioButtons IsNot Nothing AndAlso .GenericRadioButtons.Length > 0 Then
                ShowGenericRadioButtons = True
                grpGenericRadioButtons.Text = .GenericRadioButtons(0)
                Dim buttons() As RadioButton = {rdoGeneric1, rdoGeneric2, rdoGeneric3}
                For i As Integer = 0 To buttons.Length - 1
                    buttons(i).Visible = .GenericRadioButtons.Length > i + 1
                    If .GenericRadioButtons.Length > i + 1 Then buttons(i).Text = .GenericRadioButtons(i + 1)
                Next
                rdoGeneric1.Checked = True
            End If

            If .MinDate > Date.MinValue Then MinimumDate = .MinDate
            If .MaxDate > Date.MinValue Then MaximumDate = .MaxDate
        End With
    End Sub

    ''' <summary>
    ''' Turns the destination buttons of both groups on or off; when the checked one is turned off,
    ''' the first destination left on is checked instead.
    ''' </summary>
    Private Sub EnableDestinations(ByVal screen As Boolean, ByVal printer As Boolean, ByVal pdf As Boolean, ByVal excel As Boolean)
        Dim groups()() As RadioButton = { _
            New RadioButton() {rdoReportDesinationWithouExcelToScreen, rdoReportDesinationWithouExcelToPrinter, rdoReportDesinationWithouExcelToPDF}, _
            New RadioButton() {rdoReportDesinationWithExcelToScreen, rdoReportDesinationWithExcelToPrinter, rdoReportDesinationWithExcelToPDF, rdoReportDesinationWithExcelToExcel}}
        Dim enabled() As Boolean = {screen, printer, pdf, excel}

        For Each group As RadioButton() In groups
            Dim checkedOff As Boolean = False
            For i As Integer = 0 To group.Length - 1
                group(i).Enabled = enabled(i)
                If group(i).Checked AndAlso Not enabled(i) Then
                    group(i).Checked = False
                    checkedOff = True
                End If
            Next
            If checkedOff Then
                For i As Integer = 0 To group.Length - 1
                    If enabled(i) Then
                        group(i).Checked = True
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

#End Region

End Class
