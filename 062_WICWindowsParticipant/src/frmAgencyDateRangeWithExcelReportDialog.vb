' Collects an agency and a from/to date range, checks them, and for the agency voucher audit
' report type fetches audit data as XML from a financial service and writes it to two Excel
' workbooks, one detail and one summary. On load it reads the current user's full name and binds
' the agency combo to local reference data. Pressing OK runs Verify first, which throws on any
' broken rule so no report is made. Only after that does it store the selected agency ID, generate
' the report and close with OK. The agency ID, staff name and rule list are fields shared across
' these steps.
Imports WIC.Participant
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Rules
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Public Class frmAgencyDateRangeWithExcelReportDialog
    '-----------------------------------------
    'Member variables unique to this form
    '-----------------------------------------
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Set from the combo's SelectedValue on selection change and again on OK, and exposed to the
    ''' caller through AgencyID.
    ''' </summary>
    Private mAgencyID As String
    ''' <summary>
    ''' The caller sets this before showing the form. Only AgencyVoucherAuditReport changes
    ''' behaviour in Load and OK; any other value closes with OK and generates nothing.
    ''' </summary>
    Private mReportNameType As ClinicReportTypeEnum
    '-----------------------------------------
    'Base class components needed by this form
    '-----------------------------------------
#Region " Private "
    ''' <summary>
    ''' Cleared at the start of each Verify call, so rules from an earlier click do not carry over.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Filled by GetUserProfile during Load and stamped on both workbooks.
    ''' </summary>
    Private mStaffMemberName As String
#End Region

#Region " Properties "
    Public Property AgencyID() As String
        Get
            Return Me.mAgencyID
        End Get
        Set(ByVal Value As String)
            Me.mAgencyID = Value
        End Set
    End Property

    Public Property ReportNametype() As WIC.Participant.ClinicReportTypeEnum
        Get
            Return Me.mReportNameType
        End Get
        Set(ByVal Value As WIC.Participant.ClinicReportTypeEnum)
            Me.mReportNameType = Value
        End Set
    End Property

    ''' <summary>
    ''' An empty control returns Nothing, which for Date is its default value, so a caller cannot
    ''' tell that apart from a real date. The setter stores the short date string in the control.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            If uccFrom.Value Is System.DBNull.Value Then
                Return Nothing
            Else
                Return CDate(uccFrom.Value)
            End If
        End Get
        Set(ByVal Value As Date)
            uccFrom.Value = Value.ToShortDateString
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            If uccTo.Value Is System.DBNull.Value Then
                Return Nothing
            Else
                Return CDate(uccTo.Value)
            End If
        End Get
        Set(ByVal Value As Date)
            uccTo.Value = Value.ToShortDateString
        End Set
    End Property

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Shows only agencies whose HIDDENAGENCY flag equals "N", each labelled with its ID in front
    ''' of its name.
    ''' </summary>
    Private Sub LoadAgency()
        Dim objLocalReferenceData As New LocalCache.LocalReferenceData
        Dim objCountyAgencies As New Utilities.Agencies
        Dim objFilters As Filters
        Dim objAgency As WIC.Utilities.Agency

        Try
            ' Detached so that setting DataSource and SelectedIndex below does not run the
            ' selection handler while the list is being bound.
            RemoveHandler Me.cboAgencies.SelectedIndexChanged, AddressOf Me.cboAgencies_SelectedIndexChanged
            objFilters = New Filters
            objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.AndCondition)
            objLocalReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.County_Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, objCountyAgencies, objFilters, False)
            ' When no agencies come back the combo stays unbound, and Verify then reports the
            ' agency as a required field.
            If DirectCast(objCountyAgencies, System.Collections.ArrayList).Count > 0 Then
                'update agency description to agencyid - agency name
                For Each objAgency In objCountyAgencies
                    ' The fetched objects are changed in place; for example, ID 12 with name North
                    ' displays as "12 - North".
                    objAgency.Name = objAgency.AgencyId.ToString + " - " + objAgency.Name.ToString
                Next
                With Me.cboAgencies
                    ' A fresh BindingContext gives the combo its own position over the list, apart
                    ' from the form's other bindings.
                    .BindingContext = New BindingContext
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                    .DataSource = objCountyAgencies
                    ' No agency is preselected, so the user must pick one, and Verify tests for
                    ' -1.
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objCountyAgencies = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Gathers every failed check before throwing one FormVerificationException that carries all of
    ''' them. btnOk_Click catches it, and the dialog stays open.
    ''' </summary>
    Private Sub Verify()
        Me.mBrokenRules.Clear()
        Me.ClearHalo()

        Try
            If cboAgencies.SelectedIndex = -1 Then
                ' The resource message's "{Control Label}" placeholder is replaced with the
                ' combo's Tag.
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.RequiredField, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.cboAgencies.Tag), "", Me.cboAgencies.Tag)
            End If

            If uccFrom.Value Is System.DBNull.Value Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.RequiredField, Me.mResourceManager.GetString(10024D).Replace("{Control Label}", "From Date"), "", Me.uccFrom.Tag)
            End If

            If uccTo.Value Is System.DBNull.Value Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.RequiredField, Me.mResourceManager.GetString(10024D).Replace("{Control Label}", "To Date"), "", Me.uccTo.Tag)
            End If

            If Not uccFrom.Value Is System.DBNull.Value AndAlso Not uccTo.Value Is System.DBNull.Value Then
                ' When From is later than To, for example the 10th against the 1st, a rule is
                ' added against the To control. Equal dates pass.
                If uccFrom.Value > uccTo.Value Then
                    Me.mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.RequiredField, Me.mResourceManager.GetString(10269D).Replace("{Control Label}", "From Date"), "", Me.uccTo.Tag))
                End If
            End If

        Catch ex As Exception
            ' An unexpected error during the checks becomes a rule, so the throw below still
            ' reports it.
            Me.mBrokenRules.Add(Rule.LevelTypeEnum.RequiredField, ex.Message, "", "")
        End Try

        'throw the exception back to the form
        If Me.mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(Me.mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' The service returns the audit as an XML string, which is read into a new typed dataset.
    ''' </summary>
    Private Function LoadAgencyVoucherAudit(ByVal AgencyID As String, ByVal StartDate As Date, ByVal EndDate As Date) As FinancialManagement.dsAgencyVoucherAudit
        Dim strValue As String = String.Empty
        Dim sw As System.IO.StringReader
        Dim dtsDataSet As WIC.FinancialManagement.dsAgencyVoucherAudit

        strValue = ServiceAgents.ServiceInstance.FinancialServices.LoadAgencyVoucherAudit(AgencyID, StartDate, EndDate)
        Dim objData As New WIC.Common.DataSetTranslator
        ' Checked before ReadXml so that an error reply is not parsed as audit data.
        objData.CheckForException(strValue)

        sw = New System.IO.StringReader(strValue)

        dtsDataSet = New WIC.FinancialManagement.dsAgencyVoucherAudit
        dtsDataSet.ReadXml(sw)

        Return dtsDataSet

    End Function

    Private Sub GenerateAgencyVoucherAuditReport(ByVal AgencyID As String, ByVal StartDate As Date, _
                       ByVal EndDate As Date)
        Dim dst As WIC.FinancialManagement.dsAgencyVoucherAudit
        Dim saf As New Windows.Reporting.ExportToExcel
        Dim saf1 As New Windows.Reporting.ExportToExcel

        dst = New WIC.FinancialManagement.dsAgencyVoucherAudit
        ' A DataTable can belong to only one DataSet, so each export gets a copy of one table in
        ' its own plain DataSet.
        Dim copydst As New Data.DataSet
        Dim copydst1 As New Data.DataSet

        Try
            dst = LoadAgencyVoucherAudit(AgencyID, StartDate, EndDate)
            copydst.Tables.Add(dst.AgencyVouchersAudit.Copy)
            copydst.AcceptChanges()
            copydst1.Tables.Add(dst.VoucherAuditParticipants.Copy)
            copydst1.AcceptChanges()
            'Adding Title,Date, Location to Voucher CheckAudit Detail report
            saf.Reportname = "Agency Check Audit Report - Detail"
            saf.StaffMemberName = Me.mStaffMemberName
            saf.ReportLocation = WIC.LocalCache.BusinessRules.GetReportHeading().ToString()
            ' Both dates are written as MM/dd/yyyy and joined with " -".
            saf.DateRange = StartDate.ToString("MM/dd/yyyy") & " -" & EndDate.ToString("MM/dd/yyyy")
            saf.ReportID = "FDI010"

            'Adding Title,Date, Location to Voucher CheckAudit Summary report
            saf1.Reportname = "Agency Check Audit Report - Summary"
            saf1.StaffMemberName = Me.mStaffMemberName
            saf1.ReportLocation = WIC.LocalCache.BusinessRules.GetReportHeading().ToString()
            saf1.DateRange = StartDate.ToString("MM/dd/yyyy") & " -" & EndDate.ToString("MM/dd/yyyy")
            ' Both settings objects carry the same report ID. The summary export below is issued
            ' through saf but passes saf1's values.
            saf1.ReportID = "FDI010"

            'Generate Voucher Check Audit Detail Report
            saf.SaveAsExcel(copydst, saf.Reportname, saf.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, _
                            WIC.FinancialManagement.AgencyVouchersAudit.LoadAgencyVouchersAuditReportHeader(), _
                            saf.ReportLocation, saf.StaffMemberName, _
                           WIC.FinancialManagement.AgencyVouchersAudit.LoadVoucherAuditColumnFormat, saf.DateRange, "", "")

            'Generate Voucher Check Audit Summary Report
            saf.SaveAsExcel(copydst1, saf1.Reportname, saf1.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, _
                            WIC.FinancialManagement.AgencyVouchersAudit.LoadVoucherAuditParticipantsReportHeader(), _
                            saf1.ReportLocation, saf1.StaffMemberName, _
                           WIC.FinancialManagement.AgencyVouchersAudit.LoadVoucherAuditParticipantsColumnFormat, saf1.DateRange, "", "")

        Catch ex As Exception
            ' A fetch or export failure is shown here and not rethrown, so btnOk_Click still sets
            ' DialogResult to OK afterwards.
            Me.HandleException(ex, Me.Text)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Rethrows on failure. Load catches the error, so the agency list is then not loaded.
    ''' </summary>
    Private Sub GetUserProfile()
        Dim objAuthentication As New WIC.Shared.Security.AuthenticationManager
        Dim objProfile As New WIC.Security.UserProfile

        Try
            'get current user's profile information
            objProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(objAuthentication.CurrentUser.UserId)
            mStaffMemberName = objProfile.FullName

        Catch ex As Exception
            Throw ex
        Finally
            objProfile = Nothing
        End Try

    End Sub

#End Region
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Runs in order: icon, user profile, then agencies. An exception at any step skips the steps
    ''' after it.
    ''' </summary>
    Private Sub frmAgencyDateRangeWithExcelReportDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = Me.mResourceManager.GetIcon(4042D)
            GetUserProfile()
            LoadAgency()
            'set from excel format by default
            If ReportNametype = ClinicReportTypeEnum.AgencyVoucherAuditReport Then
                ' For this report Excel is the only destination; the other choices are disabled.
                CtlReportDestinationWithExcel1.rdoSaveasExcel.Checked = True
                CtlReportDestinationWithExcel1.rdoDisplayOnScreen.Enabled = False
                CtlReportDestinationWithExcel1.rdoSendToPrinter.Enabled = False
                CtlReportDestinationWithExcel1.rdoSaveAsPDF.Enabled = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Verify()
            ' Read again at OK time so the stored ID matches the final selection.
            Me.mAgencyID = Me.cboAgencies.SelectedValue
            If ReportNametype = ClinicReportTypeEnum.AgencyVoucherAuditReport Then
                GenerateAgencyVoucherAuditReport(Me.mAgencyID, StartDate, EndDate)
            End If
            ' Reached only when Verify did not throw.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Reset whether or not verification or generation failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
        Try
            ' SelectedValue is the AgencyId, because LoadAgency sets ValueMember to that field.
            Me.mAgencyID = Me.cboAgencies.SelectedValue
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
