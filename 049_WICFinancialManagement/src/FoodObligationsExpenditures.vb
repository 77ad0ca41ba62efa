' Produces the monthly food-instrument obligations and expenditures report data. GetReportData is
' the public entry point. It picks a closeout, prior or current stored procedure and the matching
' report file by comparing the selected year-month with the base-class month markers. It runs that
' procedure with a level code, agency and site, then packs the first result table and five header
' parameters into one ReportData that it returns. Three private builders compose ad hoc SQL for
' the same figures (issued, redeemed and deobligated counts and amounts) at clinic, agency and
' state level over one-, two- and three-month payment windows. Every method reads shared date and
' scope fields from FinancialReportsBase, which GetReportData fills first through
' PopulateDateValues.
#Region " Imports "

Imports System.Text
Imports WIC.Reporting
Imports System.Data.SqlClient
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Vendor

#End Region

''' <summary>
''' Report class built on FinancialReportsBase. It takes several things from the base class: the
''' month markers (mMonthStartDate, mCloseoutYearMonth, mPriorYearMonth, mCurrentYearMonth,
''' mSelectedYearMonth), the scope fields (mReportBy, AgencyId, ServiceSiteId), ReportHeading,
''' ProgramDescription, mStaffMember and helpers such as GetYearMonth. For a prior or closeout
''' report, set ReportType before calling GetReportData. Otherwise the month already held in
''' mSelectedYearMonth decides which procedure runs and which report file is named.
''' </summary>
Public Class FoodObligationsExpenditures

    Inherits FinancialReportsBase


