' Builds a one-month closeout summary of food instruments (checks) by filling a temporary database
' table and returning its rows with report parameters. GetReportData drives the flow: it reads
' process-control data, settles the month's start and end dates, gets a temp table name, creates
' the table, and runs the inserts. The inserts add a paid-without-issuance row, then service-site
' rows plus per-agency subtotal rows, and last a state total summed from the table itself. The
' inserts share one aggregate subquery, aliased SUB, built by SubSelectFITotal. GetDataset then
' copies the table into a typed DataTable, and the Finally block drops the table.
Imports WIC.Reporting
Imports Wic.Common
Imports Wic.Utilities
Public Class WICCloseoutSummary : Inherits FinancialReportsBase


    ''' <summary>
    ''' Column names shared by the temp table and the returned DataTable. GetDataset copies values
    ''' by these names, so each must match a column in the CREATE TABLE statement in
    ''' CreateTempTable.
    ''' </summary>
    Private Const TempTableAgencyId As String = "AGENCYID"
    Private Const TempTableAgencyName As String = "AGENCYNAME"
    Private Const TempTableServiceSiteId As String = "SERVICESITEID"
    Private Const TempTableServiceSiteName As String = "SERVICESITENAME"


    ''' <summary>
    ''' Paid-instrument counts, split by participant category, plus the total of all paid
    ''' instruments in the group.
    ''' </summary>
    Private Const TempTableChkCountWomen As String = "CHKCOUNTWOMEN"
    Private Const TempTableChkCountChild As String = "CHKCOUNTCHILD"
    Private Const TempTableChkCountInfants As String = "CHKCOUNTINFANTS"
    Private Const TempTableChkCountUnkn As String = "CHKCOUNTUNKN"
    Private Const TempTableChkCountTotal As String = "CHKCOUNTTOTAL"

    ''' <summary>
    ''' Sums of FI.PaidAmt, split the same way as the counts above.
    ''' </summary>
    Private Const TempTableChkAmtWomen As String = "CHKAMTWOMEN"
    Private Const TempTableChkAmtChild As String = "CHKAMTCHILD"
    Private Const TempTableChkAmtInfants As String = "CHKAMTINFANTS"
    Private Const TempTableChkAmtUnkn As String = "CHKAMTUNKN"
    Private Const TempTableChkAmtTotal As String = "CHKAMTTOTAL"

    ''' <summary>
    ''' Counts of unpaid instruments. Each unpaid instrument lands in exactly one of these three
    ''' columns, and no paid instrument lands in any of them.
    ''' </summary>
    Private Const TempTableChkCountLost As String = "CHKCOUNTLOST"
    Private Const TempTableChkCountVoid As String = "CHKCOUNTVOID"
    Private Const TempTableChkCountUnrdmd As String = "CHKCOUNTUNRDMD"


    ''' <summary>
    ''' Names given to the report parameters in CreateReportParameters.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const ProgramCodeNameParameter As String = "PROGRAMCODENAME"
    Private Const ReportPeriodParameter As String = "SELECTEDMONTH"

    Private Const EndOfListingParameter As String = "ENDOFLISTING"

    Private mSelectedMonth As String
    Private mInvokedByMonthEnd As Boolean
    ''' <summary>
    ''' Kept as strings; GetReportData overwrites this and mEndDate on every call, and
    ''' SubSelectFITotal parses them with Convert.ToDateTime.
    ''' </summary>
    Private mStartDate As String
    Private mEndDate As String
    Private mFMYR As String
    Private mFmIssStartMm As String
    ''' <summary>
    ''' Created once per instance; GetReportData fills and returns this same object, so repeated
    ''' calls on one instance hand back the same ReportData.
    ''' </summary>
    Private mReportData As ReportData = New ReportData()

    ''' <summary>
    ''' Set by GetReportData from SystemManager. CreateTempTable, the inserts, GetDataset and
    ''' DropTempTable all address the table through this name.
    ''' </summary>
    Private mTempTableName As String

  
    ''' <summary>
    ''' When True, GetReportData takes the report month from the process control's current month-end
    ''' date instead of mSelectedYearMonth.
    ''' </summary>
    Public Property InvokedByMonthEnd() As Boolean
        Get
            Return mInvokedByMonthEnd
        End Get
        Set(ByVal value As Boolean)
            mInvokedByMonthEnd = value
        End Set
    End Property

    ''' <summary>
    ''' The setter trims, so assigning Nothing throws. GetReportData replaces this value, so setting
    ''' it before the call has no effect on the report.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Same trimming as StartDate; GetReportData recomputes the value from the start date.
    ''' </summary>
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' GetReportData overwrites this with processControl.FMYear before any query is built.
    ''' </summary>
    Public Property FmYR() As String
        Get
            Return mFMYR
        End Get
        Set(ByVal value As String)
            mFMYR = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' GetReportData overwrites this with processControl.FMIssStartMonth.
    ''' </summary>
    Public Property FmIssStartMm() As String
        Get
            Return mFmIssStartMm
        End Get
        Set(ByVal value As String)
            mFmIssStartMm = value.Trim
        End Set
    End Property

   
    ''' <summary>
    ''' Runs the whole build in a fixed order: dates, temp table name, create, the three inserts,
    ''' parameters, data. The state total must come after the site and paid-without-issuance rows
    ''' because it sums what they inserted.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim ds As New DataSet
        Dim processControl As New ProcessControl
        Dim systemManager As New SystemManager

        Try
            ' Process control supplies the fiscal-year fields and, in month-end mode, the month to
            ' report.
            processControl = systemManager.GetProcessControlInformation()
            mFMYR = processControl.FMYear
            mFmIssStartMm = processControl.FMIssStartMonth

            If mInvokedByMonthEnd Then
                mSelectedYearMonth = Common.Utilities.GetYearMonth(processControl.CurrentMonthEndDate)
            End If

            ' mSelectedYearMonth must be set before this line, either by the caller or by the
            ' month-end branch above.
            mStartDate = Common.Utilities.GetMonthStartDate(mSelectedYearMonth)
            ' DateSerial with day 0 gives the day before the first of the next month, which is the
            ' last day of the start month. For a start in month 12, Month + 1 = 13 rolls into the
            ' next year, and day 0 steps back to the 31st of month 12. The Date is stored in a
            ' String field.
            mEndDate = DateSerial(Year(mStartDate), Month(mStartDate) + 1, 0)


            ' The reference is cleared right after, so only this call uses the SystemManager for
            ' the table name.
            mTempTableName = systemManager.GetTempTableName()
            systemManager = Nothing

            ' With an empty name no table is built, and mReportData is returned without parameters
            ' or data being set in this call.
            If Len(mTempTableName) > 0 Then

                CreateTempTable()

                ' Insert order matters only for the state total; the paid-without-issuance and
                ' site rows must both be in the table before InsertStateRecords runs.
                InsertPaidNoIssRecords()


                InsertSSAgencyRecords()
                InsertStateRecords()
                mReportData.SetReportParameters(CreateReportParameters)      ' Create Report Parameters, based on user's selection
                mReportData.SetReportData(GetDataset())
              
            End If

        Catch ex As Exception


            Throw ex


        Finally
            ' Runs on success and on failure. DropTempTable itself skips the drop when no table
            ' name was obtained.
            DropTempTable()
            processControl = Nothing

        End Try


        Return mReportData

    End Function

    ''' <summary>
    '''   Create a temporary table for this report
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub CreateTempTable()
        Try
            ' Counts are Numeric(9) and amounts Numeric(9,2). The 17 columns must stay in step
            ' with the constants and with the DataTable built in GetDataset.
            Dim Sql As String = _
             "CREATE TABLE [" & gsQualifier.Trim & "].[{TempTableName}] ( " & _
             "AGENCYID VARCHAR(3), " & _
             "AGENCYNAME VARCHAR(50), " & _
             "SERVICESITEID VARCHAR(3), " & _
             "SERVICESITENAME VARCHAR(50), " & _
             "CHKCOUNTWOMEN Numeric(9), " & _
             "CHKCOUNTCHILD Numeric(9), " & _
             "CHKCOUNTINFANTS Numeric(9), " & _
             "CHKCOUNTUNKN Numeric(9), " & _
             "CHKCOUNTTOTAL Numeric(9), " & _
             "CHKAMTWOMEN Numeric(9,2), " & _
             "CHKAMTCHILD Numeric(9,2), " & _
             "CHKAMTINFANTS Numeric(9,2), " & _
             "CHKAMTUNKN Numeric(9,2), " & _
             "CHKAMTTOTAL Numeric(9,2), " & _
             "CHKCOUNTLOST Numeric(9), " & _
             "CHKCOUNTVOID Numeric(9), " & _
             "CHKCOUNTUNRDMD Numeric(9) " & _
             ") "
            ' The placeholder is swapped for the name from SystemManager. The schema comes from
            ' gsQualifier, trimmed and bracketed above.
            Sql = Sql.Replace("{TempTableName}", mTempTableName)
            CreateTable(Sql.ToString)

        Catch ex As Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts at most one row: instruments paid in the month whose set has no participation date.
    ''' They are grouped by program code under a state-office agency and site, labelled 'Paid
    ''' Without Issuance'. If no such instrument exists, GROUP BY yields no row and nothing is
    ''' inserted.
    ''' </summary>
    Private Sub InsertPaidNoIssRecords()
        Dim Sql As String
        Dim SqlFI As String = String.Empty
        Dim ds As New DataSet
        Dim agencyId, serviceSiteId As String
        Dim SubType As String
        Try
            agencyId = StateOfficeAgencyId
            serviceSiteId = StateOfficeServiceSiteId
            Sql = "INSERT INTO " & gsQualifier & "." & mTempTableName & " " & vbCrLf
            Sql = Sql & "Select " & vbCrLf
            ' The state-office ids are concatenated into the SQL as they are, not wrapped in
            ' quotes.
            Sql = Sql & agencyId & " AS AGENCYID, " & vbCrLf
            Sql = Sql & "'Paid Without Issuance' AS AGENCYNAME, " & vbCrLf
            Sql = Sql & serviceSiteId & " AS SERVICESITEID," & vbCrLf
            ' The site name is a single space rather than empty, matching the other non-site rows.
            Sql = Sql & "' ' AS SERVICESITENAME," & vbCrLf

            Sql = Sql & "SUB.CHKCOUNTWOMEN AS CHKCOUNTWOMEN," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTCHILD AS CHKCOUNTCHILD," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTINFANTS AS CHKCOUNTINFANTS," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTUNKN AS CHKCOUNTUNKN," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTTOTAL AS CHKCOUNTTOTAL," & vbCrLf
            Sql = Sql & "SUB.CHKAMTWOMEN AS CHKAMTWOMEN," & vbCrLf
            Sql = Sql & "SUB.CHKAMTCHILD AS CHKAMTCHILD," & vbCrLf
            Sql = Sql & "SUB.CHKAMTINFANTS AS CHKAMTINFANTS," & vbCrLf
            Sql = Sql & "SUB.CHKAMTUNKN AS CHKAMTUNKN," & vbCrLf
            Sql = Sql & "SUB.CHKAMTTOTAL AS CHKAMTTOTAL," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTLOST AS CHKCOUNTLOST," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTVOID AS CHKCOUNTVOID," & vbCrLf
            Sql = Sql & "SUB.CHKCOUNTUNRDMD AS CHKCOUNTUNRDMD" & vbCrLf


            Sql = Sql & "FROM "
            ' SubType "1" selects the paid-without-issuance filter and the grouping in
            ' SubSelectFITotal.
            SubType = "1"

            SubSelectFITotal(SubType, SqlFI)
            Sql = Sql & SqlFI
            Sql = Sql & " ORDER BY 1, 3"

            dbHelper.ExecuteNonQuery(Sql)

        Catch ex As Exception

            Throw ex

        Finally
            ' The connection is closed only when no transaction is active, so a transaction owned
            ' by dbHelper keeps its connection open.
            ds = Nothing
            If dbHelper.inTransaction = False _
            AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open _
            Then
                dbHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds a single INSERT ... SELECT whose second branch is joined with UNION ALL. Branch 1
    ''' adds one row per agency and service site, joined to Agency and ServiceSite for names. Branch
    ''' 2 adds one subtotal row per agency, with service site id 'ZZZ'.
    ''' </summary>
    Private Sub InsertSSAgencyRecords()
        Dim Sql As String = String.Empty
        Dim SqlFI As String = String.Empty
        Dim SubType As String
        Dim StartSubType As Integer
        Dim EndSubType As Integer
        Dim SecondUnion As Integer
        Try

            StartSubType = 1
            EndSubType = 2
            ' Two passes over the same Sql string: pass 1 opens the INSERT, and pass 2 appends to
            ' it rather than starting a new statement.
            For SecondUnion = StartSubType To EndSubType
                If SecondUnion = StartSubType Then
                    Sql = "INSERT INTO " & gsQualifier & "." & mTempTableName & " " & vbCrLf
                    Sql = Sql & "Select " & vbCrLf
                Else
                    ' UNION ALL keeps both branches' rows even when their values coincide.
                    Sql = Sql & "UNION ALL SELECT" & vbCrLf
                End If
                Select Case SecondUnion

                    Case 1
                        Sql = Sql & "SUB.AgencyID AS AGENCYID, " & vbCrLf
                        Sql = Sql & "A.Name AS AGENCYNAME, " & vbCrLf
                        Sql = Sql & "SUB.SERVICESITEID AS SERVICESITEID," & vbCrLf
                        Sql = Sql & "S.SERVICESITENAME AS SERVICESITENAME," & vbCrLf

                        Sql = Sql & "SUB.CHKCOUNTWOMEN AS CHKCOUNTWOMEN," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTCHILD AS CHKCOUNTCHILD," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTINFANTS AS CHKCOUNTINFANTS," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTUNKN AS CHKCOUNTUNKN," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTTOTAL AS CHKCOUNTTOTAL," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTWOMEN AS CHKAMTWOMEN," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTCHILD AS CHKAMTCHILD," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTINFANTS AS CHKAMTINFANTS," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTUNKN AS CHKAMTUNKN," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTTOTAL AS CHKAMTTOTAL," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTLOST AS CHKCOUNTLOST," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTVOID AS CHKCOUNTVOID," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTUNRDMD AS CHKCOUNTUNRDMD" & vbCrLf

                    Case 2
                        Sql = Sql & "SUB.AgencyID AS AGENCYID, " & vbCrLf
                        Sql = Sql & "A.Name AS AGENCYNAME, " & vbCrLf
                        ' 'ZZZ' marks an agency subtotal row. InsertStateRecords excludes this
                        ' marker so subtotals are not added into the state total a second time.
                        Sql = Sql & "'ZZZ' AS SERVICESITEID," & vbCrLf
                        Sql = Sql & "' ' AS SERVICESITENAME," & vbCrLf

                        Sql = Sql & "SUB.CHKCOUNTWOMEN AS CHKCOUNTWOMEN," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTCHILD AS CHKCOUNTCHILD," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTINFANTS AS CHKCOUNTINFANTS," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTUNKN AS CHKCOUNTUNKN," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTTOTAL AS CHKCOUNTTOTAL," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTWOMEN AS CHKAMTWOMEN," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTCHILD AS CHKAMTCHILD," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTINFANTS AS CHKAMTINFANTS," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTUNKN AS CHKAMTUNKN," & vbCrLf
                        Sql = Sql & "SUB.CHKAMTTOTAL AS CHKAMTTOTAL," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTLOST AS CHKCOUNTLOST," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTVOID AS CHKCOUNTVOID," & vbCrLf
                        Sql = Sql & "SUB.CHKCOUNTUNRDMD AS CHKCOUNTUNRDMD" & vbCrLf
                End Select

                Sql = Sql & "FROM " & vbCrLf
                ' SqlFI is passed ByRef and fully rebuilt on each call, so each branch gets its
                ' own subquery.
                Select Case SecondUnion

                    Case 1
                        SubType = "2"
                        Sql = Sql & gsQualifier & ".Agency A, " & vbCrLf
                        Sql = Sql & gsQualifier & ".ServiceSite S, " & vbCrLf
                        ' SubType "2" groups by agency and service site, giving one SUB row per
                        ' site.
                        SubSelectFITotal(SubType, SqlFI)
                        Sql = Sql & SqlFI & vbCrLf
                    Case 2
                        SubType = "3"
                        Sql = Sql & gsQualifier & ".Agency A, " & vbCrLf
                        ' SubType "3" groups by agency only, so this FROM list has no ServiceSite
                        ' table.
                        SubSelectFITotal(SubType, SqlFI)
                        Sql = Sql & SqlFI & vbCrLf
                End Select

                Sql = Sql & "WHERE " & vbCrLf
                ' The join conditions must match the tables added to FROM in the same pass; branch
                ' 2 has only Agency to join.
                Select Case SecondUnion
                    Case 1
                        Sql = Sql & "A.AgencyID = SUB.AGENCYID" & vbCrLf
                        Sql = Sql & "and S.AgencyID = SUB.AGENCYID" & vbCrLf
                        Sql = Sql & "and S.SERVICESITEID = SUB.SERVICESITEID" & vbCrLf
                    Case 2
                        Sql = Sql & "A.AgencyID = SUB.AGENCYID" & vbCrLf
                End Select

            Next

            ' The ORDER BY follows the last union branch, so it applies to the combined result of
            ' the INSERT's SELECT.
            Sql = Sql & " ORDER BY 1, 3" & vbCrLf


            dbHelper.ExecuteNonQuery(Sql)

        Catch ex As Exception

            Throw ex

        Finally
            If dbHelper.inTransaction = False _
             AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open _
             Then
                dbHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes into SQLFI a parenthesized derived table aliased SUB, which carries AGENCYID,
    ''' SERVICESITEID and the 13 count and amount columns. SubType chooses the id columns, the WHERE
    ''' filter and the GROUP BY. Callers select SUB.* columns by these exact aliases.
    ''' </summary>
    Private Sub SubSelectFITotal(ByVal SubType As String, ByRef SQLFI As String)
        Dim Sql As String = String.Empty
        Dim ds As New DataSet
        Dim AgencyId, serviceSiteId As String

        Try

            AgencyId = StateOfficeAgencyId
            serviceSiteId = StateOfficeServiceSiteId

            ' An optimizer hint for Oracle, written as a block comment.
            SQLFI = "(select  /*+ RULE */ " & vbCrLf
            Select Case SubType
                Case "1"
                    SQLFI = SQLFI & AgencyId & " AS AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & serviceSiteId & " AS SERVICESITEID," & vbCrLf
                Case "2"
                    SQLFI = SQLFI & "FIS.AGENCYID AS AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & "FIS.ServiceSiteID AS SERVICESITEID," & vbCrLf
                Case "3"
                    SQLFI = SQLFI & "FIS.AGENCYID AS AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & "'ZZZ' AS SERVICESITEID," & vbCrLf
                Case "4"
                    SQLFI = SQLFI & "'ZZZ' AS AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & "'ZZZ' AS SERVICESITEID," & vbCrLf

            End Select


            ' Each column is a SUM of a CASE that yields 1 (for counts) or FI.PaidAmt (for
            ' amounts). Example: a group with paid instruments of status Pregnant 10.00,
            ' BreastFeeding 15.50 and null 5.00 gives CHKCOUNTWOMEN 2, CHKCOUNTUNKN 1,
            ' CHKCOUNTTOTAL 3, CHKAMTWOMEN 25.50 and CHKAMTTOTAL 30.50.
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            ' The WicStatusCode enum values are placed into the SQL as quoted literals.
            SQLFI = SQLFI & "FIS.WICSTATUS IN ('" & WIC.Common.Enums.WicStatusCode.Pregnant & "'," & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.BreastFeeding & "'," & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.NonBreastFeeding & "') ) THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTWOMEN," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS = " & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.Child & "') THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTCHILD," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS = " & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.Infant & "') THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTINFANTS," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS is null ) THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTUNKN," & vbCrLf

            ' Counts every paid instrument, so a status outside the listed codes and not null adds
            ' to the total only.
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null ) THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTTOTAL," & vbCrLf

            'amt
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS IN ('" & WIC.Common.Enums.WicStatusCode.Pregnant & "'," & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.BreastFeeding & "'," & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.NonBreastFeeding & "') ) THEN FI.PaidAmt ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKAMTWOMEN," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS = " & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.Child & "') THEN FI.PaidAmt ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKAMTCHILD," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS = " & vbCrLf
            SQLFI = SQLFI & "'" & WIC.Common.Enums.WicStatusCode.Infant & "') THEN FI.PaidAmt ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKAMTINFANTS," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null and" & vbCrLf
            SQLFI = SQLFI & "FIS.WICSTATUS is null ) THEN FI.PaidAmt ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKAMTUNKN," & vbCrLf

            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is not null ) THEN FI.PaidAmt ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKAMTTOTAL," & vbCrLf

            ' Lost applies to unpaid, not voided instruments that have a stolen or lost date.
            ' Because of the VoidedDate test, a voided instrument with a lost date counts as void,
            ' not lost.
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is null and" & vbCrLf
            SQLFI = SQLFI & "FI.VoidedDate is null and" & vbCrLf
            SQLFI = SQLFI & " ("
            SQLFI = SQLFI & "FI.ReportedStolenDate is not null " & vbCrLf
            SQLFI = SQLFI & " OR "
            SQLFI = SQLFI & "FI.ReportedLostDate is not null " & vbCrLf
            SQLFI = SQLFI & ") " & vbCrLf
            SQLFI = SQLFI & ") THEN  1 ELSE 0 END)" & vbCrLf

            SQLFI = SQLFI & ") AS CHKCOUNTLOST," & vbCrLf

            ' Void covers any unpaid, voided instrument, whatever its lost or stolen dates.
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            
            SQLFI = SQLFI & "FI.PaidDate is null and" & vbCrLf
            SQLFI = SQLFI & "FI.VoidedDate is not null " & vbCrLf

            SQLFI = SQLFI & ") THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTVOID," & vbCrLf

            ' Unredeemed is the remainder: unpaid with none of void, stolen or lost set. So
            ' CHKCOUNTTOTAL + LOST + VOID + UNRDMD equals the number of instruments in the group.
            SQLFI = SQLFI & "SUM((CASE WHEN (" & vbCrLf
            SQLFI = SQLFI & "FI.PaidDate is null and " & vbCrLf
            SQLFI = SQLFI & "FI.VoidedDate is null and" & vbCrLf
            SQLFI = SQLFI & "FI.ReportedStolenDate is null and " & vbCrLf
            SQLFI = SQLFI & "FI.ReportedLostDate is null " & vbCrLf

            SQLFI = SQLFI & ") THEN  1 ELSE 0 END)" & vbCrLf
            SQLFI = SQLFI & ") AS CHKCOUNTUNRDMD" & vbCrLf
            SQLFI = SQLFI & "FROM" & vbCrLf

            SQLFI = SQLFI & gsQualifier & ".FoodInstrument FI, " & vbCrLf
            SQLFI = SQLFI & gsQualifier & ".FOODINSTRUMENTSET FIS " & vbCrLf
            SQLFI = SQLFI & "WHERE " & vbCrLf

            ' The filters per SubType: for "1", paid within mStartDate..mEndDate with no
            ' participation date on the set; for "2" and "3", the set's participation date equals
            ' the start date's year-month.
            Select Case SubType
                Case "1"
                    ' The literal 0 is concatenated here, so the filter reads ProgramCode = '0'.
                    SQLFI = SQLFI & "FI.ProgramCode = '" & 0 & "'" & vbCrLf
                    SQLFI = SQLFI & "and FIS.PARTICIPATIONDATE is null " & vbCrLf
                    ' Since PaidDate must fall in the range, every SubType "1" row is paid. Its
                    ' lost, void and unredeemed counts are therefore always 0.
                    SQLFI = SQLFI & "and FI.PaidDate between '" & Convert.ToDateTime(mStartDate).ToString(StandardDateFormat) & "' and '" & Convert.ToDateTime(mEndDate).ToString(StandardDateFormat) & "' " & vbCrLf
                    SQLFI = SQLFI & "and FI.FoodInstrumentSetID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                Case "2"
                    SQLFI = SQLFI & "FI.ProgramCode = '" & 0 & "'" & vbCrLf
                    ' Here, unlike SubType "1", paid status is not filtered, so this group's
                    ' unpaid instruments feed the lost, void and unredeemed counts.
                    SQLFI = SQLFI & "and FIS.PARTICIPATIONDATE = '" & WIC.Common.Utilities.GetYearMonth(Convert.ToDateTime(mStartDate)) & "' " & vbCrLf
                    SQLFI = SQLFI & "and FI.FoodInstrumentSetID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                Case "3"
                    SQLFI = SQLFI & "FI.ProgramCode = '" & 0 & "'" & vbCrLf
                    SQLFI = SQLFI & "and FIS.PARTICIPATIONDATE = '" & WIC.Common.Utilities.GetYearMonth(Convert.ToDateTime(mStartDate)) & "' " & vbCrLf
                    SQLFI = SQLFI & "and FI.FoodInstrumentSetID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                Case "4"
                    SQLFI = SQLFI & "(" & vbCrLf
                    SQLFI = SQLFI & "FI.ProgramCode = '" & 0 & "'" & vbCrLf
                    SQLFI = SQLFI & "and FIS.PARTICIPATIONDATE is null " & vbCrLf
                    SQLFI = SQLFI & "and FI.PaidDate between '" & Convert.ToDateTime(mStartDate).ToString(StandardDateFormat) & "' and '" & Convert.ToDateTime(mEndDate).ToString(StandardDateFormat) & "' " & vbCrLf
                    SQLFI = SQLFI & "and FI.FoodInstrumentSetID = FIS.FOODINSTRUMENTSETID" & vbCrLf

                    SQLFI = SQLFI & ") or (" & vbCrLf
                    SQLFI = SQLFI & "FI.ProgramCode = '" & 0 & "'" & vbCrLf
                    SQLFI = SQLFI & "and FIS.PARTICIPATIONDATE = '" & WIC.Common.Utilities.GetYearMonth(Convert.ToDateTime(mStartDate)) & "' " & vbCrLf
                    SQLFI = SQLFI & "and FI.FoodInstrumentSetID = FIS.FOODINSTRUMENTSETID" & vbCrLf
                    SQLFI = SQLFI & ")" & vbCrLf


            End Select

            ' The grouping must match the id columns chosen above. SubType "1" groups by the
            ' filtered program code, so it yields at most one row.
            SQLFI = SQLFI & "GROUP BY " & vbCrLf
            Select Case SubType
                Case "1"
                    SQLFI = SQLFI & "FI.ProgramCode" & vbCrLf
                Case "2"
                    SQLFI = SQLFI & "FIS.AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & "FIS.ServiceSiteID" & vbCrLf
                Case "3"
                    SQLFI = SQLFI & "FIS.AGENCYID" & vbCrLf
                Case "4"
                    SQLFI = SQLFI & "AGENCYID, " & vbCrLf
                    SQLFI = SQLFI & "AGENCYNAME" & vbCrLf

            End Select
            ' The alias SUB is what the calling INSERT statements reference.
            SQLFI = SQLFI & ") SUB" & vbCrLf


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Sums every row already in the temp table except the 'ZZZ' agency subtotals, so site rows and
    ''' the paid-without-issuance row are each counted once. That row's site id is
    ''' StateOfficeServiceSiteId, so it is included unless that id is 'ZZZ'.
    ''' </summary>
    Private Sub InsertStateRecords()
        Dim Sql As String

        Try

            Sql = "INSERT INTO " & gsQualifier & "." & mTempTableName & " " & vbCrLf
            Sql = Sql & "Select " & vbCrLf
            Sql = Sql & "'ZZZ' AS AGENCYID, " & vbCrLf
            Sql = Sql & "'State Total' AS AGENCYNAME, " & vbCrLf
            Sql = Sql & "'ZZZ' AS SERVICESITEID," & vbCrLf
            Sql = Sql & "' ' AS SERVICESITENAME," & vbCrLf


            ' With no GROUP BY, the aggregate always returns one row. On an empty table this still
            ' inserts a State Total row, with null sums.
            Sql = Sql & " Sum(CHKCOUNTWOMEN) as CHKCOUNTWOMEN," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTCHILD) as CHKCOUNTCHILD," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTINFANTS) as CHKCOUNTINFANTS," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTUNKN) as CHKCOUNTUNKN," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTTOTAL) as CHKCOUNTTOTAL," & vbCrLf
            Sql = Sql & " Sum(CHKAMTWOMEN) as CHKAMTWOMEN," & vbCrLf
            Sql = Sql & " Sum(CHKAMTCHILD) as CHKAMTCHILD," & vbCrLf
            Sql = Sql & " Sum(CHKAMTINFANTS) as CHKAMTINFANTS," & vbCrLf
            Sql = Sql & " Sum(CHKAMTUNKN) as CHKAMTUNKN," & vbCrLf
            Sql = Sql & " Sum(CHKAMTTOTAL) as CHKAMTTOTAL," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTLOST) as CHKCOUNTLOST," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTVOID) as CHKCOUNTVOID," & vbCrLf
            Sql = Sql & " Sum(CHKCOUNTUNRDMD) as CHKCOUNTUNRDMD" & vbCrLf

            Sql = Sql & "FROM " & vbCrLf
            Sql = Sql & gsQualifier & "." & mTempTableName & " " & vbCrLf
            Sql = Sql & "WHERE " & vbCrLf
            ' Skipping the 'ZZZ' rows avoids counting each agency twice, once through its sites
            ' and once through its subtotal.
            Sql = Sql & "SERVICESITEID<>'ZZZ'" & vbCrLf
            Sql = Sql & " " & vbCrLf


            dbHelper.ExecuteNonQuery(Sql)


        Catch ex As Exception

            Throw ex

        Finally
            If dbHelper.inTransaction = False _
            AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open _
            Then
                dbHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    '''  Create Report Parameters, based on user's selection
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Private Function CreateReportParameters() As ReportParameter()
        ' Returns five parameters, always in this fixed order: heading, program description,
        ' report month, end-of-listing flag and user name.
        Dim reportParams As New ReportParameter
        ' Array.CreateInstance with the ReportParameter type gives a five-slot array, with each
        ' slot filled below.
        Dim reportParamArray() As ReportParameter = Array.CreateInstance(reportParams.GetType, 5)

        ' 1. Create Report Heading parameter
        reportParamArray(0) = New ReportParameter
        reportParamArray(0).Name = ReportHeadingParameter
        reportParamArray(0).Value = mReportHeading

        ' 2. Create Program Code and description parameter

        reportParamArray(1) = New ReportParameter
        reportParamArray(1).Name = ProgramCodeNameParameter
        reportParamArray(1).Value = ProgramDescription

        '3.
        reportParamArray(2) = New ReportParameter
        reportParamArray(2).Name = ReportPeriodParameter
        ' The period shown is the year-month string that GetReportData used to derive mStartDate.
        reportParamArray(2).Value = mSelectedYearMonth

        ' 4. Create End-Of-Listing parameter

        reportParamArray(3) = New ReportParameter
        reportParamArray(3).Name = EndOfListingParameter
        ' Always "Y" in the shown code.
        reportParamArray(3).Value = "Y"

        'USERNAME
        reportParamArray(4) = New ReportParameter
        reportParamArray(4).Name = "USERNAME"
        reportParamArray(4).Value = mStaffMember

        Return reportParamArray

        

    End Function

    ''' <summary>
    ''' Get  dataset for the report
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>

    Private Function GetDataset() As DataSet
        ' Reads every temp-table row and copies it into a DataTable named
        ' "WICCloseoutSummary_ttx", with columns built from the name constants. Counts are typed
        ' Int32, and amounts are typed String, so amounts are held as text in the returned table.
        Dim dr As DataRow
        Dim drCurrent As DataRow
        Dim colCount As Integer
        Dim dtFinancialMgt As DataTable
        Dim dcFinancialMgt As DataColumn
        Try
            ' No ORDER BY here, so row order is whatever the database returns.
            Dim dsFinancialMgt As DataSet = dbHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & mTempTableName)

            Dim ds As New DataSet
            dtFinancialMgt = New DataTable
            dtFinancialMgt.TableName = "WICCloseoutSummary_ttx"

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableAgencyId
            dcFinancialMgt.DataType = GetType(String)
            ' MaxLength 3 and 50 mirror the VARCHAR(3) and VARCHAR(50) sizes in CreateTempTable.
            dcFinancialMgt.MaxLength = 3
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableAgencyName
            dcFinancialMgt.DataType = GetType(String)
            dcFinancialMgt.MaxLength = 50
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableServiceSiteId
            dcFinancialMgt.DataType = GetType(String)
            dcFinancialMgt.MaxLength = 3
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableServiceSiteName
            dcFinancialMgt.DataType = GetType(String)
            dcFinancialMgt.MaxLength = 50
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountWomen
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountChild
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountInfants
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountUnkn
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountTotal
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkAmtWomen
            dcFinancialMgt.DataType = GetType(String)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkAmtChild
            dcFinancialMgt.DataType = GetType(String)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkAmtInfants
            dcFinancialMgt.DataType = GetType(String)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkAmtUnkn
            dcFinancialMgt.DataType = GetType(String)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkAmtTotal
            dcFinancialMgt.DataType = GetType(String)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountLost
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountVoid
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            dcFinancialMgt = New DataColumn
            dcFinancialMgt.ColumnName = TempTableChkCountUnrdmd
            dcFinancialMgt.DataType = GetType(System.Int32)
            dtFinancialMgt.Columns.Add(dcFinancialMgt)

            ' The column loop is bounded by the source column count but indexes the target's
            ' columns. Both have 17, so they must stay equal or the copy fails or drops columns.
            ' Null sums, as in an empty State Total row, are copied as DBNull.
            For Each drCurrent In dsFinancialMgt.Tables(0).Rows
                dr = dtFinancialMgt.NewRow
                For colCount = 0 To dsFinancialMgt.Tables(0).Columns.Count - 1
                    dr(dtFinancialMgt.Columns(colCount).ColumnName) = drCurrent(dtFinancialMgt.Columns(colCount).ColumnName)
                Next
                dtFinancialMgt.Rows.Add(dr)

            Next
            ds.Tables.Add(dtFinancialMgt)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If dbHelper.inTransaction = False _
             AndAlso dbHelper.DatabaseConnection.State = ConnectionState.Open _
             Then
                dbHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Only drops when a table name was obtained. GetReportData calls this from its Finally block,
    ''' so a failure before the name is set skips the drop.
    ''' </summary>
    Private Sub DropTempTable()
        If Not String.IsNullOrEmpty(mTempTableName) Then
            DropTable(mTempTableName.Trim)
        End If
    End Sub

End Class
