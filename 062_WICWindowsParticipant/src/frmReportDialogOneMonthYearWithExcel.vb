' Collects a report level (agency, clinic or state), an agency and clinic from cached reference
' data, and a month and year, then produces the infant formula issued by age report. On load the
' form fills the month and agency lists and fetches the staff member's name, and picking an agency
' fills the clinic list. OK runs Verify, packs year and month into one integer, maps the checked
' radio button to a StateOfficeReportEnum, and calls GetInfantsFormulaIssuedByAge. That method
' loads the data through the participant service agent and sends it to the printer, a file, the
' viewer or an Excel workbook, as the destination control chooses.
Imports WIC.Windows.Common

Partial Public Class frmReportDialogOneMonthYearWithExcel
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"
    ''' <summary>
    ''' Supplies the numbered message texts used by Verify (10041, 10122) and the form icon (4042).
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager

    ''' <summary>
    ''' Filled once by GetUserProfile during Load, then used for both the parUser report parameter
    ''' and the Excel staff name.
    ''' </summary>
    Private mStaffMemberName As String
    ''' <summary>
    ''' Cleared at the start of each Verify and handed whole to FormVerificationException, so it
    ''' only ever holds the failures from the latest check.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Defaults to the current staff member's agency on load, but OK overwrites it with the agency
    ''' combo's SelectedValue, which is Nothing when no agency is selected, as at state level.
    ''' </summary>
    Private mAgencyId As String
    Private mClinicId As String

    ''' <summary>
    ''' Set on OK from whichever of the agency, clinic or state radio buttons is checked.
    ''' </summary>
    Private rBy As WIC.Common.StateOfficeReportEnum
    ''' <summary>
    ''' The year text followed by a two-digit month: month 7 adds "07" and month 11 adds "11", so
    ''' the value is six digits for a four-digit year.
    ''' </summary>
    Private mParticipationDate As Integer
    ''' <summary>
    ''' Resolved from the application base directory to a Reports folder one level up, and shared by
    ''' the printer, file and viewer outputs; the Excel export does not use it.
    ''' </summary>
    Private Shared ReadOnly InfantFormulaIssuedByAgeReportPath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\InfantFormulaIssuedByAge.rpt"

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Properties"

    Public Property Agency() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property ClinicID() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property ParticipationDate() As Integer
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As Integer)
            mParticipationDate = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Binds the cached month list sorted by SortValue; btnOk later treats ExternalID as the
    ''' numeric month. SelectedIndex -1 leaves no month chosen, so Verify forces a pick, and the
    ''' fresh BindingContext keeps this combo's position apart from other bound controls.
    ''' </summary>
    Private Sub LoadMonth()
        Dim lData As WIC.LocalCache.DictionaryListItems

        Try
            'get months
            lData = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Month, False, False)
            lData.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboMonth
                .BindingContext = New BindingContext
                .DataSource = lData
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            lData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the signed-in user's profile through the system services agent and keeps only the
    ''' full name; failures are rethrown to the Load handler.
    ''' </summary>
    Private Sub GetUserProfile()
        Dim lAuthenticationManager As New WIC.Shared.Security.AuthenticationManager
        Dim lUserProfile As New WIC.Security.UserProfile
        Try
            lUserProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(lAuthenticationManager.CurrentUser.UserId)
            mStaffMemberName = lUserProfile.FullName


        Catch ex As Exception
            Throw ex
        Finally
            lUserProfile = Nothing
        End Try
    End Sub

    Private Sub LoadAgency()
        Dim lLocalReferenceData As LocalCache.LocalReferenceData
        Dim lAgencies As New WIC.Utilities.Agencies
        Dim lReturnAgencies As WIC.Utilities.Agencies
        Dim lFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim lFilter As DRALENIA.BPDS.DataAccess.Filter

        ' Detached so that binding the list and resetting SelectedIndex do not run the clinic
        ' lookup mid-setup; the Finally block reattaches it even when loading fails.
        RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
        Try
            lLocalReferenceData = New LocalCache.LocalReferenceData
            lReturnAgencies = New WIC.Utilities.Agencies
            lFilters = New DRALENIA.BPDS.DataAccess.Filters
            'set filters for Agency
            'only bring agencies that are not hidden
            lFilter = New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", 0, "N")
            ' Only agencies whose HIDDENAGENCY value is "N" are returned.
            lFilters.Add(lFilter, DRALENIA.BPDS.DataAccess.ComparerType.And)

            lLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Agencies, _
                                            WIC.Utilities.Mapping.AgencyMapping.GetMappings, _
                                            lReturnAgencies, lFilters, False)

            lAgencies = lReturnAgencies
            lLocalReferenceData = Nothing
            lFilters = Nothing


            ' With no agencies the combo stays unbound and empty, so Verify will report a missing
            ' agency for agency or clinic runs.
            If lAgencies.Count > 0 Then
                'sort by name
                lAgencies.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboAgencies
                    .BindingContext = New BindingContext
                    .DataSource = lAgencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With
                cboAgencies.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' Errors here are shown to the user and not rethrown, so the form still opens with the
            ' months loaded.
            Me.HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
            lAgencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every agency selection change and rebuilds the clinic list from cached service sites
    ''' filtered by the selected AgencyId.
    ''' </summary>
    Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
        Dim lLocalReferenceData As LocalCache.LocalReferenceData
        Dim lServiceSites As New WIC.Utilities.ServiceSites
        Dim lServiceSite As WIC.Utilities.ServiceSite
        Dim lFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim lFilter As DRALENIA.BPDS.DataAccess.Filter
        Dim strTxtBuilderValue As System.Text.StringBuilder

        Try
            ' Cleared first, so an agency with no sites, or a failed lookup, never leaves the
            ' previous agency's clinics on screen.
            cboClinic.DataSource = Nothing

            lLocalReferenceData = New LocalCache.LocalReferenceData
            'set filters for Clinic
            lFilter = New DRALENIA.BPDS.DataAccess.Filter("AgencyId", 0, cboAgencies.SelectedValue)
            lFilters.Add(lFilter, DRALENIA.BPDS.DataAccess.ComparerType.And)

            lLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSites, _
                                        WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, _
                                        lServiceSites, lFilters, False)

            lLocalReferenceData = Nothing
            lFilters = Nothing
            If lServiceSites.Count > 0 Then
                'add id value to name
                For Each lServiceSite In lServiceSites
                    strTxtBuilderValue = New System.Text.StringBuilder
                    With strTxtBuilderValue
                        .Append(lServiceSite.ServiceSiteId)
                        .Append(" - ")
                        .Append(lServiceSite.Name)
                    End With
                    lServiceSite.Name = strTxtBuilderValue.ToString
                    strTxtBuilderValue = Nothing
                Next
                With cboClinic
                    .BindingContext = New BindingContext
                    .DataSource = lServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                End With
                cboClinic.SelectedIndex = -1

            End If

        Catch ex As Exception
            Throw ex
        Finally
            lServiceSites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Agency is required for agency and clinic runs, clinic only for clinic runs, and month and
    ''' year always. All failures are gathered first, so the user sees every missing field at once
    ''' rather than one per attempt.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()

        Dim lIsValid As Boolean = True


        Try

            If radAgency.Checked = True Or radClinic.Checked = True Then
                If cboAgencies.SelectedIndex = -1 Then
                    'This appears an EVV form therefore change the word “in” to be “for” in the error message.
                    'The field name appearing in the error message is taken after exactly replicating the UI layout.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", cboAgencies.Tag).Replace("in the", "for the"), "", cboAgencies.Tag)
                End If
            End If


            If radClinic.Checked = True Then
                If cboClinic.SelectedIndex = -1 Then
                    'This appears an EVV form therefore change the word “in” to be “for” in the error message.
                    'The field name appearing in the error message is taken after exactly replicating the UI layout.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10041).Replace("{Control Label}", cboClinic.Tag).Replace("in the", "for the"), "", cboClinic.Tag)
                End If
            End If

            If cboMonth.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122).Replace("{Control Label}", lblMonth.Text), "", cboMonth.Tag)
            End If

            If nudYear.Text.Trim.Equals(String.Empty) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122).Replace("{Control Label}", lblYear.Text), "", nudYear.Tag)
            End If

        Catch ex As Exception
            ' An exception inside the checks becomes one more error rule instead of escaping, so
            ' it still reaches the user through the verification exception.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        End Try


        If (mBrokenRules.Count > 0) Then

            ' Caught by btnOk's handler, which stops the report from running and passes the rules
            ' to HandleException.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

        End If
    End Sub

    Private Sub AdjustAppearance()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The four report parameters feed the report heading, user, month-year label and level. The
    ''' header list is also built for every destination but used only in the Excel branch.
    ''' </summary>
    Private Sub GetInfantsFormulaIssuedByAge(ByVal AgencyID As String, ByVal ClinicID As String, ByVal ParticipationDate As Integer, ByVal rby As WIC.Common.StateOfficeReportEnum)

        Dim mInfantFormulaIssuedByAge As New WIC.CaseloadMgmt.dsInfantFormulaIssuedByAge2
        Dim mDSReportParameter As New WIC.Reporting.ReportParameter
        Dim rReportParameters() As WIC.Reporting.ReportParameter
        Dim mExcelFormatList As ArrayList = New ArrayList
        Dim lExcelExport As New WIC.Windows.Reporting.ExportToExcel
        Dim mReportFields As New ArrayList
        Dim mformatcolm As ArrayList = New ArrayList
        Dim dtExcel As New DataTable()
        Dim lExcelData As DataSet = New Data.DataSet


        Try
            mInfantFormulaIssuedByAge = WIC.ServiceAgents.Instance.ParticipantServicesAgent().LoadInfantFormulaIssuedByAge(AgencyID, ClinicID, ParticipationDate, rby)

            ' ReDim with upper bound 3 gives four slots, 0 to 3, one per parameter set below.
            ReDim rReportParameters(3)


            rReportParameters(0) = New WIC.Reporting.ReportParameter
            rReportParameters(0).Name = "RPTHEADING"

            rReportParameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()


            rReportParameters(1) = New WIC.Reporting.ReportParameter
            rReportParameters(1).Name = "parUser"
            rReportParameters(1).Value = mStaffMemberName

            rReportParameters(2) = New WIC.Reporting.ReportParameter
            rReportParameters(2).Name = "MonthsYearsRange"
            rReportParameters(2).Value = cboMonth.Text & " " & nudYear.Text

            rReportParameters(3) = New WIC.Reporting.ReportParameter
            rReportParameters(3).Name = "rBy"
            rReportParameters(3).Value = rby.ToString

           

            ' The first two headers depend on the level. Clinic and agency runs get "Agency ID"
            ' and "Agency Name", and state runs get a blank and "State Grand Total".
            If rby = WIC.Common.StateOfficeReportEnum.Clinic Or rby = WIC.Common.StateOfficeReportEnum.Agency Then
                mReportFields.Add("Agency ID")
                mReportFields.Add("Agency Name")
            ElseIf rby = WIC.Common.StateOfficeReportEnum.State Then
                mReportFields.Add("")
                mReportFields.Add("State Grand Total")
            End If

            ' The next two headers are "Clinic ID" and "Clinic Name" for clinic runs, a blank and
            ' "Agency Grand Total" for agency runs, and two blanks for state runs. With the five
            ' fixed headers, every level gives nine, e.g. agency: Agency ID, Agency Name, blank,
            ' Agency Grand Total, AGE RANGE and the four counts.
            If rby = WIC.Common.StateOfficeReportEnum.Clinic Then
                mReportFields.Add("Clinic ID")
                mReportFields.Add("Clinic Name")
            ElseIf rby = WIC.Common.StateOfficeReportEnum.Agency Then
                mReportFields.Add("")
                mReportFields.Add("Agency Grand Total")
            Else
                mReportFields.Add("")
                mReportFields.Add("")
            End If

            mReportFields.Add("AGE RANGE")
            mReportFields.Add("TOTAL INFANTS")
            mReportFields.Add("# WITH CONTRACT")
            mReportFields.Add("# WITH NON-CONT.")
            mReportFields.Add("# WITH MED/SPEC.")


            ' Exactly one destination branch runs. The printer output is landscape on the
            ' high-speed printer type, and the viewer output is portrait.
            If CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                WIC.Windows.Reporting.ReportManager.SendReportToPrinter(mInfantFormulaIssuedByAge, _
                                                                        rReportParameters, _
                                                                        InfantFormulaIssuedByAgeReportPath, _
                                                                        WIC.Shared.Settings.PrinterType.HighSpeed, 1, WIC.Reporting.PaperOrientation.Landscape, _
                                                                        WIC.Reporting.DuplexSetting.Simplex)

            ElseIf CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.File Then
                WIC.Windows.Reporting.ReportManager.SendReportToFile(mInfantFormulaIssuedByAge, _
                                                                              rReportParameters, _
                                                                              InfantFormulaIssuedByAgeReportPath, _
                                                                              WIC.Reporting.OutputFileFormat.Excel, "")

            ElseIf CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.ViewerTabWindow Then
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(mInfantFormulaIssuedByAge, _
                                                                               rReportParameters, _
                                                                                InfantFormulaIssuedByAgeReportPath, WIC.Shared.Settings.PrinterType.HighSpeed, "Infant Formula Issued by Age Report", _
                                                                                1, WIC.Reporting.PaperOrientation.Portrait, False)

            ElseIf CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.ExcelExport Then

                ' A fresh typed dataset supplies only the empty InfantFormulaIssuedExcel table and
                ' a new row, which the helper fills from the loaded data to form the sheet's
                ' table.
                Dim ds As New WIC.CaseloadMgmt.dsInfantFormulaIssuedByAge2()
                Dim row As WIC.CaseloadMgmt.dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow
                row = ds.InfantFormulaIssuedExcel.NewInfantFormulaIssuedExcelRow()
                dtExcel = New WIC.CaseloadMgmt.InfantFormulaIssuedByAge(mInfantFormulaIssuedByAge).GetInfantFormulaIssuedExcelDataset(mInfantFormulaIssuedByAge, ds.InfantFormulaIssuedExcel, row)

                lExcelData.Tables.Add(dtExcel)

                lExcelExport.Reportname = "Infant Formula Issued by Age"
                lExcelExport.StaffMemberName = mStaffMemberName
                lExcelExport.ReportLocation = WIC.LocalCache.BusinessRules.GetReportHeading.ToString
                lExcelExport.DateRange = cboMonth.Text & " " & nudYear.Text
                lExcelExport.ReportID = "FDI006"

                lExcelExport.ReportFields = mReportFields
                ' Each entry pairs a column range with Excel's "@" text format, here for columns
                ' A, C and F through I.
                mformatcolm.Add("A:A,@")
                mformatcolm.Add("C:C,@")
                mformatcolm.Add("F:F,@")
                mformatcolm.Add("G:G,@")
                mformatcolm.Add("H:H,@")
                mformatcolm.Add("I:I,@")
                lExcelExport.SaveAsExcel(lExcelData, lExcelExport.Reportname, lExcelExport.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, lExcelExport.ReportFields, lExcelExport.ReportLocation, lExcelExport.StaffMemberName, mformatcolm, lExcelExport.DateRange, "", "")

            End If

        Catch ex As Exception
            ' The error is logged and shown here and not rethrown, so btnOk goes on to set
            ' DialogResult to OK even when the report failed.
            WIC.Common.Logger.Write(ex.Message)
            Me.HandleException(ex, Me.Text)
        Finally
            mDSReportParameter = Nothing
            ' Runs on every path, releasing both the Excel DataSet and the loaded report dataset
            ' after output.
            lExcelData.Dispose()
            mInfantFormulaIssuedByAge.Dispose()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Months load before agencies, and the user's name is fetched last. It is needed only when a
    ''' report runs, and any failure here is rethrown out of Load.
    ''' </summary>
    Private Sub frmReportDialogOneMonthYearWithExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = mResourceManager.GetIcon(4042)
            mAgencyId = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            radClinic.Checked = True
            AdjustAppearance()
            LoadMonth()
            LoadAgency()
            GetUserProfile()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Agency level disables the clinic list and clears its selection, so OK passes no clinic and
    ''' Verify skips the clinic check.
    ''' </summary>
    Private Sub radAgency_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radAgency.Click
        cboClinic.Enabled = False
        cboAgencies.Enabled = True
        cboClinic.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Clinic level needs both lists, so both are enabled; existing selections are kept.
    ''' </summary>
    Private Sub radClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radClinic.Click
        cboClinic.Enabled = True
        cboAgencies.Enabled = True


    End Sub

    ''' <summary>
    ''' State level clears both lists. If an agency was selected, clearing it raises the agency
    ''' change handler, which rebuilds the clinic list for no agency.
    ''' </summary>
    Private Sub radState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radState.Click
        cboClinic.Enabled = False
        cboAgencies.Enabled = False
        cboClinic.SelectedIndex = -1
        cboAgencies.SelectedIndex = -1

    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress

        ' Backspace (character 8) always passes. Any other typed character is rejected once the
        ' box already holds four characters outside the selection, which keeps the typed year at four digits.
        If Asc(e.KeyChar) <> 8 Then
            ' The up-down control's inner text box supplies the selection length. With four
            ' characters and two selected, 4 - 2 = 2, so the key is accepted and replaces the
            ' selection.
            If nudYear.Text.Length - nudYear.Controls.OfType(Of TextBoxBase)().Sum(Function(box) box.SelectionLength) > 3 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Verify throws on invalid input, so nothing below it runs until every required field is
    ''' filled; the Catch shows the collected rules.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Try

            Verify()

            mAgencyId = cboAgencies.SelectedValue
            mClinicId = cboClinic.SelectedValue

            ' Months above 9 already have two digits; smaller ones get a leading "0", so month 7
            ' yields the year text followed by "07" before parsing.
            If cboMonth.SelectedValue > 9 Then
                mParticipationDate = Integer.Parse(Me.nudYear.Text & cboMonth.SelectedValue)
            Else
                mParticipationDate = Integer.Parse(Me.nudYear.Text & "0" & cboMonth.SelectedValue)
            End If


            If radAgency.Checked Then
                rBy = WIC.Common.StateOfficeReportEnum.Agency
            ElseIf radClinic.Checked Then
                rBy = WIC.Common.StateOfficeReportEnum.Clinic
            ElseIf radState.Checked Then
                rBy = WIC.Common.StateOfficeReportEnum.State
            End If

            ' Uses the values just taken from the controls rather than the property values a
            ' caller may have set.
            GetInfantsFormulaIssuedByAge(mAgencyId, mClinicId, mParticipationDate, rBy)


            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            WIC.Common.Logger.Write(ex.Message)
            Me.HandleException(ex, Me.Text)

        Finally
            ' Restored on every path, whether the report ran, failed or verification threw.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
