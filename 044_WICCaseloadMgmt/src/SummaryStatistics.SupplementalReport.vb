' Builds the data sets behind a supplemental WIC caseload summary statistics report for a single
' participation month. GetReportData settles the month string, attaches five report parameters to
' one shared ReportData object, and then fills it with the result for the section named in
' ReportSection. That result comes either from a stored procedure given the month-end date or from
' SQL text assembled in this class. The assembled queries run one SELECT per pass and join the
' passes with UNION ALL; later passes add clinic, agency or state total rows whose location
' columns hold 'ZZ', and ReportBy picks which passes run. StateName must be filled, by its setter
' or by GetStateName, before any assembled query is built, since each one writes it in as a
' constant column. The methods that fill report data close the shared DBHelper connection in their
' Finally blocks when it is open: the stored-procedure methods do so even inside a transaction,
' the others only outside one.
Imports System.Data.SqlClient
Imports WIC.Common
''' <summary>
''' Keeps per-instance state that the query builders read instead of taking arguments: the chosen
''' section, the month string, the state name and the ReportData that GetReportData hands back. The
''' usual sequence is to set StateName (or call GetStateName), set ReportSection, then call
''' GetReportData. The private builders read msCurr_CCYYMM, which only GetReportData sets, so
''' calling one of them outside that flow uses whatever an earlier call left there.
''' </summary>
Public Class SupplementalStatisticsSummary
    Inherits CaseLoadReportBase
#Region "Declarations"
    Private Const msMODULE As String = "RPTMNSummaryStatisticsSupplemental"
    Private Const msREPORT_NAME As String = "SummaryStatisticsSupplementalReport.rpt"
    Private Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"
    Private Const msRPT_HEADING As String = "RPTHEADING"
    Private Const msREPORT_PERIOD As String = "REPORTPERIOD"
    Private Const msSTART_PERIOD As String = "STARTPERIOD"
    Private Const msEND_PERIOD As String = "ENDPERIOD"
    Private Const msEND_OF_LISTING As String = "ENDOFLISTING"
    ''' <summary>
    ''' CreateReportParameters uses these strings as parameter names, so the report receives its
    ''' heading, report name, period heading and month-end value under exactly these names. The user
    ''' parameter is named by USERNAME below instead.
    ''' </summary>
    Private Const msRPT_PARAM_HEADING As String = "parReportHeading"
    Private Const msRPT_PARAM_NAME As String = "parReportName"
    Private Const msRPT_PARAM_PERIOD_HEADING As String = "parReportPeriodHeading"
    Private Const msRPT_PARAM_END_PERIOD As String = "parReportMonthEnd"
    Private Const msRPT_PARAM_USER As String = "USERNAME"
    Public Const giRPT_BY_AGENCY As Integer = 1
    Public Const giRPT_BY_STATE As Integer = 2
    Public Const giRPT_BY_ALL As Integer = 3
    Public Const giAGE_YEARS As Integer = 1
    Public Const giAGE_MONTHS As Integer = 2
    Public Const giAGE_DAYS As Integer = 3

    ''' <summary>
    ''' Names the fifth report parameter in CreateReportParameters; its text is the same as
    ''' msRPT_PARAM_USER.
    ''' </summary>
    Public Const USERNAME As String = "USERNAME"
    ''' <summary>
    ''' These one-letter WIC status codes are the same codes the assembled SQL compares against
    ''' CE.WicStatus, M.WicStatus and FIS.WICStatus. The SQL spells them as literals, though, so
    ''' changing a constant here does not change any query.
    ''' </summary>
    Private Const sWOMEN_BF_CODE As String = "B"
    Private Const sWOMEN_BF As String = "WOMEN - BREASTFEEDING"
    Private Const sWOMEN_NBF_CODE As String = "N"
    Private Const sWOMEN_NBF As String = "WOMEN - NON-BREASTFEEDING"
    Private Const sWOMEN_PREG_CODE As String = "P"
    Private Const sWOMEN_PREG As String = "WOMEN - PREGNANT"
    Private Const sINFANT_CODE As String = "I"
    Private Const sINFANT As String = "INFANT"
    Private Const sCHILD_CODE As String = "C"
    Private Const sCHILD As String = "CHILD"
    Private Const sCWOMEN As String = "WOMEN"
    Private Const sCINFANT As String = "INFANT"

    ''' <summary>
    ''' Sent as the value of the parReportName parameter for every section.
    ''' </summary>
    Private Const SummaryStatsSupp As String = "Summary Statistics Report"

    '-- Field Names
    '-- Summary Statistics - Income Profile
    Private Const AID As String = "LocalAgencyID"
    Private Const AName As String = "LocalAgencyDesc"
    Private Const CID As String = "LocalClinicID"
    Private Const CName As String = "LocalClinicDesc"
    '-- Summary Statistics - Infant/Child Risk Factor Columns
    Private Const StateWicID As String = "StateWICID"
    Private Const CertWicStatus As String = "WICStatus"
    Private Const WicStatusDesc As String = "WICStatusDesc"
    Private Const RiskID As String = "RiskFactor"
    Private Const RiskDesc As String = "RiskFactorDesc"
    Private Const InfantCount As String = "InfantCount"
    Private Const ChildCount As String = "ChildCount"
    Private Const Child12Count As String = "Child12Count"
    Private Const Child13Count As String = "Child13Count"
    Private Const Child25Count As String = "Child25Count"
    Private Const Infant0012 As String = "Age12Months"
    Private Const Child1217 As String = "Age12To18Months"
    Private Const Child1823 As String = "Age18To24Months"
    Private Const Child2429 As String = "Age24To30Months"
    Private Const Child3035 As String = "Age30To36Months"
    Private Const Child3647 As String = "Age36To48Months"
    Private Const Child4860 As String = "Age48To60Months"
    '-- Summary Statistics - Women Risk Factor Columns
    Private Const WomenLt15 As String = "Age15Years"
    Private Const Women1517 As String = "Age15To18Years"
    Private Const Women1834 As String = "Age18To35Years"
    Private Const WomenGt35 As String = "Age35Years"
    Private Const AgencyRecCount As String = "AgencyRecCount"
    Private Const AgencyInfantCount As String = "AgencyInfantCount"
    Private Const AgencyChildCount As String = "AgencyChildCount"
    Private Const ReportTotal As String = "ReportTotal"

    '-- WHERE conditions for UnDuplicated set
    Private Const ms_ChildWhere As String = " IN  ('C')"
    Private Const ms_ICWhere As String = " IN  ('I', 'C')"
    Private Const ms_WomenWhere As String = " IN  ('B', 'N', 'P')"
    Private Const ms_WCWhere As String = " IN  ('B', 'N', 'P', 'C')"

    ''' <summary>
    ''' Backing field for ReportSection; GetReportData reads it once per call to choose the single
    ''' data set it loads.
    ''' </summary>
    Private mReportSection As SumStatSecNameEnum
    ''' <summary>
    ''' Participation month as six characters, year then month, in the form YYYYMM. It is compared
    ''' as text with ParticipationCYM and with CONVERT(CHAR(6), date, 112), which also yields year
    ''' then month. Its first four characters double as the fiscal year. Builders that take
    ''' Substring(0, 4) need at least four characters, and those that also take Substring(4) for the
    ''' month need all six.
    ''' </summary>
    Private msCurr_CCYYMM As String
    ''' <summary>
    ''' Text form of mMonthEndDate, set the same way on both paths of GetReportData.
    ''' </summary>
    Private msMonthEndDate As String
    Private mbInvokedByMonthEnd As Boolean
    Private mSelectedAgency As String
    Private msReportBy As String
    ''' <summary>
    ''' Holds the same text as msMonthEndDate once GetReportData has run.
    ''' </summary>
    Private msEndOfMonth As String
    ''' <summary>
    ''' Created once per instance and returned by every GetReportData call, so a later call sets
    ''' parameters and data again on the object a caller may already hold. A call that skips loading
    ''' leaves the earlier contents in place.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData
    ''' <summary>
    ''' Backing field for StateName; GetStateName also writes it.
    ''' </summary>
    Private mStateName As String
    ''' <summary>
    ''' Holds the typed data set from the most recent GetInfantChildRiskFactors call; each call
    ''' replaces it with a new instance before filling.
    ''' </summary>
    Private mICDs As dsSummaryStatistics_ICRF
    Private mWomenDs As dsSummaryStatistics_WomenRF

#End Region

#Region "Properties"
    ''' <summary>
    ''' Each assembled query embeds this value as a quoted constant StateName column, doubling any
    ''' single quote first, so A'B is written as 'A''B'. Set it before GetReportData; GetStateName
    ''' is one way to fill it from the database.
    ''' </summary>
    Public Property StateName() As String
        Get
            Return mStateName
        End Get

        Set(ByVal Value As String)
            mStateName = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the section GetReportData loads. A value outside the five handled cases loads no
    ''' data, and mReportData then keeps only the parameters set on that call.
    ''' </summary>
    Public Property ReportSection() As SumStatSecNameEnum
        Get
            Return mReportSection
        End Get
        Set(ByVal Value As SumStatSecNameEnum)
            mReportSection = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Section identifiers. The second group are aliases that share numbers with the first (IPData
    ''' = 1, NewDPEData = 2, NewICRiskCData = 3, NewWomenRiskCData = 4, WCRecFormulaData = 7), so
    ''' the Select Case in GetReportData treats an alias exactly like its partner. No member has the
    ''' value 5 or 6, and such a value reaches no branch.
    ''' </summary>
    Public Enum SumStatSecNameEnum As Integer
        IncomeProfile = 1
        DPEProfile
        ICRisk
        WomenRisk
        WCRecFormula = 7
        IPData = IncomeProfile
        NewDPEData = DPEProfile
        NewICRiskCData = ICRisk
        NewWomenRiskCData = WomenRisk
        WCRecFormulaData = WCRecFormula
    End Enum

    ''' <summary>
    ''' Entry point for the report. It prepares dates and the month string, then sets the report
    ''' parameters and the chosen section's data on mReportData and returns it. When the month
    ''' string comes out empty it returns mReportData without setting anything on it. Exceptions
    ''' pass on to the caller, and the connection is closed on the way out unless a transaction
    ''' holds it.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Try

            ' Runs before any month field is read here, so whatever date state it prepares,
            ' mMonthEndDate included, is in place for the parameter and query steps below.
            PopulateDateValues()
            ' Month-end processing always produces every breakdown, so ReportBy is forced to
            ' SelectAllOptions whatever the caller set. The assembled builders read ReportBy to
            ' pick their pass range, so this choice decides which total rows appear.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                ReportBy = StateOfficeReportEnum.SelectAllOptions
            End If
            ' Only the source of the month string differs between the two paths: month-end runs
            ' take it from process control, interactive runs from the month the user selected.
            ' msMonthEndDate gets the same value either way.
            If mInvokedFrom = InvokedFromTypeEnum.MonthEnd Then
                msMonthEndDate = CStr(mMonthEndDate)
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
            Else
                msMonthEndDate = CStr(mMonthEndDate)
                msCurr_CCYYMM = mSelectedYearMonth
            End If
            ' Keeps a third text copy of the month-end date, independent of which path was taken
            ' above.
            msEndOfMonth = CStr(mMonthEndDate)

            ' An empty month string means no month can be put into the SQL, so both parameters and
            ' data are left as they were and the caller gets mReportData unchanged.
            If msCurr_CCYYMM <> "" Then

                ' The same five parameters are set for every section; only the data set chosen
                ' below differs.
                mReportData.SetReportParameters(CreateReportParameters())

                ' Exactly one data set is loaded per call. IncomeProfile and WCRecFormula run SQL
                ' assembled in this class and read msCurr_CCYYMM; DPEProfile, ICRisk and WomenRisk
                ' call stored procedures that take only mMonthEndDate.
                Select Case Me.ReportSection
                    Case SumStatSecNameEnum.IncomeProfile
                        mReportData.SetReportData(GetIncomeProfileDataSet())
                    Case SumStatSecNameEnum.DPEProfile
                        mReportData.SetReportData(GetDPEProfile())
                    Case SumStatSecNameEnum.ICRisk
                        Me.mReportData.SetReportData(GetInfantChildRiskFactors())
                    Case SumStatSecNameEnum.WomenRisk
                        mReportData.SetReportData(GetWomenRiskFactors())
                    Case SumStatSecNameEnum.WCRecFormula
                        mReportData.SetReportData(GetWomenChildRecieveFormulaDataSet())
                End Select
            End If

            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the shared connection only when no transaction is active, so a caller running
            ' inside a transaction keeps its open connection. The section method's own Finally
            ' block has already run by the time this executes.
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#Region "Report Parameters"
    ''' <summary>
    ''' Returns exactly five parameters in fixed positions: heading, report name, period heading,
    ''' month-end date and user name. Adding one means raising the length passed to
    ''' Array.CreateInstance as well as filling the new slot, otherwise the index assignment throws.
    ''' </summary>
    Private Function CreateReportParameters() As WIC.Reporting.ReportParameter()
        Dim oReportParameter As New WIC.Reporting.ReportParameter
        Dim oRptParams() As WIC.Reporting.ReportParameter

        ' Fill the standard report parameter array.
        oRptParams = CType(Array.CreateInstance(oReportParameter.GetType, 5), WIC.Reporting.ReportParameter())

        oRptParams(0) = New WIC.Reporting.ReportParameter
        oRptParams(0).Name = msRPT_PARAM_HEADING
        oRptParams(0).Value = mReportHeading

        oRptParams(1) = New WIC.Reporting.ReportParameter
        oRptParams(1).Name = msRPT_PARAM_NAME
        oRptParams(1).Value = SummaryStatsSupp

        oRptParams(2) = New WIC.Reporting.ReportParameter
        oRptParams(2).Name = msRPT_PARAM_PERIOD_HEADING
        ' MonthName with False returns the full month name, so a March month end gives "Month of
        ' March" followed by the four-digit year.
        oRptParams(2).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & Year(mMonthEndDate)

        oRptParams(3) = New WIC.Reporting.ReportParameter
        oRptParams(3).Name = msRPT_PARAM_END_PERIOD
        ' Unlike the period heading, the month-end value is passed without any formatting.
        oRptParams(3).Value = mMonthEndDate

        oRptParams(4) = New WIC.Reporting.ReportParameter
        oRptParams(4).Name = USERNAME
        ' Replaces Nothing with an empty string on the field itself. As a result the user
        ' parameter never carries Nothing, and later reads of mStaffMember also see the empty
        ' string.
        If (mStaffMember Is Nothing) Then
            mStaffMember = String.Empty
        End If
        oRptParams(4).Value = mStaffMember

        Return oRptParams
    End Function
#End Region

