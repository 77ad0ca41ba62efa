' Builds the data and parameters for a monthly report that counts enrolled participants by agency,
' race/ethnicity and WIC status, split into age bands. GetReportData is the entry point: it fills
' the period fields either from the month-end process control or from the year-month the user
' picked. It then stores the output of CreateReportParameters and GetDataSet in mReportData.
' GetDataSet works out age cutoffs by counting back from the last day of the report month, and
' builds one SQL statement whose per-agency and/or statewide SELECTs are chosen by sReportBy. Both
' query methods close the shared DBHelper connection unless a transaction is open.
Imports WIC.Reporting
Imports WIC.Common
Public Class EnrolleesByAgeRace
	Inherits CaseLoadReportBase

#Region " Class Member Declarations "
	Private Const msMODULE As String = "RPTEnrollAgeRace"
	Private Const msREPORT_NAME As String = "EnrolleesByAgeRace.rpt"

	Private Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"
	''' <summary>
	''' These strings become the Name values of the parameters that CreateReportParameters hands to
	''' ReportData.
	''' </summary>
	Private Const msRPT_HEADING As String = "RPTHEADING"
	Private Const msREPORT_PERIOD As String = "REPORTPERIOD"
	Private Const msSTART_PERIOD As String = "STARTPERIOD"
	Private Const msEND_PERIOD As String = "ENDPERIOD"
	Private Const msEND_OF_LISTING As String = "ENDOFLISTING"

	Private Const msRPT_PARAM_HEADING As String = "parReportHeading"
	Private Const msRPT_PARAM_NAME As String = "parReportName"
	Private Const msRPT_PARAM_MONTH As String = "parReportMonth"

	''' <summary>
	''' Values of sReportBy: GetDataSet emits the per-agency SELECT for 1, the statewide SELECT for
	''' 2, and both joined by UNION ALL for 3; month-end runs force 3.
	''' </summary>
	Public Const giRPT_BY_AGENCY As Integer = 1
	Public Const giRPT_BY_STATE As Integer = 2
	Public Const giRPT_BY_ALL As Integer = 3

	''' <summary>
	''' Positions in the Collection returned by Age, which is 1-based, so Age(d)(giAGE_YEARS) gives
	''' the years, giAGE_MONTHS the months and giAGE_DAYS the days.
	''' </summary>
	Public Const giAGE_YEARS As Integer = 1
	Public Const giAGE_MONTHS As Integer = 2
	Public Const giAGE_DAYS As Integer = 3

	Public Const USERNAME As String = "USERNAME"

	''' <summary>
	''' Bucket aliases matching the column names in GetDataSet's SQL; the query spells these names
	''' out literally, so changing a constant here does not change the query.
	''' </summary>
	Private Const Infant0006 As String = "Infant0006"
	Private Const Infant0612 As String = "Infant0612"
	Private Const Child0102 As String = "Child0102"
	Private Const Child0203 As String = "Child0203"
	Private Const Child0304 As String = "Child0304"
	Private Const Child0405 As String = "Child0405"
	Private Const WomenLt15 As String = "WomenLt15"
	Private Const Women1519 As String = "Women1519"
	Private Const Women2024 As String = "Women2024"
	Private Const Women2529 As String = "Women2529"
	Private Const Women3034 As String = "Women3034"
	Private Const Women3539 As String = "Women3539"
	Private Const Women4044 As String = "Women4044"
	Private Const Women45Ov As String = "Women45Ov"

	Dim msStartPeriod As String
	Dim msEndPeriod As String
	Dim msProgramCode As String
	Dim msEndOfListing As String
	Dim msStateStartDate As String
	Dim msStateStart_CCYYMM As String
	Dim msStateYear_CCYY As String
	Dim msSelectedCCYYMM As String
	Dim msPrinter As String
	Dim miReportDest As Integer
	Dim msReportLocation As String
	Dim msMonthEndDate As String
	''' <summary>
	''' Report year-month as CCYYMM; GetDataSet reads the first four characters as the year and the
	''' rest as the month, and an empty value skips loading entirely.
	''' </summary>
	Dim msCurr_CCYYMM As String
	Dim msFedStartDate As String
	Dim msFedStart_CCYYMM As String
	Dim mbInvokedByMonthEnd As Boolean
	''' <summary>
	''' Agency ID used as a query filter only when msReportBy is 1; single quotes are doubled before
	''' it is placed in the SQL.
	''' </summary>
	Dim mSelectedAgency As String
	Dim msReportBy As Int32
	Dim msNextMonthEndDate As String
	Dim msEndOfMonth As String

	Const ms_RaceWhere As String = " = 'RACE'"

	Private mReportData As New ReportData

