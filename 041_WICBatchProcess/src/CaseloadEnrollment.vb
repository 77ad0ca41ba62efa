' Rebuilds the CaseloadCountEnrollment rows for three reporting months taken from the
' process-control dates: the close month, the prior month and the current month. For each month,
' BuildSQL composes one SQL batch. The batch stages each participant's latest active certification
' and latest breastfeeding history in temp tables. It then selects the CaseLoadCount participants
' for that month plus certified participants missing from CaseLoadCount. ProcessData turns each
' selected row into an UPDATE or an INSERT. Every written row is stamped with mProcessNumber, and
' DeleteInvalidData then drops rows from the close month onward that carry any other number, so
' all three passes must finish before that delete runs.
Imports WIC.Common.Constants
Imports WIC.Common.DataAccess.DBHelper
Imports WIC.Common.Utilities
Imports WIC.BatchProcess.EOMReportingBase
''' <summary>
''' A month-end batch step built on EOMReportingBase. The constructor loads the process-control
''' dates once, and StartProcess is the entry point that turns them into month keys and drives the
''' passes.
''' </summary>
Public Class CaseloadEnrollment
	Inherits EOMReportingBase
	'_____________________________________________________________________________________________________
	' constants and variables for this class
	'_____________________________________________________________________________________________________
	Private mProcessControl As WIC.Utilities.ProcessControl
	''' <summary>
	''' Written into ProcessNbr by every UPDATE and INSERT this class builds, and compared against
	''' in DeleteInvalidData. The UPDATE's CASE expressions also use it to tell rows already written
	''' in this run from older ones, so every pass and the delete must see the same value.
	''' </summary>
	Private mProcessNumber As Long

	''' <summary>
	''' Month keys in yyyyMM form. For example, a close month ending 31 March 2024 gives "202403".
	''' They are set at the start of StartProcess and passed to BuildSQL, and the close-month key is
	''' reused as the numeric lower bound of the delete.
	''' </summary>
	Private mCloseMonthEndYYYYMM As String
	Private mPriorMonthEndYYYYMM As String
	Private mCurrentMonthEndYYYYMM As String

	Private Const ProcessMonthPlaceholder As String = "[ProcessMonthYYYYMM]"
	Private Const MonthStartDatePlaceholder As String = "[MonthStartDate]"
	Private Const MonthEndDatePlaceholder As String = "[MonthEndDate]"

	Private Const EnrolledThisMonth As String = "Y"

	''' <summary>
	''' Reads the process-control record once, at construction, so StartProcess works from the dates
	''' as they stood when the object was created. The SystemManager is needed only for this call.
	''' </summary>
	Public Sub New()

		Dim sysMgr As New WIC.Utilities.SystemManager

		mProcessControl = sysMgr.GetProcessControlInformation()

		sysMgr = Nothing

	End Sub

	'_____________________________________________________________________________________________________
	' Update the new enrollments from case load count and certCotnact database tables
	'_____________________________________________________________________________________________________
	Public Sub StartProcess()

		mCloseMonthEndYYYYMM = mProcessControl.CloseMonthEndDate.ToString("yyyyMM")
		mPriorMonthEndYYYYMM = mProcessControl.PriorMonthEndDate.ToString("yyyyMM")
		mCurrentMonthEndYYYYMM = mProcessControl.CurrentMonthEndDate.ToString("yyyyMM")

		' Runs the passes in the fixed order close, prior, current. Each pass queries and writes
		' before the next begins, so if two keys name the same month, the later pass finds the
		' rows written by the earlier one and updates them (UpdateInd 'Y') instead of inserting.
		For X As Int32 = 1 To 3 Step 1

			Select Case X
				Case 1
					'_____________________________________________________________________________________________________
					'Build SQL Command for Close Month
					'_____________________________________________________________________________________________________

					BuildSQL(mCloseMonthEndYYYYMM)

				Case 2

					'_____________________________________________________________________________________________________
					'Build SQL Command for Prior Month
					'_____________________________________________________________________________________________________

					BuildSQL(mPriorMonthEndYYYYMM)

				Case 3

					'_____________________________________________________________________________________________________
					'Build SQL Command for Current Month
					'_____________________________________________________________________________________________________

					BuildSQL(mCurrentMonthEndYYYYMM)


			End Select

		Next

		' Must come after all three passes, because it deletes every row from the close month
		' onward whose ProcessNbr differs from mProcessNumber; run earlier, it would remove rows
		' the passes were about to update. CType turns "202403" into 202403 for the numeric
		' comparison.
		DeleteInvalidData(CType(mCloseMonthEndYYYYMM, Long))

	End Sub


	''' <summary>
	''' Composes a single SQL batch for the month given as yyyyMM and hands it to ProcessData. Date
	''' bounds are spliced into the text as literals: FirstDay is the month's first day and
	''' PreviousDay its last. A certification counts as active in the month when it starts on or
	''' before the last day, ends on or after the first day, and has no termination date or one on
	''' or after the first day.
	''' </summary>
	Private Sub BuildSQL(ByVal ProcessMonthYYYYMM As String)

		'_____________________________________________________________________________________________________
		'' Initialize a string builder to build the SQL insert command
		'_____________________________________________________________________________________________________
		Dim sb As New System.Text.StringBuilder
		'_____________________________________________________________________________________________________
		'CaseLoadCount
		'Build condition member is active from begin and end date of the process month
		'Insert all distinct statewicid for records in case load count for processmonth
		'_____________________________________________________________________________________________________

		Dim PreviousDay As DateTime
		' Example: "202402" yields the text "02/01/2024", which parses as 1 February 2024 under a
		' month-first culture. DateSerial(2024, 3, 1) is 1 March, so PreviousDay is 29 February.
		' For December, DateSerial(2024, 13, 1) rolls over to 1 January of the next year, giving
		' 31 December.
		Dim FirstDay As DateTime
		''Get first day of current process month
		FirstDay = Convert.ToDateTime(Microsoft.VisualBasic.Right(ProcessMonthYYYYMM, 2) & "/01/" & Microsoft.VisualBasic.Left(ProcessMonthYYYYMM, 4))
		''Get first day of next process month
		Dim LastDay As DateTime = DateSerial(Year(FirstDay), (Month(FirstDay) + 1), 1)
		'Get the last day of the process month
		PreviousDay = Convert.ToDateTime(LastDay.AddDays(-1))

		'_______________________________________________________
		'Grab the last certID for each StateWICID - use for active cert lookup
		'_______________________________________________________
		sb.Append("CREATE TABLE #LastCertIDs" & vbCrLf)
		' Holds one row per StateWICID naming the certification that the CertContact branch of the
		' main query reports on. The clustered index added below serves that branch's join on
		' CertificationID.
		sb.Append(" (" & vbCrLf)
		sb.Append("    StateWICID      VARCHAR(8)," & vbCrLf)
		sb.Append("    CertificationID INT" & vbCrLf)
		sb.Append(" );" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)
		' Chooses in three steps among the certifications active in the month: the latest
		' CertEffectiveDate, then the latest CertEndDate among certifications with that start,
		' then the highest CertificationID sharing that start and end. Example: IDs 10 and 12 with
		' identical dates give 12, while a cert starting 1 February beats one starting 1 January
		' regardless of ID.
		sb.Append("/* Max CertificationID with the Max CertEndDate with the Max CertEffectiveDate for each StateWICID */" & vbCrLf)
		sb.Append("INSERT INTO #LastCertIDs" & vbCrLf)
		sb.Append("SELECT   CC.StateWICID," & vbCrLf)
		sb.Append("         MAX(CC.CertificationID)   AS CertificationID" & vbCrLf)
		sb.Append("FROM     CertContact       CC" & vbCrLf)
		sb.Append("JOIN     ( /* Max CertEndDate with the Max CertEffectiveDate for each StateWICID */" & vbCrLf)
		sb.Append("          SELECT   CC.StateWICID," & vbCrLf)
		sb.Append("                   CC.CertEffectiveDate," & vbCrLf)
		sb.Append("                   MAX(CC.CertEndDate)       AS CertEndDate" & vbCrLf)
		sb.Append("          FROM     CertContact       CC" & vbCrLf)
		sb.Append("          JOIN     ( /* Max CertEffectiveDate for each StateWICID */" & vbCrLf)
		sb.Append("                    SELECT   StateWICID," & vbCrLf)
		sb.Append("                             MAX(CertEffectiveDate) AS CertEffectiveDate" & vbCrLf)
		sb.Append("                    FROM     CertContact" & vbCrLf)
		sb.Append("                    WHERE    CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("                    AND      CertEffectiveDate <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                    AND      CertEndDate       >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                    AND      ISNULL(CertTermDate, '" & FirstDay.ToString("d") & "') >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                    GROUP BY StateWICID" & vbCrLf)
		sb.Append("                   )                 CCx ON  CC.StateWICID        = CCx.StateWICID" & vbCrLf)
		sb.Append("                                         AND CC.CertEffectiveDate = CCx.CertEffectiveDate" & vbCrLf)
		sb.Append("          WHERE    CC.CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("          AND      CC.CertEffectiveDate <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("          AND      CC.CertEndDate       >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("          AND      ISNULL(CC.CertTermDate, '" & FirstDay.ToString("d") & "') >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("          GROUP BY CC.StateWICID," & vbCrLf)
		sb.Append("                   CC.CertEffectiveDate" & vbCrLf)
		sb.Append("         )           CM  ON  cc.CertEndDate       = cm.CertEndDate   /* Get the latest CertEffectiveDate during the reporting month by StateWICID */" & vbCrLf)
		sb.Append("                         AND cc.CertEffectiveDate = cm.CertEffectiveDate" & vbCrLf)
		sb.Append("                         AND cc.StateWICID        = cm.StateWICID" & vbCrLf)
		sb.Append("GROUP BY CC.StateWICID" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)
		sb.Append("CREATE CLUSTERED INDEX IX_LastCertIDs_StateWICID_CertificationID ON #LastCertIDs(StateWICID, CertificationID)" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)

		'_______________________________________________________
		'Date limited max(changedDTTM) BFHistory
		'_______________________________________________________
		sb.Append("SELECT bfh.StateWICID, AmountBreastfeeding" & vbCrLf)
		' SELECT INTO creates this temp table directly. Per StateWICID it keeps the BfHistory row
		' with the latest ChangedDTTM at or before midnight that opens the month's last day. When
		' two rows share that timestamp, both are kept, and the later LEFT JOIN then yields a
		' result row for each.
		sb.Append("INTO #DateLimitedMaxBfHistory" & vbCrLf)
		sb.Append("FROM BfHistory bfh" & vbCrLf)
		sb.Append("INNER JOIN(" & vbCrLf)
		sb.Append("           SELECT StateWICID, MAX(ChangedDTTM) AS MaxChangedDTTM" & vbCrLf)
		sb.Append("           FROM BfHistory" & vbCrLf)
		sb.Append("           WHERE ChangedDTTM <= '" & PreviousDay.ToString("yyyy-MM-dd") & " 00:00:00.000'" & vbCrLf)
		sb.Append("           GROUP BY StateWICID" & vbCrLf)
		sb.Append("          ) dlmbfh" & vbCrLf)
		sb.Append("ON bfh.StateWICID = dlmbfh.StateWICID AND bfh.ChangedDTTM = MaxChangedDTTM" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)
		sb.Append("CREATE CLUSTERED INDEX IX_DateLimitedMaxBfHistory_StateWICID ON #DateLimitedMaxBfHistory(StateWICID)" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)

		'_______________________________________________________
		'Main Query
		'_______________________________________________________
		sb.Append("/* Get all the participants in CaseloadCount for the reporting month who have/had active Certs during that month */" & vbCrLf)
		' With the INSERT commented out inside the SQL text, the UNION below is returned as the
		' batch's result set. Its aliases (UpdateInd, CurEffective, OrigEnrollment, Terminate and
		' so on) are the names ProcessData reads, so renaming one here needs the matching change
		' there.
		sb.Append("--INSERT INTO #CaseloadCountEnrollmentTemp" & vbCrLf)
		sb.Append("SELECT DISTINCT" & vbCrLf)
		sb.Append("            clc.StateWICID," & vbCrLf)
		sb.Append("            0                                                           AS ProgramCode," & vbCrLf)
		sb.Append("            clc.WICStatus," & vbCrLf)
		sb.Append("            clc.AgencyID," & vbCrLf)
		sb.Append("            clc.ServiceSiteId," & vbCrLf)
		sb.Append("            clc.Priority," & vbCrLf)
		sb.Append("            clc.SubPriority," & vbCrLf)
		sb.Append("            clc.ParticipationCYM," & vbCrLf)
		' CONVERT style 112 truncated to CHAR(6) keeps only yyyyMM, so 2023-07-15 becomes
		' '202307'. ProcessData writes these values unquoted, so they reach the table as numbers
		' like 202307.
		sb.Append("            CONVERT(CHAR(6), cc.CertEffectiveDate,              112)    AS CurEffective," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), cc.CertEndDate,                    112)    AS CurEnd," & vbCrLf)
		sb.Append("            m.RaceEthnicity," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), m.CategoricalIneligibilityDate,    112)    AS CatEligible," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), m.TerminatedDate,                  112)    AS Terminate," & vbCrLf)
		sb.Append("            m.WaitListBeginDate," & vbCrLf)
		sb.Append("            m.WaitListEndDate," & vbCrLf)
		sb.Append("            h.CountyCD," & vbCrLf)
		sb.Append("            h.LegalMunicipalityId," & vbCrLf)
		sb.Append("            ISNULL(h.Migrant,             'N')                          AS Migrant," & vbCrLf)
		' The breastfeeding history wins when present: an amount of '4' gives 'N' and any other
		' amount gives 'Y'. Only participants without history fall back to
		' Child.CurrentlyBreastFed, and then to 'N' when there is no Child row or value.
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN d.AmountBreastfeeding IS NOT NULL THEN" & vbCrLf)
		sb.Append("                    CASE d.AmountBreastfeeding" & vbCrLf)
		sb.Append("                        WHEN '4' THEN 'N'" & vbCrLf)
		sb.Append("                        ELSE 'Y'" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("                ELSE ISNULL(c.CurrentlyBreastFed,  'N')" & vbCrLf)
		sb.Append("            END                                                         AS CurrentlyBreastfed," & vbCrLf)
		' 'Y' when a CaseLoadCountEnrollment row already exists for the same month, participant
		' and program code. ProcessData uses this flag to choose between UPDATE and INSERT.
		sb.Append("            CASE WHEN cle.StateWICID IS NULL THEN 'N' ELSE 'Y' END      AS UpdateInd," & vbCrLf)
		sb.Append("            cd.OrigEnrollment," & vbCrLf)
		sb.Append("            cd.PreviousEnd," & vbCrLf)
		' 'Y' only when the wait list began on or before the month's last day and ends on or after
		' it. A NULL begin or end date makes the comparison unknown, which falls to 'N'.
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN m.WaitListBeginDate <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                AND  m.WaitListEndDate   >= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                THEN 'Y'" & vbCrLf)
		sb.Append("                ELSE 'N'" & vbCrLf)
		sb.Append("            END                                                         AS WaitListStatus," & vbCrLf)
		' 'Y' only for amount '1', taken from history when present or else from Child. Every other
		' case is NULL, which ProcessData writes as NULL.
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN d.AmountBreastfeeding IS NOT NULL THEN" & vbCrLf)
		sb.Append("                    CASE d.AmountBreastfeeding" & vbCrLf)
		sb.Append("                        WHEN '1' THEN 'Y'" & vbCrLf)
		sb.Append("                        ELSE NULL" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("                ELSE" & vbCrLf)
		sb.Append("                    CASE" & vbCrLf)
		sb.Append("                        WHEN ISNULL(c.AmountBreastfeeding, '') = '1'" & vbCrLf)
		sb.Append("                        THEN 'Y'" & vbCrLf)
		sb.Append("                        ELSE NULL" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("            END                                                         AS FullyBreastfed," & vbCrLf)
		sb.Append("            COALESCE(d.AmountBreastfeeding, clc.AmountBreastfed)        AS AmountBreastfed," & vbCrLf)
		' Tags rows from the CaseLoadCount branch with '1' and rows from the CertContact branch
		' with '2'. Because the tag differs, UNION's duplicate removal never merges rows across
		' the two branches.
		sb.Append("            '1'" & vbCrLf)
		sb.Append("FROM        CaseLoadCount                         clc" & vbCrLf)
		sb.Append("JOIN        Member                                m   ON  clc.StateWICID = m.StateWICID" & vbCrLf)
		sb.Append("JOIN        Household                             h   ON  m.HouseholdID  = h.HouseholdID" & vbCrLf)
		sb.Append("LEFT JOIN   Child                                 c   ON  clc.StateWICID = c.StateWICID" & vbCrLf)
		sb.Append("LEFT JOIN   #DateLimitedMaxBfHistory              d   ON  clc.StateWICID = d.StateWICID" & vbCrLf)
		' OrigEnrollment is the earliest start among certifications beginning by month end.
		' PreviousEnd is the latest end date falling before the month began; it is NULL when no
		' such certification exists, because the LEFT JOIN then brings no c2 rows into MAX.
		sb.Append("LEFT JOIN   (" & vbCrLf)
		sb.Append("             SELECT    c1.StateWICID," & vbCrLf)
		sb.Append("                       CONVERT(CHAR(6), MIN(c1.CertEffectiveDate), 112) AS OrigEnrollment," & vbCrLf)
		sb.Append("                       CONVERT(CHAR(6), MAX(c2.CertEndDate),       112) AS PreviousEnd" & vbCrLf)
		sb.Append("             FROM      CertContact c1" & vbCrLf)
		sb.Append("             LEFT JOIN CertContact c2 ON  c1.StateWICID = c2.StateWICID" & vbCrLf)
		sb.Append("                                      AND c2.CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("                                      AND c2.CertEndDate < '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             WHERE     c1.CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("             AND       c1.CertEffectiveDate <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             GROUP BY  c1.StateWICID" & vbCrLf)
		sb.Append("            )                                     cd  ON  clc.StateWICID = cd.StateWICID           /* Get the latest CertEffectiveDate by StateWICID and the prior CertEndDate before the start of the reporting month (if one exists) */" & vbCrLf)
		' This inner join drops CaseLoadCount participants who have no certification active in the
		' month. Start and end are maximised separately, so CurEffective and CurEnd can come from
		' two different certifications.
		sb.Append("JOIN        (" & vbCrLf)
		sb.Append("             SELECT   c.StateWICID," & vbCrLf)
		sb.Append("                      MAX(c.CertEffectiveDate) AS certeffectivedate," & vbCrLf)
		sb.Append("                      MAX(c.CertEndDate)       AS certenddate" & vbCrLf)
		sb.Append("             FROM     CertContact         c" & vbCrLf)
		sb.Append("             WHERE    c.CertEffectiveDate                            IS NOT NULL" & vbCrLf)
		sb.Append("             AND      c.CertEffectiveDate                            <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             AND      c.CertEndDate                                  >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             AND      ISNULL(c.CertTermDate, '" & FirstDay.ToString("d") & "') >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             GROUP BY c.StateWICID" & vbCrLf)
		sb.Append("            )                                     cc  ON  clc.StateWICID = cc.StateWICID" & vbCrLf)
		sb.Append("LEFT JOIN   CaseLoadCountEnrollment               cle ON  clc.ParticipationCYM = cle.ParticipationCYM /* Get the CaseloadCountEnrollment for the record in CaseloadCount */" & vbCrLf)
		sb.Append("                                                      AND clc.StateWICID       = cle.StateWICID" & vbCrLf)
		sb.Append("                                                      AND clc.ProgramCode      = cle.ProgramCode" & vbCrLf)
		' Both filters compare against quoted text, for example clc.ParticipationCYM = '202403'.
		sb.Append("WHERE       clc.ProgramCode      = '0'" & vbCrLf)
		sb.Append("AND         clc.ParticipationCYM = '" & ProcessMonthYYYYMM & "'" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)
		sb.Append("  UNION" & vbCrLf)
		sb.Append(vbCrLf)
		sb.Append(vbCrLf)
		' This branch adds participants whose latest active certification, taken from
		' #LastCertIDs, has no CaseLoadCount row for the month. The NOT EXISTS keeps the
		' StateWICIDs of the two branches apart, and the month key is written as a literal because
		' CertContact carries none.
		sb.Append("/* Get all the participants in CertContact for the reporting month who have/had active Certs during that month */" & vbCrLf)
		sb.Append("SELECT DISTINCT" & vbCrLf)
		sb.Append("            cc.StateWICID," & vbCrLf)
		sb.Append("            0                                                           AS ProgramCode," & vbCrLf)
		sb.Append("            cc.CertWICStatus," & vbCrLf)
		sb.Append("            cc.AgencyId," & vbCrLf)
		sb.Append("            cc.ServiceSiteid," & vbCrLf)
		sb.Append("            cc.CertAssignedPriority," & vbCrLf)
		sb.Append("            cc.CertAssignedSubPriority," & vbCrLf)
		sb.Append("            '" & ProcessMonthYYYYMM & "'                                               AS ParticipationCYM," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), cc.CertEffectiveDate,              112)    AS CurEffective," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), cc.CertEndDate,                    112)    AS CurEnd," & vbCrLf)
		sb.Append("            m.RaceEthnicity," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), m.CategoricalIneligibilityDate,    112)    AS CatEligible," & vbCrLf)
		sb.Append("            CONVERT(CHAR(6), m.TerminatedDate,                  112)    AS Terminate," & vbCrLf)
		sb.Append("            m.WaitListBeginDate," & vbCrLf)
		sb.Append("            m.WaitListEndDate," & vbCrLf)
		sb.Append("            h.CountyCD," & vbCrLf)
		sb.Append("            h.LegalMunicipalityId," & vbCrLf)
		sb.Append("            h.Migrant," & vbCrLf)
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN d.AmountBreastfeeding IS NOT NULL THEN" & vbCrLf)
		sb.Append("                    CASE d.AmountBreastfeeding" & vbCrLf)
		sb.Append("                        WHEN '4' THEN 'N'" & vbCrLf)
		sb.Append("                        ELSE 'Y'" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("                ELSE ISNULL(c.CurrentlyBreastFed,  'N')" & vbCrLf)
		sb.Append("            END                                                         AS CurrentlyBreastfed," & vbCrLf)
		sb.Append("            CASE WHEN cle.StateWICID IS NULL THEN 'N' ELSE 'Y' END      AS UpdateInd," & vbCrLf)
		sb.Append("            cd.OrigEnrollment," & vbCrLf)
		sb.Append("            cd.PreviousEnd," & vbCrLf)
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN m.WaitListBeginDate <= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                 AND m.WaitListEndDate   >= '" & PreviousDay.ToString("d") & "'" & vbCrLf)
		sb.Append("                THEN 'Y'" & vbCrLf)
		sb.Append("                ELSE 'N'" & vbCrLf)
		sb.Append("            END                                                         AS WaitListStatus," & vbCrLf)
		sb.Append("            CASE" & vbCrLf)
		sb.Append("                WHEN d.AmountBreastfeeding IS NOT NULL THEN" & vbCrLf)
		sb.Append("                    CASE d.AmountBreastfeeding" & vbCrLf)
		sb.Append("                        WHEN '1' THEN 'Y'" & vbCrLf)
		sb.Append("                        ELSE NULL" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("                ELSE" & vbCrLf)
		sb.Append("                    CASE" & vbCrLf)
		sb.Append("                        WHEN ISNULL(c.AmountBreastfeeding, '') = '1'" & vbCrLf)
		sb.Append("                        THEN 'Y'" & vbCrLf)
		sb.Append("                        ELSE NULL" & vbCrLf)
		sb.Append("                    END" & vbCrLf)
		sb.Append("            END                                                         AS FullyBreastfed," & vbCrLf)
		' With no history and no Child value, this branch falls back to '4', whereas the
		' CaseLoadCount branch falls back to CaseLoadCount's own AmountBreastfed.
		sb.Append("            COALESCE(d.AmountBreastfeeding, c.AmountBreastfeeding, '4') AS AmountBreastfed," & vbCrLf)
		sb.Append("            '2'" & vbCrLf)
		sb.Append("FROM        CertContact                           cc" & vbCrLf)
		sb.Append("JOIN        Member                                m   ON  cc.StateWICID = m.StateWICID" & vbCrLf)
		sb.Append("JOIN        Household                             h   ON  m.HouseholdID = h.HouseholdID" & vbCrLf)
		sb.Append("LEFT JOIN   Child                                 c   ON  cc.StateWICID = c.StateWICID" & vbCrLf)
		sb.Append("LEFT JOIN   #DateLimitedMaxBfHistory              d   ON  cc.StateWICID = d.StateWICID" & vbCrLf)
		sb.Append("LEFT JOIN   (" & vbCrLf)
		' Unlike the first branch, c1 has no upper bound on CertEffectiveDate here, so
		' OrigEnrollment is the earliest certification start on record, including starts after the
		' month.
		sb.Append("             SELECT    CONVERT(CHAR(6), MIN(c1.CertEffectiveDate), 112) AS OrigEnrollment," & vbCrLf)
		sb.Append("                       CONVERT(CHAR(6), MAX(c2.CertEndDate),       112) AS PreviousEnd," & vbCrLf)
		sb.Append("                       c1.StateWICID" & vbCrLf)
		sb.Append("             FROM      CertContact c1" & vbCrLf)
		sb.Append("             LEFT JOIN CertContact c2 ON  c1.StateWICID = c2.StateWICID" & vbCrLf)
		sb.Append("                                      AND c2.CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("                                      AND c2.CertEndDate < '" & FirstDay.ToString("d") & "'" & vbCrLf)
		sb.Append("             WHERE     c1.CertEffectiveDate IS NOT NULL" & vbCrLf)
		sb.Append("             GROUP BY  c1.StateWICID" & vbCrLf)
		sb.Append("            )                                     cd  ON  cc.StateWICID = cd.StateWICID           /* Get the latest CertEffectiveDate by StateWICID and the prior CertEndDate before the start of the reporting month (if one exists) */" & vbCrLf)
		' Because this branch's source has no program code or month, the existing-row lookup pins
		' ProgramCode '0' and the month literal instead.
		sb.Append("LEFT JOIN   CaseLoadCountEnrollment               cle ON  cc.StateWICID        = cle.StateWICID   /* We use this to see if this participant is already in CaseloadCountEnrollment */" & vbCrLf)
		sb.Append("                                                      AND cle.ProgramCode      = '0'" & vbCrLf)
		sb.Append("                                                      AND cle.ParticipationCYM = '" & ProcessMonthYYYYMM & "'" & vbCrLf)
		sb.Append("JOIN        #LastCertIDs                          cm  ON  cc.CertificationID = cm.CertificationID" & vbCrLf)
		sb.Append("WHERE       cc.CertWICStatus IS NOT NULL" & vbCrLf)
		sb.Append("AND         cc.AgencyID      IS NOT NULL" & vbCrLf)
		sb.Append("AND         NOT EXISTS" & vbCrLf)
		sb.Append("                (" & vbCrLf)
		sb.Append("                 SELECT 1" & vbCrLf)
		sb.Append("                 FROM   CaseLoadCount clc" & vbCrLf)
		sb.Append("                 WHERE  clc.ProgramCode      = '0'" & vbCrLf)
		sb.Append("                 AND    clc.ParticipationCYM = '" & ProcessMonthYYYYMM & "'" & vbCrLf)
		sb.Append("                 AND    cc.StateWICID        = clc.StateWICID" & vbCrLf)
		sb.Append("                )" & vbCrLf)
		sb.Append("AND         ISNULL(cc.CertTermDate, '" & FirstDay.ToString("d") & "') >= '" & FirstDay.ToString("d") & "'" & vbCrLf)
		' Sorts by the first column, StateWICID, so ProcessData handles a participant's rows one
		' after another.
		sb.Append("ORDER BY 1                                                                                                                                  " & vbCrLf)
		'_______________________________________________________

		''Process data in case load count and certcotnact
		ProcessData(sb.ToString)

	End Sub

	''' <summary>
	''' Runs the batch, then fills either an UPDATE or an INSERT template for each returned row and
	''' executes it on its own, one statement per row. Bracketed placeholders are swapped in with
	''' StringBuilder.Replace. Quoted placeholders carry text, while unquoted ones carry yyyyMM
	''' dates and numbers.
	''' </summary>
	Private Sub ProcessData(ByVal SQLText As String)

		Dim ds As DataSet = Nothing
		Dim dt As DataTable
		Dim drv As DataRowView


		Dim sbInsert As New System.Text.StringBuilder

		ds = DBHelper.ExecuteDataSet(SQLText.ToString)

		Try

			' Only the first table is read; in this batch it is the UNION result.
			dt = ds.Tables(0)

			For Each drv In dt.DefaultView

				' The builder is reused across rows, so it is emptied first; without this, earlier
				' statements would pile up and run again.
				sbInsert.Length = 0

				' Rows flagged 'Y' already exist for this month and participant, so they get an
				' UPDATE; all others get an INSERT.
				If IsNull(drv("UpdateInd")) = "Y" Then

					sbInsert.Append(" UPDATE ")
					sbInsert.Append(" 	CaseloadCountEnrollment	")
					sbInsert.Append(" SET ")
					sbInsert.Append(" 	AgencyId='[AgencyId]',")
					sbInsert.Append(" 	ServiceSiteId='[ServiceSiteId]',")
					sbInsert.Append(" 	WicStatus='[WicStatus]',")
					sbInsert.Append(" 	Priority='[Priority]',")
					sbInsert.Append(" 	SubPriority='[SubPriority]',")
					sbInsert.Append(" 	CurrentlyBreastFeeding='[CurrentlyBreastFeeding]',")
					sbInsert.Append(" 	CountyCd='[CountyCd]', ")
					sbInsert.Append(" 	LegalMunicipality='[LegalMunicipality]', ")
					sbInsert.Append(" 	RaceEthnicity='[RaceEthnicity]', ")
					sbInsert.Append(" 	Migrant='[Migrant]', ")
					' Each CASE keeps the stored value when the row already carries this run's
					' ProcessNbr and otherwise takes the new value. SET expressions see the row as
					' it was before the update, so the first write in a run fixes these dates and
					' WaitListStatus, while the other columns are overwritten every time.
					sbInsert.Append(" 	OrigEnrollmentDate=CASE WHEN ProcessNbr=[ProcessNbr] THEN OrigEnrollmentDate ELSE [OrigEnrollmentDate] END, ")
					sbInsert.Append(" 	CurrentEffectiveDate=CASE WHEN ProcessNbr=[ProcessNbr] THEN CurrentEffectiveDate ELSE [CurrentEffectiveDate] END, ")
					sbInsert.Append(" 	CurrentEndDate=CASE WHEN ProcessNbr=[ProcessNbr] THEN CurrentEndDate ELSE [CurrentEndDate] END, ")
					sbInsert.Append(" 	TerminationDate=CASE WHEN ProcessNbr=[ProcessNbr] THEN TerminationDate ELSE [TerminationDate] END, ")
					sbInsert.Append(" 	CategoricallyIneligibleDate=CASE WHEN ProcessNbr=[ProcessNbr] THEN CategoricallyIneligibleDate ELSE [CategoricallyIneligibleDate] END, ")
					sbInsert.Append(" 	PreviousEndDateCYM=CASE WHEN ProcessNbr=[ProcessNbr] THEN PreviousEndDateCYM ELSE [PreviousEndDateCYM] END, ")
					sbInsert.Append(" 	EnrolledThisMonth='[EnrolledThisMonth]', ")
					sbInsert.Append(" 	WaitListStatus=CASE WHEN ProcessNbr=[ProcessNbr] THEN WaitListStatus ELSE '[WaitListStatus]' END, ")
					sbInsert.Append(" 	ProcessNbr=[ProcessNbr], ")
					sbInsert.Append(" 	ModifyUserId='[ModifyUserId]', ")
					sbInsert.Append(" 	ModifyDTTM='[ModifyDTTM]', ")
					sbInsert.Append(" 	AmountBreastfed='[AmountBreastfed]'")
					' The row is matched on ParticipationCYM and StateWicId only; ProgramCode is
					' not part of this condition.
					sbInsert.Append(" WHERE ")
					sbInsert.Append(" 	ParticipationCYM=[ParticipationCYM] ")
					sbInsert.Append(" 	AND StateWicId='[StateWicId]' ")

				Else
					' ReinstatementDate, ModifyUserId and ModifyDTTM are always NULL on insert. So
					' the ModifyUserId and ModifyDTTM replacements below only change UPDATE text,
					' while CreateUser, CreateDTTM, ProgramCode and FullyBreastFeeding exist only
					' in this INSERT template.
					sbInsert.Append(" INSERT INTO CaseloadCountEnrollment (ParticipationCYM, STATEWICID, PROGRAMCODE, AGENCYID, SERVICESITEID, WICSTATUS,")
					sbInsert.Append(" PRIORITY, SUBPRIORITY, CURRENTLYBREASTFEEDING, COUNTYCD, LEGALMUNICIPALITY, RACEETHNICITY, MIGRANT, ORIGENROLLMENTDATE,")
					sbInsert.Append(" CURRENTEFFECTIVEDATE, CURRENTENDDATE, TERMINATIONDATE, REINSTATEMENTDATE, CATEGORICALLYINELIGIBLEDATE, PREVIOUSENDDATECYM,")
					sbInsert.Append(" ENROLLEDTHISMONTH, WAITLISTSTATUS, PROCESSNBR, FULLYBREASTFED, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, AMOUNTBREASTFED) VALUES (")
					sbInsert.Append(" [ParticipationCYM],")
					sbInsert.Append(" '[StateWicId]',")
					sbInsert.Append(" '[ProgramCode]',")
					sbInsert.Append(" '[AgencyId]',")
					sbInsert.Append(" '[ServiceSiteId]',")
					sbInsert.Append(" '[WicStatus]',")
					sbInsert.Append(" '[Priority]',")
					sbInsert.Append(" '[SubPriority]',")
					sbInsert.Append(" '[CurrentlyBreastFeeding]',")
					sbInsert.Append(" '[CountyCd]',")
					sbInsert.Append(" '[LegalMunicipality]',")
					sbInsert.Append(" '[RaceEthnicity]',")
					sbInsert.Append(" '[Migrant]',")
					sbInsert.Append(" [OrigEnrollmentDate],")
					sbInsert.Append(" [CurrentEffectiveDate],")
					sbInsert.Append(" [CurrentEndDate],")
					sbInsert.Append(" [TerminationDate],")
					sbInsert.Append(" Null,")
					sbInsert.Append(" [CategoricallyIneligibleDate],")
					sbInsert.Append(" [PreviousEndDateCYM],")
					sbInsert.Append(" '[EnrolledThisMonth]',")
					sbInsert.Append(" '[WaitListStatus]',")
					sbInsert.Append(" [ProcessNbr],")
					sbInsert.Append(" '[FullyBreastFeeding]',")
					sbInsert.Append(" '[CreateUser]',")
					sbInsert.Append(" '[CreateDTTM]',")
					sbInsert.Append(" Null,")
					sbInsert.Append(" Null,")
					sbInsert.Append(" '[AmountBreastfed]')")

				End If

				' For quoted text columns, a value replaces the bare token and keeps the
				' surrounding quotes, giving AgencyId='12'. A DBNull replaces the token together
				' with its quotes, giving AgencyId=NULL rather than the string 'NULL'.
				If Not IsDBNull(drv("AgencyId")) Then
					sbInsert = sbInsert.Replace("[AgencyId]", SqlValue(drv("AgencyId")))
				Else
					sbInsert = sbInsert.Replace("'[AgencyId]'", "NULL")
				End If

				If Not IsDBNull(drv("ServiceSiteId")) Then
					sbInsert = sbInsert.Replace("[ServiceSiteId]", SqlValue(drv("ServiceSiteId")))
				Else
					sbInsert = sbInsert.Replace("'[ServiceSiteId]'", "NULL")
				End If

				If Not IsDBNull(drv("WicStatus")) Then
					sbInsert = sbInsert.Replace("[WicStatus]", SqlValue(drv("WicStatus")))
				Else
					sbInsert = sbInsert.Replace("'[WicStatus]'", "NULL")
				End If

				If Not IsDBNull(drv("Priority")) Then
					sbInsert = sbInsert.Replace("[Priority]", SqlValue(drv("Priority")))
				Else
					sbInsert = sbInsert.Replace("'[Priority]'", "NULL")
				End If

				If Not IsDBNull(drv("SubPriority")) Then
					sbInsert = sbInsert.Replace("[SubPriority]", SqlValue(drv("SubPriority")))
				Else
					sbInsert = sbInsert.Replace("'[SubPriority]'", "NULL")
				End If

				If Not IsDBNull(drv("CurrentlyBreastFed")) Then
					sbInsert = sbInsert.Replace("[CurrentlyBreastFeeding]", SqlValue(drv("CurrentlyBreastFed")))
				Else
					sbInsert = sbInsert.Replace("'[CurrentlyBreastFeeding]'", "NULL")
				End If

				If Not IsDBNull(drv("CountyCd")) Then
					sbInsert = sbInsert.Replace("[CountyCd]", SqlValue(drv("CountyCd")))
				Else
					sbInsert = sbInsert.Replace("'[CountyCd]'", "NULL")
				End If

				If Not IsDBNull(drv("LegalMunicipalityId")) Then
					sbInsert = sbInsert.Replace("[LegalMunicipality]", SqlValue(drv("LegalMunicipalityId")))
				Else
					sbInsert = sbInsert.Replace("'[LegalMunicipality]'", "NULL")
				End If


				If Not IsDBNull(drv("RaceEthnicity")) Then
					sbInsert = sbInsert.Replace("[RaceEthnicity]", SqlValue(drv("RaceEthnicity")))
				Else
					sbInsert = sbInsert.Replace("'[RaceEthnicity]'", "NULL")
				End If

				If Not IsDBNull(drv("Migrant")) Then
					sbInsert = sbInsert.Replace("[Migrant]", SqlValue(drv("Migrant")))
				Else
					sbInsert = sbInsert.Replace("'[Migrant]'", "NULL")
				End If

				' Date columns sit unquoted in both templates, so only the bare token is replaced.
				' A value like 202307 goes in as a number, and a DBNull becomes NULL.
				If Not IsDBNull(drv("OrigEnrollment")) Then
					sbInsert = sbInsert.Replace("[OrigEnrollmentDate]", SqlValue(drv("OrigEnrollment")))
				Else
					sbInsert = sbInsert.Replace("[OrigEnrollmentDate]", "NULL")
				End If


				If Not IsDBNull(drv("CurEffective")) Then
					sbInsert = sbInsert.Replace("[CurrentEffectiveDate]", SqlValue(drv("CurEffective")))
				Else
					sbInsert = sbInsert.Replace("[CurrentEffectiveDate]", "NULL")
				End If


				If Not IsDBNull(drv("CurEnd")) Then
					sbInsert = sbInsert.Replace("[CurrentEndDate]", SqlValue(drv("CurEnd")))
				Else
					sbInsert = sbInsert.Replace("[CurrentEndDate]", "NULL")
				End If

				If Not IsDBNull(drv("Terminate")) Then
					sbInsert = sbInsert.Replace("[TerminationDate]", SqlValue(drv("Terminate")))
				Else
					sbInsert = sbInsert.Replace("[TerminationDate]", "NULL")

				End If

				If Not IsDBNull(drv("CatEligible")) Then
					sbInsert = sbInsert.Replace("[CategoricallyIneligibleDate]", SqlValue(drv("CatEligible")))
				Else
					sbInsert = sbInsert.Replace("[CategoricallyIneligibleDate]", "NULL")
				End If


				If Not IsDBNull(drv("PreviousEnd")) Then
					sbInsert = sbInsert.Replace("[PreviousEndDateCYM]", SqlValue(drv("PreviousEnd")))
				Else
					sbInsert = sbInsert.Replace("[PreviousEndDateCYM]", "NULL")
				End If
				' Every written row, updated or inserted, is marked as enrolled this month with
				' 'Y'.
				sbInsert = sbInsert.Replace("[EnrolledThisMonth]", "Y")


				If Not IsDBNull(drv("WaitListStatus")) Then
					sbInsert = sbInsert.Replace("[WaitListStatus]", SqlValue(drv("WaitListStatus")))
				Else
					sbInsert = sbInsert.Replace("'[WaitListStatus]'", "NULL")
				End If

				' ProcessNbr is written unquoted, while the user id and the timestamp formatted
				' with DateFormat sit inside quotes in the template.
				sbInsert = sbInsert.Replace("[ProcessNbr]", mProcessNumber)
				sbInsert = sbInsert.Replace("[ModifyUserId]", mUserId)
				sbInsert = sbInsert.Replace("[ModifyDTTM]", DateTime.Now.ToString(DateFormat))

				' A missing amount becomes '4', the same code the query maps to CurrentlyBreastfed
				' 'N'.
				If Not IsDBNull(drv("AmountBreastfed")) Then
					sbInsert = sbInsert.Replace("[AmountBreastfed]", SqlValue(drv("AmountBreastfed")))
				Else
					sbInsert = sbInsert.Replace("[AmountBreastfed]", "4")
				End If
				' ParticipationCYM is unquoted in both templates, so the yyyyMM text such as
				' 202403 is compared and stored as a number.
				sbInsert = sbInsert.Replace("[ParticipationCYM]", SqlValue(IsNull(drv("ParticipationCYM"))))
				sbInsert = sbInsert.Replace("[StateWicId]", SqlValue(IsNull(drv("StateWicId"))))
				sbInsert = sbInsert.Replace("[ProgramCode]", "0")
				sbInsert = sbInsert.Replace("[CreateUser]", mUserId)
				If Not IsDBNull(drv("FullyBreastFed")) Then
					sbInsert = sbInsert.Replace("[FullyBreastFeeding]", SqlValue(drv("FullyBreastFed")))
				Else
					sbInsert = sbInsert.Replace("'[FullyBreastFeeding]'", "NULL")
				End If

				sbInsert = sbInsert.Replace("[FullyBreastFeeding]", SqlValue(IsNull(drv("FullyBreastFed"))))
				sbInsert = sbInsert.Replace("[CreateDTTM]", DateTime.Now.ToString(DateFormat))
				sbInsert = sbInsert.Replace("[StateWicId]", SqlValue(IsNull(drv("StateWicId"))))

				' Each row is executed as a separate statement, so rows written before a failure
				' have already been sent when the exception reaches the Catch.
				DBHelper.ExecuteNonQuery(sbInsert.ToString)

			Next

		Catch ex As Exception

			' Any failure while filling or executing a statement is handed to Rethrow, and the
			' Finally block still runs.
			Rethrow(ex)

		Finally

			' The connection is closed only when DBHelper reports no open transaction, so a
			' caller's transaction keeps its connection.
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If

		End Try

	End Sub

	''' <summary>
	''' Passes the value to IsItNull and returns its result as a String, which ProcessData compares
	''' with "Y" and feeds to SqlValue.
	''' </summary>
	Private Function IsNull(ByVal Value As Object) As String
		Return IsItNull(Value)
	End Function

	''' <summary>
	''' Converts the value with CStr and doubles each single quote, so ab'c becomes ab''c and stays
	''' inside the quotes it is spliced into. Nothing passes through as Nothing.
	''' </summary>
	Private Function SqlValue(ByVal Value As Object) As String
		Dim text As String = CStr(Value)
		If text Is Nothing Then Return text
		Return text.Replace("'", "''")
	End Function


	''' <summary>
	''' Removes every CaseloadCountEnrollment row from the close month onward whose ProcessNbr is
	''' not mProcessNumber, that is, rows the three passes did not write or update. ParticipationCYM
	''' is compared as a number, so &gt;= 202403 covers 202403, 202412 and every later year.
	''' </summary>
	Private Sub DeleteInvalidData(ByVal CloseoutMonthYear As Long)

		Try
			Dim sql As String = "DELETE FROM CASELOADCOUNTENROLLMENT WHERE ParticipationCYM >=" & CloseoutMonthYear.ToString() & " AND PROCESSNBR <> " & mProcessNumber

			DBHelper.ExecuteNonQuery(sql)

		Catch ex As Exception
			Rethrow(ex)
		Finally
			' As in ProcessData, the connection is closed only when no transaction is open and the
			' connection is still open.
			If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try
	End Sub

	''' <summary>
	''' The override has an empty body, so calling Verify performs no checks for this step.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub

End Class
