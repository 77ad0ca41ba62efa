' Builds the data for a breastfeeding summary statistics report one section at a time, on top of
' the shared caseload-report base class. A caller sets ReportSection and the inherited invocation
' and date settings, then calls GetReportData. That method fixes the reporting month, attaches
' five report parameters and fills the single ReportData instance with the dataset of the chosen
' section. The ever-breastfed and third-month sections come from SummaryStatisticsBreastfeeding;
' the other four build SQL text with the reporting month and a birth-date window embedded as
' literals and run it through DBHelper. Each dataset method closes the shared DBHelper connection
' afterwards unless a transaction is open, and the header and column-format lists describe a
' matching eight-column spreadsheet layout.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports Wic.LocalCache
Imports Wic.Common
Imports Wic.Reporting
Imports Wic.Utilities

''' <summary>
''' Holds per-instance report state (section, month strings, state name and the ReportData result),
''' so one instance is configured and then used for one report run at a time; each GetReportData
''' call overwrites the month fields and the result.
''' </summary>
Public Class BreastfeedingStatisticsSummary : Inherits CaseLoadReportBase

#Region "Constants"

	Private Const msMODULE As String = "RPTMNSummaryStatisticsSupplemental"

	Private Const msREPORT_NAME As String = "SummaryStatisticsSupplementalReport.rpt"

	' used to refer to database query result table
	Private Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"

	' used to refer to database query result fields
	Private Const msRPT_HEADING As String = "RPTHEADING"
	Private Const msREPORT_PERIOD As String = "REPORTPERIOD"
	Private Const msSTART_PERIOD As String = "STARTPERIOD"
	Private Const msEND_PERIOD As String = "ENDPERIOD"
	Private Const msEND_OF_LISTING As String = "ENDOFLISTING"

	''' <summary>
	''' Names under which CreateReportParameters passes the heading, report name, period heading,
	''' month end and user name to the report.
	''' </summary>
	Private Const msRPT_PARAM_HEADING As String = "parReportHeading"
	Private Const msRPT_PARAM_NAME As String = "parReportName"
	Private Const msRPT_PARAM_PERIOD_HEADING As String = "parReportPeriodHeading"
	Private Const msRPT_PARAM_END_PERIOD As String = "parReportMonthEnd"
	Private Const msRPT_PARAM_USER As String = "USERNAME"

	''' <summary>
	''' Public report-scope codes 1 to 3; within this class the scope is chosen through the
	''' inherited ReportBy value instead.
	''' </summary>
	Public Const giRPT_BY_AGENCY As Integer = 1
	Public Const giRPT_BY_STATE As Integer = 2
	Public Const giRPT_BY_ALL As Integer = 3

	Public Const giAGE_YEARS As Integer = 1
	Public Const giAGE_MONTHS As Integer = 2
	Public Const giAGE_DAYS As Integer = 3
	Public Const USERNAME As String = "USERNAME"

	''' <summary>
	''' Category codes paired with their display labels; the codes are the single-letter values the
	''' ms_*Where fragments below are built from.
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
    Private Const SummaryStatsBF As String = "Summary Statistics Report - Breastfeeding"

    ''' <summary>
    ''' Result column names; AID through CName match the aliases LocalAgencyID, LocalAgencyDesc,
    ''' LocalClinicID and LocalClinicDesc produced by the stop-reason and formula-introduction
    ''' queries.
    ''' </summary>
    Private Const AID As String = "LocalAgencyID"
    Private Const AName As String = "LocalAgencyDesc"
    Private Const CID As String = "LocalClinicID"
    Private Const CName As String = "LocalClinicDesc"
    Private Const StateWicID As String = "StateWICID"
    Private Const CertWicStatus As String = "WICStatus"
    Private Const WicStatusDesc As String = "WICStatusDesc"
    Private Const RiskID As String = "RiskFactor"
    Private Const RiskDesc As String = "RiskFactorDesc"
    Private Const InfantCount As String = "InfantCount"
    Private Const ChildCount As String = "ChildCount"

    ''' <summary>
    ''' Age-band column names; the digits in each constant name give the band, for example Child1823
    ''' names the Age18To24Months column and Women1517 the Age15To18Years column.
    ''' </summary>
    Private Const Infant0012 As String = "Age12Months"
    Private Const Child1217 As String = "Age12To18Months"
    Private Const Child1823 As String = "Age18To24Months"
    Private Const Child2429 As String = "Age24To30Months"
    Private Const Child3035 As String = "Age30To36Months"
    Private Const Child3647 As String = "Age36To48Months"
    Private Const Child4860 As String = "Age48To60Months"
    Private Const WomenLt15 As String = "Age15Years"
    Private Const Women1517 As String = "Age15To18Years"
    Private Const Women1834 As String = "Age18To35Years"
    Private Const WomenGt35 As String = "Age35Years"

    Private Const AgencyRecCount As String = "AgencyRecCount"
    Private Const AgencyInfantCount As String = "AgencyInfantCount"
    Private Const AgencyChildCount As String = "AgencyChildCount"

    Private Const ReportTotal As String = "ReportTotal"

    ''' <summary>
    ''' Concatenated at compile time into SQL IN lists; for example ms_ICWhere becomes " IN  ('I',
    ''' 'C')" from sINFANT_CODE and sCHILD_CODE, ready to follow a column name in a WHERE clause.
    ''' </summary>
    Private Const ms_ChildWhere As String = " IN  ('" + sCHILD_CODE + "')"
    Private Const ms_ICWhere As String = " IN  ('" + sINFANT_CODE + "', '" + sCHILD_CODE + "')"
    ''' <summary>
    ''' Same pattern over the three women codes, giving " IN  ('B', 'N', 'P')"; ms_WCWhere adds the
    ''' child code as a fourth value.
    ''' </summary>
    Private Const ms_WomenWhere As String = " IN  ('" + sWOMEN_BF_CODE + "', '" + sWOMEN_NBF_CODE + "', '" + sWOMEN_PREG_CODE + "')"
    Private Const ms_WCWhere As String = " IN  ('" + sWOMEN_BF_CODE + "', '" + sWOMEN_NBF_CODE + "', '" + sWOMEN_PREG_CODE + "', '" + sCHILD_CODE + "')"

#End Region

	''' <summary>
	''' Selects which dataset GetReportData builds; a value outside these six leaves the report data
	''' unset.
	''' </summary>
	Public Enum BFStatSecNameEnum
		BFEver = 1
		StillBF = 2
		BFStop = 3
		BFStopReason = 4
		FormulaIntro = 5
		ThirdMonthLifeBFEverNowExcelFormat = 6
	End Enum

	'Class level variables
	Private mReportSection As BFStatSecNameEnum
	''' <summary>
	''' Reporting year-month as a CCYYMM string, a four-digit year then a two-digit month; the SQL
	''' builders split it at position 4 and embed it in the PARTICIPATIONCYM filter, so it has to
	''' keep that six-character order.
	''' </summary>
	Private msCurr_CCYYMM As String
	''' <summary>
	''' msMonthEndDate and msEndOfMonth are copies of mMonthEndDate taken in GetReportData; the
	''' queries in this class read mMonthEndDate directly.
	''' </summary>
	Private msMonthEndDate As String
	Private mbInvokedByMonthEnd As Boolean
	Private mSelectedAgency As String
	Private msReportBy As String
	Private msEndOfMonth As String
    ''' <summary>
    ''' Created once per instance and returned by every GetReportData call, so a second call on the
    ''' same object replaces the parameters and, when a section matches, the data of the first.
    ''' </summary>
    Private mReportData As New ReportData
    ''' <summary>
    ''' Backing field shared by the StateName property and GetStateName, which overwrites it with
    ''' the value it reads.
    ''' </summary>
    Private mStateName As String

    Public Property StateName() As String            'add read/write property
        Get
            Return mStateName                         'returns property value
        End Get
        Set(ByVal value As String)                 'sets property value
            mStateName = value
        End Set
    End Property

	''' <summary>
	''' Set this before GetReportData; left at its default of 0, which matches no member, it
	''' produces no data.
	''' </summary>
	Public Property ReportSection() As BFStatSecNameEnum            'add read/write property
		Get
			Return mReportSection                         'returns property value
		End Get
		Set(ByVal Value As BFStatSecNameEnum)                 'sets property value
			mReportSection = Value
		End Set
	End Property

	' ******************************************************************************
	' ' Name:           BreastfeedingStatisticsSummaryReportHeader
	' ' Purpose         This function defines the Breastfeeding Statistics Summary Report's 
	' '                 Column Heading array (code behind approach).
	' '
	' '
	' ' Accepts:	     none 
	' '
	' ' Returns:       An ArrayList 
	' '
	' ' Modification History:
	' ' Date          Reason
	' ' 08/10/2009    Initial Creation
	' '
	' ' **********************************************************************************
	Public Function BreastfeedingStatisticsSummaryReportHeader() As System.Collections.ArrayList

		' The order of the labels is the column order; it lines up one to one with the eight
		' entries of BreastfeedingStatisticsSummaryColumnFormat, so adding a label needs a
		' matching format entry.
		Dim oFieldLabels As System.Collections.ArrayList

		oFieldLabels = New System.Collections.ArrayList
		Try
			oFieldLabels.Add("Grantee ID")
			oFieldLabels.Add("Agency ID")
			oFieldLabels.Add("Line Label")
			oFieldLabels.Add("BF Ever Count")
			oFieldLabels.Add("BF Ever %")
			oFieldLabels.Add("BF Now Count")
			oFieldLabels.Add("BF Now %")
			' The last column heading comes from the inherited AgencyNameColumn value rather than
			' a literal.
			oFieldLabels.Add(AgencyNameColumn)
			BreastfeedingStatisticsSummaryReportHeader = oFieldLabels
		Catch ex As Exception
			Throw (ex)
		Finally
		End Try

	End Function

	' ******************************************************************************
	' ' Name:           BreastfeedingStatisticsSummaryColumnFormat
	' ' Purpose         This function defines the Breastfeeding Statistics Summary Report's 
	' '                 Column Format array (code behind approach).
	' '
	' '
	' ' Accepts:	     none 
	' '
	' ' Returns:       An ArrayList 
	' '
	' ' Modification History:
	' ' Date          Reason
	' ' 08/10/2009    Initial Creation
	' '
	' ' **********************************************************************************
	Public Function BreastfeedingStatisticsSummaryColumnFormat() As System.Collections.ArrayList

		Dim oColumnFormat As System.Collections.ArrayList

		oColumnFormat = New System.Collections.ArrayList
		Try
			' Each entry is "range,format": a single-column range from A:A through H:H followed by
			' the "@" text format code, so all eight columns are formatted as text, including the
			' count and percent columns.
			oColumnFormat.Add("A:A,@")
			oColumnFormat.Add("B:B,@")
			oColumnFormat.Add("C:C,@")
			oColumnFormat.Add("D:D,@")
			oColumnFormat.Add("E:E,@")
			oColumnFormat.Add("F:F,@")
			oColumnFormat.Add("G:G,@")
			oColumnFormat.Add("H:H,@")

			BreastfeedingStatisticsSummaryColumnFormat = oColumnFormat
		Catch ex As Exception
			Throw (ex)
		Finally
		End Try
	End Function

	' ************************************************************************************************
	'' Name:           GetReportData
	'' Purpose:        Fills the report data with the parameters and the data of the selected report section.
	''
	'' Accepts:	   none 
	''
	'' Returns:       Returns the report data object.
	''
	'' Modification History:
	'' Date        Reason
	'' 08/10/2009  Initial Creation
	'' 02/18/2014  Add third month life BF Ever-Now report
	''
	'' ***********************************************************************************************
	Public Function GetReportData() As ReportData
		Try
			' Called before any of the inherited month values are read below.
			PopulateDateValues()

			' Always report at state level for DAG
			If mInvokedFrom = InvokedFromTypeEnum.RPTDAG Then
				' DAG invocations are forced to the all-states scope, overriding whatever ReportBy
				' the caller set; the SQL builders branch on ReportBy.
				ReportBy = StateOfficeReportEnum.STOFALLSTATES
			End If

			' Both branches take the month end from mMonthEndDate; they differ only in the
			' year-month source, the process control's current month end for DAG and the selected
			' year-month otherwise.
			If mInvokedFrom = InvokedFromTypeEnum.RPTDAG Then
				msMonthEndDate = mMonthEndDate
				msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
			Else
				msMonthEndDate = mMonthEndDate
				msCurr_CCYYMM = mSelectedYearMonth
			End If

			msEndOfMonth = mMonthEndDate

			' An empty year-month skips both the parameters and the data, so the returned
			' ReportData keeps whatever an earlier call left in it, or nothing on a first call.
			If msCurr_CCYYMM <> "" Then
				' set report parameters
				mReportData.SetReportParameters(CreateReportParameters())

				' figure out which report section is being printed
				Select Case ReportSection
					Case BFStatSecNameEnum.BFEver
						'SEL-1427 & SEL-1428
						mReportData.SetReportData(GetBFEverDataSet())
					Case BFStatSecNameEnum.StillBF
						'SEL-1429 & SEL-1430 & SEL-1431
						mReportData.SetReportData(GetStillBFDataSet())
					Case BFStatSecNameEnum.BFStop
						'SEL-1432 & SEL-1433
						mReportData.SetReportData(GetBFStopDataSet())
					Case BFStatSecNameEnum.BFStopReason
						'SEL-1434 & SEL-1435
						mReportData.SetReportData(GetBFStopReasonDataSet())
					Case BFStatSecNameEnum.FormulaIntro
						'SEL-1436 & SEL-1437 & SEL-1438
						mReportData.SetReportData(GetFormulaIntroDataSet())
					' Unlike the other sections, this dataset keeps its own table name instead of
					' being renamed to SummaryStatisticsBreastfeeding.
					Case BFStatSecNameEnum.ThirdMonthLifeBFEverNowExcelFormat
						mReportData.SetReportData(Get3rdMonthLifeBFEverNowExcelDataset())

					' Section values outside the enum land here, leaving the data untouched while
					' the parameters have already been replaced.
					Case Else

				End Select
			End If

			Return mReportData
		Catch ex As Exception
			Throw (ex)
		Finally
			' Closes the shared connection once the section is built, but only when no transaction
			' is open so a caller's transaction keeps its connection; the State check skips the
			' close when a section method already closed it.
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
	End Function
	' ************************************************************************************************
	'' Name:           CreateReportParameters
	'' Purpose:        The ReportParameter classes create a collection of ReportParameter. 
	''
	'' Accepts:	   none 
	''
	'' Returns:       Returns the collection of report parameters (ReportParameter).
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation
	'' ***********************************************************************************************
	Private Function CreateReportParameters() As ReportParameter()
		' This instance exists only to supply its runtime type to Array.CreateInstance, which
		' makes the five-slot array filled below.
		Dim oReportParameter As New ReportParameter
		Dim oReportParameters() As ReportParameter
		oReportParameters = Array.CreateInstance(oReportParameter.GetType, 5)

		' Slot order is heading, report name, period heading, month end, user name; each slot gets
		' a fresh ReportParameter.
		oReportParameters(0) = New ReportParameter()
		oReportParameters(0).Name = msRPT_PARAM_HEADING
		oReportParameters(0).Value = mReportHeading

		oReportParameters(1) = New ReportParameter()
		oReportParameters(1).Name = msRPT_PARAM_NAME
		oReportParameters(1).Value = SummaryStatsBF

		oReportParameters(2) = New ReportParameter()
		oReportParameters(2).Name = msRPT_PARAM_PERIOD_HEADING
		' Built from the month end date: a month end in March yields "Month of March " followed by
		' its four-digit year, since MonthName with False returns the full month name.
		oReportParameters(2).Value = "Month of" + " " + MonthName(Month(mMonthEndDate), False) + " " + CStr(Year(mMonthEndDate))

		oReportParameters(3) = New ReportParameter()
		oReportParameters(3).Name = msRPT_PARAM_END_PERIOD
		oReportParameters(3).Value = mMonthEndDate

		oReportParameters(4) = New ReportParameter()
		oReportParameters(4).Name = USERNAME
		' A missing staff member becomes an empty string, and that replacement stays in the
		' inherited field for later calls.
		If mStaffMember Is Nothing Then
			mStaffMember = String.Empty
		End If
		oReportParameters(4).Value = mStaffMember

		Return oReportParameters
	End Function

	' ************************************************************************************************
	'' Name:           GetStateName
	'' Purpose:        Retrieves the State Name for a DAG Report.
	''
	'' Accepts:	    none 
	''
	'' Returns:        The name of the state. 
	''
	'' Modification History:
	'' Date         Reason
	'' 08/26/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Public Function GetStateName() As String
		Dim oDS As New DataSet
		Dim sSQL As String

		sSQL = String.Empty

        Try

            ' Lists state code and name for every agency joined to its state profile, so the
            ' result has one row per matching agency row.
            sSQL = "SELECT S.STATECD, S.NAME" & vbCrLf
            sSQL &= "  FROM STATEPROFILE S " & vbCrLf
            sSQL &= "  JOIN AGENCY A          ON  S.STATECD   =   A.STATECD" & vbCrLf

            oDS = DBHelper.ExecuteDataSet(sSQL)

            ' Guards the Rows(0) read below: with no agency joined to a state profile the caller
            ' gets this message instead of an index error.
            If oDS.Tables(0).Rows.Count = 0 Then Throw New ApplicationException("Summary Statistics Supplemental Report state profile missing.")

            ' Only the first row is used, read through the column named by AgencyNameColumn; the
            ' result is stored in mStateName, so the StateName property returns it afterwards.
            mStateName = IsItNull(oDS.Tables(0).Rows(0).Item(AgencyNameColumn))

            Return mStateName

        Catch ex As Exception
            Throw (ex)
        Finally
            oDS = Nothing
        End Try

    End Function

    ' ************************************************************************************************
    ' '' Name:           Get3rdMonthLifeBFEverNowExcelDataSet
    ' '' Purpose:        To retrieve values from the database  SQL statement.
    ' ''
    ' '' Accepts:	    None 
    ' ''
    ' '' Returns:       Result of the GetThirdMonthInfantsBFEverNowStatistics function.
    ' ''
    ' '' Modification History:
    ' '' Date			Reason
    ' '' 02/18/2014		Initial Creation	
    ' ''
    ' '' ***********************************************************************************************
    Private Function Get3rdMonthLifeBFEverNowExcelDataset() As dsThirdMonthInfantsBFEverNowStatistics
        Try
            ' The dataset created here is replaced by the one returned from
            ' GetThirdMonthInfantsBFEverNowStatistics, which receives only the month end date.
            Dim dsSumBreastfeeding As New dsThirdMonthInfantsBFEverNowStatistics
            Dim mbfStatpho As New SummaryStatisticsBreastfeeding

            dsSumBreastfeeding = mbfStatpho.GetThirdMonthInfantsBFEverNowStatistics(mMonthEndDate)

            Return dsSumBreastfeeding

        Catch ex As Exception
            Throw (ex)
        Finally
            ' Releases the shared connection as soon as this dataset is built, unless a
            ' transaction is open, using the same test as GetReportData.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
	' ************************************************************************************************
	'' Name:           GetBFEverDataSet
	'' Purpose:        To retrieve values from the database  SQL statement.
	''
	'' Accepts:	    None 
	''
	'' Returns:       Result of the GetSummaryBreastfeedingStatistics function.
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Private Function GetBFEverDataSet() As DataSet
		Try
			' Same delegation pattern as the third-month section, passing only mMonthEndDate.
			Dim dsSumBreastfeeding As New dsSummaryBreastfeedingStatistics
			Dim mbfStatpho As New SummaryStatisticsBreastfeeding

			dsSumBreastfeeding = mbfStatpho.GetSummaryBreastfeedingStatistics(mMonthEndDate)
			' Renamed so the report finds the table under the name that every SQL-built section
			' also uses.
			dsSumBreastfeeding.Tables(0).TableName = "SummaryStatisticsBreastfeeding"

			Return dsSumBreastfeeding

		Catch ex As Exception
			Throw (ex)
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
	End Function

	' ************************************************************************************************
	'' Name:           GetStillBFDataSet
	'' Purpose:        To retrieve values from the database  SQL statement.
	''
	'' Accepts:	    None 
	''
	'' Returns:       A DataSet with the query result.
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Private Function GetStillBFDataSet() As DataSet

		Dim sSQL As String = String.Empty
		Dim dtMMYYYY As Date
		Dim dtFirstDayOfMonth As Date
		Dim dtLastDayOfMonth As Date
		Dim dt24MonthsAgoCrntMMYYYY As Date
		Dim dt36MonthsAgoCrntMMYYYY As Date
		Dim s24MonthsAgoCrntMMYYYY As String
		Dim s36MonthsAgoCrntMMYYYY As String
		Dim iLoop As Integer
		Dim iFromLoop As Integer
		Dim iToLoop As Integer

		Try
			' Turns CCYYMM into a month/day/year string and parses it with CDate under the current
			' culture: for "CCYY03", Substring(4) is "03" and Substring(0, 4) is the year, giving
			' "03/1/CCYY", the first of March.
			dtMMYYYY = CDate(msCurr_CCYYMM.Substring(4) + "/1/" + msCurr_CCYYMM.Substring(0, 4))
			' Adding one month and then subtracting one day moves from the first of the month to
			' its last day, so the first of March becomes the 31st of March.
			dtMMYYYY = DateAdd(DateInterval.Month, 1, dtMMYYYY)
			dtMMYYYY = DateAdd(DateInterval.Day, -1, dtMMYYYY)

			dtFirstDayOfMonth = mMonthStartDate
			dtLastDayOfMonth = mMonthEndDate

			' Window bounds are counted back from the month end, and DateAdd clamps to a valid
			' day: from the 31st of May, minus two months gives the 31st of March and minus three
			' months gives the 28th or 29th of February.
			dt24MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -2, dtLastDayOfMonth)
			' ToShortDateString formats with the current culture and the text later goes into SQL
			' as a literal, so the database has to read dates in that same order.
			s24MonthsAgoCrntMMYYYY = dt24MonthsAgoCrntMMYYYY.ToShortDateString

			dt36MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -3, dtLastDayOfMonth)
			s36MonthsAgoCrntMMYYYY = dt36MonthsAgoCrntMMYYYY.ToShortDateString

			' Loops for Entire State or Agency or Clinic
			Select Case ReportBy
				' Each of the three listed scopes gives the same single pass with iLoop 1; any
				' other ReportBy leaves both bounds at 0.
				Case StateOfficeReportEnum.STOFSELECTEDAGENCY
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLAGENCIES
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLSTATES
					iFromLoop = 1
					iToLoop = 1
			End Select

			' The first pass starts the statement fresh; later passes append UNION ALL so every
			' pass lands in one result set.
			For iLoop = iFromLoop To iToLoop
				If iLoop = iFromLoop Then
					sSQL = "         SELECT          "
				Else
					sSQL &= "  UNION ALL" & vbCrLf & "        SELECT "
				End If

				Select Case iLoop

					Case 1

				End Select
			Next

			Dim oDS As New DataSet

			' Executes whatever text the loop built, then renames the first table to the shared
			' report table name.
			oDS = DBHelper.ExecuteDataSet(sSQL)
			oDS.Tables(0).TableName = "SummaryStatisticsBreastfeeding"

			Return oDS

		Catch ex As Exception
			Throw (ex)
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try

	End Function

	' ************************************************************************************************
	'' Name:           GetBFStopDataSet
	'' Purpose:        To retrieve values from the database  SQL statement.
	''
	'' Accepts:	    None 
	''
	'' Returns:       A DataSet with the query result.
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Private Function GetBFStopDataSet() As DataSet

		Dim sSQL As String = String.Empty
		Dim dtMMYYYY As Date
		Dim dtFirstDayOfMonth As Date
		Dim dtLastDayOfMonth As Date
		Dim dt24MonthsAgoCrntMMYYYY As Date
		Dim dt36MonthsAgoCrntMMYYYY As Date
		Dim s24MonthsAgoCrntMMYYYY As String
		Dim s36MonthsAgoCrntMMYYYY As String
		Dim iLoop As Integer
		Dim iFromLoop As Integer
		Dim iToLoop As Integer

		Try
			' Same month parsing and window as GetStillBFDataSet: the year-month becomes its last
			' day, and the birth-date bounds are two and three months before mMonthEndDate.
			dtMMYYYY = CDate(msCurr_CCYYMM.Substring(4) + "/1/" + msCurr_CCYYMM.Substring(0, 4))
			dtMMYYYY = DateAdd(DateInterval.Month, 1, dtMMYYYY)
			dtMMYYYY = DateAdd(DateInterval.Day, -1, dtMMYYYY)

			dtFirstDayOfMonth = mMonthStartDate
			dtLastDayOfMonth = mMonthEndDate

			dt24MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -2, dtLastDayOfMonth)
			s24MonthsAgoCrntMMYYYY = dt24MonthsAgoCrntMMYYYY.ToShortDateString

			dt36MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -3, dtLastDayOfMonth)
			s36MonthsAgoCrntMMYYYY = dt36MonthsAgoCrntMMYYYY.ToShortDateString

			' Loops for Entire State or Agency or Clinic
			Select Case ReportBy
				' Scope handling mirrors GetStillBFDataSet, a single pass with iLoop 1 for each
				' listed scope.
				Case StateOfficeReportEnum.STOFSELECTEDAGENCY
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLAGENCIES
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLSTATES
					iFromLoop = 1
					iToLoop = 1
			End Select

			For iLoop = iFromLoop To iToLoop
				If iLoop = iFromLoop Then
					sSQL = "         SELECT          "
				Else
					sSQL &= "  UNION ALL" & vbCrLf & "        SELECT "
				End If

				Select Case iLoop

					Case 1

				End Select
			Next

			Dim oDS As New DataSet

			' Run and renamed in the same way as the other SQL-built sections, so the report reads
			' one table name whichever section is chosen.
			oDS = DBHelper.ExecuteDataSet(sSQL)
			oDS.Tables(0).TableName = "SummaryStatisticsBreastfeeding"

			Return oDS

		Catch ex As Exception
			Throw (ex)
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try

	End Function

	' ************************************************************************************************
	'' Name:           GetBFStopReasonDataSet
	'' Purpose:        To retrieve values from the database  SQL statement.
	''
	'' Accepts:	    None 
	''
	'' Returns:       A DataSet with the query result.
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Private Function GetBFStopReasonDataSet() As DataSet

		Dim sSQL As String = String.Empty
		Dim dtMMYYYY As Date
		Dim dtFirstDayOfMonth As Date
		Dim dtLastDayOfMonth As Date
		Dim dt24MonthsAgoCrntMMYYYY As Date
		Dim dt36MonthsAgoCrntMMYYYY As Date
		Dim s24MonthsAgoCrntMMYYYY As String
		Dim s36MonthsAgoCrntMMYYYY As String
		Dim iLoop As Integer
		Dim iFromLoop As Integer
		Dim iToLoop As Integer

		Try
			' Same month parsing as the other SQL-built sections; only the window strings below
			' reach the query.
			dtMMYYYY = CDate(msCurr_CCYYMM.Substring(4) + "/1/" + msCurr_CCYYMM.Substring(0, 4))
			dtMMYYYY = DateAdd(DateInterval.Month, 1, dtMMYYYY)
			dtMMYYYY = DateAdd(DateInterval.Day, -1, dtMMYYYY)

			dtFirstDayOfMonth = mMonthStartDate
			dtLastDayOfMonth = mMonthEndDate

			' The window is applied to M.DateOfBirth in the WHERE clause: born on or after the
			' date three months back and before the date two months back.
			dt24MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -2, dtLastDayOfMonth)
			s24MonthsAgoCrntMMYYYY = dt24MonthsAgoCrntMMYYYY.ToShortDateString

			dt36MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -3, dtLastDayOfMonth)
			s36MonthsAgoCrntMMYYYY = dt36MonthsAgoCrntMMYYYY.ToShortDateString

			' Loops for Entire State or Agency or Clinic
			Select Case ReportBy
				Case StateOfficeReportEnum.STOFSELECTEDAGENCY
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLAGENCIES
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLSTATES
					iFromLoop = 1
					iToLoop = 1
			End Select

			For iLoop = iFromLoop To iToLoop
				If iLoop = iFromLoop Then
					' The first pass starts from an empty string because the Case 1 text supplies
					' its own SELECT DISTINCT.
					sSQL = String.Empty
				Else
					sSQL &= "  UNION ALL" & vbCrLf & "        SELECT "
				End If

				Select Case iLoop
					' Builds one grouped query: a row per agency, clinic and stop-reason
					' description, with counts of children in each breastfeeding-end band and by
					' current breastfeeding flag.
					Case 1
						' SEL-1435
						' SEL 1435 RECODE 9/3/2009
						sSQL &= "		 	  SELECT  DISTINCT" & vbCrLf
						sSQL &= "					  A.AgencyID 									   AS   LocalAgencyID" & vbCrLf
						sSQL &= "					, A.Name 										   AS   LocalAgencyDesc" & vbCrLf
						sSQL &= "					, M.ServiceSiteID								   AS   LocalClinicID" & vbCrLf
						sSQL &= "					, S.ServiceSiteName								   AS   LocalClinicDesc" & vbCrLf
						sSQL &= "					, RF.[DESCRIPTION]								   AS   BreastfeedingStoppedReason" & vbCrLf
						' Stop-age bands count only rows whose CurrentlyBreastfeeding is 'N' and
						' that have an end date, measured in whole days from birth: ending 4 days
						' after birth gives DATEDIFF 4, which falls in Fed2To6Days. The bands 0-1,
						' 2-6, 7-14 and 15 or more do not overlap, and a negative difference lands
						' in none of them.
						sSQL &= "					, SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 0" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 1" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed1Day" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 2" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 6" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed2To6Days" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 7" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 14" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed7To14Days" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 15" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed15DaysOrMore" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						' Rows flagged 'Y' are counted here and rows flagged 'U' in CurBFUnknown,
						' whatever their end date; an 'N' row without an end date adds to no
						' column.
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'Y'" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Age3MonthsStillBF" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'U'" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   CurBFUnknown" & vbCrLf
						' The enclosed column list sits inside a SQL block comment, so those
						' detail columns are not returned; removing the markers would also require
						' adding them to the GROUP BY.
						sSQL &= "                    /*" & vbCrLf
						sSQL &= "                    , M.StateWicID 								   AS	StateWicID" & vbCrLf
						sSQL &= "					   , CH.StateWicID 								   AS	ChildStateWicID" & vbCrLf
						sSQL &= "					   , M.DateOfBirth								   AS	DateOfBirth" & vbCrLf
						sSQL &= "					   , CE.ParticipationCYM						   AS	ParticipationCYM" & vbCrLf
						sSQL &= "					   , CE.CurrentlyBreastfeeding					   AS	CurrentlyBreastfeeding" & vbCrLf
						sSQL &= "					   , CH.EverBreastfed							   AS	EverBreastfed" & vbCrLf
						sSQL &= "					   , CH.BreastfeedingBegan						   AS	BreastfeedingBegan" & vbCrLf
						sSQL &= "					   , CH.BreastfeedingEnd						   AS	BreastfeedingEnd" & vbCrLf
						sSQL &= "					   */" & vbCrLf
						' Enrollment rows are matched to members on both StateWicID and AGENCYID,
						' so a member appears only under the agency of its enrollment row.
						sSQL &= "			      FROM		  MEMBER						M" & vbCrLf
						sSQL &= "			      JOIN		  CASELOADCOUNTENROLLMENT 		CE		   ON	M.StateWicID		=	CE.StateWicID" & vbCrLf
						sSQL &= "				    												   AND  M.AGENCYID			=	CE.AGENCYID " & vbCrLf
						' The inner join to CASELOADCOUNT keeps only enrollments that have a count
						' row with WicStatus 'I' for the same participant, month and program code;
						' several such rows repeat the enrollment and add to the sums more than
						' once.
						sSQL &= "			      JOIN		  CASELOADCOUNT					CC		   ON	CC.WicStatus		= 'I' " & vbCrLf
						sSQL &= "				    												   AND  CC.StateWicID		=	CE.StateWicID			" & vbCrLf
						sSQL &= "				    												   AND  CC.ParticipationCYM =	CE.ParticipationCYM" & vbCrLf
						sSQL &= "					    											   AND  CC.ProgramCode		=	CE.ProgramCode" & vbCrLf
						' Although CHILD is left-joined, the WHERE test on CH.EverBreastfed
						' discards rows with no child match, so only participants with a child row
						' marked 'Y' are counted.
						sSQL &= "			      LEFT JOIN  CHILD					 		CH		   ON	CE.StateWicID		=	CH.StateWicID" & vbCrLf
						' Stop reasons are optional: a child with no reason row still counts under
						' a NULL description, and a child with several reason rows is counted once
						' per reason.
						sSQL &= "			      LEFT JOIN  CHILDBFSTOPREASON				CHBFSTP	   ON	CH.StateWicID		=	CHBFSTP.StateWicID" & vbCrLf
						' The dictionary lookup is limited to the BFSTOPRSN category, so
						' ExternalID values from other categories do not join.
						sSQL &= "			      LEFT JOIN  REFERENCEDICTIONARY			RF		   ON	RF.ExternalID		=	CHBFSTP.StoppedBFReason " & vbCrLf
						sSQL &= "				    												   AND	RF.Category			=	'BFSTOPRSN'" & vbCrLf
						sSQL &= "			      JOIN		  AGENCY						A		   ON	M.AgencyID			=	A.AgencyID" & vbCrLf
						sSQL &= "			      JOIN		  SERVICESITE					S		   ON	M.ServiceSiteID		=	S.ServiceSiteID" & vbCrLf
						sSQL &= vbCrLf
						sSQL &= "					    /**Criteria-1:		Participants were issued vouchers for the specified participation Month*/" & vbCrLf
						' Enrollment filters: status 'I' or 'C', enrolled this month, program code
						' '0', and the reporting year-month embedded directly as a string literal.
						sSQL &= "			     WHERE  CE.WicStatus								   IN	('I', 'C')" & vbCrLf
						sSQL &= "				   AND	CE.EnrolledThisMonth						   =	'Y'" & vbCrLf
						sSQL &= "				   AND  CE.Programcode								   =	'0'" & vbCrLf
						sSQL &= "				   AND  CE.PARTICIPATIONCYM							   =	'" & msCurr_CCYYMM & "'" & vbCrLf
						sSQL &= "				   AND	CH.EverBreastfed							   =	'Y'" & vbCrLf
						' Birth dates are cast to DATETIME and compared against the
						' culture-formatted window strings; the lower bound is inclusive and the
						' upper bound exclusive.
						sSQL &= "				   AND  CAST(M.DateOfBirth AS DATETIME)				   >=	'" & s36MonthsAgoCrntMMYYYY & "'" & vbCrLf
						sSQL &= "				   AND  CAST(M.DateOfBirth AS DATETIME)				   <	'" & s24MonthsAgoCrntMMYYYY & "'" & vbCrLf
						sSQL &= vbCrLf
						' Grouping by the reason description gives a separate row for each reason
						' within each clinic, with the NULL description forming its own group.
						sSQL &= "			     GROUP BY A.AgencyID, A.Name, M.ServiceSiteID, S.ServiceSiteName, RF.[DESCRIPTION]" & vbCrLf

						' END 9/3/2009 RECODE 1435

				End Select
			Next

			Dim oDS As New DataSet

			' The built text runs as one statement, and its first table takes the shared report
			' table name.
			oDS = DBHelper.ExecuteDataSet(sSQL)
			oDS.Tables(0).TableName = "SummaryStatisticsBreastfeeding"

			Return oDS

		Catch ex As Exception
			Throw (ex)
		Finally
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try

	End Function
	' ************************************************************************************************
	'' Name:           GetFormulaIntroDataSet
	'' Purpose:        To retrieve values from the database  SQL statement.
	''
	'' Accepts:	    None 
	''
	'' Returns:       A DataSet with the query result.
	''
	'' Modification History:
	'' Date         Reason
	'' 08/10/2009   Initial Creation	
	''
	'' ***********************************************************************************************
	Private Function GetFormulaIntroDataSet() As DataSet

		Dim sSQL As String = String.Empty
		Dim dtMMYYYY As Date
		Dim dtFirstDayOfMonth As Date
		Dim dtLastDayOfMonth As Date
		Dim dt24MonthsAgoCrntMMYYYY As Date
		Dim dt36MonthsAgoCrntMMYYYY As Date
		Dim s24MonthsAgoCrntMMYYYY As String
		Dim s36MonthsAgoCrntMMYYYY As String
		Dim iLoop As Integer
		Dim iFromLoop As Integer
		Dim iToLoop As Integer

		Try
			' Same month parsing and window as the stop-reason section, whose birth-date bounds
			' this query also uses.
			dtMMYYYY = CDate(msCurr_CCYYMM.Substring(4) + "/1/" + msCurr_CCYYMM.Substring(0, 4))
			dtMMYYYY = DateAdd(DateInterval.Month, 1, dtMMYYYY)
			dtMMYYYY = DateAdd(DateInterval.Day, -1, dtMMYYYY)

			dtFirstDayOfMonth = mMonthStartDate
			dtLastDayOfMonth = mMonthEndDate

			dt24MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -2, dtLastDayOfMonth)
			s24MonthsAgoCrntMMYYYY = dt24MonthsAgoCrntMMYYYY.ToShortDateString

			dt36MonthsAgoCrntMMYYYY = DateAdd(DateInterval.Month, -3, dtLastDayOfMonth)
			s36MonthsAgoCrntMMYYYY = dt36MonthsAgoCrntMMYYYY.ToShortDateString

			' Loops for Entire State or Agency or Clinic
			Select Case ReportBy
				Case StateOfficeReportEnum.STOFSELECTEDAGENCY
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLAGENCIES
					iFromLoop = 1
					iToLoop = 1
				Case StateOfficeReportEnum.STOFALLSTATES
					iFromLoop = 1
					iToLoop = 1
			End Select

			For iLoop = iFromLoop To iToLoop
				If iLoop = iFromLoop Then
					' Starts empty for the same reason as the stop-reason section: the Case 1 text
					' begins with its own SELECT DISTINCT.
					sSQL = String.Empty
				Else
					sSQL &= "  UNION ALL" & vbCrLf & "        SELECT "
				End If

				Select Case iLoop
					Case 1
						' SEL-1438
						' SEL 1438 RECODE 9/3/2009
						sSQL &= "		 	  SELECT  DISTINCT" & vbCrLf
						sSQL &= "					  A.AgencyID 									   AS   LocalAgencyID" & vbCrLf
						sSQL &= "					, A.Name 										   AS   LocalAgencyDesc" & vbCrLf
						sSQL &= "					, M.ServiceSiteID								   AS   LocalClinicID" & vbCrLf
						sSQL &= "					, S.ServiceSiteName								   AS   LocalClinicDesc" & vbCrLf
						' Labels each group by when supplementary feeding began relative to birth:
						' no date gives 'BF w/ NO Formula Introduced', and a difference of 0 days
						' gives 'Introduced in hospital'.
						sSQL &= "					, (CASE" & vbCrLf
						sSQL &= "						WHEN CH.SuppFeedBeganDate								IS NULL" & vbCrLf
						sSQL &= "							THEN						'BF w/ NO Formula Introduced'" & vbCrLf
						sSQL &= "						WHEN DATEDIFF(DAY, M.DateOfBirth, CH.SuppFeedBeganDate) =	0" & vbCrLf
						sSQL &= "							THEN						'Introduced in hospital'" & vbCrLf
						' Otherwise the day difference is integer-divided by 7 and made positive:
						' 10 days gives 1, '1 Weeks'; 3 days gives 0, 'Less than one week'; 60
						' days gives 8, 'Unknown Introduction'. A date 10 days before birth gives
						' -10 / 7 = -1, whose absolute value also maps to '1 Weeks'.
						sSQL &= "						ELSE (CASE ABS(DATEDIFF(DAY, M.DateOfBirth, CH.SuppFeedBeganDate) / 7)" & vbCrLf
						sSQL &= "									 WHEN	0	THEN	'Less than one week'" & vbCrLf
						sSQL &= "									 WHEN	1	THEN    '1 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	2	THEN    '2 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	3	THEN    '3 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	4	THEN    '4 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	5	THEN    '5 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	6	THEN    '6 Weeks'" & vbCrLf
						sSQL &= "									 WHEN	7	THEN    '7 Weeks'" & vbCrLf
						sSQL &= "									 ELSE				'Unknown Introduction'" & vbCrLf
						sSQL &= "							    END)" & vbCrLf
						sSQL &= "					     END)										   AS   FormulaIntroduction" & vbCrLf
						' The stop-age and current-flag sums follow the same definitions as the
						' stop-reason section, now split by formula-introduction label instead of
						' stop reason.
						sSQL &= "					, SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 0" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 1" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed1Day" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 2" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 6" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed2To6Days" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 7" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  <= 14" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed7To14Days" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'N'" & vbCrLf
						sSQL &= "                              AND CH.BreastfeedingEnd								IS NOT NULL" & vbCrLf
						sSQL &= "                              AND DATEDIFF(DAY, M.DateOfBirth, CH.BreastfeedingEnd)  >= 15" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Fed15DaysOrMore" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'Y'" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   Age3MonthsStillBF" & vbCrLf
						sSQL &= "                    , SUM(CASE" & vbCrLf
						sSQL &= "                             WHEN CE.CurrentlyBreastfeeding							=	'U'" & vbCrLf
						sSQL &= "                             THEN 1" & vbCrLf
						sSQL &= "                             ELSE 0" & vbCrLf
						sSQL &= "                         END)                                       AS   CurBFUnknown" & vbCrLf
						sSQL &= "                    /*" & vbCrLf
						sSQL &= "                    , M.StateWicID 								   AS	StateWicID" & vbCrLf
						sSQL &= "					   , CH.StateWicID 								   AS	ChildStateWicID" & vbCrLf
						sSQL &= "					   , M.DateOfBirth								   AS	DateOfBirth" & vbCrLf
						sSQL &= "					   , CE.ParticipationCYM						   AS	ParticipationCYM" & vbCrLf
						sSQL &= "					   , CE.CurrentlyBreastfeeding					   AS	CurrentlyBreastfeeding" & vbCrLf
						sSQL &= "					   , CH.EverBreastfed							   AS	EverBreastfed" & vbCrLf
						sSQL &= "					   , CH.BreastfeedingBegan						   AS	BreastfeedingBegan" & vbCrLf
						sSQL &= "					   , CH.BreastfeedingEnd						   AS	BreastfeedingEnd" & vbCrLf
						sSQL &= "					   */" & vbCrLf
						sSQL &= "			      FROM		  MEMBER						M" & vbCrLf
						sSQL &= "			      JOIN		  CASELOADCOUNTENROLLMENT 		CE		   ON	M.StateWicID		=	CE.StateWicID" & vbCrLf
						sSQL &= "				    												   AND  M.AGENCYID			=	CE.AGENCYID " & vbCrLf
						sSQL &= "			      JOIN		  CASELOADCOUNT					CC		   ON	CC.WicStatus		= 'I' " & vbCrLf
						sSQL &= "				    												   AND  CC.StateWicID		=	CE.StateWicID			" & vbCrLf
						sSQL &= "				    												   AND  CC.ParticipationCYM =	CE.ParticipationCYM" & vbCrLf
						sSQL &= "					    											   AND  CC.ProgramCode		=	CE.ProgramCode" & vbCrLf
						' No stop-reason joins here, so each qualifying enrollment is counted once
						' per matching child row.
						sSQL &= "			      LEFT JOIN  CHILD					 		CH		   ON	CE.StateWicID		=	CH.StateWicID" & vbCrLf
						sSQL &= "			      JOIN		  AGENCY						A		   ON	M.AgencyID			=	A.AgencyID" & vbCrLf
						sSQL &= "			      JOIN		  SERVICESITE					S		   ON	M.ServiceSiteID		=	S.ServiceSiteID" & vbCrLf
						sSQL &= vbCrLf
						sSQL &= "					    /**Criteria-1:		Participants were issued vouchers for the specified participation Month*/" & vbCrLf
						sSQL &= "			     WHERE  CE.WicStatus								   IN	('I', 'C')" & vbCrLf
						sSQL &= "				   AND	CE.EnrolledThisMonth						   =	'Y'" & vbCrLf
						sSQL &= "				   AND  CE.Programcode								   =	'0'" & vbCrLf
						sSQL &= "				   AND  CE.PARTICIPATIONCYM							   =	'" & msCurr_CCYYMM & "'" & vbCrLf
						' Same participant filters as the stop-reason section: ever breastfed 'Y',
						' the reporting year-month, and the inclusive-exclusive birth-date window.
						sSQL &= "				   AND	CH.EverBreastfed							   =	'Y'" & vbCrLf
						sSQL &= "				   AND  CAST(M.DateOfBirth AS DATETIME)				   >=	'" & s36MonthsAgoCrntMMYYYY & "'" & vbCrLf
						sSQL &= "				   AND  CAST(M.DateOfBirth AS DATETIME)				   <	'" & s24MonthsAgoCrntMMYYYY & "'" & vbCrLf
						sSQL &= vbCrLf
						' Grouping is by the raw supplementary-feeding date and birth date rather
						' than by the computed label, so the same label can appear on several rows
						' for one clinic, one per distinct date pair; totals per label come from
						' summing those rows.
						sSQL &= "			     GROUP BY A.AgencyID, A.Name, M.ServiceSiteID, S.ServiceSiteName, CH.SuppFeedBeganDate, M.DateOfBirth " & vbCrLf
						' End 9/3/2009 RECODE 1438
				End Select
			Next

			Dim oDS As New DataSet

			' Executes the built statement and renames its first table so the report reads it
			' under the shared name.
			oDS = DBHelper.ExecuteDataSet(sSQL)
			oDS.Tables(0).TableName = "SummaryStatisticsBreastfeeding"

			Return oDS

		Catch ex As Exception
			Throw (ex)
		Finally
			' Closes the shared connection after this section unless a transaction is open, as the
			' other dataset methods do.
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try

	End Function

End Class