#End Region

	Public Property SelectedAgency() As String
		Get
			Return mSelectedAgency
		End Get
		Set(ByVal Value As String)
			mSelectedAgency = Value
		End Set
	End Property
	Public Property sReportBy() As Integer
		' values can be 1 = Agency, 2 = state, 3 = Agency and State
		Get
			Return msReportBy
		End Get
		Set(ByVal Value As Integer)
			msReportBy = Value
		End Set
	End Property

	''' <summary>
	''' Fills mReportData and returns it; PopulateDateValues must run first because mMonthEndDate
	''' and mSelectedYearMonth are read straight after it.
	''' </summary>
	Public Function GetReportData() As ReportData

		Try
			'Section 0 - Retrieve/Initialize Report parameters
			PopulateDateValues()

			' A month-end run always reports agencies and state together, overriding any earlier
			' sReportBy; the base ReportBy is set too so both agree.
			If mInvokedFrom = InvokedFromTypeEnum.Monthend Then
				ReportBy = StateOfficeReportEnum.ReportByAll
				msReportBy = giRPT_BY_ALL
			End If

			If mInvokedFrom = InvokedFromTypeEnum.Monthend Then
				msMonthEndDate = mMonthEndDate
				msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
				msFedStartDate = mProcessControl.FederalCurrentYearStartDate
				msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
			Else
				' Interactive runs use the year-month the user picked, and derive the federal
				' start date and CCYYMM from it instead of taking them from process control.
				msMonthEndDate = mMonthEndDate
				msCurr_CCYYMM = mSelectedYearMonth
				' Determine the Fed Start Date FROM mSelectedYearMonth....
				msFedStartDate = Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
				msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)

			End If
			msEndOfMonth = mMonthEndDate
			' In VB, comparing Nothing with "" is true, so with no year-month neither parameters
			' nor data are set and mReportData is returned as it stood.
			If msCurr_CCYYMM <> "" Then
				mReportData.SetReportParameters(CreateReportParameters())
				mReportData.SetReportData(GetDataSet())

			End If

			Return mReportData

		Catch oEx As Exception
			Throw (oEx)
		Finally
			' The connection is closed only outside a transaction, so a caller's open transaction
			' keeps its connection.
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function
	''' <summary>
	''' Returns exactly four parameters, in this order: heading, period text, an end-of-listing flag
	''' fixed at "Y", and the user name.
	''' </summary>
	Private Function CreateReportParameters() As ReportParameter()
		Dim oParameter As New ReportParameter
		Dim aParams As ReportParameter() = _
			  DirectCast(Array.CreateInstance(oParameter.GetType, 4), ReportParameter())

		aParams(0) = New ReportParameter
		aParams(0).Name = msRPT_HEADING
		aParams(0).Value = mReportHeading
		aParams(1) = New ReportParameter
		aParams(1).Name = msREPORT_PERIOD
		' The period text is built from the month-end date, e.g. a date in March gives "Month of
		' March " followed by its four-digit year.
		aParams(1).Value = "Month of " & MonthName(Month(mMonthEndDate), False) & " " & CStr(Year(mMonthEndDate))
		aParams(2) = New ReportParameter
		aParams(2).Name = msEND_OF_LISTING
		aParams(2).Value = "Y"

		aParams(3) = New ReportParameter
		aParams(3).Name = USERNAME
		' A missing staff member is replaced by an empty string in the field itself, so it stays
		' non-null for later calls as well.
		If mStaffMember Is Nothing Then
			mStaffMember = String.Empty
		End If
		aParams(3).Value = mStaffMember
		Return (aParams)
	End Function
	''' <summary>
	''' Returns years, months and days from sDate to eDate; the default #1/1/0100# is a marker
	''' meaning "today", so an actual end date of 1/1/0100 is also read as today.
	''' </summary>
	Function Age(ByVal sDate As Date, Optional ByVal eDate As Date = #1/1/0100#) As Collection

		' Collection: 1=Years, 2=Months, 3=Days

		Dim days, months, years As Integer
		Dim julEnd, julStart As Integer
		Dim monEnd, monStart, dayEnd, dayStart As Integer

		Age = New Collection

		' Get default value for eDate
		If eDate = #1/1/0100# Then eDate = Date.Today

		' Extract variables for calculation...
		julStart = DatePart(DateInterval.Year, sDate)
		julEnd = DatePart(DateInterval.Year, eDate)
		years = julEnd - julStart

		monStart = DatePart(DateInterval.Month, sDate)
		monEnd = DatePart(DateInterval.Month, eDate)
		months = monEnd - monStart

		dayStart = DatePart(DateInterval.Day, sDate)
		dayEnd = DatePart(DateInterval.Day, eDate)
		' A negative day count borrows a month and adds the length of the start month from
		' MaxDays; a negative month count then borrows a year. Example: 31 January to 1 March of
		' the same year gives 2 months and -30 days, which becomes 1 month and 1 day.
		days = dayEnd - dayStart

		' Make adjustments if needed
		If days < 0 Then months -= 1 : days += MaxDays(monStart, julStart)
		If months < 0 Then years -= 1 : months += 12

		' Load the collection object
		Age.Add(years)  ' Years
		Age.Add(months)  ' Months
		Age.Add(days)  ' Days

	End Function


	''' <summary>
	''' Length of a month in days; any month number outside 1 to 12 returns 0.
	''' </summary>
	Function MaxDays(ByVal iMonth As Integer, ByVal iYear As Integer) As Integer
		Select Case iMonth
			Case 1, 3, 5, 7, 8, 10, 12 : MaxDays = 31
			Case 2
				' February has 29 days exactly when the string "2/29/" plus the year parses as a
				' date.
				If IsDate("2/29/" & iYear) Then
					MaxDays = 29  ' Leap year
				Else
					MaxDays = 28  ' Standard year
				End If
			Case 4, 6, 9, 11 : MaxDays = 30
			Case Else : MaxDays = 0
		End Select
	End Function

	''' <summary>
	''' Runs the caseload query for the month in msCurr_CCYYMM and returns a DataSet whose first
	''' table holds one row per agency, race/ethnicity and status, with summed age-band counts.
	''' </summary>
	Private Function GetDataSet() As DataSet
		Dim EnrollMonth As String = String.Empty
		Try
			' Builds month/1/year, adds one month and subtracts one day to reach the month's last
			' day; e.g. month 04 gives 30 April.
			Dim lastDayOfMonth As Date = msCurr_CCYYMM.Substring(4) & "/1/" & msCurr_CCYYMM.Substring(0, 4)
			lastDayOfMonth = DateAdd(DateInterval.Month, 1, lastDayOfMonth)
			lastDayOfMonth = DateAdd(DateInterval.Day, -1, lastDayOfMonth)
			' All cutoffs count back from the last day, and DateAdd clamps to shorter months: 31
			' August minus six months gives the last day of February.
			Dim oHalfYearAgo As Date = DateAdd(DateInterval.Month, -6, lastDayOfMonth)
			' Cutoffs go into the SQL as quoted short-date strings in the current culture's
			' format, for the database to compare against the cast birth date.
			Dim sHalfYearAgo As String = oHalfYearAgo.ToShortDateString

			' Calculate from the last day of the month rather than the first and last day of the month

			Dim o1YearAgo As Date = DateAdd(DateInterval.Year, -1, lastDayOfMonth)
			Dim s1YearAgo As String = o1YearAgo.ToShortDateString

			Dim o2YearsAgo As Date = DateAdd(DateInterval.Year, -2, lastDayOfMonth)
			Dim s2YearsAgo As String = o2YearsAgo.ToShortDateString

			Dim o3YearsAgo As Date = DateAdd(DateInterval.Year, -3, lastDayOfMonth)
			Dim s3YearsAgo As String = o3YearsAgo.ToShortDateString

			Dim o4YearsAgo As Date = DateAdd(DateInterval.Year, -4, lastDayOfMonth)
			Dim s4YearsAgo As String = o4YearsAgo.ToShortDateString

			Dim o6YearsAgo As Date = DateAdd(DateInterval.Year, -6, lastDayOfMonth)
			Dim s6YearsAgo As String = o6YearsAgo.ToShortDateString

			Dim o15YearsAgo As Date = DateAdd(DateInterval.Year, -15, lastDayOfMonth)
			Dim s15YearsAgo As String = o15YearsAgo.ToShortDateString

			Dim o20YearsAgo As Date = DateAdd(DateInterval.Year, -20, lastDayOfMonth)
			Dim s20YearsAgo As String = o20YearsAgo.ToShortDateString

			Dim o25YearsAgo As Date = DateAdd(DateInterval.Year, -25, lastDayOfMonth)
			Dim s25YearsAgo As String = o25YearsAgo.ToShortDateString

			Dim o30YearsAgo As Date = DateAdd(DateInterval.Year, -30, lastDayOfMonth)
			Dim s30YearsAgo As String = o30YearsAgo.ToShortDateString

			Dim o35YearsAgo As Date = DateAdd(DateInterval.Year, -35, lastDayOfMonth)
			Dim s35YearsAgo As String = o35YearsAgo.ToShortDateString

			Dim o40YearsAgo As Date = DateAdd(DateInterval.Year, -40, lastDayOfMonth)
			Dim s40YearsAgo As String = o40YearsAgo.ToShortDateString

			Dim o45YearsAgo As Date = DateAdd(DateInterval.Year, -45, lastDayOfMonth)
			Dim s45YearsAgo As String = o45YearsAgo.ToShortDateString

			Dim iRowStart As Integer
			Dim iRowFinal As Integer

			' If sReportBy matches none of the three cases, both bounds stay 0 and the loop runs
			' once with no agency columns emitted.
			Select Case sReportBy
				Case giRPT_BY_AGENCY
					iRowStart = giRPT_BY_AGENCY
					iRowFinal = giRPT_BY_AGENCY
				Case giRPT_BY_STATE
					iRowStart = giRPT_BY_STATE
					iRowFinal = giRPT_BY_STATE
				Case giRPT_BY_ALL
					iRowStart = giRPT_BY_AGENCY
					iRowFinal = giRPT_BY_STATE
			End Select

			For iRow As Integer = iRowStart To iRowFinal
				' The first SELECT stands alone, and each later one is prefixed with UNION ALL, so
				' the branches form a single statement.
				If iRow = iRowStart Then
					EnrollMonth = "SELECT   "
				Else
					EnrollMonth += "  UNION ALL" & vbCrLf & "SELECT   "
				End If
				EnrollMonth &= "         AgencyId," & vbCrLf
				EnrollMonth &= "         AgencyName," & vbCrLf
				EnrollMonth &= "         RaceEthnicity," & vbCrLf
				EnrollMonth &= "         RaceName," & vbCrLf
				EnrollMonth &= "         WicStatus," & vbCrLf
				EnrollMonth &= "         SUM(Infant0006) AS Infant0006," & vbCrLf
				EnrollMonth &= "         SUM(Infant0612) AS Infant0612," & vbCrLf
				EnrollMonth &= "         SUM(Child0102)  AS Child0102," & vbCrLf
				EnrollMonth &= "         SUM(Child0203)  AS Child0203," & vbCrLf
				EnrollMonth &= "         SUM(Child0304)  AS Child0304," & vbCrLf
				EnrollMonth &= "         SUM(Child0405)  AS Child0405," & vbCrLf
				EnrollMonth &= "         SUM(WomenLt15)  AS WomenLt15," & vbCrLf
				EnrollMonth &= "         SUM(Women1519)  AS Women1519," & vbCrLf
				EnrollMonth &= "         SUM(Women2024)  AS Women2024," & vbCrLf
				EnrollMonth &= "         SUM(Women2529)  AS Women2529," & vbCrLf
				EnrollMonth &= "         SUM(Women3034)  AS Women3034," & vbCrLf
				EnrollMonth &= "         SUM(Women3539)  AS Women3539," & vbCrLf
				EnrollMonth &= "         SUM(Women4044)  AS Women4044," & vbCrLf
				EnrollMonth &= "         SUM(Women45Ov)  AS Women45Ov" & vbCrLf
				' The inner query yields one row per participant with a 0/1 flag for each age
				' band, and the outer query sums those flags per agency, race, race name and
				' status.
				EnrollMonth &= "FROM    (" & vbCrLf
				' DISTINCT collapses identical joined rows, so a participant repeated with the
				' same values is counted once.
				EnrollMonth &= "         SELECT DISTINCT" & vbCrLf

				Select Case iRow
					Case giRPT_BY_AGENCY
						' Per-agency branch: groups by the enrollment row's own agency.
						EnrollMonth &= "                     C.AgencyID                                                                   AS AgencyID," & vbCrLf
						EnrollMonth &= "                     A.Name                                                                       AS AgencyName," & vbCrLf
					Case giRPT_BY_STATE
						' Statewide branch: every agency gets the fixed ID 'ZZZ' and name 'State',
						' so all agencies fall into one set of groups.
						EnrollMonth &= "                     'ZZZ'                                                                    AS AgencyID , " & vbCrLf
						EnrollMonth &= "                     'State'                                                                        AS AgencyName , " & vbCrLf
				End Select

				' Participants with no race code are grouped under '999', and those without a
				' matching RaceEthnicity row are named 'Unknown'.
				EnrollMonth &= "                     ISNULL(C.RaceEthnicity,   '999'    )                                         AS RaceEthnicity," & vbCrLf
				EnrollMonth &= "                     ISNULL(R.RaceDescription, 'Unknown')                                         AS RaceName," & vbCrLf
				EnrollMonth &= "                     C.StateWICID                                                                 AS StateWICID," & vbCrLf
				EnrollMonth &= "                     C.WicStatus                                                                 AS WicStatus," & vbCrLf
				' A birth date after a cutoff means younger than that age. Infant0006 counts
				' status 'I' born after the six-month cutoff.
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) >  '" & sHalfYearAgo & "') AND C.Wicstatus='I' THEN 1 ELSE 0 END  AS Infant0006," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN ((CAST(M.DATEOFBIRTH AS DATETIME) <= '" & sHalfYearAgo & "'" & vbCrLf
				' Besides the 6–12 month range, Infant0612 also takes status 'I' born at or before
				' the one-year cutoff, so every 'I' row falls in one of the two infant bands.
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s1YearAgo & "')  AND C.Wicstatus = 'I') OR (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s1YearAgo & "' AND C.WicStatus='I') THEN 1 ELSE 0 END  AS Infant0612," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN ((CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s1YearAgo & "'" & vbCrLf
				' Child0102 also takes status 'C' born after the one-year cutoff, so younger 'C'
				' rows land here.
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s2YearsAgo & "') and C.WICStatus='C') OR  (CAST(M.DATEOFBIRTH AS DATETIME) > '" & s1YearAgo & "' AND C.WICSTATUS ='C')  THEN 1 ELSE 0 END  AS Child0102," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s2YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s3YearsAgo & "') AND C.WICStatus='C' THEN 1 ELSE 0 END  AS Child0203," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s3YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s4YearsAgo & "') AND C.WicStatus='C' THEN 1 ELSE 0 END  AS Child0304," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s4YearsAgo & "'" & vbCrLf
				' Child0405 runs from the four-year cutoff back to the six-year cutoff, so it
				' spans two years.
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s6YearsAgo & "') AND C.WicStatus='C' THEN 1 ELSE 0 END  AS Child0405," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN ((CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s6YearsAgo & "'" & vbCrLf
				' For statuses P, N and B, WomenLt15 covers the 6-to-15-year range plus anyone
				' born on or after the six-year cutoff; that second test compares DATEOFBIRTH
				' without the cast.
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s15YearsAgo & "') OR (M.DATEOFBIRTH >= '" & s6YearsAgo & "' )) AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS WomenLt15," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s15YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s20YearsAgo & "')AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women1519," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s20YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s25YearsAgo & "')AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women2024," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s25YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s30YearsAgo & "')AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women2529," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s30YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s35YearsAgo & "')AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women3034," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s35YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s40YearsAgo & "') AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women3539," & vbCrLf
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s40YearsAgo & "'" & vbCrLf
				EnrollMonth &= "                           AND CAST(M.DATEOFBIRTH AS DATETIME) >  '" & s45YearsAgo & "') AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women4044," & vbCrLf
				' The oldest band has no lower bound: any P, N or B status born at or before the
				' 45-year cutoff.
				EnrollMonth = EnrollMonth & "                     CASE WHEN (CAST(M.DATEOFBIRTH AS DATETIME) <= '" & s45YearsAgo & "')AND C.WicStatus in('P','N','B') THEN 1 ELSE 0 END  AS Women45Ov" & vbCrLf
				EnrollMonth &= "         FROM        CaseloadCountEnrollment C" & vbCrLf
				' Replace removes the dot, which leaves the alias A; M and R are made the same
				' way. Agencies with HIDDENAGENCY other than 'N' drop out of both agency and state
				' totals.
				EnrollMonth &= "         INNER JOIN  Agency                  " & Replace("A.", ".", "") & " ON C.AgencyID      = A.AgencyID And A.HIDDENAGENCY='N'" & vbCrLf
				EnrollMonth &= "         INNER JOIN  Member                  " & Replace("M.", ".", "") & " ON C.StateWICID    = M.STATEWICID" & vbCrLf
				' LEFT JOIN keeps participants whose race code has no RaceEthnicity row; they get
				' the ISNULL defaults above.
				EnrollMonth &= "         LEFT  JOIN  RaceEthnicity           " & Replace("R.", ".", "") & " ON C.RaceEthnicity = R.WicRaceEthnicityCd" & vbCrLf
				' The year-month goes into the SQL unquoted, so ParticipationCYM is compared
				' against a numeric literal.
				EnrollMonth &= "         WHERE       C.ParticipationCYM = " & msCurr_CCYYMM & vbCrLf
				EnrollMonth &= "         AND         C.EnrolledThisMonth = 'Y'" & vbCrLf
				EnrollMonth &= "        AND  C.PROGRAMCODE= '0'" & vbCrLf ' '0' = WIC Program

				' Only agency-only runs filter by agency; mode 3 keeps all agencies in both
				' branches.
				If msReportBy = giRPT_BY_AGENCY Then
					EnrollMonth &= "         AND         C.AgencyID = '" & Replace(mSelectedAgency, "'", "''") & "'" & vbCrLf
				End If

				' The derived table is closed under the alias A, which the outer SELECT and GROUP
				' BY read from.
				EnrollMonth &= "        ) A" & vbCrLf
				EnrollMonth &= "GROUP BY AgencyID," & vbCrLf
				EnrollMonth &= "         AgencyName," & vbCrLf
				EnrollMonth &= "         RaceEthnicity," & vbCrLf
				EnrollMonth &= "         RaceName," & vbCrLf
				EnrollMonth &= "         WicStatus" & vbCrLf

			Next
			' ORDER BY is added once after the loop, so it sorts the whole UNION ALL result.
			EnrollMonth &= "ORDER BY AgencyID," & vbCrLf
			EnrollMonth &= "         RaceEthnicity" & vbCrLf


			' Load the dataset

			Dim oDataSet As New DataSet
			oDataSet = DBHelper.ExecuteDataSet(EnrollMonth)

			' The first table is renamed EnrolleesByAgeRace_ttx before the DataSet is returned.
			oDataSet.Tables(0).TableName = "EnrolleesByAgeRace_ttx"


			Return oDataSet

		Catch oEx As Exception
			Throw (oEx)

		Finally
			' Same rule as GetReportData: the connection is closed only when no transaction is
			' open.
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try


	End Function

End Class ' End EnrolleesByAgeRace class
