Imports System.Text

Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.DataAccess
Imports WIC.Utilities
Imports WIC.LocalCache

''' <summary>
''' Derived reports set InvokedFrom and, when needed, SelectedYearMonth and the agency, clinic and
''' grantee filters. They then call PopulateDateValues before building their SQL. The constants
''' below hold table and column names shared by all the reports.
''' </summary>
Public MustInherit Class CaseLoadReportBase
    Inherits BusinessManagerBase

#Region " Common Member Variables "
    ''' <summary>
    ''' This value decides whether PopulateDateValues overwrites the selected month with process
    ''' control's current month.
    ''' </summary>
    Protected mInvokedFrom As InvokedFromTypeEnum 'MainMenu or AdminMenu
    Protected mReportBy As StateOfficeReportEnum
    Protected mProcessControl As ProcessControl             'module level (this class only) variable to hold ProcessControl data
    Protected mMonthStartDate As Date                       'inherited report module's start date for the month
    Protected mMonthEndDate As Date                         'inherited report module's end date for the month
    ''' <summary>
    ''' This must be a six-digit CCYYMM string, because PopulateDateValues compares it as text with
    ''' the closeout month.
    ''' </summary>
    Protected mSelectedYearMonth As String                  'everything is based upon month selected for the report
    ''' <summary>
    ''' This is set only by PopulateDateValues. It equals either the selected month or process
    ''' control's closeout month.
    ''' </summary>
    Protected mCloseoutYearMonth As String                  'CCYYMM code for the closeout month of the report
    Protected mPriorYearMonth As String                     'CCYYMM code from the Prior Month 30Days End Date from Process Control
    Protected mCurrentYearMonth As String                   'CCYYMM code from Process Control Current Issue Month
    ''' <summary>
    ''' These filters start as empty strings rather than Nothing, so they can be concatenated into
    ''' SQL before a caller sets them.
    ''' </summary>
    Protected mGranteeId As String = ""                     'inherited report module's value used by SELECT
    Protected mAgencyId As String = ""                      'inherited report module's value used by SELECT
    Protected mServiceSiteId As String = ""                 'inherited report module's value used by SELECT
    Protected mReportHeading As String                      'inherited report module's value for the heading that drives many reports
    Protected mReportType As String                         'inherited report module's value of the Report (may provide different sorts of reports)

    'Value(s) for Process Control dates
    Protected mCloseOutMothCCYYMM As String                 'CCYYMM code from Process Control Close Month End Date
    Protected mCurrentIssueMonthCCYYMM As String            'CCYYMM code from Process Control Current Issue Month
    Protected mPriorMonth30DayCCYYMM As String              'CCYYMM code from the Prior Month 30Days End Date from Process Control
    Protected mFederalStartCCYYMM As String                 'CCYYMM code from Process Control for Federal Current Year Start Date
    Protected mStateStartCCYYMM As String                   'CCYYMM code from Process Control for State Current Year Start Date
    Protected mCalendarStartCCYYMM As String                'CCYYMM code from Process Control for Calendar Current Year Start Date
    Protected mFederalYearCCYY As String                    'CCYY code from Process Control for Federal Current Year
    Protected mStateYearCCYY As String                      'CCYY code from Process Control for State Current Year
    Protected mCalendarYearCCYY As String                   'CCYY code from Process Control for Calendar Current Year
    Protected mStaffMember As String                        'for Casemanager
    Protected Const ProgramCode As Int32 = 0
    Protected Const ProgramDescription As String = ""
    Protected Const StandardDateFormat As String = "MM/dd/yyyy"
    Protected Const Qualifier As String = ""

    'the following values are used globally by all the reports
    Public Const EmptyString As String = ""     'cannot use Empty; it's a Visual Basic reserved word
    Private Const ReportHeadingCategory As String = "REPORTHEADING"
    Private Const StateOfficeAgencyCategory As String = "STATEOFFICEAGENCYID"
    Private Const StateOfficeClinicCategory As String = "STATEOFFICECLINICID"
#End Region

    ' used by sp_CaseloadCount table (generic)
    Public Const CaseLoadCountTable As String = "CaseloadCount"
    Public Const CaseLoadCountParticipationCYM As String = "ParticipationCYM"
    Public Const CaseLoadCountStateWICID As String = "StateWICID"
    Public Const CaseLoadCountProgramCode As String = "ProgramCode"
    Public Const CaseLoadCountAgencyId As String = "AgencyID"
    Public Const CaseLoadCountServiceSite As String = "ServiceSiteID"
    Public Const CaseLoadCountWICStatus As String = "WICStatus"
    Public Const CaseLoadCountPriority As String = "Priority"
    Public Const CaseLoadCountSubPriority As String = "SubPriority"
    Public Const CaseLoadCountCountFIIssued As String = "CountFIIssued"
    Public Const CaseLoadCountCountFIIssuedRebate As String = "CountFIIssuedRebate"
    Public Const CaseLoadCountCountFIPresented As String = "CountFIPresented"
    Public Const CaseLoadCountCountFIRedeemed As String = "CountFIRedeemed"
    Public Const CaseLoadCountCountFIRedeemedRebate As String = "CountFIRedeemedRebate"
    Public Const CaseLoadCountCountFIVoided As String = "CountFIVoided"
    Public Const CaseLoadCountCountFIUnRedeemedNotVoided As String = "CountFIUnredeemedNotVoided"
    Public Const CaseLoadCountCountSumFIRedeemed As String = "SumFIRedeemed"
    Public Const CaseLoadCountCountSumFIRedeemedRebate As String = "SumFIRedeemedRebate"
    Public Const CaseLoadCountCountSumReportedThisMonth As String = "RptedThisMonth"
    Public Const CaseLoadCountCountRdmdThisMonth As String = "RdmdThisMonth"
    Public Const CaseLoadCountCountCountFIRejected As String = "CountFIRejected"
    Public Const CaseLoadCountCountProcessNBR As String = "ProcessNbr"
    Public Const CaseLoadCountCreateUserId As String = "CreateUserID"
    Public Const CaseLoadCountCreateDate As String = "CreateDate"
    Public Const CaseLoadCountModifyUserId As String = "ModifyUserID"

    Public Const gsTABLE_CASELOADCOUNT_MODIFYDATE As String = "ModifyDate"

    ' CaseloadCountUndupState table
    Public Const gsTABLE_CASELOADCOUNTUNDUPSTATE As String = "CaseloadCountUndupState"
    Public Const gsTABLE_CASELOADCOUNTUNDUPSTATE_ENROLLPART_CYM As String = "EnrollPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPSTATE_REPORTEDPART_CYM As String = "ReportedPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPSTATE_FISCALYEAR As String = "FiscalYear"

    ' CaseloadCountUndupFederal table
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL As String = "CaseloadCountUndupFederal"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_FISCALYEAR As String = "FiscalYear"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_STATEWICID As String = "StateWICID"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_ENROLLPART_CYM As String = "EnrollPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REPORTEDPART_CYM As String = "ReportedPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REDEEMEDPART_CYM As String = "RedeemedPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REPORTEDPARTWICSTATUS As String = "ReportedPartWICStatus"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REDEEMEDPARTWICSTATUS As String = "RedeemedPartWICStatus"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REPORTEDPARTAGENCYID As String = "ReportedPartAgencyID"
    Public Const gsTABLE_CASELOADCOUNTUNDUPFEDERAL_REDEEMEDPARTAGENCYID As String = "RedeemedPartAgencyID"

    ' CaseloadCountUndupCalendar table
    Public Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR As String = "CaseloadCountUndupCalendar"
    Public Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_FISCALYEAR As String = "FiscalYear"
    Public Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_STATEWICID As String = "StateWICID"
    Public Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_REPORTEDPART_CYM As String = "ReportedPartCYM"
    Public Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_ENROLLPART_CYM As String = "EnrollPartCYM"

    Public Const gsStaffmember As String = "F"

    ' used by LocalAgencyEligibles table
    Public Const AgencyTable As String = "Agency"
    Public Const AgencyNameColumn As String = "Name"
    Public Const AgencyIdColumn As String = "AgencyID"
    Public Const HiddenyAgencyColumn As String = "HiddenAgency"
    ''' <summary>
    ''' This is the same table name as ServiceSiteTable, reached through a different set of column
    ''' constants.
    ''' </summary>
    Public Const ClinicTable As String = "ServiceSite"
    Public Const ClinicNameColumn As String = "ServiceSiteName"
    Public Const ClinicIdColumn As String = "ServiceSiteID"

    'LoadPriorityPerWICStatus Priority table
    Public Const PriorityPerWICStatus As String = "PRIORITYPERWICSTATUS"
    Public Const PriorityWICStatus As String = "WICStatus"
    Public Const PriorityWICStatusPriority As String = "Priority"

    'LoadLocalAgencyEligibles LocalAggencyEligibles table
    Public Const LocalAgencyEligiblesTable As String = "LocalAgencyEligibles"
    Public Const LocalAgencyEligiblesTableFiscalYearID As String = "FiscalYearID"
    Public Const LocalAgencyEligiblesTableAgencyID As String = "AgencyID"
    Public Const LocalAgencyEligiblesTablePregnantWomen As String = "PregnantWomen"
    Public Const LocalAgencyEligiblesTablePostpartumWomen As String = "PostpartumWomen"
    Public Const LocalAgencyEligiblesTableInfants As String = "Infants"
    Public Const LocalAgencyEligiblesTableChildren As String = "Children"
    Public Const LocalAgencyEligiblesTablePriority1 As String = "Priority1"
    Public Const LocalAgencyEligiblesTablePriority2 As String = "Priority2"
    Public Const LocalAgencyEligiblesTablePriority3 As String = "Priority3"

    ' used by ServiceSite table
    Public Const ServiceSiteTable As String = "ServiceSite"
    Public Const ServiceSiteServiceSiteID As String = "SERVICESITEID"
    Public Const ServiceSiteName As String = "SERVICESITENAME"
    Public Const ServiceSiteAgencyID As String = "AgencyID"

    ' used by sp_CaseLoadCountEnrollment
    Public Const CaseloadCountEnrollmentTable As String = "CaseloadCountEnrollment"
    Public Const CaseloadCountEnrollmentParticipationCYM As String = "ParticipationCYM"
    Public Const CaseloadCountEnrollmentStateWicId As String = "StateWICID"
    Public Const CaseloadCountEnrollmentProgramCode As String = "ProgramCode"
    Public Const CaseloadCountEnrollmentAgencyId As String = "AgencyID"
    Public Const CaseloadCountEnrollmentServiceSiteId As String = "ServiceSiteId"
    Public Const CaseloadCountEnrollmentWicStatus As String = "WICStatus"
    Public Const CaseloadCountEnrollmentPriority As String = "Priority"
    Public Const CaseloadCountEnrollmentSubPriority As String = "SubPriority"
    Public Const CaseloadCountEnrollmentRaceEthnicity As String = "RaceEthnicity"
    Public Const CaseloadCountEnrollmentOrigEnrollmentDate As String = "OrigEnrollmentDate"
    Public Const CaseloadCountEnrollmentCurrentEffectiveDate As String = "CurrentEffectiveDate"
    Public Const CaseloadCountEnrollmentCurrentEndDate As String = "CurrentEndDate"
    Public Const CaseloadCountEnrollmentTerminationDate As String = "TerminationDate"
    Public Const CaseloadCountEnrollmentCategoricallyIneligibleDate As String = "CategoricallyIneligibleDate"
    Public Const CaseloadCountEnrollmentPreviousEndDateCYM As String = "PreviousEndDateCYM"
    Public Const CaseloadCountEnrollmentEnrolledThisMonth As String = "EnrolledThisMonth"
    Public Const CaseloadCountEnrollmentWaitListStatus As String = "WaitListStatus"

    ' member table
    Public Const MemberTable As String = "Member"
    Public Const MemberStateWicId As String = "STATEWICID"
    Public Const MemberDateOfBirth As String = "DATEOFBIRTH"
    Public Const gsTABLE_MEMBER_GENDER As String = "GENDER"                     'CHAR(1)
    Public Const gsTABLE_MEMBER_RACEETHNICITY As String = "RACEETHNICITY"       'SMALLINT
    Public Const gsTABLE_MEMBER_MOTHERFIRSTNAME As String = "MOTHERFIRSTNAME"           'varchar(20)
    Public Const gsTABLE_MEMBER_MOTHERMIDDLEINITIAL As String = "MOTHERMIDDLEINITIAL"   'varchar(1)
    Public Const gsTABLE_MEMBER_MOTHERLASTNAME As String = "MOTHERLASTNAME"             'varchar(30)
    Public Const gsTABLE_MEMBER_RESIDENCYPROOF As String = "RESIDENCYPROOF"       'bit
    Public Const gsTABLE_MEMBER_IDENTIFICATIONPROOF As String = "IDENTIFICATIONPROOF"     'bit
    Public Const gsTABLE_MEMBER_DISABILITY As String = "DISABILITY"              ' bit
    Public Const gsTABLE_MEMBER_HARDSHIP1 As String = "HARDSHIP1"       'tinyint
    Public Const gsTABLE_MEMBER_HARDSHIP2 As String = "HARDSHIP2"       'Tinyint
    Public Const gsTABLE_MEMBER_HARDSHIP3 As String = "HARDSHIP3"       'tinyint
    Public Const gsTABLE_MEMBER_HARDSHIP4 As String = "HARDSHIP4"       'tinyint
    Public Const gsTABLE_MEMBER_HARDSHIP5 As String = "HARDSHIP5"       'tinyint
    Public Const gsTABLE_MEMBER_HARDSHIP6 As String = "HARDSHIP6"       'tinyint
    Public Const gsTABLE_MEMBER_INSURANCETYPE As String = "INSURANCETYPE"       'tinyint
    Public Const gsTABLE_MEMBER_MEDICALHOMETYPE As String = "MEDICALHOMETYPE"   'tinyint
    Public Const gsTABLE_MEMBER_ISSUANCEFREQUENCY As String = "ISSUANCEFREQUENCY"       'smallint
    Public Const gsTABLE_MEMBER_FOLLOWUPFREQUENCY As String = "FOLLOWUPFREQUENCY"       'smallint
    Public Const gsTABLE_MEMBER_FOLLOWUPMETHOD As String = "FOLLOWUPMETHOD"       'nchar(3)
    Public Const gsTABLE_MEMBER_EDUCATIONFOLLOWUPTYPE As String = "EDUCATIONFOLLOWUPTYPE"      'tinyint
    Public Const gsTABLE_MEMBER_FOLLOWUPTOPIC As String = "FOLLOWUPTOPIC"       'uniqueidentifier
    Public Const gsTABLE_MEMBER_HIGHRISK As String = "HIGHRISK"          'bit
    Public Const gsTABLE_MEMBER_TERMINATED As String = "TERMINATED"
    Public Const gsTABLE_MEMBER_TERMINATEDDATE As String = "TERMINATEDDATE"
    Public Const gsTABLE_MEMBER_WICSTATUS As String = "WICSTATUS"       'varchar(50)
    Public Const gsTABLE_MEMBER_MEDICAID As String = "MEDICAID"       'bit
    Public Const gsTABLE_MEMBER_SSN As String = "SSN"       'Nchar(9)
    Public Const gsTABLE_MEMBER_CATEGORICALINELIGIBILITYDATE As String = "CATEGORICALINELIGIBILITYDATE"        'datetime
    Public Const gsTABLE_MEMBER_LASTSETISSUEDDATE As String = "LastCheckLDTU"       'datetime
    Public Const gsTABLE_MEMBER_ONPREMISESTIME As String = "ONPREMISESTIME"       'SMALLINT
    Public Const gsTABLE_MEMBER_WAITLISTBEGINDATE As String = "WAITLISTBEGINDATE"       'datetime
    Public Const gsTABLE_MEMBER_WAITLISTENDDATE As String = "WAITLISTENDDATE"       'datetime
    Public Const gsTABLE_MEMBER_WAITLISTNOTICEQUEUED As String = "WAITLISTNOTICEQUEUED"       'Bit
    Public Const gsTABLE_MEMBER_REINSTATENOTICEQUEUED As String = "REINSTATENOTICEQUEUED"       'Bit
    Public Const gsTABLE_MEMBER_TRANSFERPENDING As String = "TRANSFERPENDING"       'bit
    Public Const gsTABLE_MEMBER_BELONGSTOSERVER As String = "BELONGSTOSERVER"       'varchar(27)
    Public Const gsTABLE_MEMBER_CHECKOUTCOUNT As String = "CHECKOUTCOUNT"       'tinyint
    Public Const gsTABLE_MEMBER_QTRANSFERAGENCYID As String = "QTRANSFERAGENCYID"
    Public Const gsTABLE_MEMBER_QTRANSFERADMINSITEID As String = "QTRANSFERADMINSITEID"
    Public Const gsTABLE_MEMBER_QTRANSFERSVCSITEID As String = "QTRANSFERSVCSITEID"
    Public Const gsTABLE_MEMBER_SER_AGENCYID As String = "SER_AGENCYID"
    Public Const gsTABLE_MEMBER_SER2_AGENCYID As String = "SER2_AGENCYID"
    Public Const gsTABLE_MEMBER_VOCDOCUMENT As String = "VOCDOCUMENT"
    Public Const gsTABLE_MEMBER_VALIDCERTIFICATION As String = "VALIDCERTIFICATION"
    Public Const gsTABLE_MEMBER_CERTIFICATIONDUEDATE As String = "CERTIFICATIONDUEDATE"
    Public Const gsTABLE_MEMBER_CREATEUSERID As String = "CREATEUSERID"
    Public Const gsTABLE_MEMBER_CREATEDATE As String = "CREATEDATE"
    Public Const gsTABLE_MEMBER_CREATETIME As String = "CREATETIME"
    Public Const gsTABLE_MEMBER_MODIFYUSERID As String = "MODIFYUSERID"
    Public Const gsTABLE_MEMBER_MODIFYDATE As String = "MODIFYDATE"
    Public Const gsTABLE_MEMBER_MODIFYTIME As String = "MODIFYTIME"
    Public Const gsTABLE_MEMBER_UPDATERECORD As String = "UPDATERECORD"
    Public Const gsTABLE_MEMBER_CERTSTARTDATE As String = "CERTSTARTDATE"
    Public Const gsTABLE_MEMBER_NPNOTICEPRINTED As String = "NPNOTICEPRINTED"
    Public Const gsTABLE_MEMBER_LASTFMCHECKLDTU As String = "LASTFMCHECKLDTU"
    Public Const gsTABLE_MEMBER_STATEFMELIGIBILITY As String = "STATEFMELIGIBILITY" '0 = Not Tested, 1 = Tested: TRUE; 2 = Tested: FALSE
    Public Const gsTABLE_MEMBER_QUEUEDINELIGIBILITYNOTICE As String = "QUEUEDINELIGIBILITYNOTICE"
    Public Const gsTABLE_MEMBER_QUEUEDINELIGIBILITYDATE As String = "QUEUEDINELIGIBILITYDATE"

    ' RaceEthnicity table
    Public Const RaceEthnicityTable As String = "RaceEthnicity"
    Public Const RaceEthnicityWicRaceEthnicityCode As String = "WicRaceEthnicityCd"
    Public Const RaceEthnicityRaceDescription As String = "RaceDescription"

    ' RedemptionReconciliation table
    Public Const RedemptionReconciliationTable As String = "RedemptionReconciliation"
    Public Const RedemptionReconciliationRedemptionCYM As String = "RedemptionCYM"
    Public Const RedemptionReconciliationAgencyId As String = "AGENCYID"
    Public Const RedemptionReconciliationServiceSiteId As String = "ServiceSite"
    Public Const RedemptionReconciliationWicStatus As String = "WICSTATUS"
    Public Const RedemptionReconciliationProgramCode As String = "ProgramCode"
    Public Const RedemptionReconciliationSumFIRedeemed As String = "SumFIRedeemed"
    Public Const RedemptionReconciliationCountFIRedeemed As String = "CountFIRedeemed"
    Public Const RedemptionReconciliationCountParticipantsRedeemed As String = "CountParticipantsRedeemed"
    Public Const RedemptionReconciliationProcessNbr As String = "ProcessNbr"

#Region " Properties "

    '<summary>
    'Retrieves or Sets Invoked From value.
    '</summary>
    '<returns>integer.</returns>
    '<remarks></remarks>
    Public Property InvokedFrom() As InvokedFromTypeEnum
        Get
            Return mInvokedFrom
        End Get
        Set(ByVal value As InvokedFromTypeEnum)
            mInvokedFrom = value
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Selected Year Month value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property SelectedYearMonth() As String
        Get
            Return mSelectedYearMonth
        End Get
        Set(ByVal Value As String)
            ' The setter trims the value, so a month code padded by a combo box or text box still
            ' compares correctly. Calling Trim on Nothing throws a NullReferenceException, so
            ' Nothing cannot be stored through this property.
            mSelectedYearMonth = Value.Trim
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Report By value.
    '</summary>
    '<returns>Integer.</returns>
    '<remarks></remarks>
    Public Property ReportBy() As StateOfficeReportEnum
        Get
            Return mReportBy
        End Get
        Set(ByVal Value As StateOfficeReportEnum)
            mReportBy = Value
        End Set
    End Property


    '<summary>
    'Retrieves or Sets Grantee Id value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property GranteeId() As String
        Get
            Return mGranteeId
        End Get
        Set(ByVal Value As String)
            ' Each filter setter trims its value, so padded ids from the user interface match ids
            ' stored without padding. Each setter throws on Nothing, like SelectedYearMonth.
            mGranteeId = Value.Trim
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Agency Id value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value.Trim
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Service Site Id value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value.Trim
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Report Heading value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property ReportHeading() As String
        Get
            Return mReportHeading
        End Get
        Set(ByVal Value As String)
            mReportHeading = Value
        End Set
    End Property

    '<summary>
    'Retrieves or Sets Report Type value.
    '</summary>
    '<returns>String.</returns>
    '<remarks></remarks>
    Public Property ReportType() As String
        Get
            Return mReportType
        End Get
        Set(ByVal Value As String)
            mReportType = Value
        End Set
    End Property

    Public Property StaffMember() As String
        Get
            Return mStaffMember
        End Get
        Set(ByVal Value As String)
            mStaffMember = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Construction already reaches the database. It loads process control, looks up the signed-in
    ''' user's profile and reads the default report heading. Creating any report object therefore
    ''' needs a working database connection.
    ''' </summary>
    Public Sub New()
        Try
            Dim objSYSManager As New SystemManager
            ' Process control is read once, here. PopulateDateValues later works from this copy,
            ' so the dates it derives reflect the moment the object was created, not the moment
            ' the report runs.
            mProcessControl = objSYSManager.GetProcessControlInformation
            objSYSManager = Nothing

            Dim sql As String
            Dim ds As New DataSet
            Dim osystemcode As String

            ' The signed-in user comes from DBHelper.User and is matched against Userid in
            ' Userprofile.
            osystemcode = DBHelper.User

            ' Single quotes in the user id are doubled so the value stays inside the SQL string
            ' literal.
            sql = "Select * from Userprofile where Userid='" & osystemcode.Replace("'", "''") & "'"
            ds = DBHelper.ExecuteDataSet(sql)

            ' Only the first matching profile row is used. If no row matches, mStaffMember keeps
            ' its earlier value, which is Nothing for a new object.
            For Each rvdr As DataRowView In ds.Tables(0).DefaultView
                ' The name parts are joined with single spaces. An empty middle initial therefore
                ' leaves two spaces between the first and last names.
                mStaffMember = CType(rvdr("FirstName") + " " + rvdr("MiddleInitial") + " " + rvdr("LastName"), String)
                Exit For
            Next
            ' This heading is only a default. A derived report can replace it later through
            ' ReportHeading.
            mReportHeading = BusinessRules.GetReportHeading()

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open. This lets a caller's
            ' transaction keep its connection across several calls. The Finally block runs on
            ' success and on error alike.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#Region " Common Methods "

    '<summary>
    'Populates all common values.
    '</summary>
    '<param></param>
    '<returns>NA.</returns>
    '<remarks></remarks>
    Protected Sub PopulateDateValues()

        ' From the main menu, process control's current month always replaces any month the caller
        ' set. From any other menu, SelectedYearMonth must already hold a CCYYMM code, because
        ' everything below starts from it.
        If mInvokedFrom = InvokedFromTypeEnum.MainMenu Then
            mSelectedYearMonth = mProcessControl.CurrentMonthEndDateYYYYMM
        End If

        mMonthStartDate = GetMonthStartDate(mSelectedYearMonth)
        ' Day zero of the following month gives the last day of the start month. For February 2024
        ' this is DateSerial(2024, 3, 0), which is 02/29/2024. For December 2023 the month becomes
        ' 13, and DateSerial(2023, 13, 0) rolls back to 12/31/2023.
        mMonthEndDate = DateSerial(Year(mMonthStartDate), Month(mMonthStartDate) + 1, 0)

        ' This compares strings, not dates, so it orders months correctly only while both sides
        ' are six-digit CCYYMM codes. A selected month before the closeout month counts as
        ' history: the report runs as it would have when that month was closed. A selected month
        ' equal to or after the closeout month takes the live dates from process control.
        If mSelectedYearMonth < (GetYearMonth(mProcessControl.CloseMonthEndDate).ToString) Then
            'CASE 1:   execute the reports as of the time they ran the reports.
            'use the mSelectedYearMonth for the closeout month for the report
            mCloseoutYearMonth = SelectedYearMonth

            'and have the Prior and Current months reflect the closeout month values
            mPriorYearMonth = GetYearMonth(mMonthStartDate.AddMonths(1))
            ' In the historical case the current month is two months after the selected month, and
            ' the prior month is one month after. Selecting 202301 gives closeout 202301, prior
            ' 202302 and current 202303.
            mCurrentYearMonth = GetYearMonth(mMonthStartDate.AddMonths(2))
        Else
            ' In the live case all three months come from process control, and the selected month
            ' only sets the month start and end dates above.
            mCurrentYearMonth = mProcessControl.CurrentMonthEndDateYYYYMM
            mPriorYearMonth = GetYearMonth(mProcessControl.PriorMonthEndDate)
            mCloseoutYearMonth = GetYearMonth(mProcessControl.CloseMonthEndDate)
        End If

        'closeout month
        mCloseOutMothCCYYMM = CType(Year(mProcessControl.CloseMonthEndDate), String) + Month(mProcessControl.CloseMonthEndDate).ToString.PadLeft(2, "0"c)
        'current issue month
        mCurrentIssueMonthCCYYMM = CType(Year(mProcessControl.CurrentMonthEndDate), String) + Month(mProcessControl.CurrentMonthEndDate).ToString.PadLeft(2, "0"c)
        'prior month 30day end date
        mPriorMonth30DayCCYYMM = CType(Year(mProcessControl.PriorMonthEndDate), String) + Month(mProcessControl.PriorMonthEndDate).ToString.PadLeft(2, "0"c)
        'federal start date
        mFederalStartCCYYMM = CType(Year(mProcessControl.FederalCurrentYearStartDate), String) + Month(mProcessControl.FederalCurrentYearStartDate).ToString.PadLeft(2, "0"c)
        'state start date
        mStateStartCCYYMM = CType(Year(mProcessControl.StateCurrentYearStartDate), String) + Month(mProcessControl.StateCurrentYearStartDate).ToString.PadLeft(2, "0"c)
        'calendar start date
        mCalendarStartCCYYMM = CType(Year(mProcessControl.CalendarCurrentYearStartDate), String) + Month(mProcessControl.CalendarCurrentYearStartDate).ToString.PadLeft(2, "0"c)
        'federal end date
        mFederalYearCCYY = CType(Year(mProcessControl.FederalCurrentYearStopDate), String)
        'state end date
        mStateYearCCYY = CType(Year(mProcessControl.StateCurrentYearStopDate), String)
        'calendar end date
        mCalendarYearCCYY = CType(Year(mProcessControl.CalendarCurrentYearStopDate), String)

    End Sub

    '<summary>
    'Creates The Named Table.
    '</summary>
    '<param name="sqlText">Create Table Statement.</param>
    '<returns>Nothing.</returns>
    '<remarks></remarks>
    Protected Sub CreateTable(ByVal SQLText As String)
        ' The statement runs exactly as the caller wrote it. Nothing is checked or changed before
        ' it runs.
        Try
            'This command will be used to create tables only.
            DBHelper.ExecuteNonQuery(SQLText)
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed here under the same transaction rule as in the constructor.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    '<summary>
    'Drops The Named Table.
    '</summary>
    '<param name="TableName">Table Name.</param>
    '<returns>Nothing.</returns>
    '<remarks>Use this instead of using Truncate.</remarks>
    Protected Sub DropTable(ByVal TableName As String)
        Try
            Dim sqlDropTableText As New StringBuilder
            ' The existence check makes the drop do nothing when the table is absent. Callers can
            ' therefore drop a work table before creating it, whether or not an earlier run left
            ' it behind. Only user tables match, so a view or system object with the same name is
            ' never dropped.
            sqlDropTableText.Append("IF EXISTS (SELECT * FROM  dbo.sysobjects where id = object_id(N'[{TableName}]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)")
            ' This text is appended straight after the closing parenthesis with no space. The
            ' parenthesis alone separates the tokens, so the batch still parses as one IF
            ' statement.
            sqlDropTableText.Append("drop table [{TableName}]")

            ' Both placeholders are replaced, so the existence check and the drop always name the
            ' same table. The name is trimmed and then wrapped in square brackets.
            sqlDropTableText.Replace("{TableName}", TableName.Trim)

            DBHelper.ExecuteNonQuery(sqlDropTableText.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    '<summary>
    'Reports check the value of a database column to determine if it is an empty string or is it a value.
    '</summary>
    '<param name="value">Any Database Value.</param>
    '<returns>Value of String.Empty is value is NOTHING. Else convert the value to a String & return it.</returns>
    '<remarks></remarks>
    Protected Function IsItNull(ByVal value As Object) As String
        'no code in here, just calls WIC.Common.Utilities
        Return WIC.Common.Utilities.IsItNull(value)
    End Function
#End Region

End Class