#Region " Private Constants "

    ''' <summary>
    ''' Report file paired with sp_FIObligationCloseOut. GetReportData picks it whenever the
    ''' selected year-month is at or before the closeout marker, which always holds when ReportType
    ''' is "C" because the selected month is then set to that marker.
    ''' </summary>
    Private Const CloseoutReportName As String = "ObligationsExpendituresCloseOut.rpt"

    ''' <summary>
    ''' Report file paired with sp_FIObligationCurr. It is used for the current marker and as the
    ''' fallback for any selected month that matches neither the closeout test nor the prior marker,
    ''' so a month later than the current one also lands here.
    ''' </summary>
    Private Const CurrentReportName As String = "ObligationsExpendituresCurrent.rpt"

    ''' <summary>
    ''' Report file paired with sp_FIObligationPrior. It is chosen only when the selected year-month
    ''' equals the prior marker and is also later than the closeout marker, because the closeout
    ''' test is evaluated first.
    ''' </summary>
    Private Const PriorReportName As String = "ObligationsExpendituresPrior.rpt"

#End Region

#Region " Private Fields "

    Private TempTableName As String

    ''' <summary>
    ''' Cumulative figures named after the Count.../Sum... result columns the SQL builders return:
    ''' instrument counts are held as Long and money amounts as Double.
    ''' </summary>
    Private CumCountFIIssued As Long
    Private CumSumObligationAmt As Double
    Private CumCountFIRedeemed As Long
    Private CumSumPaidAmt As Double
    Private CumCountFIDeobligated As Long
    Private CumSumObligationAmtDeobligated As Double
    Private CumCountFIOutstanding As Long
    Private CumSumObligationAmtOutstanding As Double
    Private CumTotalEstimatedExp As Double

    ''' <summary>
    ''' Figures for the current period, using the same pairing of Long counts and Double amounts as
    ''' the cumulative fields above.
    ''' </summary>
    Private CurCountFIIssued As Long
    Private CurSumObligationAmt As Double
    Private CurCountFIRedeemed As Long
    Private CurSumPaidAmount As Double
    Private CurCountFIDeobligated As Long
    Private CurSumObligationAmtDeobligated As Double

    ''' <summary>
    ''' The single result object, created in the constructor and returned by every GetReportData
    ''' call. Each call resets its XMLText and overwrites its report name, parameters and data, so a
    ''' caller that kept an earlier result sees it change on the next call.
    ''' </summary>
    Private mReportData As ReportData
    ''' <summary>
    ''' Backing value for ReportType. GetReportData acts only on "P" and "C"; any other value,
    ''' including Nothing, leaves mSelectedYearMonth as it was.
    ''' </summary>
    Private mReportType As String

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates the one ReportData this object hands out, so GetReportData can write XMLText and
    ''' ReportName into it without checking for Nothing.
    ''' </summary>
    Public Sub New()

        mReportData = New ReportData

    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Chooses the month GetReportData reports on. "P" forces the prior marker, "C" forces the
    ''' closeout marker, and anything else keeps the month already in mSelectedYearMonth. The value
    ''' is compared with the plain = operator against single uppercase letters.
    ''' </summary>
    Public Property ReportType() As String
        Get
            Return mReportType
        End Get
        Set(ByVal Value As String)
            mReportType = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Runs the obligation stored procedure for the selected month and scope and returns the filled
    ''' ReportData. The steps run in a required order: date values are populated, the report type
    ''' may move mSelectedYearMonth, the procedure and report file are chosen from that month, the
    ''' query runs, and the first table is renamed to match. Only then are the header parameters
    ''' built, because SELECTEDMONTH reads mSelectedYearMonth as left by the earlier steps. Any
    ''' exception on the way is rethrown to the caller.
    ''' </summary>
    Public Function GetReportData() As ReportData

        Dim sql As String = ""
        Dim ds As New DataSet
        Dim selectedYYYYMM As String = ""
        Dim level As String = ""

        Try

            ' Must run before any month field is read. Every later branch compares or passes the
            ' values left in the base-class date fields, and the line below derives selectedYYYYMM
            ' from mMonthStartDate.
            PopulateDateValues()
            ' Clears text left from a previous call on the shared ReportData, so earlier output is
            ' not returned alongside the new data.
            mReportData.XMLText = ""

            ' determine the month and year of the report data based upon the report type (as-of the selected monthYear).
            selectedYYYYMM = GetYearMonth(mMonthStartDate.ToString(StandardDateFormat))

            ' Maps the scope to the one-letter @Level argument: clinic gives C, agency gives A and
            ' state gives S. Every other value, AllOfficeReport included, becomes X, and the
            ' stored procedure receives that X as its level.
            Select Case mReportBy
                Case StateOfficeReportEnum.ClinicReport
                    level = "C"
                Case StateOfficeReportEnum.AgencyReport
                    level = "A"
                Case StateOfficeReportEnum.StateReport
                    level = "S"
                Case Else
                    level = "X"
            End Select

            'get the correct Year and Month based upon the type of report it is.
            If mReportType = "P" Then
                ' Prior report: the month that selects the procedure and the @SelectedYYYYMM
                ' argument both become the prior marker, replacing the value derived from
                ' mMonthStartDate.
                mSelectedYearMonth = mPriorYearMonth
                selectedYYYYMM = mPriorYearMonth

            ElseIf mReportType = "C" Then
                ' Closeout report: both become the closeout marker. For any other ReportType,
                ' selectedYYYYMM keeps the value derived from mMonthStartDate, while
                ' mSelectedYearMonth keeps whatever it already held. The procedure choice and its
                ' month argument then come from two different fields.
                mSelectedYearMonth = mCloseoutYearMonth
                selectedYYYYMM = mCloseoutYearMonth

            End If

            ' Cases are tested top to bottom on strings, so the <= test orders months correctly
            ' only while all markers share one fixed-width year-month format. Worked case with
            ' closeout N, prior N+1 and current N+2: a selected month of N-1 or N runs the
            ' closeout procedure, N+1 runs the prior one, and N+2 or N+3 runs the current one, the
            ' last through Case Else. If the prior marker ever equalled the closeout marker, the
            ' closeout branch would win.
            Select Case mSelectedYearMonth

                Case Is <= mCloseoutYearMonth
                    ' A stored procedure name, not SQL text; it becomes CommandText with
                    ' CommandType.StoredProcedure.
                    sql = "sp_FIObligationCloseOut"
                    mReportData.ReportName = CloseoutReportName

                Case mPriorYearMonth
                    sql = "sp_FIObligationPrior"
                    mReportData.ReportName = PriorReportName

                Case mCurrentYearMonth
                    sql = "sp_FIObligationCurr"
                    mReportData.ReportName = CurrentReportName

                Case Else
                    sql = "sp_FIObligationCurr"
                    mReportData.ReportName = CurrentReportName

            End Select

            'create a database connection
            Dim SqlConnection1 As New SqlConnection
            ' Takes the connection from DBHelper without opening it. SqlDataAdapter.Fill opens a
            ' closed connection and closes it again afterwards, and leaves an already open
            ' connection open, so either state works for the fill below.
            SqlConnection1 = DBHelper.DatabaseConnection

            'Create Command object to run the stored procedure
            Dim SqlCommand1 As New SqlCommand
            SqlCommand1.CommandText = sql
            ' All four inputs go as named parameters matching the procedure's argument names.
            ' @SelectedYYYYMM carries selectedYYYYMM, which equals mSelectedYearMonth only for the
            ' "P" and "C" report types.
            SqlCommand1.Parameters.Add(New SqlParameter("@SelectedYYYYMM", selectedYYYYMM))
            SqlCommand1.Parameters.Add(New SqlParameter("@Level", level))
            SqlCommand1.Parameters.Add(New SqlParameter("@AgencyID", AgencyId))
            SqlCommand1.Parameters.Add(New SqlParameter("@ServiceSiteID", ServiceSiteId))
            SqlCommand1.CommandType = CommandType.StoredProcedure
            SqlCommand1.Connection = SqlConnection1
            ' CommandTimeout is measured in seconds, so the procedure may run up to 700 seconds
            ' before SqlClient raises a timeout exception, which the Catch block rethrows.
            SqlCommand1.CommandTimeout = 700

            'Create a DataAdapter to run the stored procedure and set it equal to SqlCommand1
            Dim myDataAdapter As SqlDataAdapter = New SqlDataAdapter(SqlCommand1)

            'fill the dataset with the data in selected order from the sqlCommand1
            myDataAdapter.Fill(ds)

            ' Repeats the branching used to pick the procedure, so the table name stays paired
            ' with the chosen report file; a change to one Select Case must be mirrored in the
            ' other. ds.Tables(0) throws IndexOutOfRangeException if the procedure returns no
            ' result set, and any further result sets keep their default names.
            Select Case mSelectedYearMonth
                Case Is <= mCloseoutYearMonth
                    ds.Tables(0).TableName = "ObligationsExpendituresCloseOut"

                Case mPriorYearMonth
                    ds.Tables(0).TableName = "ObligationsExpendituresPrior"

                Case mCurrentYearMonth
                    ds.Tables(0).TableName = "ObligationsExpendituresCurrent"

                Case Else
                    ds.Tables(0).TableName = "ObligationsExpendituresCurrent"

            End Select

            ' Parameters are attached before the data. They read mSelectedYearMonth as left by the
            ' report-type branch, so they must not be built any earlier in this method.
            mReportData.SetReportParameters(CreateReportParameters())
            mReportData.SetReportData(ds)

            ' Closes and disposes the connection, command and adapter. These calls sit inside the
            ' Try, so they run only when every earlier step has succeeded.
            SqlConnection1.Close()
            SqlConnection1.Dispose()
            SqlCommand1.Dispose()
            myDataAdapter.Dispose()

        Catch ex As Exception

            ' Rethrows to the caller, so no ReportData is returned when a step fails. Fields
            ' already written on the shared object, such as XMLText and ReportName, stay changed.
            Throw ex

        End Try

        ' Returns the same instance on every call, now holding this run's report name, parameters
        ' and data.
        Return mReportData

    End Function

    ''' <summary>
    ''' Required override that performs no checks, so calling Verify has no effect on this report or
    ''' its data.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Builds ad hoc SQL for the selected month's instruments. For each group it counts issued
    ''' instruments and sums ObligationAmt, then counts and sums those paid, or paid or voided,
    ''' within the calendar month of mMonthStartDate. mReportBy decides which of the clinic, agency
    ''' and state SELECTs are emitted. AllOfficeReport emits all three joined by UNION ALL and drops
    ''' the agency and site filters. Any other value emits no SELECT and returns only the ORDER BY
    ''' text.
    ''' </summary>
    Private Function GetIssueMonthSQL() As String

        Dim sql As New StringBuilder
        Dim currMonthStartDate As String
        Dim currMonthEndDate As String
        Dim currMonthYear As String

        Try

            ' currMonthYear has to equal the stored ParticipationDate text for rows to match. The
            ' start and end dates come from ToShortDateString, so they follow the current culture,
            ' and the server must parse that same format inside the quoted literals.
            currMonthYear = GetYearMonth(mMonthStartDate.ToString(StandardDateFormat))
            currMonthStartDate = GetMonthStartDate(mMonthStartDate).ToShortDateString
            currMonthEndDate = GetMonthEndDate(mMonthStartDate).ToShortDateString

            ' Clinic-level rows, one for each combination of agency, site, participation month,
            ' status and instrument type. RptLocation joins the agency ID and name with the site
            ' ID and name.
            If (mReportBy = StateOfficeReportEnum.ClinicReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                sql.Append("         FIS.Agencyid + ' - ' + A.Name + '-' +" & vbCrLf)
                sql.Append("             FIS.ServiceSiteId + ' - ' + S.ServiceSiteName                        AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                ' Null statuses are grouped with 'U' and null instrument types with the empty
                ' string, so both appear as ordinary groups instead of NULL keys.
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                ' COUNT(*) counts joined FoodInstrument rows, so each instrument in a set counts
                ' once, and a set with no instruments is dropped by the inner join rather than
                ' counted as zero.
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmt," & vbCrLf)
                sql.Append(vbCrLf)
                ' Worked example for one group with three instruments of amounts 10, 20 and 30:
                ' the first is paid in the month, the second voided in the month, the third
                ' neither. The row gets CountFIIssued 3, SumObligationAmt 60, CountFIRedeemed 1,
                ' SumRedeemedAmt 10, CountFIDeobligated 2 and SumDeobligatedAmt 30.
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                ' Redeemed money is summed from ObligationAmt rather than from a separate paid
                ' amount, and a null amount adds 0.
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                ' BETWEEN includes both end dates. An instrument that is both paid and voided
                ' inside the month still adds 1 and its amount only once, because the OR is
                ' evaluated per row before the sum.
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID      + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + FIS.ServiceSiteID + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                ' Inner joins: sets without instruments, without an Agency row, or without a
                ' ServiceSite row matching both site and agency ID are left out of the clinic
                ' rows.
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                ' ServiceSite is matched on site and agency together, so a site ID is looked up
                ' only within its own agency.
                sql.Append("JOIN     dbo.ServiceSite        S   ON  FIS.ServiceSiteID       = S.ServiceSiteID" & vbCrLf)
                sql.Append("                                    AND FIS.AgencyID            = S.AgencyID" & vbCrLf)
                ' Only instruments with ProgramCode '0' are counted, in sets whose
                ' ParticipationDate equals the selected year-month, under agencies whose
                ' HiddenAgency is 'N'. A NULL HiddenAgency fails the equality test and is excluded
                ' as well.
                sql.Append("WHERE    FI.ProgramCode        = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency        = 'N'" & vbCrLf)
                ' A single-clinic report narrows rows with the agency and site filters;
                ' AllOfficeReport skips them so every clinic appears. Single quotes in the IDs are
                ' doubled, so each value stays inside its SQL literal.
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.Agencyid          = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                    sql.Append("AND      FIS.Servicesiteid     = '" & Replace(ServiceSiteId, "'", "''") & "'" & vbCrLf)
                End If
                ' A.Name and S.ServiceSiteName are in the GROUP BY because RptLocation uses them
                ' outside an aggregate; SQL Server rejects the query if either is removed.
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                sql.Append("         S.ServiceSiteName," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            ' UNION ALL keeps duplicate rows and takes its column names from the first SELECT, so
            ' every block must list the same columns in the same order with compatible types.
            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            ' Agency-level rows reuse the clinic measures but group without the site.
            ' ServiceSiteID is fixed to '00', and the sort key uses clinic 'ZZZ', which under
            ' common collations follows numeric clinic IDs and so places each agency's total after
            ' its clinics.
            If (mReportBy = StateOfficeReportEnum.AgencyReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         FIS.Agencyid + ' - '  + A.Name                                            AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + 'ZZZ'        + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                ' No ServiceSite join here, so an agency row can include sets whose site has no
                ' matching ServiceSite row. Agency totals can therefore exceed the sum of that
                ' agency's clinic rows.
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                ' Agency reports filter by agency only; AllOfficeReport again omits the filter so
                ' all agencies appear.
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.AgencyID           = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                End If
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)
            End If

            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            ' State-level rows: AgencyID and ServiceSiteID are '00' and RptLocation is 'State
            ' Total'. The sort key starts with 'Agency ZZZ', so under common collations the state
            ' rows follow every agency and clinic key.
            If (mReportBy = StateOfficeReportEnum.StateReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   '00'                                                                   AS AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         'State Total'                                                          AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & currMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ZZZ - ' +" & vbCrLf)
                sql.Append("         'Clinic ZZZ - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                ' Grouped only by month, status and type, giving one state row for each status and
                ' instrument-type combination across all visible agencies.
                sql.Append("GROUP BY FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)
            End If

            ' A single ORDER BY after the last SELECT sorts the combined result. The composite key
            ' orders by place and status, and instrument type breaks ties within each key.
            sql.Append("ORDER BY WICStatusSortOrder," & vbCrLf)
            sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

        Catch ex As Exception
            ' Rethrows any failure from the date helpers or from building the string.
            Throw ex
        End Try

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Builds SQL for a two-month status view of the selected participation month. It reports total
    ''' issued, the part whose set was issued during the following month, and instruments paid, or
    ''' paid or voided, either across both months (CumMo) or in the following month alone (CurrMo).
    ''' The level blocks, filters, UNION ALL joining and sort key follow the same rules as
    ''' GetIssueMonthSQL.
    ''' </summary>
    Private Function Get30DayStatusSQL() As String

        Dim sql As New StringBuilder
        Dim currMonthStartDate As String
        Dim currMonthEndDate As String
        Dim issueMonthStartDate As String
        Dim issueMonthEndDate As String
        Dim currMonthYear As String
        Dim issueMonthYear As String

        Try

            ' curr* values describe the selected month and issue* values the month after it
            ' (AddMonths(1)). The cumulative window therefore runs from currMonthStartDate to
            ' issueMonthEndDate, two calendar months in all.
            currMonthYear = GetYearMonth(mMonthStartDate.ToString(StandardDateFormat))
            currMonthStartDate = GetMonthStartDate(mMonthStartDate).ToShortDateString
            currMonthEndDate = GetMonthEndDate(mMonthStartDate).ToShortDateString
            issueMonthYear = GetYearMonth(mMonthStartDate.AddMonths(1).ToString(StandardDateFormat))
            issueMonthStartDate = GetMonthStartDate(mMonthStartDate.AddMonths(1)).ToShortDateString
            issueMonthEndDate = GetMonthEndDate(mMonthStartDate.AddMonths(1)).ToShortDateString

            If (mReportBy = StateOfficeReportEnum.ClinicReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                sql.Append("         FIS.Agencyid + ' - ' + A.Name + '-' +" & vbCrLf)
                sql.Append("         FIS.ServiceSiteId + ' - ' + S.ServiceSiteName                            AS RptLocation," & vbCrLf)
                ' The same ISNULL expression is repeated in the GROUP BY, which SQL Server
                ' requires for a non-aggregated select item.
                sql.Append("         ISNULL(FIS.ParticipationDate, '1/1/1900')                              AS ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month *********************************************************/" & vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssuedCumMo," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued FOR selected month DURING current month (month after the selected month) ***/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                ' Tests the set's IssuedDate, not the participation month. It counts instruments
                ' of the selected participation month whose set was issued during the following
                ' month.
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIIssuedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumObligationAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the selected or current month *******/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                ' Cumulative redemption spans two calendar months. Example with selected month M:
                ' an instrument paid in M counts only in CountFIRedeemedCumMo; one paid in M+1
                ' counts in both CountFIRedeemedCumMo and CountFIRedeemedCurrMo; one paid in M+2
                ' counts in neither.
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the current month *******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected or current month **/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                ' Deobligated across both months means paid or voided from the start of the
                ' selected month to the end of the following month. Each instrument is counted
                ' once even when both of its dates fall inside the window.
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for CURRENT month and either paid or voided in that month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                ' CurrMo deobligation looks at the following month only. That window lies inside
                ' the CumMo window, so for any row CountFIDeobligatedCurrMo is at most
                ' CountFIDeobligatedCumMo, and the same holds for the amounts.
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID      + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + FIS.ServiceSiteID + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("JOIN     dbo.ServiceSite        S   ON  FIS.ServiceSiteID       = S.ServiceSiteID" & vbCrLf)
                sql.Append("                                    AND FIS.AgencyID            = S.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode        = '0'" & vbCrLf)
                ' Every block filters on the selected month's ParticipationDate even though
                ' several windows look at the following month, so instruments whose participation
                ' month is the following month never appear.
                sql.Append("AND      FIS.ParticipationDate = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency        = 'N'" & vbCrLf)
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.Agencyid          = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                    sql.Append("AND      FIS.Servicesiteid     = '" & Replace(ServiceSiteId, "'", "''") & "'" & vbCrLf)
                End If
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                sql.Append("         S.ServiceSiteName," & vbCrLf)
                sql.Append("         ISNULL(FIS.ParticipationDate, '1/1/1900')," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            ' Agency rows for the two-month view. The grouping drops the site, and as in the
            ' issue-month query there is no ServiceSite join, so sets are counted even where the
            ' site lookup would fail.
            If (mReportBy = StateOfficeReportEnum.AgencyReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         FIS.Agencyid + ' - ' + A.Name + '-'                                      AS RptLocation," & vbCrLf)
                sql.Append("         ISNULL(FIS.ParticipationDate, '1/1/1900')                              AS ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month *********************************************************/" & vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssuedCumMo," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued FOR selected month DURING current month (month after the selected month) ***/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIIssuedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumObligationAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the selected or current month *******/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the current month *******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected or current month **/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for CURRENT month and either paid or voided in that month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + 'ZZZ'        + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.AgencyID           = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                End If
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         ISNULL(FIS.ParticipationDate, '1/1/1900')," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            ' State rows for the two-month view, grouped by the participation-date expression,
            ' status and type only.
            If (mReportBy = StateOfficeReportEnum.StateReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then
                sql.Append("SELECT   '00'                                                                   AS AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         'State Total'                                                          AS RptLocation," & vbCrLf)
                sql.Append("         ISNULL(FIS.ParticipationDate, '1/1/1900')                              AS ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                      AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month *********************************************************/" & vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssuedCumMo," & vbCrLf)
                sql.Append("         SUM(ISNULL(FI.ObligationAmt,0))                                        AS SumObligationAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued FOR selected month DURING current month (month after the selected month) ***/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIIssuedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FIS.IssuedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumObligationAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the selected or current month *******/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for selected month and redeemed during the current month *******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected or current month **/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCumMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & currMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCumMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for CURRENT month and either paid or voided in that month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligatedCurrMo," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & issueMonthStartDate & "' AND '" & issueMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmtCurrMo," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ZZZ - ' +" & vbCrLf)
                sql.Append("         'Clinic ZZZ - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                sql.Append("GROUP BY ISNULL(FIS.ParticipationDate, '1/1/1900')," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            ' Sorts the whole union by the composite place-and-status key and then by instrument
            ' type.
            sql.Append("ORDER BY WICStatusSortOrder," & vbCrLf)
            sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

        Catch ex As Exception
            Throw ex
        End Try

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Builds closeout SQL. For the selected participation month it counts issued instruments, then
    ''' counts and sums those paid, or paid or voided, from the start of the selected month through
    ''' the end of the month two months later. Unlike the other builders it returns no
    ''' SumObligationAmt column. The level blocks, filters and UNION ALL rules follow
    ''' GetIssueMonthSQL.
    ''' </summary>
    Private Function GetCloseoutMonthSQL() As String

        Dim sql As New StringBuilder
        Dim priorMonthStartDate As String
        Dim priorMonthEndDate As String
        Dim priorPriorMonthStartDate As String
        Dim priorPriorMonthEndDate As String
        Dim currMonthYear As String
        Dim priorPriorMonthYear As String

        Try

            ' The names go against the values: priorMonth* holds the selected month itself and
            ' priorPriorMonth* the month two months later (AddMonths(2)). Example with selected
            ' month M: payments or voids in M, M+1 and M+2 count, and those in M+3 do not.
            currMonthYear = GetYearMonth(mMonthStartDate.ToString(StandardDateFormat))
            priorMonthStartDate = GetMonthStartDate(mMonthStartDate).ToShortDateString
            priorMonthEndDate = GetMonthEndDate(mMonthStartDate).ToShortDateString
            priorPriorMonthYear = GetYearMonth(mMonthStartDate.AddMonths(2).ToString(StandardDateFormat))
            priorPriorMonthStartDate = GetMonthStartDate(mMonthStartDate.AddMonths(2)).ToShortDateString
            priorPriorMonthEndDate = GetMonthEndDate(mMonthStartDate.AddMonths(2)).ToShortDateString

            If (mReportBy = StateOfficeReportEnum.ClinicReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                ' Clinic RptLocation here holds only the agency and site IDs, without names. The
                ' name columns still appear in the GROUP BY, which keeps the grouping the same as
                ' in the other builders.
                sql.Append("         FIS.Agencyid + ' - ' + " & vbCrLf)
                sql.Append("             FIS.ServiceSiteId                    AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate                                                  AS ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                      AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month *************************************************************/" & vbCrLf)
                ' Only a count of issued instruments; no obligation total is produced for this
                ' view.
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month and redeemed in selected thru ending month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                ' Every measure in this query shares one window, three calendar months long,
                ' starting at the selected month.
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected thru ending month */" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID      + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + FIS.ServiceSiteID + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("JOIN     dbo.ServiceSite        S   ON  FIS.ServiceSiteID       = S.ServiceSiteID" & vbCrLf)
                sql.Append("                                    AND FIS.AgencyID            = S.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode        = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency        = 'N'" & vbCrLf)
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.Agencyid          = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                    sql.Append("AND      FIS.Servicesiteid     = '" & Replace(ServiceSiteId, "'", "''") & "'" & vbCrLf)
                End If
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         FIS.ServiceSiteID," & vbCrLf)
                sql.Append("         S.ServiceSiteName," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            If (mReportBy = StateOfficeReportEnum.AgencyReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                ' Agency closeout rows: the site is fixed to '00', and there is no ServiceSite
                ' join, so these rows can include sets absent from the clinic rows.
                sql.Append("SELECT   FIS.AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         FIS.Agencyid +  '- ' + A.Name + ' - '                                      AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                      AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month *************************************************************/" & vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month and redeemed in selected thru ending month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected thru ending month */" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ' + FIS.AgencyID + ' - ' +" & vbCrLf)
                sql.Append("         'Clinic ' + 'ZZZ'        + ' - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                If mReportBy <> StateOfficeReportEnum.AllOfficeReport Then
                    sql.Append("AND      FIS.AgencyID           = '" & Replace(AgencyId, "'", "''") & "'" & vbCrLf)
                End If
                sql.Append("GROUP BY FIS.AgencyID," & vbCrLf)
                sql.Append("         A.Name," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            If mReportBy = StateOfficeReportEnum.AllOfficeReport Then
                sql.Append(vbCrLf & vbCrLf & "  UNION ALL" & vbCrLf & vbCrLf & vbCrLf)
            End If

            If (mReportBy = StateOfficeReportEnum.StateReport) Or (mReportBy = StateOfficeReportEnum.AllOfficeReport) Then

                ' State closeout rows, grouped by participation date, status and type across all
                ' agencies whose HiddenAgency is 'N'.
                sql.Append("SELECT   '00'                                                                   AS AgencyID," & vbCrLf)
                sql.Append("         '00'                                                                   AS ServiceSiteID," & vbCrLf)
                sql.Append("         'State Total'                                                          AS RptLocation," & vbCrLf)
                sql.Append("         FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')                                              AS WICStatus," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')                                   AS FoodInstrumentType," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month *************************************************************/" & vbCrLf)
                sql.Append("         COUNT(*)                                                               AS CountFIIssued," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued SELECTED month and redeemed in selected thru ending month ******************/" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIRedeemed," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumRedeemedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         /***** Issued for SELECTED month and either paid or voided in selected thru ending month */" & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN 1" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS CountFIDeobligated," & vbCrLf)
                sql.Append("         SUM(CASE" & vbCrLf)
                sql.Append("                 WHEN FI.PaidDate   BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "' " & vbCrLf)
                sql.Append("                   OR FI.VoidedDate BETWEEN '" & priorMonthStartDate & "' AND '" & priorPriorMonthEndDate & "'" & vbCrLf)
                sql.Append("                 THEN ISNULL(FI.ObligationAmt,0)" & vbCrLf)
                sql.Append("                 ELSE 0" & vbCrLf)
                sql.Append("             END)                                                               AS SumDeobligatedAmt," & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("         'Agency ZZZ - ' +" & vbCrLf)
                sql.Append("         'Clinic ZZZ - ' +" & vbCrLf)
                sql.Append("         CASE ISNULL(FIS.WICStatus,'U')" & vbCrLf)
                sql.Append("             WHEN 'U' THEN '1'" & vbCrLf)
                sql.Append("             WHEN 'P' THEN '2'" & vbCrLf)
                sql.Append("             WHEN 'B' THEN '3'" & vbCrLf)
                sql.Append("             WHEN 'N' THEN '4'" & vbCrLf)
                sql.Append("             WHEN 'I' THEN '5'" & vbCrLf)
                sql.Append("             WHEN 'C' THEN '6'" & vbCrLf)
                sql.Append("         END                                                                    AS WICStatusSortOrder" & vbCrLf)
                sql.Append(vbCrLf)
                sql.Append("FROM     dbo.FoodInstrumentSet  FIS" & vbCrLf)
                sql.Append("JOIN     dbo.FoodInstrument     FI  ON  FIS.FoodInstrumentSetID = FI.FoodInstrumentSetID" & vbCrLf)
                sql.Append("JOIN     dbo.Agency             A   ON  FIS.AgencyID            = A.AgencyID" & vbCrLf)
                sql.Append("WHERE    FI.ProgramCode         = '0'" & vbCrLf)
                sql.Append("AND      FIS.ParticipationDate  = '" & currMonthYear & "'" & vbCrLf)
                sql.Append("AND      A.HiddenAgency         = 'N'" & vbCrLf)
                sql.Append("GROUP BY FIS.ParticipationDate," & vbCrLf)
                sql.Append("         ISNULL(FIS.WICStatus,'U')," & vbCrLf)
                sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

            End If

            ' Sorts the union by the composite key, so each clinic's rows come first, then its
            ' agency row, then the state rows.
            sql.Append("ORDER BY WICStatusSortOrder," & vbCrLf)
            sql.Append("         ISNULL(FI.FoodInstrumentType, '')" & vbCrLf)

        Catch ex As Exception
            Throw ex
        End Try

        Return sql.ToString

    End Function

    ''' <summary>
    ''' Builds the five header parameters passed to ReportData, in a fixed order: heading, program
    ''' description, selected month, end-of-listing flag and user name. Names are uppercase strings
    ''' that must match what the report expects.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim rparam As New ReportParameter
        Dim rptParams() As ReportParameter

        Try

            ' Array.CreateInstance with rparam's type makes a five-slot ReportParameter array.
            ' rparam supplies only the type; each slot is filled with a new instance below.
            rptParams = Array.CreateInstance(rparam.GetType, 5)

            rptParams(0) = New ReportParameter
            rptParams(0).Name = "RPTHEADING"
            rptParams(0).Value = ReportHeading

            rptParams(1) = New ReportParameter
            rptParams(1).Name = "PROGRAMCODENAME"
            rptParams(1).Value = ProgramDescription

            rptParams(2) = New ReportParameter
            rptParams(2).Name = "SELECTEDMONTH"
            ' Reads mSelectedYearMonth, so it shows the month GetReportData settled on after
            ' applying ReportType.
            rptParams(2).Value = mSelectedYearMonth

            rptParams(3) = New ReportParameter
            rptParams(3).Name = "ENDOFLISTING"
            ' ENDOFLISTING is always "Y"; nothing in this method varies it.
            rptParams(3).Value = "Y"

            rptParams(4) = New ReportParameter
            rptParams(4).Name = "USERNAME"
            ' A Nothing staff member is replaced by an empty string, so USERNAME never carries
            ' Nothing. The base-class field itself is changed as well and keeps that value for
            ' later calls.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            rptParams(4).Value = mStaffMember

        Catch ex As Exception
            Throw ex
        End Try

        ' Every slot is filled by this point, so the caller receives five non-null parameters.
        Return rptParams

    End Function

#End Region

End Class