#Region "Public Function"
    ''' <summary>
    ''' Looks up the state name, stores it for the StateName property and returns it. It throws
    ''' ApplicationException when the lookup returns no rows, and otherwise uses the first row only.
    ''' </summary>
    Public Function GetStateName() As String

        Dim sSQL As String
        Dim oDs As New DataSet

        sSQL = String.Empty

        Try
            ' The join to AGENCY yields one row per agency whose STATECD matches a state profile.
            ' So having no agency means no row, even when a state profile exists. With no WHERE or
            ' ORDER BY, the first row is whichever the server returns first.
            sSQL = "SELECT S.STATECD, S.NAME" & vbCrLf
            sSQL &= "  FROM STATEPROFILE S " & vbCrLf
            sSQL &= "  JOIN AGENCY A          ON  S.STATECD   =   A.STATECD" & vbCrLf
            oDs = DBHelper.ExecuteDataSet(sSQL)

            If oDs.Tables(0).Rows.Count = 0 Then
                ' State Profile Must be populated
                Throw New ApplicationException("Summary Statistics Supplemental Report state profile missing.")
            End If
            ' Reads the column named by AgencyNameColumn from the first row through IsItNull and
            ' stores it in mStateName, so the StateName property returns the same value
            ' afterwards.
            mStateName = IsItNull(oDs.Tables(0).Rows(0).Item(AgencyNameColumn))
            Return mStateName
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the data set reference is dropped; this method does not close DBHelper's
            ' connection.
            oDs = Nothing
        End Try
    End Function

#End Region

