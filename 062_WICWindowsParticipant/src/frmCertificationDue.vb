' Lets staff pick clinics of their agency and a date range, then produce certification-due output
' as a detail report, a summary report, a raw-data spreadsheet or printed notices with optional
' address labels. On load the form fills the clinic list and reads the agency name and staff name,
' which later feed report headings and the user parameter. On OK, Verify runs first and throws if
' any rule is broken. GetReportData then calls a stored procedure, and the result is routed by the
' chosen destination and radio button. The detail, summary and notice paths each reshape that same
' dataset into their own item collections before printing.
Imports WIC.Utilities
Imports WIC.Participant
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows.Reporting
Imports WIC.Reporting
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS

Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security

Imports System.Text


Imports System.IO
Imports Microsoft.Office.Interop

Public Class frmCertificationDue
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"
    ''' <summary>
    ''' Label type names matched against the label control's selection in GenerateNotices; the
    ''' comparison upper-cases both sides, so it ignores case.
    ''' </summary>
    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"
#End Region
#Region "Private Member Variables"
    Private mStartDate As Date
    Private mEndDate As Date
    Private mIsctlAvailableClinicsVisible As Boolean = True
    Private UserProfile As UserProfile
    Private mDataGreaterThanToday As Boolean = False
    Private mCheckFromDateGreaterThanToday As Boolean = False
    Private mCheckToDateGreaterThanToday As Boolean = False
    Private mBrokenRules As New Rules()
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mInvokedFrom As WIC.Windows.Common.InvokedFromEnum
    ''' <summary>
    ''' Read once, when the form is built, from the signed-in staff member's location. It filters
    ''' the clinic list and the agency lookup, is sent as the procedure's agency parameter, and is
    ''' trimmed into the summary's agency heading.
    ''' </summary>
    Private mAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mAgencyName As String
    Private mStaffMemberName As String

#End Region
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads the date picker rather than the stored field, so a blank picker gives the default Date
    ''' value; the setter writes the short date string into the picker.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            If uccFrom.Value Is DBNull.Value Then
                Return Nothing
            Else
                Return uccFrom.Value
            End If
        End Get
        Set(ByVal Value As Date)
            mStartDate = Value
            uccFrom.Value = mStartDate.ToShortDateString
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as StartDate: the getter reads the picker and maps DBNull to the default Date
    ''' value.
    ''' </summary>
    Public Property EndDate() As Date
        Get
            If uccTo.Value Is DBNull.Value Then
                Return Nothing
            Else
                Return uccTo.Value
            End If
        End Get
        Set(ByVal Value As Date)
            mEndDate = Value
            uccTo.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed straight through from the destination control, so it reflects whichever radio button
    ''' is checked there, even while that control is disabled.
    ''' </summary>
    Public ReadOnly Property OutputDestination() As OutputDestination
        Get
            Return CtlReportDestination1.OutputDestination
        End Get
    End Property

    ''' <summary>
    ''' Detail and summary reports go to the user-chosen destination, so labels are switched off and
    ''' unticked and the destination choice is re-enabled.
    ''' </summary>
    Private Sub radDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDetail.CheckedChanged
        CtlAddressLabels.Enabled = False
        CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
        CtlReportDestination1.Enabled = True
    End Sub

    Private Sub radSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSummary.CheckedChanged
        CtlAddressLabels.Enabled = False
        CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
        CtlReportDestination1.Enabled = True
    End Sub
    ''' <summary>
    ''' Notices always print: the destination is forced to the printer and locked, and only then do
    ''' the label options become usable.
    ''' </summary>
    Private Sub radnotices_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radnotices.CheckedChanged
        CtlAddressLabels.Enabled = True
        CtlReportDestination1.rdoSendToPrinter.Checked = True
        CtlReportDestination1.Enabled = False
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Runs the three lookups before the layout changes, so a lookup failure skips the rest of the
    ''' setup and is reported by HandleException.
    ''' </summary>
    Private Sub frmCertificationDue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Text = "Generate Certification Due Reports/Letters"
        Try
            Icon = mResourceManager.GetIcon(4001D)
            GetAgencyName()
            LoadClinicForSelectedAgency(mAgencyID)
            GetUserProfile()
            ' Both date pickers start blank with no placeholder text, so the user must enter each
            ' date before Verify will pass.
            uccFrom.Text = ""
            uccFrom.NullDateLabel = ""
            uccTo.Text = ""
            uccTo.NullDateLabel = ""
            CtlAddressLabels.Controls("grpAddressLabels").Width = 400
            CtlReportDestination1.TableLayoutPanel1.ColumnStyles(0).Width = 40
            CtlReportDestination1.TableLayoutPanel1.ColumnStyles(1).Width = 60
            CtlReportDestination1.rdoSaveasExcel.Width = 300
            CtlReportDestination1.rdoSaveasExcel.Text = "Save Raw Data as Spreadsheet"
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws when a rule is broken, and that lands in the Catch below, so DialogResult
    ''' stays unset and the dialog remains open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Verify()
            'Return the report data 

            Dim reportData As WIC.Participant.dsCertificationDue = GetReportData()

            'create the date range string
            Dim dateRange As String = CType(uccFrom.Value, Date).ToString("MM\/dd\/yyyy") & " - " & CType(uccTo.Value, Date).ToString("MM\/dd\/yyyy")
            ' Spreadsheet export is checked before the radio buttons, but notices lock the
            ' destination to the printer, so the notice path is never reached with this
            ' destination.
            If OutputDestination = WIC.Reporting.OutputDestination.ExcelFile Then
                WIC.Windows.Reporting.ExportToExcel.SaveAsExcel(reportData.Tables(0), "CLN002", mStaffMemberName, WIC.LocalCache.BusinessRules.GetReportHeading, "Certification Due", dateRange, "", Excel.XlPageOrientation.xlLandscape, "")
            Else
                If radnotices.Checked = True Then
                    GenerateNotices(reportData)
                Else

                    'Generate a summary report
                    If radSummary.Checked Then
                        GenerateCertificationDueSummary(reportData)
                    ElseIf radDetail.Checked Then
                        GenerateCertificationDueDetail(reportData, dateRange)
                    End If
                End If
            End If

            ' Set only after output finished without an exception, which closes the dialog with
            ' OK.
            DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The report file is looked up one folder above the application base directory. An output
    ''' destination other than file, printer or screen falls through the Select and produces
    ''' nothing.
    ''' </summary>
    Private Sub GenerateCertificationDueDetail(ByVal reportData As dsCertificationDue, ByVal dateRange As String)

        Dim rptDoc As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\CertificationDueDetail.rpt")

        Dim rptParams As New List(Of ReportParameter)
        rptParams.Add(New ReportParameter("RPTID", "CLN002"))
        rptParams.Add(New ReportParameter("RPTHEADING", WIC.LocalCache.BusinessRules.GetReportHeading))
        rptParams.Add(New ReportParameter("DateRange", dateRange))
        rptParams.Add(New ReportParameter("parUser", mStaffMemberName))

        Select Case OutputDestination
            Case WIC.Reporting.OutputDestination.PrinterFile
                ' File output is a PDF and gets an empty string for its last argument, whereas the
                ' summary path passes Nothing in the same position.
                ReportManager.SendReportToFile(reportData, rptParams.ToArray, rptDoc, WIC.Reporting.OutputFileFormat.PDF, "")

            Case WIC.Reporting.OutputDestination.ToPrinter

                ReportManager.SendReportToPrinter(reportData, rptParams.ToArray, rptDoc, Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Duplex)

            Case WIC.Reporting.OutputDestination.Screen

                ReportManager.SendReportToViewer(reportData, rptParams.ToArray, rptDoc, Settings.PrinterType.Report, "Certification Due Detail Report", 1, WIC.Reporting.PaperOrientation.Landscape, False)
        End Select


    End Sub
    ''' <summary>
    ''' Errors here are rethrown to btnOK_Click, which reports them and leaves the dialog open
    ''' after a failed summary.
    ''' </summary>
    Private Sub GenerateCertificationDueSummary(ByVal reportData As dsCertificationDue)
        ' Builds six named parameters by position. The agency one combines the trimmed agency id
        ' and the name found at load, so an id of 12 and a name of North gives "Agency: 12 -
        ' North".
        Try
            Dim summaryData As CertificationDueSummaryListItems = ToSummaryCollection(reportData)

            Dim rptParameter As New ReportParameter()
            Dim rptParm As ReportParameter()

            rptParm = CType(Array.CreateInstance(rptParameter.GetType(), 6), ReportParameter())

            rptParm(0) = New ReportParameter()
            rptParm(0).Name = "parReportName"
            rptParm(0).Value = "SpecialFormula"

            rptParm(1) = New ReportParameter()
            rptParm(1).Name = "parUser"
            rptParm(1).Value = mStaffMemberName

            rptParm(2) = New ReportParameter()
            rptParm(2).Name = "parFromDate"
            rptParm(2).Value = CType(uccFrom.Value, Date)

            rptParm(3) = New ReportParameter()
            rptParm(3).Name = "parToDate"
            rptParm(3).Value = CType(uccTo.Value, Date)

            rptParm(4) = New ReportParameter()
            rptParm(4).Name = "parSystemName"
            rptParm(4).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            rptParm(5) = New ReportParameter()
            rptParm(5).Name = "Agency"
            rptParm(5).Value = "Agency: " & Trim(mAgencyID) & " - " & AgencyName

            If OutputDestination = WIC.Reporting.OutputDestination.ToPrinter Then
                ReportManager.SendReportToPrinter(New CertificationDueSummaryReportDefinition(summaryData, rptParm), Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Duplex)
            ElseIf OutputDestination = WIC.Reporting.OutputDestination.PrinterFile Then
                ReportManager.SendReportToFile(New CertificationDueSummaryReportDefinition(summaryData, rptParm), WIC.Reporting.OutputFileFormat.PDF, Nothing)
            ElseIf OutputDestination = WIC.Reporting.OutputDestination.Screen Then
                ReportManager.SendReportToViewer(New CertificationDueSummaryReportDefinition(summaryData, rptParm), Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Landscape, False)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Optionally prints address labels, then prints certification letters, first to participants
    ''' who want Spanish letters and then to the rest. A health note is saved for each participant
    ''' after their language's batch prints.
    ''' </summary>
    Private Sub GenerateNotices(ByVal reportData As dsCertificationDue)

        Dim labelPrintSettings As New WIC.Windows.Reporting.PrintSettings

        Dim localPrinter As Settings.PrinterSetting
        Dim theReportEngineControl As New ReportEngine

        Dim myData As CertificationDueDetailListItems = ToDetailCollection(reportData)

        '*******************************************************************
        'Staff Certification Due Report (CLN002)
        'Certification Letters
        '*******************************************************************
        Dim labelData As New CertificationDueDetailLabelListItems

        ' Labels are built only when the notices option has enabled the label control and the user
        ' ticked generate-labels-first; otherwise only letters print.
        If CtlAddressLabels.Enabled = True And CtlAddressLabels.GenerateLabelsFirst = True Then
            For Each item As CertificationDueDetailListItem In myData
                Dim certificateLabelItem As New CertificationDueDetailLabelItem
                With certificateLabelItem
                    .MiddleName = item.MiddleName
                    .LastName = item.LastName
                    .FirstName = item.FirstName
                    .ParticipantID = item.StateWicId

                    'Mailing Address is coming as Household Address.
                    .HouseHoldAddress = item.Address
                    .HouseHoldCity = item.City
                    .HouseholdState = item.State
                    .HouseholdZip = item.Zip
                    labelData.Add(certificateLabelItem)
                End With
            Next

            ' Blank labels are pushed to the front to skip sheet positions already used. A
            ' starting position of 3 inserts two blanks, so the first real label lands on the
            ' third slot. Positions 1 or below insert none.
            If CtlAddressLabels.StartingLabelPosition > 0 Then
                Dim count As Integer = CtlAddressLabels.StartingLabelPosition
                For intCtr As Integer = 1 To count - 1
                    Dim certificateLabelItem As New CertificationDueDetailLabelItem
                    certificateLabelItem.StateWicId = ""
                    certificateLabelItem.HouseHoldAddress = ""
                    certificateLabelItem.HouseHoldCity = ""
                    certificateLabelItem.HouseholdState = ""
                    certificateLabelItem.HouseholdZip = ""

                    certificateLabelItem.LastName = ""
                    certificateLabelItem.MiddleName = ""
                    certificateLabelItem.FirstName = ""

                    labelData.Insert(0, certificateLabelItem)
                Next
            End If


            labelPrintSettings.PrinterName = CtlAddressLabels.SelectedPrinter.Trim()

            ' When the selected type matches none of the three constants, no label report is
            ' created and the flow continues to the letters.
            If CtlAddressLabels.LabelType.ToUpper() = UCase(Avery5160) Then
                theReportEngineControl.CreateReport(New CertificationDueDetailLabelReportDefinition(labelData, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160), labelPrintSettings)
            ElseIf CtlAddressLabels.LabelType.ToUpper() = UCase(Avery5163) Then
                theReportEngineControl.CreateReport(New CertificationDueDetailLabelReportDefinition(labelData, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163), labelPrintSettings)
            ElseIf CtlAddressLabels.LabelType.ToUpper() = UCase(Avery4013) Then
                theReportEngineControl.CreateReport(New CertificationDueDetailLabelReportDefinition(labelData, WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013), labelPrintSettings)
            End If

            ' The message box blocks until acknowledged, giving the user time to change paper
            ' before letters are sent to the printer.
            If CtlAddressLabels.PauseAfterPrintingLabels = True Then
                MsgBox(mResourceManager.GetString(10518D), MsgBoxStyle.OkOnly, Me.Text)
            End If

        End If

        Dim txtNoticesPrinter As String = String.Empty
        localPrinter = New Settings.PrinterSetting()
        Dim trayKind As Integer
        ' Letters use the workstation's letter printer and tray, not the label printer. With no
        ' letter printer set, the throw stops before any letter prints, though labels may already
        ' be printed.
        localPrinter = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(Settings.PrinterType.Letter)
        If localPrinter Is Nothing Then
            Throw New System.ApplicationException("No printer has been specified for this workstation.")
        Else
            txtNoticesPrinter = localPrinter.PrinterName
        End If
        trayKind = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(Settings.PrinterType.Letter)

        '******************************************************************
        Dim auth As New WIC.Shared.Security.AuthenticationManager()
        Dim searchFilter As Filters
        searchFilter = New DRALENIA.BPDS.DataAccess.Filters()
        ' Filtering on the flag splits the list into two language batches. A participant appears
        ' in the Spanish batch only when the flag equals True.
        searchFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", OperatorType.Equal, True), ComparerType.Equals)

        Dim spanishTerminationData As CertificationDueDetailListItems = CType(myData.Search(searchFilter), CertificationDueDetailListItems)
        'only print spanish language notices if there are any
        If spanishTerminationData.Count > 0 Then
            Dim SsanishWICTerminationNotice As OfficalNotificationMergeReport = New OfficalNotificationMergeReport(spanishTerminationData)

            SsanishWICTerminationNotice.IsPostcard = False
            SsanishWICTerminationNotice.IsSpanish = True
            ' The health notes are saved only after PrintLetter returns, so an exception while
            ' printing leaves that batch without notes.
            SsanishWICTerminationNotice.PrintLetter(txtNoticesPrinter, trayKind, System.Windows.Forms.Application.StartupPath)
            Dim spanishNote As HealthNote
            For Each theParticipant As CertificationDueDetailListItem In spanishTerminationData
                spanishNote = SsanishWICTerminationNotice.GetHealthNote(theParticipant.StateWicId, auth.CurrentUser.UserId)
                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(spanishNote)
            Next
        End If

        'Next process the english version of the termination letters
        searchFilter = New DRALENIA.BPDS.DataAccess.Filters()
        searchFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("WantsSpanishLetters", OperatorType.Equal, False), ComparerType.Equals)

        ' Reuses myData to hold only the English-language subset, so the full list is no longer
        ' available after this line.
        myData = CType(myData.Search(searchFilter), CertificationDueDetailListItems)
        If myData.Count > 0 Then
            'newly defined merge classes hold all of the necessary data for the terminations
            Dim EnglishWICTerminationNotice As OfficalNotificationMergeReport = New OfficalNotificationMergeReport(myData)
            EnglishWICTerminationNotice.IsPostcard = False
            EnglishWICTerminationNotice.IsSpanish = False
            EnglishWICTerminationNotice.PrintLetter(txtNoticesPrinter, trayKind, System.Windows.Forms.Application.StartupPath)
            Dim englishNote As HealthNote
            For Each theParticipant As CertificationDueDetailListItem In myData
                englishNote = EnglishWICTerminationNotice.GetHealthNote(theParticipant.StateWicId, auth.CurrentUser.UserId)
                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(englishNote)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Queries the local reference cache for the agency id. If several rows match, the last one's
    ''' name is kept; with none, AgencyName keeps its earlier value.
    ''' </summary>
    Private Sub GetAgencyName()
        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim agencyList As New WIC.Utilities.Agencies
        Try
            Dim localfilter As New Filters
            localfilter.Add(New Filter("AgencyId", OperatorType.Equal, mAgencyID), ComparerType.Equals)
            lrd.GetData(LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), agencyList, localfilter, False)
            If agencyList.Count > 0 Then
                For Each agency As Utilities.Agency In agencyList
                    AgencyName = agency.Name
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Each procedure parameter is a string array of name, SqlDbType number, size and value, with
    ''' dates sent as yyyy-MM-dd text.
    ''' </summary>
    Private Function GetReportData() As WIC.Participant.dsCertificationDue


        Dim parameters As New List(Of String())
        Dim SprocParams() As String

        'Create the Parameters to pass to the sproc  
        ' name, type, size, value

        'Add the Start Date parameter to the list
        SprocParams = New String() {"@startDate", CType(SqlDbType.Date, String), String.Empty, CType(uccFrom.Value, Date).ToString("yyyy-MM-dd")}
        parameters.Add(SprocParams)

        'Add the Expire Date parameter to the list
        SprocParams = New String() {"@expireDate", CType(SqlDbType.Date, String), String.Empty, CType(uccTo.Value, Date).AddDays(1).ToString("yyyy-MM-dd")}
        parameters.Add(SprocParams)

        'Add the GranteeID parameter to the list
        SprocParams = New String() {"@granteeId", CType(SqlDbType.Int, String), String.Empty, CType(0, String)}
        parameters.Add(SprocParams)

        'Add the AgencyID parameter to the list
        SprocParams = New String() {"@agencyId", CType(SqlDbType.VarChar, String), "3", mAgencyID}
        parameters.Add(SprocParams)

        'Add the ClinicId list parameter to the list 
        SprocParams = New String() {"@clinicIdList", CType(SqlDbType.VarChar, String), "8000", GetSelectedClinics()}
        parameters.Add(SprocParams)

        Dim filterData As New WIC.Participant.dsCertificationDue

        'Call the WIC service agent to return the Dataset containing unfiltered data
        WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(filterData, "dbo.GetCertificationDue", parameters.ToArray, False)

        Return filterData

    End Function

#Region "Private Methods"
    ''' <summary>
    ''' Pads each clinic id to three characters on the left, or keeps only its last three, and joins
    ''' them with commas. Ids 5 and 123 give "  5,123", and the trailing comma is cut. With no
    ''' selection the result is empty, but Verify rejects that case first.
    ''' </summary>
    Private Function GetSelectedClinics() As String
        Dim clinicList As String = String.Empty
        Try
            For Each clinic As Utilities.ServiceSite In Me.lstServiceSites.SelectedItems
                clinicList = clinicList & Microsoft.VisualBasic.Right("   " & clinic.ServiceSiteId.Trim, 3) & ","
            Next

            If clinicList <> String.Empty Then
                clinicList = clinicList.Substring(0, clinicList.Length - 1)
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return clinicList
    End Function
    ''' <summary>
    ''' Copies each member row into a detail item, setting a property only when its column is not
    ''' null, so null columns keep the item's default. Clinic columns go into the Agency-prefixed
    ''' properties.
    ''' </summary>
    Private Shared Function ToDetailCollection(ByVal ds As WIC.Participant.dsCertificationDue) As CertificationDueDetailListItems

        Dim DetailList As New CertificationDueDetailListItems

        Dim table As WIC.Participant.dsCertificationDue.MemberDataTable = ds.Member
        For Each myRow As WIC.Participant.dsCertificationDue.MemberRow In table.Rows
            Dim MyNewRow As New WIC.Participant.CertificationDueDetailListItem
            If Not myRow.IsAgencyIdNull Then
                MyNewRow.AgencyID = myRow.AgencyId
            End If

            If Not myRow.IsClinicNameNull Then
                MyNewRow.ClinicName = myRow.ClinicName
            End If
            If Not myRow.IsClinicAddressNull Then
                MyNewRow.AgencyAddress = myRow.ClinicAddress
            End If
            If Not myRow.IsClinicCityNull Then
                MyNewRow.AgencyCity = myRow.ClinicCity
            End If
            If Not myRow.IsClinicStateCdNull Then
                MyNewRow.AgencyState = myRow.ClinicStateCd
            End If
            If Not myRow.IsClinicPostCdNull Then
                MyNewRow.AgencyZip = myRow.ClinicPostCd
            End If
            If Not myRow.IsClinicPhoneNull Then
                MyNewRow.AgencyTelephone = myRow.ClinicPhone
            End If

            If Not myRow.IsStateWicIdNull Then
                MyNewRow.StateWicId = myRow.StateWicId
            End If
            If Not myRow.IsMINull Then
                ' A period is appended to the middle initial, so "J" becomes "J."; a null initial
                ' leaves MiddleName unset, with no period.
                MyNewRow.MiddleName = myRow.MI & "."
            End If
            If Not myRow.IsLastNameNull Then
                MyNewRow.LastName = myRow.LastName
            End If
            If Not myRow.IsFirstNameNull Then
                MyNewRow.FirstName = myRow.FirstName
            End If

            If Not myRow.IsAddressNull Then
                MyNewRow.Address = myRow.Address
            End If
            If Not myRow.IsCityNull Then
                MyNewRow.City = myRow.City
            End If
            If Not myRow.IsStateCdNull Then
                MyNewRow.State = myRow.StateCd
            End If
            If Not myRow.IsPostCdNull Then
                MyNewRow.Zip = myRow.PostCd
            End If


            If Not myRow.IsCertEndDateNull Then
                MyNewRow.CurrentCertEndDate = myRow.CertEndDate
            End If

            ' Every row gets the same reason text, whatever the row holds.
            MyNewRow.PendingTerminationReason = "Recertification Due"

            DetailList.Add(MyNewRow)
        Next
        Return DetailList

    End Function
    ''' <summary>
    ''' Uses the same null-guarded copying as ToDetailCollection but keeps only the site, category
    ''' and due-date columns that the summary report groups on.
    ''' </summary>
    Private Shared Function ToSummaryCollection(ByVal ds As WIC.Participant.dsCertificationDue) As CertificationDueSummaryListItems

        Dim SummaryList As New CertificationDueSummaryListItems

        Dim table As WIC.Participant.dsCertificationDue.MemberDataTable = ds.Member
        For Each myRow As WIC.Participant.dsCertificationDue.MemberRow In table.Rows
            Dim MyNewRow As New WIC.Participant.CertificationDueSummaryListItem
            If Not myRow.IsAgencyIdNull Then
                MyNewRow.AgencyId = myRow.AgencyId
            End If
            If Not myRow.IsClinicIdNull Then
                MyNewRow.ServiceSiteId = myRow.ClinicId
            End If
            If Not myRow.IsClinicNameNull Then
                MyNewRow.ServiceSiteName = myRow.ClinicName
            End If
            If Not myRow.IsWicCategoryCdNull Then
                MyNewRow.WicStatus = myRow.WicCategoryCd
            End If
            If Not myRow.IsCertDueDateNull Then
                MyNewRow.CertificationDueDate = myRow.CertDueDate
            End If
            SummaryList.Add(MyNewRow)
        Next
        Return SummaryList

    End Function

    ''' <summary>
    ''' Collects every broken rule before raising one FormVerificationException from Finally, so the
    ''' user sees all problems at once. An unexpected exception during the checks is added as one
    ''' more rule rather than escaping on its own.
    ''' </summary>
    Private Sub Verify()
        Try
            mBrokenRules.Clear()

            ClearHalo()

            If Me.lstServiceSites.SelectedItems.Count = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Err, mResourceManager.GetString(10041D).Replace("{Control Label}", GroupBox1.Text), "", CStr(Me.lstServiceSites.Tag))
            End If

            ' Date checks apply only while the date group is visible. The order check compares the
            ' dates only when both are present, and equal From and To dates pass.
            If grpDateRange.Visible = True Then
                If uccFrom.Value Is DBNull.Value Then
                    Dim fromMsg As String = WIC.Common.ResourceManager.GetString(10603D, New String() {CStr(uccFrom.Tag)})
                    mBrokenRules.Add(Rule.LevelTypeEnum.Err, fromMsg, "", CStr(uccFrom.Tag))
                End If

                If uccTo.Value Is DBNull.Value Then
                    Dim toMsg As String = WIC.Common.ResourceManager.GetString(10603D, New String() {CStr(uccTo.Tag)})
                    mBrokenRules.Add(Rule.LevelTypeEnum.Err, toMsg, "", CStr(uccTo.Tag))
                End If

                If Not uccTo.Value Is DBNull.Value And Not uccFrom.Value Is DBNull.Value Then
                    If CDate(uccFrom.Value) > CDate(uccTo.Value) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Err, "The From date must be less than or equal to the To date.", "", CStr(uccTo.Tag))
                    End If
                End If
            End If

            ' The label printer and label type are required only when generate-labels-first is
            ' ticked. That box is unticked whenever detail or summary is chosen.
            If CtlAddressLabels.chkGenerateLabelsFirst.Checked Then
                If CtlAddressLabels.cboLabelPrinters.Text = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Err, mResourceManager.GetString(10041D).Replace("{Control Label}", CType(CtlAddressLabels.cboLabelPrinters.Tag, String)), "", CStr(CtlAddressLabels.cboLabelPrinters.Tag))

                End If
                If CtlAddressLabels.cboLabelType.Text = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Err, mResourceManager.GetString(10041D).Replace("{Control Label}", CType(CtlAddressLabels.cboLabelType.Tag, String)), "", CStr(CtlAddressLabels.cboLabelType.Tag))

                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Err, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
    Private Sub LoadClinicForSelectedAgency(ByVal agencyId As String)
        Dim localRefData As New WIC.LocalCache.LocalReferenceData
        Dim siteList As New WIC.Utilities.ServiceSites
        Dim siteFilter As New DRALENIA.BPDS.DataAccess.Filters
        Try
            siteFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, agencyId), DRALENIA.BPDS.DataAccess.ComparerType.Equals)

            localRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), CType(siteList, DRALENIA.BPDS.BusinessObjectCollection), siteFilter, False)

            ' With no sites for the agency the list is emptied, and Verify then rejects the form.
            If siteList.Count > 0 Then
                With lstServiceSites
                    ' A separate BindingContext keeps the list's current position independent of
                    ' other controls bound to the same collection. SelectedIndex -1 leaves nothing
                    ' selected, so the user must choose at least one clinic.
                    .BindingContext = New BindingContext
                    .DisplayMember = "ServiceSiteNameWithId"
                    .ValueMember = "ServiceSiteId"
                    .DataSource = siteList
                    .SelectedIndex = -1
                End With
            Else
                lstServiceSites.DataSource = Nothing
            End If

        Catch ex As Exception
            Throw ex
        Finally
            siteFilter = Nothing
            localRefData = Nothing
        End Try
    End Sub
    Private Sub GetUserProfile()
        Dim authManager As New WIC.Shared.Security.AuthenticationManager
        Dim staffProfile As New WIC.Security.UserProfile
        Try
            ' The full name fetched here is passed as the user parameter to every report and the
            ' spreadsheet export.
            staffProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(authManager.CurrentUser.UserId)
            mStaffMemberName = staffProfile.FullName
        Catch ex As Exception
            Throw ex
        Finally
            staffProfile = Nothing
        End Try
    End Sub

#End Region

End Class