#Region "Private Function"
    ''' <summary>
    ''' Builds and runs the income profile query. For each agency, clinic and WIC status it counts
    ''' member rows with no income but adjunctive items, with no income and no items, and with
    ''' income in five bands measured against the eligibility amount for their household size. Every
    ''' ReportBy value gives a single pass, so the result holds one row per agency, clinic and
    ''' status and no total rows.
    ''' </summary>
    Private Function GetIncomeProfileDataSet() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer

        Try

            ' Each case sets equal bounds, so the loop body runs once. A ReportBy outside these
            ' cases leaves both bounds at 0, which also runs once.
            Select Case Me.ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 1
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 1
            End Select

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                ' Only passes after the first are prefixed with UNION ALL; with a single pass the
                ' statement is one SELECT.
                If ictr = iFrom Then
                    sSelectStatement &= "SELECT          "
                Else
                    sSelectStatement &= "  UNION ALL" & vbCrLf
                    sSelectStatement &= "SELECT          "
                End If

                ' The state name becomes a constant column on every row. Doubling single quotes
                ' keeps a name such as A'B from ending the SQL literal early.
                sSelectStatement &= "'" & Replace(Me.StateName, "'", "''") & "'                                                         AS  StateName" & vbCrLf
                sSelectStatement &= "               , AGENCYID                                                           AS  LocalAgencyID" & vbCrLf
                sSelectStatement &= "               , AGENCYNAME                                                         AS  LocalAgencyDesc" & vbCrLf
                sSelectStatement &= "               , SERVICESITEID                                                      AS  LocalClinicID" & vbCrLf
                sSelectStatement &= "               , SERVICESITENAME                                                    AS  LocalClinicDesc" & vbCrLf
                sSelectStatement &= "               , WICSTATUSDESCRIPTION                                               AS  WICStatusDesc" & vbCrLf

                ' Each inner row carries 0 or 1 in every flag column, so these sums are counts of
                ' inner rows per agency, clinic and status. For example, three members at one
                ' clinic with status P, two of them in Poverty100, give Poverty100 = 2 on that
                ' clinic's Pregnant row.
                sSelectStatement &= "         	   , SUM(DPEZero) 														AS	DPEZero" & vbCrLf
                sSelectStatement &= "         	   , SUM(NoDPEZero) 													AS	NoDPEZero" & vbCrLf
                sSelectStatement &= "         	   , SUM(Poverty100) 													AS	Poverty100" & vbCrLf
                sSelectStatement &= "         	   , SUM(Poverty125) 													AS	Poverty125" & vbCrLf
                sSelectStatement &= "         	   , SUM(Poverty150) 													AS	Poverty150" & vbCrLf
                sSelectStatement &= "         	   , SUM(Poverty185) 													AS	Poverty185" & vbCrLf
                sSelectStatement &= "         	   , SUM(PovertyAbove185) 												AS	PovertyGT185" & vbCrLf
                sSelectStatement &= "            FROM (" & vbCrLf
                ' DISTINCT applies to the whole inner row: household, member, household size,
                ' location, status and the computed flags together. A member repeated by the joins
                ' below with identical values is therefore counted once, while rows that differ in
                ' any column stay apart.
                sSelectStatement &= "         		 SELECT DISTINCT" & vbCrLf
                sSelectStatement &= "         				M.HouseholdID" & vbCrLf
                sSelectStatement &= "         			   ,M.StateWICID" & vbCrLf
                sSelectStatement &= "         			   ,I.HOUSEHOLDSIZE " & vbCrLf
                sSelectStatement &= "         			   ,CE.AgencyID" & vbCrLf
                sSelectStatement &= "         			   ,A.Name 														AS	AGENCYNAME" & vbCrLf
                sSelectStatement &= "         			   ,CE.ServiceSiteID" & vbCrLf
                sSelectStatement &= "         			   ,S.ServiceSiteName" & vbCrLf
                sSelectStatement &= "         			   ,CE.WICStatus" & vbCrLf
                sSelectStatement &= "         				 /*-- WIC Type information.*/" & vbCrLf
                sSelectStatement &= "         			   , CASE CE.WicStatus" & vbCrLf
                sSelectStatement &= "         					  WHEN 'B' THEN 'PostPartum BF'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'N' THEN 'PostPartum Non-BF'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'P' THEN 'Pregnant'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'I' THEN 'Infant'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'C' THEN 'Child'" & vbCrLf
                sSelectStatement &= "         					  ELSE ''" & vbCrLf
                sSelectStatement &= "         				 END 														AS	WicStatusDescription" & vbCrLf
                sSelectStatement &= "         			     /*-- Report requires a special sort order which is not possible by either ASC/DESC*/" & vbCrLf
                ' The sort key is a one-character string. ORDER BY therefore puts Pregnant first
                ' ('1'), then breastfeeding, non-breastfeeding, infant and child ('2' to '5'). Any
                ' other status gets an empty string, which sorts before '1'.
                sSelectStatement &= "         			   , CASE CE.WicStatus" & vbCrLf
                sSelectStatement &= "         					  WHEN 'B' THEN '2'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'N' THEN '3'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'P' THEN '1'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'I' THEN '4'" & vbCrLf
                sSelectStatement &= "         					  WHEN 'C' THEN '5'" & vbCrLf
                sSelectStatement &= "         					  ELSE ''" & vbCrLf
                sSelectStatement &= "         				 END 														AS	SORTORDER" & vbCrLf
                sSelectStatement &= "         				 /*-- DPE. Only/No Income information.*/" & vbCrLf
                ' DPEZero is 1 when the chosen income record has no amount (missing or zero) and
                ' its screen date has at least one adjunctive item. NoDPEZero below covers the
                ' same no-income rows when there are no items, so each no-income row sets exactly
                ' one of the two.
                sSelectStatement &= "         			   , CASE WHEN(I.AnnualAmount               IS  NULL  OR  I.AnnualAmount               =   0)" & vbCrLf
                sSelectStatement &= "                               AND IA.CountAdj                  >   0" & vbCrLf
                sSelectStatement &= "         					  THEN 1	" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END 														AS	DPEZero" & vbCrLf
                sSelectStatement &= "         				 /*-- No DPE./No Income information.*/" & vbCrLf
                sSelectStatement &= "         			   , CASE WHEN(I.AnnualAmount               IS  NULL OR  I.AnnualAmount               =   0)" & vbCrLf
                sSelectStatement &= "                               AND(IA.CountAdj                  IS  NULL OR  IA.CountAdj                  =   0)" & vbCrLf
                sSelectStatement &= "         					  THEN 1	" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END 														AS	NoDPEZero" & vbCrLf
                ' Poverty100 always needs a positive income. That income must be at or below the
                ' eligibility amount, unless the household size is zero. With an eligibility
                ' amount of 30000 for the household size, incomes of 25000 and of 30000 both set
                ' Poverty100, because the bound is inclusive.
                sSelectStatement &= "         			   , CASE WHEN I.AnnualAmount               >   0" & vbCrLf
                sSelectStatement &= "         					   AND(ISNULL(I.AnnualAmount,0)		<=	ISNULL(E.AnnualAmount,0)" & vbCrLf
                sSelectStatement &= "         					   OR  ISNULL(I.Householdsize,0)	=	'0')" & vbCrLf
                sSelectStatement &= "         					  THEN 1" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END  														AS	Poverty100" & vbCrLf
                ' Continuing with an eligibility amount of 30000: Poverty125 covers incomes above
                ' 30000 up to 37500, Poverty150 above 37500 up to 45000, Poverty185 above 45000 up
                ' to 55500, and PovertyAbove185 anything above 55500. Lower bounds are exclusive
                ' and upper bounds inclusive, so a positive income with a known eligibility amount
                ' falls in exactly one band from Poverty100 upward.
                sSelectStatement &= "         			   ,CASE WHEN ISNULL(I.AnnualAmount,0)		>	ISNULL(E.AnnualAmount,0)" & vbCrLf
                sSelectStatement &= "         					  AND ISNULL(I.AnnualAmount,0)		<=	ISNULL(E.AnnualAmount,0) * 1.25 " & vbCrLf
                sSelectStatement &= "         					  THEN 1" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END  														AS	Poverty125" & vbCrLf
                sSelectStatement &= "         			   ,CASE WHEN ISNULL(I.AnnualAmount,0)		>	ISNULL(E.AnnualAmount,0) * 1.25" & vbCrLf
                sSelectStatement &= "         					  AND ISNULL(I.AnnualAmount,0)		<=	ISNULL(E.AnnualAmount,0) * 1.50 " & vbCrLf
                sSelectStatement &= "         					   THEN 1" & vbCrLf
                sSelectStatement &= "         					   ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END  														AS	Poverty150" & vbCrLf
                sSelectStatement &= "         			   ,CASE" & vbCrLf
                sSelectStatement &= "         					  WHEN ISNULL(I.AnnualAmount,0)		>	ISNULL(E.AnnualAmount,0) * 1.50" & vbCrLf
                sSelectStatement &= "         					   AND ISNULL(I.AnnualAmount,0)		<=	ISNULL(E.AnnualAmount,0) * 1.85 THEN 1" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END  														AS	Poverty185" & vbCrLf
                ' When no eligibility row matches the household size and fiscal year, ISNULL turns
                ' the amount into 0 and every bound becomes 0. Any positive income then lands in
                ' PovertyAbove185.
                sSelectStatement &= "         			   ,CASE" & vbCrLf
                sSelectStatement &= "         					  WHEN ISNULL(I.AnnualAmount,0)		>	ISNULL(E.AnnualAmount,0) * 1.85 THEN 1" & vbCrLf
                sSelectStatement &= "         					  ELSE 0" & vbCrLf
                sSelectStatement &= "         				 END  														AS	PovertyAbove185" & vbCrLf
                sSelectStatement &= "         		 FROM		Member M " & vbCrLf
                ' Only enrollment rows for the report month, program code '0' and flagged as
                ' enrolled this month ('Y') qualify. The month is quoted with single quotes
                ' doubled, like every string embedded in this text.
                sSelectStatement &= "                 JOIN		CaseLoadCountEnrollment         CE	ON	  M.StateWicID           =	CE.StateWicID" & vbCrLf
                sSelectStatement &= "                                                                AND  CE.ParticipationCYM	 =	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "                                                                AND  CE.ProgramCode		     =	'0'" & vbCrLf
                sSelectStatement &= "                                                                AND  CE.EnrolledThisMonth	 =	'Y'" & vbCrLf
                ' Requires a CaseLoadCount row for the same member, month and program flagged as
                ' reported this month, so enrolled members who were not reported are left out.
                sSelectStatement &= "                 JOIN        CaseLoadCount                  CC  ON	 CE.StateWicId			 =	CC.StateWicId" & vbCrLf
                sSelectStatement &= "                                                                AND  CE.ParticipationCYM	 =	CC.ParticipationCYM  " & vbCrLf
                sSelectStatement &= "                                                                AND	 CE.ProgramCode			 =	CC.ProgramCode    " & vbCrLf
                sSelectStatement &= "                                                                AND	 CC.RptedThisMonth   	 =	'Y'" & vbCrLf
                ' Agency and service site are left joins, so a member whose agency or site has no
                ' matching row is still counted, under a NULL name.
                sSelectStatement &= "                 LEFT JOIN	Agency							A	ON	 CE.AgencyId			 =	A.AgencyId " & vbCrLf
                sSelectStatement &= "                 LEFT JOIN	ServiceSite						S	ON	 CE.ServiceSiteID		 =	S.ServiceSiteID " & vbCrLf
                sSelectStatement &= "               			        				                AND  CE.AgencyId			 =	S.AgencyId  " & vbCrLf
                ' Finds each member's most recent income screen date whose year-month is not after
                ' the report month. Style 112 gives yyyymmdd, and CHAR(6) keeps the yyyymm part,
                ' so it compares correctly as text with msCurr_CCYYMM.
                sSelectStatement &= "                 LEFT JOIN (   /* Get the most current Screen Date from IncomeContact */" & vbCrLf
                sSelectStatement &= "                             SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                        MAX(ScreenDate)              AS ScreenDate" & vbCrLf
                sSelectStatement &= "                             FROM       IncomeContact" & vbCrLf
                sSelectStatement &= "                             WHERE      CONVERT(CHAR(6), ScreenDate, 112)    				 <= '" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "                             GROUP BY   StateWICID" & vbCrLf
                sSelectStatement &= "                      )                                     I1  ON   CE.StateWICID           =  I1.StateWICID" & vbCrLf
                ' Joins back to IncomeContact on member and that latest date to fetch its amount
                ' and household size. A member with no screen up to the month gets NULLs here,
                ' which the CASE expressions treat as no income.
                sSelectStatement &= "                 LEFT JOIN   IncomeContact					I	ON	 I1.StateWicId           =	I.StateWicId " & vbCrLf
                sSelectStatement &= "                                                                AND  I1.ScreenDate           =	I.ScreenDate" & vbCrLf
                ' Counts adjunctive items per member and screen date. Joined on the chosen income
                ' record's date, CountAdj is the number of items for that screen, or NULL when
                ' there are none.
                sSelectStatement &= "                 LEFT JOIN (   /* Get the count of adjust eligible records for most current screen date from IncomecontactAdjunctiveItem */" & vbCrLf
                sSelectStatement &= "                             SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                        ScreenDate                   AS ScreenDate," & vbCrLf
                sSelectStatement &= "                                        COUNT(*)                     AS CountAdj" & vbCrLf
                sSelectStatement &= "                             FROM       IncomecontactAdjunctiveItem" & vbCrLf
                sSelectStatement &= "                             GROUP BY   StateWICID, ScreenDate" & vbCrLf
                sSelectStatement &= "                      )                                     IA  ON   I.StateWICID            =  IA.StateWICID" & vbCrLf
                sSelectStatement &= "                                                                AND  I.ScreenDate            =	IA.ScreenDate" & vbCrLf
                ' The eligibility amount depends on household size and on a fiscal year taken as
                ' the first four characters of the month string, that is, the calendar year of the
                ' report month.
                sSelectStatement &= "                 LEFT JOIN	 IncomeEligibilityAmount		E   ON	 I.HouseholdSize		 =	E.HouseholdSize " & vbCrLf
                sSelectStatement &= "                                                                AND  E.FISCALYEAR            =	'" & Replace(msCurr_CCYYMM.Substring(0, 4), "'", "''") & "' " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "         		 ORDER BY  CE.AGENCYID" & vbCrLf
                sSelectStatement &= "         				 , CE.SERVICESITEID " & vbCrLf
                sSelectStatement &= "         				 , M.WICSTATUS " & vbCrLf
                sSelectStatement &= "         				 , M.STATEWICID" & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "         		) V" & vbCrLf
                ' SORTORDER is grouped so the final ORDER BY can use it. It adds no split of its
                ' own, because it follows one to one from the status description.
                sSelectStatement &= "           GROUP BY AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, WicStatusDescription,SORTORDER						 " & vbCrLf
            Next

            ' Added once after the loop, so the ordering applies to the whole statement rather
            ' than to one pass.
            sSelectStatement &= "           ORDER BY AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, SORTORDER " & vbCrLf


            Dim odsResult As New DataSet
            ' Sets the helper's execution timeout before running. Every assembled query in this
            ' class sets the same value.
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            ' Every section names its first table SummaryStatisticsSupplemental, so the report
            ' gets the same table name whichever section produced the data.
            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Loads the DPE section by running stored procedure uspSummaryStatistics_DPE with the
    ''' month-end date. It returns the procedure's first result set, renamed, in a new untyped
    ''' DataSet.
    ''' </summary>
    Public Function GetDPEProfile() As DataSet
        Dim oSqlCmd As SqlCommand
        Dim oAdapter As New SqlDataAdapter
        Dim oDSProgramsActivity As New DataSet

        Try
            oSqlCmd = New SqlCommand("uspSummaryStatistics_DPE", DBHelper.DatabaseConnection)
            With oSqlCmd
                ' SqlDbType.Date sends only the date part of mMonthEndDate, so the procedure never
                ' sees a time of day.
                .Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = mMonthEndDate

                .CommandType = CommandType.StoredProcedure
                ' SqlCommand.CommandTimeout is in seconds and applies only to this command. It is
                ' separate from DBHelper.ExecutionTimeOut, which the assembled queries set.
                .CommandTimeout = 1000
            End With

            With oAdapter
                .SelectCommand = oSqlCmd
                ' SqlDataAdapter.Fill opens the connection itself if it is closed and closes it
                ' again afterwards. If the connection was already open it stays open, which the
                ' Finally block then handles.
                .Fill(oDSProgramsActivity)
            End With

            oDSProgramsActivity.Tables(0).TableName = "SummaryStatisticsSupplemental"

            Return oDSProgramsActivity

        Catch ex As Exception
            Throw ex
        Finally
            ' Unlike the assembled-query methods, this closes the connection even while DBHelper
            ' reports a transaction in progress. It only checks that a connection object exists
            ' and is open.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds the DPE breakdown in SQL: member counts per WIC status and adjunctive eligibility
    ''' item. Pass 1 gives detail rows, pass 2 clinic totals, pass 3 agency totals and pass 4 a
    ''' state total. ByAgency runs passes 1 to 3, ByState only pass 2 and SelectAllOptions all four.
    ''' Every pass yields twelve columns in the same order, so UNION ALL can stack them.
    ''' </summary>
    Private Function GetDPEDataSet() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer

        Try

            Select Case Me.ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 3
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 4
            End Select

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                ' DISTINCT is appended only by pass 1's branch of the Select Case below. A run
                ' that starts at pass 2, as ByState does, therefore opens with a plain SELECT.
                If ictr = iFrom Then
                    sSelectStatement &= "         SELECT          "
                Else
                    sSelectStatement &= "  UNION ALL" & vbCrLf
                    sSelectStatement &= "        SELECT "
                End If
                Select Case ictr
                    ' Pass 1 reads the base joins directly, so its location columns come from CE,
                    ' A and S. Passes 2 to 4 read them from the derived table V instead.
                    Case 1
                        sSelectStatement &= "DISTINCT" & vbCrLf
                        sSelectStatement &= "                         'DistinctTotal'                                                    AS  RecordID" & vbCrLf
                        sSelectStatement &= "                        ,'" & Replace(Me.StateName, "'", "''") & "'                                                        AS  StateName" & vbCrLf
                        sSelectStatement &= "                        ,CE.AgencyID                                                        AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "                        ,A.Name                                                             AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "                        ,CE.ServiceSiteID                                                   AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "                        ,S.ServiceSiteName                                                  AS  LocalClinicDesc" & vbCrLf
                    ' Pass 2 groups V by clinic, giving one row per clinic, status and DPE item.
                    Case 2
                        sSelectStatement &= " 'ClinicTotal'                                                            	AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,AgencyID                                                                 	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,AgencyName                                                               	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,ServiceSiteID                                                            	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,ServiceSiteName                                                          	AS  LocalClinicDesc" & vbCrLf
                    ' Pass 3 groups by agency only. 'ZZ' fills the clinic columns so the rows keep
                    ' the twelve-column layout and can be told apart from clinic rows.
                    Case 3
                        sSelectStatement &= "'AgencyTotal'                                                                AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,AgencyID                                                                 	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,AgencyName                                                               	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicDesc" & vbCrLf
                    ' Pass 4 is the state-wide total, with every location column set to 'ZZ'.
                    Case 4
                        sSelectStatement &= " 'StateTotal'                                                             	AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicDesc" & vbCrLf
                End Select
                ' Pass 1 reports DistinctTotal per location and status and fills the three DPE
                ' columns with 0, a blank and 0. This keeps the row at twelve columns while
                ' carrying no item breakdown.
                If ictr = 1 Then
                    sSelectStatement &= "         				 /*-- WIC Type information.*/" & vbCrLf
                    sSelectStatement &= "         			    , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN 'PostPartum BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN 'PostPartum Non-BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN 'Pregnant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN 'Infant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN 'Child'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	WICStatusDesc" & vbCrLf
                    sSelectStatement &= "         			     /*-- Report requires a special sort order which is not possible by either ASC/DESC*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN '2'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN '3'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN '1'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN '4'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN '5'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	SORTORDER" & vbCrLf
                    sSelectStatement &= "                       ,COUNT(Distinct M.StateWicID)                                        AS  DistinctTotal" & vbCrLf
                    sSelectStatement &= "         			   ,0 													                AS	DPEID" & vbCrLf
                    sSelectStatement &= "         			   ,' ' 															    AS	DPENAME" & vbCrLf
                    sSelectStatement &= "         			   ,0 													                AS	DPECount" & vbCrLf
                ElseIf ictr = 2 Or ictr = 3 Or ictr = 4 Then
                    sSelectStatement &= "               ,WicStatusDescription                                                		AS  WICStatusDesc" & vbCrLf
                    sSelectStatement &= "               ,SortOrder                                                           		AS  SortOrder" & vbCrLf
                    sSelectStatement &= "               ,COUNT(Distinct V.StateWicID)                                                AS  DistinctTotal" & vbCrLf
                    sSelectStatement &= "               ,DPEID                                                		                AS  DPEID" & vbCrLf
                    sSelectStatement &= "               ,DPENAME                                                           		    AS  DPEName" & vbCrLf
                    sSelectStatement &= "               ,COUNT(V.StateWicID)                                                         AS  DPECount" & vbCrLf
                    sSelectStatement &= "            FROM (" & vbCrLf
                    sSelectStatement &= "         		 SELECT DISTINCT" & vbCrLf
                    sSelectStatement &= "         			    M.StateWICID" & vbCrLf
                    sSelectStatement &= "         			   ,CE.AgencyID" & vbCrLf
                    sSelectStatement &= "         			   ,A.Name 																AS	AGENCYNAME" & vbCrLf
                    sSelectStatement &= "         			   ,CE.ServiceSiteID" & vbCrLf
                    sSelectStatement &= "         			   ,S.ServiceSiteName" & vbCrLf
                    sSelectStatement &= "         			   ,M.WICStatus" & vbCrLf
                    sSelectStatement &= "         				 /*-- WIC Type information.*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN 'PostPartum BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN 'PostPartum Non-BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN 'Pregnant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN 'Infant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN 'Child'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	WicStatusDescription" & vbCrLf
                    sSelectStatement &= "         			     /*-- Report requires a special sort order which is not possible by either ASC/DESC*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN '2'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN '3'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN '1'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN '4'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN '5'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	SortOrder" & vbCrLf
                    sSelectStatement &= "         			   ,AI.ADJUNCTIVEID 													AS	DPEID" & vbCrLf
                    sSelectStatement &= "         			   ,AI.NAME 															AS	DPENAME" & vbCrLf
                End If

                ' The FROM and join chain is the same for every pass. For pass 1 it belongs to the
                ' outer SELECT; for passes 2 to 4 it completes the inner SELECT of V.
                sSelectStatement &= "         		 FROM		Member M " & vbCrLf
                ' Restricts rows to enrollment in the report month under program '0'. Unlike the
                ' income profile, there is no EnrolledThisMonth or RptedThisMonth test here.
                sSelectStatement &= "                 JOIN		CaseLoadCountEnrollment			CE	ON	M.StateWicID			=	CE.StateWicID" & vbCrLf
                sSelectStatement &= "        												        AND CE.ParticipationCYM		=	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "        														AND	CE.ProgramCode			=	'0'" & vbCrLf
                sSelectStatement &= "        		 JOIN		CaseLoadCount					CC  ON	CE.StateWicId			=	CC.StateWicId" & vbCrLf
                sSelectStatement &= "        														AND CE.ParticipationCYM		=	CC.ParticipationCYM  " & vbCrLf
                sSelectStatement &= "        														AND	CE.ProgramCode			=	CC.ProgramCode    " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "        														AND CE.AgencyId				=	CC.AgencyId  " & vbCrLf
                sSelectStatement &= "        														AND CE.ServiceSiteID		=	CC.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "                 JOIN   (   /* Get the last Valid Cert of every StateWICID in that month */" & vbCrLf
                sSelectStatement &= "                             SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                        /*MAX(CertificationID)     AS LastCertID*/" & vbCrLf
                sSelectStatement &= "                                        MAX(CertEffectiveDate)     AS CertEffectiveDate" & vbCrLf
                sSelectStatement &= "                             FROM       CertContact" & vbCrLf
                ' mMonthEndDate and mMonthStartDate are concatenated into quoted literals in their
                ' default string form, so the server has to read that text as a date.
                sSelectStatement &= "                             WHERE      CertEffectiveDate    <=  '" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "                             AND        CertEndDate          >=  '" & Me.mMonthStartDate & "'/*" & vbCrLf
                sSelectStatement &= "                             AND        (CertTermDate        >   '" & Me.mMonthStartDate & "' OR CertTermDate       IS NULL)" & vbCrLf
                sSelectStatement &= "                             AND        (CertIneligibleDate  >   '" & Me.mMonthStartDate & "' OR CertIneligibleDate IS NULL)*/" & vbCrLf
                sSelectStatement &= "                             GROUP BY   StateWICID" & vbCrLf
                sSelectStatement &= "                      )                                      LC  ON  CE.StateWICID           =   LC.StateWICID" & vbCrLf
                ' Joins back to CertContact on member and that latest date. Two certifications
                ' with the same effective date both match; C contributes no selected columns, so
                ' the inner DISTINCT and pass 1's COUNT(Distinct) absorb the duplicate.
                sSelectStatement &= "                 JOIN        CertContact                     C   ON   C.CertEffectiveDate    =   LC.CertEffectiveDate" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.StateWicId           =	LC.StateWicId" & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "                 JOIN       CertContact                      C   ON	CE.StateWicId			=	C.StateWicId " & vbCrLf
                sSelectStatement &= "         		 		        				                 AND C.CertEffectiveDate	<=	'" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.CertEndDate		    >=	'" & Me.mMonthStartDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.AgencyId			=	C.AgencyId  " & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.ServiceSiteID		=	C.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "         				/*--Taking only the most recent income entry since we have multiple primary keys in income contact table.*/" & vbCrLf
                ' Picks the member's adjunctive items from their most recent screen date, with no
                ' limit to the report month. The correlated MAX looks up the latest date for the
                ' same StateWicId.
                sSelectStatement &= "         		LEFT JOIN   IncomecontactAdjunctiveItem      IA	 ON  IA.StateWicId			=	CE.StateWicId " & vbCrLf
                sSelectStatement &= "         														 AND IA.ScreenDate			=	(		" & vbCrLf
                sSelectStatement &= "           						SELECT	MAX(ScreenDate)" & vbCrLf
                sSelectStatement &= "         						  FROM	IncomecontactAdjunctiveItem" & vbCrLf
                sSelectStatement &= "         						 WHERE	StateWicId				 =	 IA.StateWicId" & vbCrLf
                sSelectStatement &= "         				 )" & vbCrLf
                ' This inner join follows the left join, so a member with no adjunctive item on
                ' that latest date has a NULL AdjunctiveId, matches nothing here and drops out.
                ' The DPE counts therefore cover only members with at least one item.
                sSelectStatement &= "         		JOIN		AdjunctiveIncomeEligibility		 AI	 ON	 AI.AdjunctiveId			=	IA.AdjunctiveId " & vbCrLf
                ' Agency and service site are inner joins here, so enrollments whose agency or
                ' site row is missing are not counted, unlike in the income profile's left joins.
                sSelectStatement &= "                JOIN		Agency							 A	 ON	 CE.AgencyId				=	A.AgencyId " & vbCrLf
                sSelectStatement &= "                JOIN		ServiceSite						 S	 ON	 CE.ServiceSiteID		    =	S.ServiceSiteID " & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.AgencyId			    =	S.AgencyId  " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "         		ORDER BY  CE.AGENCYID" & vbCrLf
                sSelectStatement &= "         				, CE.SERVICESITEID " & vbCrLf
                sSelectStatement &= "         				, M.WICSTATUS " & vbCrLf
                sSelectStatement &= "         				, M.STATEWICID" & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                ' Each pass's closing text: pass 1 groups its base rows directly, while passes 2
                ' to 4 first close V and then group it at their own level.
                Select Case ictr

                    Case 1
                        ' Pass 1 groups the base join rows by agency, clinic and status, which are
                        ' the groups COUNT(Distinct M.StateWicID) counts within.
                        sSelectStatement &= "                 GROUP BY CE.AgencyID, A.Name, CE.ServiceSiteID, S.ServiceSiteName, M.WicStatus						 " & vbCrLf
                    Case 2
                        sSelectStatement &= "         		) V" & vbCrLf
                        ' Pass 2 closes V and groups per clinic, status and DPE item.
                        sSelectStatement &= "           GROUP BY AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, WicStatusDescription, SortOrder, DPEID, DPENAME						 " & vbCrLf
                    Case 3
                        sSelectStatement &= "         		) V" & vbCrLf
                        ' Pass 3 drops the clinic from the grouping, so rows from different
                        ' clinics of one agency merge into one row per status and DPE item.
                        sSelectStatement &= "           GROUP BY AgencyID, AgencyName, WicStatusDescription, SortOrder, DPEID, DPENAME						 " & vbCrLf
                    Case 4
                        sSelectStatement &= "         		) V" & vbCrLf
                        ' Pass 4 groups only by status and DPE item, merging every agency and
                        ' clinic.
                        sSelectStatement &= "           GROUP BY WicStatusDescription, SortOrder, DPEID, DPENAME						 " & vbCrLf
                End Select
            Next

            ' Ordinal ORDER BY on the first six columns: RecordID, StateName, the agency pair and
            ' the clinic pair. Because RecordID text comes first, all AgencyTotal rows come before
            ' ClinicTotal, DistinctTotal and StateTotal rows, and each group is ordered by
            ' location within.
            sSelectStatement &= "           ORDER BY 1, 2, 3, 4, 5, 6 " & vbCrLf


            Dim odsResult As New DataSet
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Builds the same four-pass DPE layout as GetDPEDataSet, but with one column per adjunctive
    ''' program instead of one row per item. Each pass has sixteen columns: six identifying columns,
    ''' DistinctTotal, the status description, its sort key and seven program counts. Pass ranges
    ''' per ReportBy match GetDPEDataSet.
    ''' </summary>
    Private Function GetDPEDataSet_OLD() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer

        Try

            Select Case Me.ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 3
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 4
            End Select

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                If ictr = iFrom Then
                    sSelectStatement &= "         SELECT          "
                Else
                    sSelectStatement &= "  UNION ALL" & vbCrLf
                    sSelectStatement &= "        SELECT "
                End If
                Select Case ictr
                    Case 1
                        sSelectStatement &= "DISTINCT" & vbCrLf
                        sSelectStatement &= "                         'DistinctTotal'                                                    AS  RecordID" & vbCrLf
                        sSelectStatement &= "                        ,'" & Replace(Me.StateName, "'", "''") & "'                                                        AS  StateName" & vbCrLf
                        sSelectStatement &= "                        ,CE.AgencyID                                                        AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "                        ,A.Name                                                             AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "                        ,CE.ServiceSiteID                                                   AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "                        ,S.ServiceSiteName                                                  AS  LocalClinicDesc" & vbCrLf
                        ' In this layout DistinctTotal sits right after the location columns in
                        ' every pass, so later ordinal positions differ from GetDPEDataSet's.
                        sSelectStatement &= "                        ,COUNT(Distinct M.StateWicID)                                       AS  DistinctTotal" & vbCrLf
                    Case 2
                        sSelectStatement &= " 'ClinicTotal'                                                            	AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,AgencyID                                                                 	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,AgencyName                                                               	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,ServiceSiteID                                                            	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,ServiceSiteName                                                          	AS  LocalClinicDesc" & vbCrLf
                        sSelectStatement &= "               ,COUNT(Distinct V.StateWicID)                                                 AS  DistinctTotal" & vbCrLf
                    Case 3
                        sSelectStatement &= "'AgencyTotal'                                                                AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,AgencyID                                                                 	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,AgencyName                                                               	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicDesc" & vbCrLf
                        sSelectStatement &= "               ,COUNT(Distinct V.StateWicID)                                                 AS  DistinctTotal" & vbCrLf
                    Case 4
                        sSelectStatement &= " 'StateTotal'                                                             	AS  RecordID" & vbCrLf
                        sSelectStatement &= "               ,'" & Replace(Me.StateName, "'", "''") & "'                                                              	AS  StateName" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalAgencyID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalAgencyDesc" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicID" & vbCrLf
                        sSelectStatement &= "               ,'ZZ'                                                                     	AS  LocalClinicDesc" & vbCrLf
                        sSelectStatement &= "               ,COUNT(Distinct V.StateWicID)                                                 AS  DistinctTotal" & vbCrLf
                End Select
                ' Pass 1 reports only the distinct member count. Every program column is the
                ' constant 0, so the row width matches passes 2 to 4.
                If ictr = 1 Then
                    sSelectStatement &= "         				 /*-- WIC Type information.*/" & vbCrLf
                    sSelectStatement &= "         			    , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN 'PostPartum BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN 'PostPartum Non-BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN 'Pregnant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN 'Infant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN 'Child'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	WICStatusDesc" & vbCrLf
                    sSelectStatement &= "         			     /*-- Report requires a special sort order which is not possible by either ASC/DESC*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN '2'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN '3'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN '1'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN '4'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN '5'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	SORTORDER" & vbCrLf
                    sSelectStatement &= "         				 /*-- FS - FoodStamps*/" & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	FS" & vbCrLf
                    sSelectStatement &= "         				  /*-- MFIP - TANF*/" & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	MFIP" & vbCrLf
                    sSelectStatement &= "         				  /*-- MA - Medicaid*/" & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	MA" & vbCrLf
                    sSelectStatement &= "         				  /*-- FUELA - Fuel Assistance*/" & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	FUELA" & vbCrLf
                    sSelectStatement &= "         				  /*-- SSI - */ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	SSI" & vbCrLf
                    sSelectStatement &= "         				  /*-- SCHML - School Meals*/ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	SCHML" & vbCrLf
                    sSelectStatement &= "         				  /*-- HDSTR - Head Start*/ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	HDSTR" & vbCrLf
                ElseIf ictr = 2 Or ictr = 3 Or ictr = 4 Then
                    ' Passes 2 to 4 sum the per-row program flags of V, so each column counts the
                    ' rows of V whose item had that program id.
                    sSelectStatement &= "               ,WicStatusDescription                                                		AS  WICStatusDesc" & vbCrLf
                    sSelectStatement &= "               ,SortOrder                                                           		AS  SortOrder" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(FS) 														    		AS	FS" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(MFIP) 														    		AS	MFIP" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(MA) 													        		AS	MA" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(FUELA) 													        		AS	FUELA" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(SSI) 													        		AS	SSI" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(SCHML) 													        		AS	SCHML" & vbCrLf
                    sSelectStatement &= "         	   ,SUM(HDSTR) 												            		AS	HDSTR" & vbCrLf
                    sSelectStatement &= "            FROM (" & vbCrLf
                    sSelectStatement &= "         		 SELECT DISTINCT" & vbCrLf
                    sSelectStatement &= "         			    M.StateWICID" & vbCrLf
                    sSelectStatement &= "         			   ,CE.AgencyID" & vbCrLf
                    sSelectStatement &= "         			   ,A.Name 																AS	AGENCYNAME" & vbCrLf
                    sSelectStatement &= "         			   ,CE.ServiceSiteID" & vbCrLf
                    sSelectStatement &= "         			   ,S.ServiceSiteName" & vbCrLf
                    sSelectStatement &= "         			   ,M.WICStatus" & vbCrLf
                    sSelectStatement &= "         				 /*-- WIC Type information.*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN 'PostPartum BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN 'PostPartum Non-BF'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN 'Pregnant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN 'Infant'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN 'Child'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	WicStatusDescription" & vbCrLf
                    sSelectStatement &= "         			     /*-- Report requires a special sort order which is not possible by either ASC/DESC*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE M.WicStatus" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'B' THEN '2'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'N' THEN '3'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'P' THEN '1'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'I' THEN '4'" & vbCrLf
                    sSelectStatement &= "         					  WHEN 'C' THEN '5'" & vbCrLf
                    sSelectStatement &= "         					  ELSE ''" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	SortOrder" & vbCrLf
                    sSelectStatement &= "         				 /*-- FS - FoodStamps*/" & vbCrLf
                    ' V's DISTINCT includes the flag columns, so a member whose latest screen has
                    ' items with ids 1 and 3 yields two V rows, one with FS = 1 and one with MA =
                    ' 1. That member adds 1 to each sum, while COUNT(Distinct) still counts them
                    ' once.
                    sSelectStatement &= "         			   , CASE WHEN IA.AdjunctiveId	                                        =   1" & vbCrLf
                    sSelectStatement &= "         					  THEN 1	" & vbCrLf
                    sSelectStatement &= "         					  ELSE 0" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	FS" & vbCrLf
                    sSelectStatement &= "         				  /*-- MFIP - TANF*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE WHEN IA.AdjunctiveId	                                        =   2" & vbCrLf
                    sSelectStatement &= "         					  THEN 1	" & vbCrLf
                    sSelectStatement &= "         					  ELSE 0" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	MFIP" & vbCrLf
                    sSelectStatement &= "         				  /*-- MA - Medicaid*/" & vbCrLf
                    sSelectStatement &= "         			   , CASE WHEN IA.AdjunctiveId	                                        =   3" & vbCrLf
                    sSelectStatement &= "         					  THEN 1	" & vbCrLf
                    sSelectStatement &= "         					  ELSE 0" & vbCrLf
                    sSelectStatement &= "         				 END 																AS	MA" & vbCrLf
                    sSelectStatement &= "         				  /*-- FUELA - Fuel Assistance*/" & vbCrLf
                    ' The remaining four program columns are fixed at 0 here and in pass 1, so
                    ' their sums are always 0.
                    sSelectStatement &= "         			   , 0   																AS	FUELA" & vbCrLf
                    sSelectStatement &= "         				  /*-- SSI - */ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	SSI" & vbCrLf
                    sSelectStatement &= "         				  /*-- SCHML - School Meals*/ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	SCHML" & vbCrLf
                    sSelectStatement &= "         				  /*-- HDSTR - Head Start*/ " & vbCrLf
                    sSelectStatement &= "         			   , 0   																AS	HDSTR" & vbCrLf
                End If

                ' Same join chain as GetDPEDataSet: month and program filter, latest
                ' certification, latest adjunctive items, then agency and site as inner joins.
                sSelectStatement &= "         		 FROM		Member M " & vbCrLf
                sSelectStatement &= "                 JOIN		CaseLoadCountEnrollment			CE	ON	M.StateWicID			=	CE.StateWicID" & vbCrLf
                sSelectStatement &= "        												        AND CE.ParticipationCYM		=	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "        														AND	CE.ProgramCode			=	'0'" & vbCrLf
                sSelectStatement &= "        		 JOIN		CaseLoadCount					CC  ON	CE.StateWicId			=	CC.StateWicId" & vbCrLf
                sSelectStatement &= "        														AND CE.ParticipationCYM		=	CC.ParticipationCYM  " & vbCrLf
                sSelectStatement &= "        														AND	CE.ProgramCode			=	CC.ProgramCode    " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "        														AND CE.AgencyId				=	CC.AgencyId  " & vbCrLf
                sSelectStatement &= "        														AND CE.ServiceSiteID		=	CC.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "                 JOIN   (   /* Get the last Valid Cert of every StateWICID in that month */" & vbCrLf
                sSelectStatement &= "                             SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                        /*MAX(CertificationID)     AS LastCertID*/" & vbCrLf
                sSelectStatement &= "                                        MAX(CertEffectiveDate)     AS CertEffectiveDate" & vbCrLf
                sSelectStatement &= "                             FROM       CertContact" & vbCrLf
                sSelectStatement &= "                             WHERE      CertEffectiveDate    <=  '" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "                             AND        CertEndDate          >=  '" & Me.mMonthStartDate & "'/*" & vbCrLf
                sSelectStatement &= "                             AND        (CertTermDate        >   '" & Me.mMonthStartDate & "' OR CertTermDate       IS NULL)" & vbCrLf
                sSelectStatement &= "                             AND        (CertIneligibleDate  >   '" & Me.mMonthStartDate & "' OR CertIneligibleDate IS NULL)*/" & vbCrLf
                sSelectStatement &= "                             GROUP BY   StateWICID" & vbCrLf
                sSelectStatement &= "                      )                                      LC  ON  CE.StateWICID           =   LC.StateWICID" & vbCrLf
                sSelectStatement &= "                 JOIN        CertContact                     C   ON   C.CertEffectiveDate    =   LC.CertEffectiveDate" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.StateWicId           =	LC.StateWicId" & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "                 JOIN       CertContact                      C   ON	CE.StateWicId			=	C.StateWicId " & vbCrLf
                sSelectStatement &= "         		 		        				                 AND C.CertEffectiveDate	<=	'" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.CertEndDate		    >=	'" & Me.mMonthStartDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.AgencyId			=	C.AgencyId  " & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.ServiceSiteID		=	C.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "         				/*--Taking only the most recent income entry since we have multiple primary keys in income contact table.*/" & vbCrLf
                sSelectStatement &= "         		LEFT JOIN   IncomecontactAdjunctiveItem      IA	 ON  IA.StateWicId			=	CE.StateWicId " & vbCrLf
                sSelectStatement &= "         														 AND IA.ScreenDate			=	(		" & vbCrLf
                sSelectStatement &= "           						SELECT	MAX(ScreenDate)" & vbCrLf
                sSelectStatement &= "         						  FROM	IncomecontactAdjunctiveItem" & vbCrLf
                sSelectStatement &= "         						 WHERE	StateWicId				 =	 IA.StateWicId" & vbCrLf
                sSelectStatement &= "         				 )" & vbCrLf
                sSelectStatement &= "         		JOIN		AdjunctiveIncomeEligibility		 AI	 ON	 AI.AdjunctiveId			=	IA.AdjunctiveId " & vbCrLf
                sSelectStatement &= "                 JOIN		Agency							 A	 ON	 CE.AgencyId				=	A.AgencyId " & vbCrLf
                sSelectStatement &= "                 JOIN		ServiceSite						 S	 ON	 CE.ServiceSiteID		    =	S.ServiceSiteID " & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.AgencyId			    =	S.AgencyId  " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "         		ORDER BY  CE.AGENCYID" & vbCrLf
                sSelectStatement &= "         				, CE.SERVICESITEID " & vbCrLf
                sSelectStatement &= "         				, M.WICSTATUS " & vbCrLf
                sSelectStatement &= "         				, M.STATEWICID" & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                ' GROUP BY per pass: pass 1 over base rows by location and status; passes 2, 3 and
                ' 4 over V by clinic, by agency and state-wide.
                Select Case ictr

                    Case 1
                        sSelectStatement &= "                 GROUP BY CE.AgencyID, A.Name, CE.ServiceSiteID, S.ServiceSiteName, M.WicStatus						 " & vbCrLf
                    Case 2
                        sSelectStatement &= "         		) V" & vbCrLf
                        sSelectStatement &= "           GROUP BY AgencyID, AgencyName, ServiceSiteID, ServiceSiteName, WicStatusDescription, SortOrder						 " & vbCrLf
                    Case 3
                        sSelectStatement &= "         		) V" & vbCrLf
                        sSelectStatement &= "           GROUP BY AgencyID, AgencyName, WicStatusDescription, SortOrder						 " & vbCrLf
                    Case 4
                        sSelectStatement &= "         		) V" & vbCrLf
                        sSelectStatement &= "           GROUP BY WicStatusDescription, SortOrder						 " & vbCrLf
                End Select
            Next

            ' Same ordinal ordering as GetDPEDataSet; positions 1 to 6 are RecordID, StateName and
            ' the four location columns here too.
            sSelectStatement &= "           ORDER BY 1, 2, 3, 4, 5, 6 " & vbCrLf


            Dim odsResult As New DataSet
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Builds infant and child risk factor counts with age brackets. Passes 1 and 2 (per-clinic
    ''' risk factors and clinic distinct totals) are stacked inside a derived table B, which is left
    ''' joined to every agency and service site so clinics without data still appear. Passes 3 to 5
    ''' (agency distinct totals, state per risk factor, state distinct totals) are appended with
    ''' UNION ALL after that outer query. B's rows have eighteen columns; the outer query and the
    ''' later passes have twenty-one.
    ''' </summary>
    Private Function GetInfantChildRiskFactorDataSet() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer
        Dim dLastMonthDate As DateTime

        Dim d12Mths As DateTime
        Dim d1218 As DateTime
        Dim d1824 As DateTime
        Dim d2430 As DateTime
        Dim d3036 As DateTime
        Dim d3648 As DateTime
        Dim d4860 As DateTime
        Dim dMonthEndDate As DateTime
        Dim dMonthStartDate As DateTime

        Dim s12Mths As String
        Dim s1218 As String
        Dim s1824 As String
        Dim s2430 As String
        Dim s3036 As String
        Dim s3648 As String
        Dim s4860 As String


        Try

            dLastMonthDate = CDate(msCurr_CCYYMM.Substring(4) & "/1/" & msCurr_CCYYMM.Substring(0, 4))
            dLastMonthDate = DateAdd(DateInterval.Month, 1, dLastMonthDate)
            dLastMonthDate = DateAdd(DateInterval.Day, -1, dLastMonthDate)

            dMonthStartDate = mMonthStartDate
            dMonthEndDate = mMonthEndDate

            '-- Calculate age brackets
            '-- 12 Months
            d12Mths = DateAdd(DateInterval.Month, -12, dMonthEndDate)
            ' ToShortDateString formats with the current culture, and the SQL compares that text
            ' with DATEOFBIRTH cast to DATETIME, so the server has to read that format as a date.
            s12Mths = d12Mths.ToShortDateString
            '-- 12.5 to 17.5 Months
            d1218 = DateAdd(DateInterval.Month, -18, dMonthEndDate)
            s1218 = d1218.ToShortDateString
            '-- 18.5 to 23.5 Months
            d1824 = DateAdd(DateInterval.Month, -24, dMonthEndDate)
            s1824 = d1824.ToShortDateString
            '-- 24 to 30 Months
            d2430 = DateAdd(DateInterval.Month, -30, dMonthEndDate)
            s2430 = d2430.ToShortDateString
            '-- 30.5 to 35.5 Months
            d3036 = DateAdd(DateInterval.Month, -36, dMonthEndDate)
            s3036 = d3036.ToShortDateString
            '-- 36 to 47.5 Months
            d3648 = DateAdd(DateInterval.Month, -48, dMonthEndDate)
            s3648 = d3648.ToShortDateString
            '-- 48 to 59.5 months
            d4860 = DateAdd(DateInterval.Month, -60, dMonthEndDate)
            s4860 = d4860.ToShortDateString

            '-- Get Report By, need only when Agency Total is specifically requested
            Select Case ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 2
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 5
            End Select

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                '-- Build the UNION All
                If ictr = 1 Then
                    ' Pass 1 writes the outer query: every agency and its service sites, left
                    ' joined to derived table B and grouped back by site and B's risk factor
                    ' columns. The text is assigned here rather than appended, so the statement
                    ' begins at this point.
                    sSelectStatement = "         SELECT DISTINCT  " & vbCrLf
                    sSelectStatement &= "                '" & Replace(Me.StateName, "'", "''") & "'                                                                                                           AS StateName," & vbCrLf
                    sSelectStatement &= "                A.AgencyID                                                                                                            AS LocalAgencyID," & vbCrLf
                    sSelectStatement &= "                A.Name                                                                                                                AS LocalAgencyDesc," & vbCrLf
                    sSelectStatement &= "                S1.SERVICESITEID                                                                                                      AS LocalClinicID," & vbCrLf
                    sSelectStatement &= "                S1.SERVICESITENAME                                                                                                    AS LocalClinicDesc," & vbCrLf
                    sSelectStatement &= "                /*" & vbCrLf
                    sSelectStatement &= "                B.WICSTATUSDESCRIPTION                                                                                                AS WICStatusDesc," & vbCrLf
                    sSelectStatement &= "                B.CERTWICSTATUS                                                                                                       AS WICStatus," & vbCrLf
                    sSelectStatement &= "                */" & vbCrLf
                    ' A site with no B rows still produces one row, with RiskFactor '0', a NULL
                    ' description and NULL sums. The left join yields NULLs, and ISNULL replaces
                    ' only the id.
                    sSelectStatement &= "                ISNULL(B.RISKFACTORID, '0')                                                                                           AS RiskFactor," & vbCrLf
                    sSelectStatement &= "                B.RISKFACTORDESCRIPTION                                                                                               AS RiskFactorDesc," & vbCrLf
                    sSelectStatement &= "                B.DIV                                                                                                                 AS DIV," & vbCrLf
                    sSelectStatement &= "                /*" & vbCrLf
                    sSelectStatement &= "                B.STATEWICID                                                                                                          AS StateWICID," & vbCrLf
                    sSelectStatement &= "                */" & vbCrLf
                    sSelectStatement &= "                SUM(B.InfantCount)                                                                                                    AS InfantCount," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child12Count)                                                                                                   AS Child12Count," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child13Count)                                                                                                   AS Child13Count," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child25Count)                                                                                                   AS Child25Count," & vbCrLf
                    sSelectStatement &= "                SUM(B.Infant0012)                                                                                                     AS Age12Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child1217)                                                                                                      AS Age12To18Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child1823)                                                                                                      AS Age18To24Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child2429)                                                                                                      AS Age24To30Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child3035)                                                                                                      AS Age30To36Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child3647)                                                                                                      AS Age36To48Months," & vbCrLf
                    sSelectStatement &= "                SUM(B.Child4860)                                                                                                      AS Age48To60Months," & vbCrLf
                    ' AgencyRecCount counts the B rows in the group that carry a description, so a
                    ' site with no data gets 0; B's own rows never set this column.
                    sSelectStatement &= "                SUM(CASE WHEN B.RISKFACTORDESCRIPTION IS NULL THEN 0" & vbCrLf
                    sSelectStatement &= "                     ELSE 1 " & vbCrLf
                    sSelectStatement &= "                END)                                                                                                                  AS AgencyRecCount," & vbCrLf
                    ' Sums B's ReportTotal, which passes 1 and 2 always set to 0, so these rows
                    ' carry 0; ISNULL covers sites with no B rows.
                    sSelectStatement &= "                ISNULL(SUM(ReportTotal), '0')                                                                                         AS ReportTotal" & vbCrLf
                    ' Replace removes the period from "A.", leaving the alias A. The same idiom
                    ' writes the other table aliases below.
                    sSelectStatement &= "           FROM Agency                  " & Replace("A.", ".", "") & vbCrLf
                    sSelectStatement &= "           JOIN SERVICESITE             S1        ON      S1.AGENCYID      =       A.AGENCYID " & vbCrLf
                    ' B opens here and is closed only by pass 2's text, so pass 1 and pass 2 have
                    ' to run together for the parentheses to balance.
                    sSelectStatement &= "           LEFT JOIN    (" & vbCrLf
                    sSelectStatement &= "                  SELECT   " & vbCrLf
                Else
                    ' Passes 2 to 5 begin with UNION ALL. Pass 2's SELECT lands inside B; passes 3
                    ' to 5 come after B is closed and the outer GROUP BY is written, so they stack
                    ' onto the outer query.
                    If ictr = 2 Or ictr = 3 Or ictr = 4 Or ictr = 5 Then
                        sSelectStatement &= "           UNION ALL" & vbCrLf
                        sSelectStatement &= "                  SELECT   " & vbCrLf
                    End If
                End If

                ' Pass 1 inside B: clinic rows per risk factor, with that factor's status flag as
                ' DIV.
                If ictr = 1 Then
                    ' whether for Agency or for State report
                    sSelectStatement &= "                            I.AGENCYID                                                                                                AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                            I.SERVICESITEID                                                                                           AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                            I.SERVICESITENAME                                                                                         AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                            I.RISKFACTORID                                                                    						  AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                            I.RISKFACTORDESCRIPTION                                                                   				  AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                            I.DIVFlag                                                                   				              AS DIV," & vbCrLf
                ElseIf ictr = 2 Then
                    sSelectStatement &= "                            I.AGENCYID                                                                                                AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                            I.SERVICESITEID                                                                                           AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                            I.SERVICESITENAME                                                                                         AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                            '0'                                                                                                       AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                            'CLINIC DISTINCT TOTALS'                                                                                  AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                   				                     AS DIV," & vbCrLf
                ElseIf ictr = 3 Then
                    sSelectStatement &= "                            '" & Replace(Me.StateName, "'", "''") & "'                                                                                                           AS StateName," & vbCrLf
                    sSelectStatement &= "                            I.AGENCYID                                                                                                AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS LocalAgencyDesc," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                            '0'                                                                                                       AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                            'AGENCY DISTINCT TOTALS'                                                                                  AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                   				                     AS DIV," & vbCrLf
                ElseIf ictr = 4 Then
                    sSelectStatement &= "                            '" & Replace(Me.StateName, "'", "''") & "'                                                                                                           AS StateName," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS LocalAgencyDesc," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                            I.RISKFACTORID                                                                    						   AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                            I.RISKFACTORDESCRIPTION                                                                                   AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                            I.DIVFlag                                                                   				              AS DIV," & vbCrLf
                ElseIf ictr = 5 Then
                    sSelectStatement &= "                            '" & Replace(Me.StateName, "'", "''") & "'                                                                                                           AS StateName," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS LocalAgencyDesc," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                                                      AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                            '0'                                                                                                       AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                            'STATE DISTINCT TOTALS'                                                                                   AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                            'ZZ'                                                                   				                     AS DIV," & vbCrLf
                End If

                sSelectStatement &= "/*                            SUM(CASE WHEN I.WICSTATUS = 'I' THEN 1 ELSE 0 END)	                                            AS InfantCount,*/" & vbCrLf
                ' InfantCount and Infant0012 use the same test, a birth date after the 12-month
                ' cut-off, so they always hold equal values.
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s12Mths & "' THEN 1 ELSE 0 END)                 		  AS InfantCount," & vbCrLf
                sSelectStatement &= "/*                            SUM(CASE WHEN I.WICSTATUS = 'C' THEN 1 ELSE 0 END)	                                            AS ChildCount,*/" & vbCrLf
                sSelectStatement &= "/*                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s12Mths & "' THEN 1 ELSE 0 END)                 		  AS ChildCount,*/" & vbCrLf

                ' Child12Count covers members at least 12 months old (born on or before the
                ' 12-month cut-off) and born after the 24-month cut-off.
                sSelectStatement &= "                            SUM(CASE WHEN (CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s12Mths & "'" & vbCrLf
                sSelectStatement &= "                                      AND  CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s1824 & "') THEN 1 ELSE 0 END)                 		  AS Child12Count," & vbCrLf
                ' Child13Count widens that range to births after the 36-month cut-off, so it
                ' includes everyone in Child12Count.
                sSelectStatement &= "                            SUM(CASE WHEN (CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s12Mths & "'" & vbCrLf
                sSelectStatement &= "                                      AND  CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s3036 & "') THEN 1 ELSE 0 END)                 		  AS Child13Count," & vbCrLf
                ' Child25Count covers births on or before the 24-month cut-off, with no upper age
                ' limit.
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s1824 & "' THEN 1 ELSE 0 END)                 		  AS Child25Count," & vbCrLf

                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s12Mths & "' THEN 1 ELSE 0 END)  						  AS Infant0012," & vbCrLf
                ' The seven bracket columns from Infant0012 to Child4860 chain the cut-offs, each
                ' with one bound exclusive and the other inclusive. Each member row with a birth
                ' date therefore counts in exactly one of them, and a NULL birth date counts in
                ' none. For example, a child born exactly on the 18-month cut-off falls in
                ' Child1823, not Child1217.
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s12Mths & "'" & vbCrLf
                sSelectStatement &= "                                  AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s1218 & "' THEN 1 ELSE 0 END)      						  AS Child1217," & vbCrLf
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s1218 & "'" & vbCrLf
                sSelectStatement &= "                                  AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s1824 & "' THEN 1 ELSE 0 END)      						  AS Child1823," & vbCrLf
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s1824 & "'" & vbCrLf
                sSelectStatement &= "                                  AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s2430 & "' THEN 1 ELSE 0 END)      						  AS Child2429," & vbCrLf
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s2430 & "'" & vbCrLf
                sSelectStatement &= "                                  AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s3036 & "' THEN 1 ELSE 0 END)      						  AS Child3035," & vbCrLf
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s3036 & "'" & vbCrLf
                sSelectStatement &= "                                  AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s3648 & "' THEN 1 ELSE 0 END)      						  AS Child3647," & vbCrLf
                ' Child4860 has no lower bound, so any birth on or before the 48-month cut-off
                ' lands here, however old the member is.
                sSelectStatement &= "                            SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s3648 & "' THEN 1 ELSE 0 END)      					  AS Child4860," & vbCrLf

                ' The trailing columns differ by level. Passes 1 and 2 sit in B and end with
                ' ReportTotal alone (eighteen columns); passes 3 and 5 add AgencyRecCount as 0 to
                ' reach the outer twenty-one.
                If ictr = 1 Or ictr = 2 Or ictr = 3 Or ictr = 5 Then
                    If ictr = 3 Or ictr = 5 Then
                        sSelectStatement &= "                      0                                                                                                               AS AgencyRecCount," & vbCrLf
                    End If
                    sSelectStatement &= "                      0                                                                                                               AS ReportTotal" & vbCrLf
                ElseIf ictr = 4 Then
                    sSelectStatement &= "                      0                                                                                                               AS AgencyRecCount," & vbCrLf
                    sSelectStatement &= "                      COUNT(I.STATEWICID)                                                                                        AS ReportTotal" & vbCrLf
                End If

                '-- Count of agency total
                ' NOTE - positioned count must be the last column defined in the select clause

                sSelectStatement &= "                      FROM" & vbCrLf
                '-- SubQuery to return distinct StateWICIDs from proper Agency/SiteServices and each of WICStatus '', Infant and Child.
                '-- One StateWicID can have both Infant and Child combination but they are divided by WIC Type they are in Child Section and Infant Section.
                sSelectStatement &= "                           (" & vbCrLf
                ' Inner set I: one row per distinct combination of the columns chosen for the
                ' pass, drawn from infant and child enrollments in the month.
                sSelectStatement &= "                             SELECT DISTINCT" & vbCrLf
                ' Location columns are included only for passes that report by clinic or agency.
                ' Passes 4 and 5 leave them out, so a member counts once state-wide.
                If ictr = 1 Or ictr = 2 Or ictr = 3 Then
                    sSelectStatement &= "                                    CE.AGENCYID," & vbCrLf
                    sSelectStatement &= "                                    CE.SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                                    S.SERVICESITENAME," & vbCrLf
                End If
                sSelectStatement &= "                                    M.STATEWICID," & vbCrLf
                sSelectStatement &= "                                    M.DATEOFBIRTH," & vbCrLf

                ' Passes 1 and 4 keep the risk factor, so a member with three risk factors appears
                ' three times in I, once under each.
                If ictr = 1 Or ictr = 4 Then
                    sSelectStatement &= "                                    CE.WICSTATUS                                                                                     AS WICSTATUS," & vbCrLf
                    sSelectStatement &= "                                    RR.RISKFACTORID                                                                                  AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                                    RR.[DESCRIPTION]                                                                                 AS RISKFACTORDESCRIPTION," & vbCrLf
                    ' DIVFlag reflects which statuses the reference table lists for the factor:
                    ' 'I,C' when both infant and child entries exist, otherwise 'I' or 'C',
                    ' otherwise empty.
                    sSelectStatement &= "                                     CASE" & vbCrLf
                    sSelectStatement &= "                 					    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'I')" & vbCrLf
                    sSelectStatement &= "                 					     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'C')" & vbCrLf
                    sSelectStatement &= "                 					    THEN 'I,C'" & vbCrLf
                    sSelectStatement &= "                 					    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'I')" & vbCrLf
                    sSelectStatement &= "                 					    THEN 'I'" & vbCrLf
                    sSelectStatement &= "                 					    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'C')" & vbCrLf
                    sSelectStatement &= "                 					    THEN 'C'" & vbCrLf
                    sSelectStatement &= "                                         ELSE ''" & vbCrLf
                    sSelectStatement &= "                 				    END																									             AS DIVFlag" & vbCrLf
                ElseIf ictr = 2 Or ictr = 3 Or ictr = 5 Then
                    sSelectStatement &= "                                    CE.WICSTATUS                                                                                     AS WICSTATUS" & vbCrLf
                End If
                sSelectStatement &= "         		              FROM	Member        " & Replace("M.", ".", "") & vbCrLf
                sSelectStatement &= "                              JOIN	CaseLoadCountEnrollment    " & Replace("CE.", ".", "") & "	ON	M.StateWicID			 =	CE.StateWicID" & vbCrLf
                sSelectStatement &= "                                                                    AND	CE.WicStatus	         IN  ('I', 'C')" & vbCrLf
                sSelectStatement &= "        					            							AND CE.ParticipationCYM	     =	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "        					            							AND	CE.ProgramCode		     =	'0'" & vbCrLf
                ' A CaseLoadCount row for the same member, month and program is required, but its
                ' reported-this-month flag is not checked.
                sSelectStatement &= "        	                  JOIN	CaseLoadCount			   " & Replace("CC.", ".", "") & "	ON	CE.StateWicId			 =	CC.StateWicId" & vbCrLf
                sSelectStatement &= "        					            							AND CE.ParticipationCYM	     =	CC.ParticipationCYM  " & vbCrLf
                sSelectStatement &= "        					            							AND	CE.ProgramCode		     =	CC.ProgramCode    " & vbCrLf
                ' ServiceSite is joined only when its name is selected, and as an inner join it
                ' drops enrollments whose site row is missing.
                If ictr = 1 Or ictr = 2 Or ictr = 3 Then
                    sSelectStatement &= "                              JOIN	ServiceSite				   " & Replace("S.", ".", "") & "	ON	S.ServiceSiteID			 =	CE.ServiceSiteID " & vbCrLf
                    sSelectStatement &= "               			        				                    AND S.AgencyId			     =	CE.AgencyId  " & vbCrLf
                    sSelectStatement &= "         		/*		 " & vbCrLf
                    sSelectStatement &= "        					            							AND CE.ServiceSiteID		 =	CC.ServiceSiteID  " & vbCrLf
                    sSelectStatement &= "        					            							AND CE.AgencyId			     =	CC.AgencyId  " & vbCrLf
                    sSelectStatement &= "         		*/		 " & vbCrLf
                End If

                sSelectStatement &= "                              JOIN   (   /* Get the last Valid Cert of every StateWICID in that month */" & vbCrLf
                sSelectStatement &= "                                         SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                                    /*MAX(CertificationID)     AS LastCertID*/" & vbCrLf
                sSelectStatement &= "                                                    MAX(CertEffectiveDate)     AS CertEffectiveDate" & vbCrLf
                sSelectStatement &= "                                         FROM       CertContact" & vbCrLf
                sSelectStatement &= "                                         WHERE      CertEffectiveDate    <=  '" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "                                         AND        CertEndDate          >=  '" & Me.mMonthStartDate & "'/*" & vbCrLf
                sSelectStatement &= "                                         AND        (CertTermDate        >   '" & Me.mMonthStartDate & "' OR CertTermDate       IS NULL)" & vbCrLf
                sSelectStatement &= "                                         AND        (CertIneligibleDate  >   '" & Me.mMonthStartDate & "' OR CertIneligibleDate IS NULL)*/" & vbCrLf
                sSelectStatement &= "                                         GROUP BY   StateWICID" & vbCrLf
                sSelectStatement &= "                                     )                                      LC  ON  CE.StateWICID           =   LC.StateWICID" & vbCrLf
                ' Joins back on member and that date to reach the certification, which the
                ' RiskFactor join below needs.
                sSelectStatement &= "                              JOIN        CertContact                     C   ON   C.CertEffectiveDate    =   LC.CertEffectiveDate" & vbCrLf
                sSelectStatement &= "               			        				                              AND C.StateWicId           =	LC.StateWicId" & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "                              JOIN   CertContact				  " & Replace("C.", ".", "") & "	ON	CE.StateWicId			    =	C.StateWicId " & vbCrLf
                sSelectStatement &= "               			        				                    AND C.CertEffectiveDate	        <=	'" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                    AND C.CertEndDate		        >=	'" & Me.mMonthStartDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                    AND CE.AgencyId			        =	C.AgencyId  " & vbCrLf
                sSelectStatement &= "        					            							AND CE.ServiceSiteID		    =	C.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "                              JOIN  RiskFactor                 " & Replace("R.", ".", "") & "	ON   C.CERTIFICATIONID          = R.CERTIFICATIONID" & vbCrLf
                sSelectStatement &= "                              JOIN  RiskFactorReference        " & Replace("RR.", ".", "") & "	ON   R.RISKFACTORID             = RR.RISKFACTORID" & vbCrLf
                sSelectStatement &= "               			        				                    AND R.AGECATEGORYID             = RR.AGECATEGORYID" & vbCrLf
                sSelectStatement &= "               			        				                    AND R.WICSTATUS                 = RR.WICSTATUS" & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "                              LEFT  JOIN  RiskFactor           " & Replace("R.", ".", "") & "	ON  C.CERTIFICATIONID           = R.CERTIFICATIONID" & vbCrLf
                ' DISTINCT over the reference table keeps duplicated reference rows from
                ' multiplying member rows in the join.
                sSelectStatement &= "                              JOIN       (SELECT DISTINCT" & vbCrLf
                sSelectStatement &= "                                                  RiskFactorID," & vbCrLf
                sSelectStatement &= "                                                  AgeCategoryID," & vbCrLf
                sSelectStatement &= "                                                  WICStatus," & vbCrLf
                sSelectStatement &= "                                                  Description" & vbCrLf
                sSelectStatement &= "                                           FROM   RiskFactorReference" & vbCrLf
                sSelectStatement &= "               			        		 )" & Replace("RR.", ".", "") & "	ON  R.RISKFACTORID                                  = RR.RISKFACTORID" & vbCrLf
                sSelectStatement &= "               			        				                    AND R.AGECATEGORYID             = RR.AGECATEGORYID" & vbCrLf
                sSelectStatement &= "               			        				                    AND R.WICSTATUS                 = RR.WICSTATUS" & vbCrLf
                sSelectStatement &= "                     ) I 	" & vbCrLf
                ' GROUP BY per pass: pass 1 by clinic and risk factor, pass 2 by clinic, pass 3 by
                ' agency and pass 4 by risk factor. Pass 5 has none and returns a single row.
                If ictr = 1 Then
                    ' whether for Agency or for State report
                    sSelectStatement &= "                     GROUP BY I.AGENCYID," & vbCrLf
                    sSelectStatement &= "                              I.SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                              I.SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                              I.RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                              I.RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                              I.DIVFlag" & vbCrLf
                ElseIf ictr = 2 Then
                    sSelectStatement &= "                     GROUP BY I.AGENCYID," & vbCrLf
                    sSelectStatement &= "                              I.SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                              I.SERVICESITENAME" & vbCrLf
                ElseIf ictr = 3 Then
                    sSelectStatement &= "                     GROUP BY I.AGENCYID" & vbCrLf

                ElseIf ictr = 4 Then
                    sSelectStatement &= "                     GROUP BY I.RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                              I.RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                              I.DIVFlag" & vbCrLf
                End If
                '-- Better get all of the areas rather than just those that had 
                If ictr = 2 Then
                    sSelectStatement &= "/*        ) B                  ON      B.AGENCYID       =       A.AGENCYID*/" & vbCrLf
                    sSelectStatement &= "        ) B                  ON   B.SERVICESITEID       =       S1.SERVICESITEID " & vbCrLf
                    sSelectStatement &= "				                AND	 B.AGENCYID			   =       A.AGENCYID" & vbCrLf
                    sSelectStatement &= "					            AND	 B.AGENCYID			   =       A.AGENCYID OR B.SERVICESITEID = 'ZZ'" & vbCrLf
                    sSelectStatement &= "GROUP BY A.AGENCYID," & vbCrLf
                    sSelectStatement &= "         A.NAME," & vbCrLf
                    sSelectStatement &= "         S1.SERVICESITEID," & vbCrLf
                    sSelectStatement &= "         S1.SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "         B.RISKFACTORID," & vbCrLf
                    sSelectStatement &= "         B.RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "         B.DIV" & vbCrLf
                End If

            Next
            ' Orders by state name, agency id and description, then clinic id and description.
            sSelectStatement &= "ORDER BY 1, 2, 3, 4, 5" & vbCrLf

            Dim odsResult As New DataSet
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Loads the infant and child risk factor section from stored procedure
    ''' uspSummaryStatistics_ICRF for the month-end date, into a new typed data set that is also
    ''' kept in mICDs.
    ''' </summary>
    Public Function GetInfantChildRiskFactors() As dsSummaryStatistics_ICRF
        Dim oSqlCmd As SqlCommand
        Dim oAdapter As New SqlDataAdapter

        mICDs = New dsSummaryStatistics_ICRF

        Try
            oSqlCmd = New SqlCommand("uspSummaryStatistics_ICRF", DBHelper.DatabaseConnection)
            With oSqlCmd
                .Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = mMonthEndDate

                .CommandType = CommandType.StoredProcedure
                .CommandTimeout = 1000
            End With

            With oAdapter
                .SelectCommand = oSqlCmd
                ' Fills the typed table directly, so result columns are matched into the schema
                ' the typed data set defines rather than into a new generic table.
                .Fill(mICDs.SummaryStatisticsSupplemental)
            End With

            ' Renames the first table to the shared section table name, the same as the other
            ' sections use.
            mICDs.Tables(0).TableName = "SummaryStatisticsSupplemental"

            Return mICDs

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes even during a transaction, as GetDPEProfile does.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Women risk factor section from stored procedure uspSummaryStatistics_WomenRF. It follows the
    ''' same pattern as GetDPEProfile: the month-end date goes in, and the first result set comes
    ''' back renamed.
    ''' </summary>
    Public Function GetWomenRiskFactors() As DataSet
        Dim oSqlCmd As SqlCommand
        Dim oAdapter As New SqlDataAdapter
        Dim oDSProgramsActivity As New DataSet

        Try
            oSqlCmd = New SqlCommand("uspSummaryStatistics_WomenRF", DBHelper.DatabaseConnection)
            With oSqlCmd
                .Parameters.Add("@LastOfMonth", SqlDbType.Date).Value = mMonthEndDate

                .CommandType = CommandType.StoredProcedure
                .CommandTimeout = 1000
            End With

            With oAdapter
                .SelectCommand = oSqlCmd
                .Fill(oDSProgramsActivity)
            End With

            oDSProgramsActivity.Tables(0).TableName = "SummaryStatisticsSupplemental"

            Return oDSProgramsActivity

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function


    ''' <summary>
    ''' Builds women risk factor counts in SQL. Up to five passes form a union V: per clinic and
    ''' risk factor (1), state-wide per risk factor (2), clinic distinct totals (3), agency distinct
    ''' totals (4) and one state distinct total (5). An outer query adds StateName and sums V by
    ''' location, risk factor and DIV. ByAgency runs passes 1 to 3, ByState pass 2, and
    ''' SelectAllOptions all five.
    ''' </summary>
    Private Function GetWomenRiskFactorDataSet() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer
        Dim dLastMonthDate As DateTime

        Dim d15Years As DateTime
        Dim d1517 As DateTime
        Dim d1835 As DateTime
        Dim dMonthEndDate As DateTime
        Dim dMonthStartDate As DateTime

        Dim s15Years As String
        Dim s1517 As String
        Dim s1835 As String

        Try

            dLastMonthDate = CDate(msCurr_CCYYMM.Substring(4) & "/1/" & msCurr_CCYYMM.Substring(0, 4))
            dLastMonthDate = DateAdd(DateInterval.Month, 1, dLastMonthDate)
            dLastMonthDate = DateAdd(DateInterval.Day, -1, dLastMonthDate)

            dMonthStartDate = mMonthStartDate
            dMonthEndDate = mMonthEndDate

            '-- Calculate age brackets
            '-- 15 Years
            d15Years = DateAdd(DateInterval.Year, -15, dMonthEndDate)
            s15Years = d15Years.ToShortDateString
            '-- 15 to 18 Years
            d1517 = DateAdd(DateInterval.Year, -18, dMonthEndDate)
            s1517 = d1517.ToShortDateString
            '-- 18 to 35 Years
            d1835 = DateAdd(DateInterval.Year, -35, dMonthEndDate)
            s1835 = d1835.ToShortDateString

            '-- Get Report By, need only when Agency Total is specifically requested
            Select Case ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 3
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 5
            End Select

            '-- SET #1 = Distinct
            sSelectStatement = "  SELECT" & vbCrLf
            sSelectStatement &= "         '" & Replace(Me.StateName, "'", "''") & "'                                                                                                         AS StateName," & vbCrLf
            sSelectStatement &= "         AGENCYID                                                                                                            AS LocalAgencyID," & vbCrLf
            sSelectStatement &= "         AGENCYNAME                                                                                                          AS LocalAgencyDesc," & vbCrLf
            sSelectStatement &= "         SERVICESITEID                                                                                                       AS LocalClinicID," & vbCrLf
            sSelectStatement &= "         SERVICESITENAME                                                                                                     AS LocalClinicDesc," & vbCrLf
            sSelectStatement &= "                /*" & vbCrLf
            sSelectStatement &= "         WICSTATUSDESCRIPTION                                                                                                AS WICStatusDesc," & vbCrLf
            sSelectStatement &= "         CERTWICSTATUS                                                                                                       AS WICStatus," & vbCrLf
            sSelectStatement &= "                */" & vbCrLf
            sSelectStatement &= "         RISKFACTORID                                                                                                        AS RiskFactor," & vbCrLf
            sSelectStatement &= "         RISKFACTORDESCRIPTION                                                                                               AS RiskFactorDesc," & vbCrLf
            sSelectStatement &= "         DIV                                                                                                                 AS DIV, " & vbCrLf
            sSelectStatement &= "         SUM(BFCount)                                                                                                        AS BFCount," & vbCrLf
            sSelectStatement &= "         SUM(NonBFCount)                                                                                                     AS NonBFCount," & vbCrLf
            sSelectStatement &= "         SUM(PregCount)                                                                                                      AS PregCount," & vbCrLf
            sSelectStatement &= "                /*" & vbCrLf
            sSelectStatement &= "         STATEWICID                                                                                                          AS StateWICID," & vbCrLf

            sSelectStatement &= "         0                                                                                                                   AS Age12Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age12To18Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age18To24Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age24To30Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age30To36Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age36To48Months," & vbCrLf
            sSelectStatement &= "         0                                                                                                                   AS Age48To60Months," & vbCrLf
            sSelectStatement &= "                */" & vbCrLf

            sSelectStatement &= "         SUM(WomenLt15)                                                                                                      AS Age15Years," & vbCrLf
            sSelectStatement &= "         SUM(Women1517)                                                                                                      AS Age15To18Years," & vbCrLf
            sSelectStatement &= "         SUM(Women1834)                                                                                                      AS Age18To35Years," & vbCrLf
            sSelectStatement &= "         SUM(WomenGt35)                                                                                                      AS Age35Years," & vbCrLf
            sSelectStatement &= "         SUM(ReportTotal)                                                                                                    AS ReportTotal" & vbCrLf
            sSelectStatement &= "FROM    (" & vbCrLf

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                '-- Build the UNION All
                If ictr = iFrom Then
                    sSelectStatement &= "             SELECT DISTINCT" & vbCrLf
                Else
                    sSelectStatement &= "  UNION ALL" & vbCrLf
                    sSelectStatement &= "SELECT DISTINCT  " & vbCrLf
                End If


                If ictr = 1 Or ictr = 2 Or ictr = 3 Or ictr = 4 Then
                    If ictr = 1 Or ictr = 3 Or ictr = 4 Then
                        ' whether for Agency or for State report
                        sSelectStatement &= "                     I.AgencyID                                                                     						 AS AGENCYID," & vbCrLf
                        sSelectStatement &= "                     I.AgencyName                                                                   				 		 AS AGENCYNAME," & vbCrLf
                    ElseIf ictr = 2 Then
                        sSelectStatement &= "                     'ZZ'                                                                         						AS AGENCYID," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                      							AS AGENCYNAME," & vbCrLf
                    End If
                    ' Pass 1: per clinic and risk factor, with the factor's status flag as DIV.
                    If ictr = 1 Then
                        ' whether for Agency or for State report
                        sSelectStatement &= "                     I.ServiceSiteID                                                                     					 AS SERVICESITEID," & vbCrLf
                        sSelectStatement &= "                     I.ServiceSiteName                                                                   				 	 AS SERVICESITENAME," & vbCrLf

                        sSelectStatement &= "                     I.RISKFACTORID                                                                                          AS RISKFACTORID," & vbCrLf
                        sSelectStatement &= "                     I.RISKFACTORDESCRIPTION                                                                                 AS RISKFACTORDESCRIPTION," & vbCrLf
                        sSelectStatement &= "                     I.DIVFlag                                                                                               AS DIV," & vbCrLf
                    ElseIf ictr = 2 Then
                        sSelectStatement &= "                     'ZZ'                                                                         						     AS SERVICESITEID," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                      							     AS SERVICESITENAME," & vbCrLf

                        sSelectStatement &= "                     I.RISKFACTORID                                                                                          AS RISKFACTORID," & vbCrLf
                        sSelectStatement &= "                     I.RISKFACTORDESCRIPTION                                                                                 AS RISKFACTORDESCRIPTION," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                                                     AS DIV," & vbCrLf
                    ElseIf ictr = 3 Then

                        ' whether for Agency or for State report
                        sSelectStatement &= "                     I.ServiceSiteID                                                                     					 AS SERVICESITEID," & vbCrLf
                        sSelectStatement &= "                     I.ServiceSiteName                                                                   				 	 AS SERVICESITENAME," & vbCrLf

                        sSelectStatement &= "                     '0'                                                                    								     AS RISKFACTORID," & vbCrLf
                        sSelectStatement &= "                     'CLINIC DISTINCT TOTALS'                                                                                AS RISKFACTORDESCRIPTION," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                                                   AS DIV," & vbCrLf
                    ElseIf ictr = 4 Then
                        sSelectStatement &= "                     'ZZ'                                                                         						     AS SERVICESITEID," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                      							     AS SERVICESITENAME," & vbCrLf

                        sSelectStatement &= "                     '0'                                                                    			 					 AS RISKFACTORID," & vbCrLf
                        sSelectStatement &= "                     'AGENCY DISTINCT TOTALS'                                                                                AS RISKFACTORDESCRIPTION," & vbCrLf
                        sSelectStatement &= "                     'ZZ'                                                                                                    AS DIV," & vbCrLf
                    End If
                    sSelectStatement &= "                     SUM(CASE WHEN I.WICSTATUS				  =  'B' THEN 1 ELSE 0 END)					 				     AS BFCOUNT," & vbCrLf
                    sSelectStatement &= "                     SUM(CASE WHEN I.WICSTATUS				  =  'N' THEN 1 ELSE 0 END)					 				     AS NONBFCOUNT," & vbCrLf
                    sSelectStatement &= "                     SUM(CASE WHEN I.WICSTATUS				  =  'P' THEN 1 ELSE 0 END)					 				     AS PREGCOUNT," & vbCrLf
                    ' The four age brackets chain the cut-offs so that each row with a birth date
                    ' counts in exactly one: under 15, 15 to under 18, 18 to under 35, and 35 or
                    ' older. A birth exactly on the 18-year cut-off counts in Women1834, not
                    ' Women1517.
                    sSelectStatement &= "                     SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s15Years & "' THEN 1 ELSE 0 END)                         AS WomenLt15," & vbCrLf
                    sSelectStatement &= "                     SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s15Years & "'" & vbCrLf
                    sSelectStatement &= "                           AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s1517 & "' THEN 1 ELSE 0 END)                             AS Women1517," & vbCrLf
                    sSelectStatement &= "                     SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s1517 & "'" & vbCrLf
                    sSelectStatement &= "                           AND CAST(I.DATEOFBIRTH AS DATETIME) >  '" & s1835 & "' THEN 1 ELSE 0 END)                             AS Women1834," & vbCrLf
                    sSelectStatement &= "                     SUM(CASE WHEN CAST(I.DATEOFBIRTH AS DATETIME) <= '" & s1835 & "' THEN 1 ELSE 0 END)                         AS WomenGt35," & vbCrLf
                    If ictr = 1 Or ictr = 3 Or ictr = 4 Then
                        sSelectStatement &= "                      0                                                                                                           AS ReportTotal" & vbCrLf
                    Else
                        sSelectStatement &= "                      COUNT(I.STATEWICID)                                                                               AS ReportTotal" & vbCrLf
                    End If
                ElseIf ictr = 5 Then
                    ' whether for Agency or for State report
                    sSelectStatement &= "                     'ZZ'                                                                         						AS AGENCYID," & vbCrLf
                    sSelectStatement &= "                     'ZZ'                                                                      							AS AGENCYNAME," & vbCrLf
                    sSelectStatement &= "                     'ZZ'                                                                         						AS SERVICESITEID," & vbCrLf
                    sSelectStatement &= "                     'ZZ'                                                                      							AS SERVICESITENAME," & vbCrLf
                    sSelectStatement &= "                     '0'                                                                     								AS RISKFACTORID," & vbCrLf
                    sSelectStatement &= "                     'STATE DISTINCT TOTALS'                                                                            AS RISKFACTORDESCRIPTION," & vbCrLf
                    sSelectStatement &= "                     'ZZ'                                                                                               AS DIV," & vbCrLf
                    sSelectStatement &= "                      0					                                                         				        AS BFCOUNT," & vbCrLf
                    sSelectStatement &= "                      0					 				                                                                AS NONBFCOUNT," & vbCrLf
                    sSelectStatement &= "                      0					 				                                                                AS PREGCOUNT," & vbCrLf
                    sSelectStatement &= "                      0                                                                                                 AS WomenLt15," & vbCrLf
                    sSelectStatement &= "                      0                                                                                                 AS Women1517," & vbCrLf
                    sSelectStatement &= "                      0                                                                                                 AS Women1834," & vbCrLf
                    sSelectStatement &= "                      0                                                                                                 AS WomenGt35," & vbCrLf
                    ' COUNT(DISTINCT C.STATEWICID) counts each woman once state-wide, however many
                    ' risk factors she has. With no GROUP BY, the pass yields exactly one row,
                    ' even when no woman qualifies.
                    sSelectStatement &= "                      COUNT(DISTINCT C.STATEWICID)                                                                      AS ReportTotal" & vbCrLf
                End If
                If ictr = 1 Or ictr = 2 Or ictr = 3 Or ictr = 4 Then
                    sSelectStatement &= "         	FROM (" & vbCrLf
                    sSelectStatement &= "                  SELECT DISTINCT" & vbCrLf
                    If ictr = 1 Or ictr = 3 Or ictr = 4 Then
                        ' whether for Agency or for State report
                        sSelectStatement &= "                         CE.AgencyID                                                                     					 AS AGENCYID," & vbCrLf
                        sSelectStatement &= "                         A.Name                                                                   							 AS AGENCYNAME," & vbCrLf
                    End If
                    If ictr = 1 Or ictr = 3 Then
                        ' whether for Agency or for State report
                        sSelectStatement &= "                         CE.ServiceSiteID                                                                     				 AS SERVICESITEID," & vbCrLf
                        sSelectStatement &= "                         S.ServiceSiteName                                                                   				 AS SERVICESITENAME," & vbCrLf
                    End If
                    sSelectStatement &= "                         M.STATEWICID                                                                   					 AS STATEWICID," & vbCrLf
                    sSelectStatement &= "                         M.DATEOFBIRTH                                                                   					 AS DATEOFBIRTH," & vbCrLf

                    ' Passes 1 and 2 keep the risk factor and its DIV flag, so each woman appears
                    ' once per risk factor.
                    If ictr = 1 Or ictr = 2 Then
                        sSelectStatement &= "                         CE.WICSTATUS                                                                                        AS WICSTATUS," & vbCrLf
                        sSelectStatement &= "                         RR.RISKFACTORID                                                                                     AS RISKFACTORID," & vbCrLf
                        sSelectStatement &= "                         RR.[DESCRIPTION]                                                                                    AS RISKFACTORDESCRIPTION," & vbCrLf
                        ' DIVFlag lists the women's statuses that the reference table holds for
                        ' the factor. It checks all three first, then the pairs, then single
                        ' statuses; for example, a factor listed under P and N only gets 'P,NBF'.
                        sSelectStatement &= "                         CASE" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'P')" & vbCrLf
                        sSelectStatement &= "                 		     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'B')" & vbCrLf
                        sSelectStatement &= "                 		     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'N')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'P,BF,NBF'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'P')" & vbCrLf
                        sSelectStatement &= "                 		     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'B')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'P,BF'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'P')" & vbCrLf
                        sSelectStatement &= "                 		     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'N')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'P,NBF'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'B')" & vbCrLf
                        sSelectStatement &= "                 		     AND EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'N')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'BF,NBF'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'P')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'P'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'B')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'BF'" & vbCrLf
                        sSelectStatement &= "                 		    WHEN EXISTS (SELECT 1 FROM RiskFactorReference RFR WHERE RFR.RiskFactorID = R.RiskFactorID AND WICStatus = 'N')" & vbCrLf
                        sSelectStatement &= "                 		    THEN 'NBF'" & vbCrLf
                        sSelectStatement &= "                             ELSE ''" & vbCrLf
                        sSelectStatement &= "                 		END																								    AS DIVFlag" & vbCrLf
                    ElseIf ictr = 3 Or ictr = 4 Then
                        sSelectStatement &= "                         CE.WICSTATUS                                                                                        AS WICSTATUS" & vbCrLf
                    End If
                End If

                ' Shared FROM clause. For passes 1 to 4 it ends up inside I; for pass 5 it is that
                ' pass's own FROM.
                sSelectStatement &= "         		  FROM		Member             				" & Replace("M.", ".", "") & vbCrLf
                sSelectStatement &= "                  JOIN		CaseLoadCountEnrollment			" & Replace("CE.", ".", "") & "	    ON	M.StateWicID			=	CE.StateWicID" & vbCrLf
                ' Limits rows to women's statuses in the report month under program '0'.
                sSelectStatement &= "                                                                    AND	CE.WicStatus	        IN  ('B', 'N', 'P')" & vbCrLf
                sSelectStatement &= "        														    AND CE.ParticipationCYM		=	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "        														    AND	CE.ProgramCode			=	'0'" & vbCrLf
                sSelectStatement &= "        		  JOIN		CaseLoadCount					" & Replace("CC.", ".", "") & "      ON	CE.StateWicId			=	CC.StateWicId" & vbCrLf
                sSelectStatement &= "        														    AND CE.ParticipationCYM		=	CC.ParticipationCYM  " & vbCrLf
                sSelectStatement &= "        														    AND	CE.ProgramCode			=	CC.ProgramCode    " & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "        														    AND CE.AgencyId				=	CC.AgencyId  " & vbCrLf
                sSelectStatement &= "        														    AND CE.ServiceSiteID		=	CC.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "                 JOIN   (   /* Get the last Valid Cert of every StateWICID in that month */" & vbCrLf
                sSelectStatement &= "                             SELECT     StateWICID," & vbCrLf
                sSelectStatement &= "                                        /*MAX(CertificationID)     AS LastCertID*/" & vbCrLf
                sSelectStatement &= "                                        MAX(CertEffectiveDate)     AS CertEffectiveDate" & vbCrLf
                sSelectStatement &= "                             FROM       CertContact" & vbCrLf
                sSelectStatement &= "                             WHERE      CertEffectiveDate    <=  '" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "                             AND        CertEndDate          >=  '" & Me.mMonthStartDate & "'/*" & vbCrLf
                sSelectStatement &= "                             AND        (CertTermDate        >   '" & Me.mMonthStartDate & "' OR CertTermDate       IS NULL)" & vbCrLf
                sSelectStatement &= "                             AND        (CertIneligibleDate  >   '" & Me.mMonthStartDate & "' OR CertIneligibleDate IS NULL)*/" & vbCrLf
                sSelectStatement &= "                             GROUP BY   StateWICID" & vbCrLf
                sSelectStatement &= "                      )                                      LC  ON  CE.StateWICID           =   LC.StateWICID" & vbCrLf
                sSelectStatement &= "                 JOIN        CertContact                     C   ON   C.CertEffectiveDate    =   LC.CertEffectiveDate" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.StateWicId           =	LC.StateWicId" & vbCrLf
                sSelectStatement &= "         		/*		 " & vbCrLf
                sSelectStatement &= "                  JOIN		CertContact					     " & Replace("C.", ".", "") & "   ON	 CE.StateWicId			        =	C.StateWicId " & vbCrLf
                sSelectStatement &= "               			        				                 AND C.CertEffectiveDate	    <=	'" & Me.mMonthEndDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND C.CertEndDate		        >=	'" & Me.mMonthStartDate & "'" & vbCrLf
                sSelectStatement &= "               			        				                 AND CE.AgencyId			    =	C.AgencyId  " & vbCrLf
                sSelectStatement &= "        													     AND CE.ServiceSiteID		    =	C.ServiceSiteID  " & vbCrLf
                sSelectStatement &= "                  JOIN      RiskFactor                       " & Replace("R.", ".", "") & "   ON  C.CERTIFICATIONID          = R.CERTIFICATIONID" & vbCrLf
                sSelectStatement &= "                  JOIN	    RiskFactorReference              " & Replace("RR.", ".", "") & "  ON  R.RISKFACTORID             = RR.RISKFACTORID" & vbCrLf
                sSelectStatement &= "               							                        AND R.AGECATEGORYID             = RR.AGECATEGORYID" & vbCrLf
                sSelectStatement &= "               							                        AND R.WICSTATUS 			    = RR.WICSTATUS" & vbCrLf
                sSelectStatement &= "         		*/		 " & vbCrLf
                sSelectStatement &= "                  LEFT  JOIN  RiskFactor                     " & Replace("R.", ".", "") & "	 ON  C.CERTIFICATIONID           = R.CERTIFICATIONID" & vbCrLf
                sSelectStatement &= "                  JOIN       (SELECT DISTINCT" & vbCrLf
                sSelectStatement &= "                                      RiskFactorID," & vbCrLf
                sSelectStatement &= "                                      AgeCategoryID," & vbCrLf
                sSelectStatement &= "                                      WICStatus," & vbCrLf
                sSelectStatement &= "                                      Description" & vbCrLf
                sSelectStatement &= "                               FROM   RiskFactorReference" & vbCrLf
                sSelectStatement &= "               			     )                              " & Replace("RR.", ".", "") & "	 ON  R.RISKFACTORID             = RR.RISKFACTORID" & vbCrLf
                sSelectStatement &= "               			        				             AND R.AGECATEGORYID            = RR.AGECATEGORYID" & vbCrLf
                sSelectStatement &= "               			        				             AND R.WICSTATUS                = RR.WICSTATUS" & vbCrLf
                ' Agency is joined only where its name is selected, so passes 2 and 5 skip it.
                If ictr = 1 Or ictr = 3 Or ictr = 4 Then
                    sSelectStatement &= "                  JOIN  Agency                              " & Replace("A.", ".", "") & "    ON A.AgencyID    			    = CE.AGENCYID" & vbCrLf
                End If
                If ictr = 1 Or ictr = 3 Then
                    sSelectStatement &= "                  JOIN  ServiceSite                         " & Replace("S.", ".", "") & " ON S.ServiceSiteID    		    = CE.ServiceSiteID" & vbCrLf
                    sSelectStatement &= "               			        				                   AND S.AgencyId			        = CE.AgencyId  " & vbCrLf
                    sSelectStatement &= "         	     ) I" & vbCrLf
                ElseIf ictr = 2 Or ictr = 4 Then
                    sSelectStatement &= "         	     ) I" & vbCrLf
                End If

                '-- Add the GROUP BY Agency and ServiceSite
                '-- Another SELECT * FROM which selects those StateWicIDs and Risk Ids that are in infant or child
                ' have to keep the breakdown all the way down to the infant/child status
                ' Can't exclude because of the count of distinct StateWicIDs with the given risk factor

                ' For clinic break - need to output records if only one infant/risk factor or one child/risk factor only.  Don't output 
                '   otherwise as it would be accurate with the infant stuff broken out with each given risk factor
                Select Case ictr
                    Case 1
                        sSelectStatement &= "GROUP BY I.AGENCYID," & vbCrLf
                        sSelectStatement &= "         I.AGENCYNAME," & vbCrLf
                        sSelectStatement &= "         I.SERVICESITEID," & vbCrLf
                        sSelectStatement &= "         I.SERVICESITENAME," & vbCrLf
                        sSelectStatement &= "         I.RISKFACTORID," & vbCrLf
                        sSelectStatement &= "         I.RISKFACTORDESCRIPTION," & vbCrLf
                        sSelectStatement &= "         I.DIVFlag" & vbCrLf
                    Case 2
                        sSelectStatement &= "GROUP BY I.RISKFACTORID," & vbCrLf
                        sSelectStatement &= "         I.RISKFACTORDESCRIPTION" & vbCrLf
                    Case 3
                        sSelectStatement &= "GROUP BY I.AGENCYID," & vbCrLf
                        sSelectStatement &= "         I.AGENCYNAME," & vbCrLf
                        sSelectStatement &= "         I.SERVICESITEID," & vbCrLf
                        sSelectStatement &= "         I.SERVICESITENAME" & vbCrLf

                    Case 4
                        sSelectStatement &= "GROUP BY I.AGENCYID," & vbCrLf
                        sSelectStatement &= "         I.AGENCYNAME" & vbCrLf

                End Select
            Next
            '-- After the Union Select above is complete, filter out all risk factors 
            sSelectStatement &= "        ) V" & vbCrLf

            '-- Group the Union SELECT * FROM ..
            sSelectStatement &= "GROUP BY AGENCYID," & vbCrLf
            sSelectStatement &= "         AGENCYNAME," & vbCrLf
            sSelectStatement &= "         SERVICESITEID," & vbCrLf
            sSelectStatement &= "         SERVICESITENAME," & vbCrLf
            sSelectStatement &= "         /*" & vbCrLf
            sSelectStatement &= "         WICSTATUSDESCRIPTION," & vbCrLf
            sSelectStatement &= "         CERTWICSTATUS," & vbCrLf
            sSelectStatement &= "         STATEWICID," & vbCrLf
            sSelectStatement &= "         */" & vbCrLf
            sSelectStatement &= "         RISKFACTORID," & vbCrLf
            sSelectStatement &= "         RISKFACTORDESCRIPTION," & vbCrLf
            sSelectStatement &= "         DIV" & vbCrLf

            ' Orders the merged rows by agency id, clinic id, then risk factor id.
            sSelectStatement &= "ORDER BY LocalAgencyID," & vbCrLf
            sSelectStatement &= "         LocalClinicID, " & vbCrLf
            sSelectStatement &= "         /*" & vbCrLf
            sSelectStatement &= "         WICStatusDesc, " & vbCrLf
            sSelectStatement &= "         */" & vbCrLf
            sSelectStatement &= "         RiskFactor" & vbCrLf
            sSelectStatement &= "         /*" & vbCrLf
            sSelectStatement &= "         StateWICID" & vbCrLf
            sSelectStatement &= "         */" & vbCrLf


            Dim odsResult As New DataSet
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Counts, per agency, clinic and formula, the women and children issued that formula in the
    ''' report month. Every ReportBy value gives a single pass, and the SELECT assigned inside the
    ''' loop is the statement that runs: one grouped query with no total rows.
    ''' </summary>
    Private Function GetWomenChildRecieveFormulaDataSet() As DataSet
        Dim ictr As Integer
        Dim sSelectStatement As String = String.Empty
        Dim iFrom As Integer
        Dim iThru As Integer

        Try

            '-- Get Report By, need only when Agency Total is specifically requested
            Select Case ReportBy
                Case StateOfficeReportEnum.ByAgency
                    iFrom = 1
                    iThru = 1
                Case StateOfficeReportEnum.ByState
                    iFrom = 2
                    iThru = 2
                Case StateOfficeReportEnum.SelectAllOptions
                    iFrom = 1
                    iThru = 1
            End Select

            '-- SET #1 = Distinct
            For ictr = iFrom To iThru
                '-- Build the UNION All
                If ictr = iFrom Then
                    sSelectStatement &= "SELECT   "
                Else
                    sSelectStatement &= "  UNION ALL" & vbCrLf
                    sSelectStatement &= "SELECT   "
                End If

                ' whether for Agency or for State report
                sSelectStatement = "	     SELECT   '" & Replace(Me.StateName, "'", "''") & "'                                                    			AS StateName" & vbCrLf
                sSelectStatement &= "				, V.LocalAgencyID" & vbCrLf
                sSelectStatement &= "				, V.LocalAgencyDesc" & vbCrLf
                sSelectStatement &= "				, V.LocalClinicID" & vbCrLf
                sSelectStatement &= "				, V.LocalClinicDesc" & vbCrLf
                sSelectStatement &= "				, V.FormulaName" & vbCrLf
                sSelectStatement &= "				, SUM(V.WomenCount)							AS WomenCount" & vbCrLf
                sSelectStatement &= "				, SUM(V.ChildCount)							AS ChildCount" & vbCrLf

                sSelectStatement &= "		  FROM	" & vbCrLf
                sSelectStatement &= "				(" & vbCrLf
                ' The inner DISTINCT yields one row per agency, clinic, formula name, member and
                ' flag pair. A member issued the same formula several times at one clinic
                ' therefore counts once under it.
                sSelectStatement &= "                  SELECT DISTINCT  " & vbCrLf
                sSelectStatement &= "                         PF.AGENCYID                                                        AS LocalAgencyID" & vbCrLf
                sSelectStatement &= "                       , A.NAME                                                             AS LocalAgencyDesc" & vbCrLf
                sSelectStatement &= "				       , PF.ServiceSiteID                                                   AS LocalClinicID" & vbCrLf
                sSelectStatement &= "				       , S.ServiceSiteName                                                  AS LocalClinicDesc" & vbCrLf
                sSelectStatement &= "             		   , FD.DESCRIPTION														AS FormulaName" & vbCrLf
                sSelectStatement &= "             		   , PF.STATEWICID                                                      AS StateWICID" & vbCrLf
                ' The flags come from the status on the food instrument set, not from enrollment:
                ' women's statuses set WomenCount and the child status sets ChildCount.
                sSelectStatement &= "             		   , CASE WHEN FIS.WICStatus  IN  ('B', 'N', 'P') THEN 1 ELSE 0 END		AS WomenCount" & vbCrLf
                sSelectStatement &= "             		   , CASE WHEN FIS.WICStatus  IN  ('C')  THEN 1 ELSE 0 END				AS ChildCount" & vbCrLf
                sSelectStatement &= "             	FROM	Member						M " & vbCrLf
                sSelectStatement &= "             	JOIN	ParticipantFormula			PF			ON	M.StateWicID			=	PF.StateWicID " & vbCrLf
                ' Keeps formula rows for the report month under program '0'.
                sSelectStatement &= "             													AND PF.ParticipationCYM		=	'" & Replace(msCurr_CCYYMM, "'", "''") & "'" & vbCrLf
                sSelectStatement &= "             													AND PF.ProgramCode			=	'0'" & vbCrLf
                ' Keeps rows never voided or voided after the month start. A row voided exactly at
                ' the month-start value is excluded, because the test is strictly greater than.
                sSelectStatement &= "             													AND (PF.VoidedDate			>   '" & mMonthStartDate & "' OR PF.VoidedDate       IS NULL)" & vbCrLf
                sSelectStatement &= "             	JOIN	Agency						A			ON	A.AgencyID				=	PF.AgencyId" & vbCrLf
                sSelectStatement &= "             	JOIN	ServiceSite					S			ON	S.ServiceSiteID			=	PF.ServiceSiteID" & vbCrLf
                sSelectStatement &= "               			        				                AND S.AgencyId			    =	PF.AgencyId  " & vbCrLf
                ' The rest are inner joins, so a formula row reaches the result only if its
                ' formulation format, food instrument, instrument set, instrument items, food
                ' items, formula food items and distribution item all have matching rows. Several
                ' items on one instrument multiply rows, which the DISTINCT then collapses.
                sSelectStatement &= "             	JOIN	FormulaPackage				FP			ON	FP.FormulationFormat	=	PF.FormulationFormat" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodInstrument				FIN			ON	FIN.FoodInstrumentID	=	PF.FoodInstrumentID" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodInstrumentSet			FIS			ON	FIS.FoodInstrumentSetId	=	FIN.FoodInstrumentSetId " & vbCrLf
                ' Only instrument sets for women or children qualify, so every inner row sets
                ' exactly one of the two flags.
                sSelectStatement &= "                                                                AND FIS.WICSTATUS           IN  ('B', 'N', 'P', 'C')" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodInstrumentItem			FII			ON	FII.FoodInstrumentId	=	FIN.FoodInstrumentId" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodItem					FI			ON	FI.FoodItemId			=	FII.FoodItemId" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodItemFormula				FIF			ON	FI.FoodItemId			=	FIF.FoodItemId" & vbCrLf
                sSelectStatement &= "             	JOIN	FoodDistributionItem		FD			ON	PF.DistributionItemID	=	FD.DistributionItemID" & vbCrLf
                sSelectStatement &= "                 " & vbCrLf
                sSelectStatement &= "          ) V" & vbCrLf
                ' Grouping on all descriptive columns of V gives one row per agency, clinic and
                ' formula name.
                sSelectStatement &= "          GROUP BY V.LocalAgencyID" & vbCrLf
                sSelectStatement &= "        		 ,	V.LocalAgencyDesc" & vbCrLf
                sSelectStatement &= "        		 ,	V.LocalClinicID" & vbCrLf
                sSelectStatement &= "        		 ,	V.LocalClinicDesc" & vbCrLf
                sSelectStatement &= "        		 ,	V.FormulaName" & vbCrLf
            Next

            ' The ORDER BY is appended after the loop and repeats the grouping columns, so rows
            ' come out by agency, then clinic, then formula name.
            sSelectStatement &= "          ORDER BY V.LocalAgencyID" & vbCrLf
            sSelectStatement &= "        		 ,	V.LocalAgencyDesc" & vbCrLf
            sSelectStatement &= "        		 ,	V.LocalClinicID" & vbCrLf
            sSelectStatement &= "        		 ,	V.LocalClinicDesc" & vbCrLf
            sSelectStatement &= "        		 ,	V.FormulaName" & vbCrLf

            Dim odsResult As New DataSet
            DBHelper.ExecutionTimeOut = 2500
            odsResult = DBHelper.ExecuteDataSet(sSelectStatement)

            odsResult.Tables(0).TableName = "SummaryStatisticsSupplemental"
            Return odsResult

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function


#End Region


End Class
