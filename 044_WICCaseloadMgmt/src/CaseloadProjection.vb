' Produces a caseload projection report for one federal fiscal year. It stages report lines in a
' temporary SQL table, reads them back as a typed DataSet and pairs that DataSet with header
' parameters. CreateReport is the only public entry point and runs every step in a fixed order: it
' sets the state office id, fiscal-year bounds and period markers in instance fields, creates the
' staging table, runs InsertLine1Records to InsertLine12Records, copies the rows through
' CreateDataset, drops the table and calls SetReportParms. The insert methods share nothing with
' one another except the staging table and those instance fields, so the fields must be set before
' the first insert builds its SQL. Every database method sends its SQL through DBHelper and, in
' its Finally block, closes the shared connection unless a transaction is open.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities
Imports WIC.LocalCache.BusinessRules

''' <summary>
''' Caseload projection report for one federal fiscal year, October to September. Each agency, and
''' the state office under the id 'ZZZ', gets twelve report lines: two heading lines (month names,
''' then years) followed by ten value lines summed per month from CaseloadProjection.
''' </summary>
Public Class CaseloadProjection
    Inherits CaseLoadReportBase

    Const msMODULE As String = "RPTCaseloadMgmtProj"
    ''' <summary>
    ''' The report file name is handed to mReportData as ReportName at the start of CreateReport,
    ''' before any staging work.
    ''' </summary>
    Const msREPORT_NAME As String = "CaseloadMgmtProj.rpt"
    Const msQRY_NAME As String = "QRY_RPTCaseloadMgmtProj"
    Const msQRY_GETSTATEBUSRULE As String = "QRY_GetStateBusRule"
    ''' <summary>
    ''' This public constant holds the same text as the Agency column that branch 1 of every insert
    ''' selects as A.Name.
    ''' </summary>
    Public Const gsTABLE_AGENCY_AGENCYNAME As String = "Name"

    ''' <summary>
    ''' Set at the start of CreateReport from the state office business rule, and appended unquoted
    ''' to every insert's agency filter.
    ''' </summary>
    Private sCSTATE_AGENCYID As String

    ''' <summary>
    ''' CreateReport fills both arrays in fiscal order. Slot 1 holds October, slot 3 December, slot
    ''' 4 January and slot 12 September, each as the short month name followed by TEXT or CNT (for
    ''' example OctTEXT under an English culture). Slot 0 is never written because both fill loops
    ''' start at 1.
    ''' </summary>
    Dim aColNamesText(12) As String
    Dim aColNamesCnt(12) As String

    Private msSelectedCCYYMM As String

    Private msPrinter As String
    Private miReportDest As Int32
    Private msReportLocation As String
    ''' <summary>
    ''' The month-end date is kept as text. CreateReport passes it through CDate before any staging
    ''' work, so text that is not a date stops the run there. SetReportParms later takes the month
    ''' and year of the period line from it.
    ''' </summary>
    Private msMonthEndDate As String
    ''' <summary>
    ''' This is the last year-month that can carry an HD2 marker. SetReportParms converts it with
    ''' CLng, so it must be all digits, for example 202403.
    ''' </summary>
    Private msCurr_CCYYMM As String
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String
    Private msFedEnd_CCYYMM As String
    Private mlCO_CCYYMM As Long             'This is a period for grouping CO into more recent C/O
    Private mlISSD_CCYYMM As Long           'This is a period for grouping ISSD into CO or more Recent ISSD
    Private ml30DY_CCYYMM As Long           'This is a period for grouping 30DY into CO or more Recent 30DY
    Private mbInvokedByMonthEnd As Boolean

    Private msAgency As String
    Private msStartPeriod As String = ""
    Private msEndPeriod As String = ""
    Private msProgramCode As String = CStr(0)
    Private msEndOfListing As String = "Y"
    Private msReportBy As String

    Public Property StartPeriod() As String
        Get
            StartPeriod = msStartPeriod
        End Get
        Set(ByVal value As String)
            msStartPeriod = value
        End Set
    End Property

    Public Property EndPeriod() As String
        Get
            EndPeriod = msEndPeriod
        End Get
        Set(ByVal value As String)
            msEndPeriod = value
        End Set
    End Property

    Public Property EndOfListing() As Boolean
        Get
            EndOfListing = msEndOfListing
        End Get
        Set(ByVal value As Boolean)
            msEndOfListing = Convert.ToString(False)
        End Set
    End Property

    ''' <summary>
    ''' Set Agency before calling CreateReport, because each InsertLineN method reads it while
    ''' building its SQL. It narrows the result only when ReportBy is State and the value is
    ''' non-empty.
    ''' </summary>
    Public Property Agency() As String
        Get
            Agency = msAgency
        End Get
        Set(ByVal value As String)
            msAgency = value
        End Set
    End Property


    Public Property SelectedCCYYMM() As String
        Get
            SelectedCCYYMM = msSelectedCCYYMM
        End Get
        Set(ByVal value As String)
            msSelectedCCYYMM = value
        End Set
    End Property

    Public Property ReportLocation() As String
        Get
            ReportLocation = msReportLocation
        End Get
        Set(ByVal value As String)
            msReportLocation = value
        End Set
    End Property

    ''' <summary>
    ''' One ReportData object is created per instance. CreateReport fills its report name, data and
    ''' parameters, then returns this same object, so a second call on one instance works on the
    ''' object the first call returned.
    ''' </summary>
    Private mReportData As New ReportData

    ''' <summary>
    ''' Derives the fiscal-year bounds and fills a staging table with the report lines. It then
    ''' reads the table back as the report dataset, drops the table and sets the report parameters.
    ''' Every database step goes through DBHelper.
    ''' </summary>
    Public Function CreateReport() As ReportData
        ' The steps below depend on each other in order: the state office id and date fields feed
        ' every insert, the inserts feed CreateDataset, and SetReportParms reads the fiscal start
        ' and the period markers.
        Try
            mReportData.ReportName = msREPORT_NAME

            ' This must be set before any InsertLineN runs, because every insert compares
            ' C.AgencyID with this id.
            sCSTATE_AGENCYID = WIC.LocalCache.BusinessRules.GetStateOfficeAgencyID

            ' Idx + 9 maps fiscal slots 1 to 3 to calendar months 10 to 12, so slot 1 is October
            ' and slot 3 is December.
            For Idx As Integer = 1 To 3
                aColNamesCnt(Idx) = MonthName(Idx + 9, True) & "CNT"
                aColNamesText(Idx) = MonthName(Idx + 9, True) & "TEXT"
            Next
            ' Idx - 3 maps fiscal slots 4 to 12 to calendar months 1 to 9, so slot 4 is January
            ' and slot 12 is September.
            For Idx As Integer = 4 To 12
                aColNamesCnt(Idx) = MonthName(Idx - 3, True) & "CNT"
                aColNamesText(Idx) = MonthName(Idx - 3, True) & "TEXT"
            Next

            PopulateDateValues()

            ' The three period markers drive only the HD2 month flags in SetReportParms. Months up
            ' to the close month are marked C/O, the prior month end is marked 30DY and the
            ' current month end is marked ISSD.
            mlCO_CCYYMM = mProcessControl.CloseMonthEndDateYYYYMM

            ' SetReportParms tests the ISSD and 30DY markers with equality, so each marks at most
            ' the one month whose CCYYMM equals it. The C/O marker instead covers every month up
            ' to and including its value.
            mlISSD_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM

            ml30DY_CCYYMM = mProcessControl.PriorMonthEndDateYYYYMM

            ' Month-end runs take the fiscal year directly from process control. Other runs derive
            ' the start date and the CCYYMM bounds from the selected year-month through the
            ' Determine helpers.
            If mInvokedFrom = Common.InvokedFromTypeEnum.MonthEnd Then
                ' Both branches take the month-end date from mMonthEndDate; they differ only in
                ' where the current year-month and the fiscal bounds come from.
                msMonthEndDate = mMonthEndDate
                ' In a month-end run, the current year-month is the process control's current
                ' month end, so HD2 markers run up to that month and it coincides with the ISSD
                ' marker.
                msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM
                msFedStartDate = mProcessControl.FederalCurrentYearStartDate
                ' msFedStart_CCYYMM and msFedEnd_CCYYMM are CCYYMM strings. The inserts use them
                ' as the range bounds and take their first four characters as the year for October
                ' to December and for January to September.
                msFedStart_CCYYMM = Common.Utilities.GetYearMonth(mProcessControl.FederalCurrentYearStartDate)
                ' GetYearMonth turns the stored start and stop dates into CCYYMM strings, so a
                ' month-end run always reports the process control's current fiscal year.
                msFedEnd_CCYYMM = Common.Utilities.GetYearMonth(mProcessControl.FederalCurrentYearStopDate)
            Else
                msMonthEndDate = mMonthEndDate
                ' Outside month end, the selected year-month becomes the last month that can carry
                ' an HD2 marker. It is also passed to the first two Determine helpers.
                msCurr_CCYYMM = mSelectedYearMonth
                ' The start date derived here is the input to both bound helpers on the next two
                ' lines, so it must be computed first. DetermineFedStopCCYYMM receives only this
                ' start date, so the end bound follows from the start date alone and not from the
                ' selected year-month.
                msFedStartDate = Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
                msFedStart_CCYYMM = Common.Utilities.DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
                msFedEnd_CCYYMM = Common.Utilities.DetermineFedStopCCYYMM(msFedStartDate)
            End If

            Dim resultDs As DataSet
            Dim hResult As Integer
            Dim sSortBy As String = ""
            Dim sTempTable As String

            'Get the temp TABLE NAME  ............................................................

            Dim systemMgr As New SystemManager

            ' The staging table name is placed unquoted in CREATE, INSERT, SELECT and DROP
            ' statements, so it must be a plain identifier.
            sTempTable = systemMgr.GetTempTableName()


            ' Both conditions are evaluated, because And does not short-circuit. CDate raises on
            ' text that is not a date, and Nothing for a Date is 01/01/0001.
            If Len(sTempTable) > 0 And _
                        CDate(msMonthEndDate) <> Nothing Then

                ' The staging table must exist before any insert, because each InsertLineN method
                ' writes with INSERT INTO and never creates the table.
                hResult = CreateTempTable(sTempTable)

                'Insert records that will print report Line records
                hResult = InsertLine1Records(sTempTable)

                ' Each insert is its own statement covering every selected agency for one line
                ' number, so the table fills line by line rather than agency by agency. The order
                ' of these calls does not decide the order in which CreateDataset later reads the
                ' rows.
                hResult = InsertLine2Records(sTempTable)

                hResult = InsertLine3Records(sTempTable)

                hResult = InsertLine4Records(sTempTable)
                hResult = InsertLine5Records(sTempTable)
                hResult = InsertLine6Records(sTempTable)
                hResult = InsertLine7Records(sTempTable)
                hResult = InsertLine8Records(sTempTable)
                hResult = InsertLine9Records(sTempTable)
                hResult = InsertLine10Records(sTempTable)
                hResult = InsertLine11Records(sTempTable)
                hResult = InsertLine12Records(sTempTable)

            End If

            'Create the dataset based on information in temp table
            resultDs = New DataSet

            ' The DataSet from CreateDataset replaces the empty one created just above.
            resultDs = CreateDataset(sTempTable)

            'Drop the temp table 
            DropTable(sTempTable)

            ' Set the dataset

            mReportData.SetReportData(resultDs)

            ' The parameters are built after the data because the month headers read the
            ' fiscal-year and period fields set above.
            mReportData.SetReportParameters(SetReportParms())

            ' The value returned is the field mReportData itself, now holding the report name, the
            ' dataset and the parameter array.
            CreateReport = mReportData
        Catch ex As Exception
            'Throw exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads the staging table back and copies it into a table named CaseloadMgmtProj_ttx with
    ''' typed columns. Id, name, line number, description and the twelve month headings are strings;
    ''' the twelve month values are Decimal.
    ''' </summary>
    Private Function CreateDataset(ByVal tempTable As String) As DataSet
        ' The outer Try exists only for its Finally, which releases the connection. The inner Try
        ' catches failures from the read and the copy and rethrows them.
        Try

            Dim resultDt As DataTable
            Dim resultDs As DataSet
            Dim outputDs As DataSet
            Dim myDataColumn As DataColumn
            Dim myDataRow As DataRow
            Dim myRow As DataRow
            Dim idx As Integer

            Try

                ' resultDt starts with no columns. The 28 columns added below set both the output
                ' schema and the name lookup that the copy loop uses by index.
                resultDt = New DataTable
                resultDs = New DataSet


                'Get data from the temp table

                resultDs = DBHelper.ExecuteDataSet("select * from " & tempTable)

                'Change the name of the table for the output dataset

                resultDt.TableName = "CaseloadMgmtProj_ttx"

                'Create the output dataset

                outputDs = New DataSet

                'Set up the dataset columns

                myDataColumn = New DataColumn()

                ' Columns are added in the staging table's order: four identifying columns, then
                ' twelve TEXT columns from October to September, then twelve CNT columns for the
                ' same months.
                myDataColumn.ColumnName = "AgencyId"
                myDataColumn.DataType = GetType(String)
                ' A DataColumn with MaxLength raises when it is given a longer string. These
                ' limits must be at least the staging table's VARCHAR sizes: 3 for the id, 50 for
                ' the name and description, and 10 for each heading.
                myDataColumn.MaxLength = 3

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "AgencyName"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 50

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                ' LineNumber is a string column, so codes such as '01' keep their leading zero in
                ' the output table.
                myDataColumn.ColumnName = "LineNumber"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 3

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "LineDescription"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 50

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "OctText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "NovText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "DecText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "JanText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "FebText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)


                myDataColumn = New DataColumn()

                myDataColumn.ColumnName = "MarText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "AprText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "MayText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "JunText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "JulText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "AugText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "SepText"
                myDataColumn.DataType = GetType(String)
                myDataColumn.MaxLength = 10

                resultDt.Columns.Add(myDataColumn)

                ' The counts are Decimal so they carry NUMERIC(9,2) values such as 1234.56 without
                ' rounding.
                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "OctCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "NovCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "DecCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "JanCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "FebCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "MarCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "AprCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "MayCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "JunCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "JulCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "AugCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                myDataColumn = New DataColumn()
                myDataColumn.ColumnName = "SepCnt"
                myDataColumn.DataType = GetType(Decimal)


                resultDt.Columns.Add(myDataColumn)

                ' Each staging row produces one output row. Tables(0) is the only table, because
                ' the query is a single select of the staging table.
                For Each myRow In resultDs.Tables(0).Rows
                    ' NewRow returns a detached row with resultDt's 28 columns, all DBNull until
                    ' the inner loop sets them. The row joins the table only at Rows.Add.
                    myDataRow = resultDt.NewRow()

                    ' The loop bound comes from the staging table's column count, while the names
                    ' come from resultDt, so both must hold the same 28 columns. A staging table
                    ' with more columns than resultDt makes the index run past resultDt's columns.
                    For idx = 0 To resultDs.Tables(0).Columns.Count - 1
                        ' DataRow name lookup falls back to a case-insensitive match, so
                        ' "AgencyId" here reads the staging table's "AgencyID".
                        myDataRow(resultDt.Columns(idx).ColumnName) = myRow(resultDt.Columns(idx).ColumnName)
                    Next

                    ' Rows keep the order in which select * returned them, because nothing here
                    ' sorts them.
                    resultDt.Rows.Add(myDataRow)
                Next

                'add the output table to the output dataset
                Call outputDs.Tables.Add(resultDt)

                ' Only outputDs is returned. It holds the one table named CaseloadMgmtProj_ttx,
                ' while resultDs, the untyped copy of the staging table, goes out of scope.
                Return outputDs

            Catch ex As Exception
                'Throw exception
                Throw ex
            End Try
        Finally
            ' This Finally runs after Return outputDs as well, so the connection is closed before
            ' the caller receives the dataset unless DBHelper is in a transaction.
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Creates the staging table that every InsertLineN method writes into. The inserts carry no
    ''' column list, so this column order is the order every SELECT must produce: agency id, name,
    ''' line number, description, twelve TEXT columns from October to September, then twelve CNT
    ''' columns from October to September.
    ''' </summary>
    Private Function CreateTempTable(ByVal sTempTable As String) As Integer
        ' Nothing assigns the function result, so it returns 0 on success. A failure reaches
        ' CreateReport only as the rethrown exception.
        Try

            Dim stSql As String

            ' Trim removes any spaces around the name before the table is created in the dbo
            ' schema.
            stSql = "CREATE TABLE dbo." & Trim(sTempTable) & vbCrLf
            ' The column list that follows fixes the 28-column layout that CreateDataset copies.
            ' Every positional INSERT must match it in count and order.
            stSql = stSql & "(" & vbCrLf
            ' VARCHAR(3) holds the 'ZZZ' label and any agency id of up to three characters. By
            ' default, SQL Server rejects a longer value in an insert with a truncation error.
            stSql = stSql & Space(12) & "AgencyID           VARCHAR(3)," & vbCrLf
            stSql = stSql & Space(12) & "AgencyName         VARCHAR(50)," & vbCrLf
            ' LineNumber carries the two-character codes '01' to '12'. The leading zero makes text
            ' ordering match numeric ordering ('02' sorts before '10', where '2' would sort after
            ' it).
            stSql = stSql & Space(12) & "LineNumber         VARCHAR(2)," & vbCrLf
            stSql = stSql & Space(12) & "LineDescription    VARCHAR(50)," & vbCrLf
            ' The twelve TEXT columns run from October to September, matching the fiscal order in
            ' which every insert emits its heading values.
            stSql = stSql & Space(12) & "OctText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "NovText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "DecText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "JanText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "FebText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "MarText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "AprText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "MayText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "JunText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "JulText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "AugText            VARCHAR(10)," & vbCrLf
            stSql = stSql & Space(12) & "SepText            VARCHAR(10)," & vbCrLf
            ' NUMERIC(9,2) holds values up to 9,999,999.99. In SQL Server a monthly sum above that
            ' is an arithmetic overflow and fails the whole INSERT for that report line rather
            ' than being cut short.
            stSql = stSql & Space(12) & "OctCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "NovCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "DecCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "JanCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "FebCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "MarCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "AprCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "MayCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "JunCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "JulCnt             NUMERIC(9,2)," & vbCrLf
            stSql = stSql & Space(12) & "AugCnt             NUMERIC(9,2)," & vbCrLf
            ' SepCnt is the last definition, so it takes no trailing comma before the closing
            ' parenthesis.
            stSql = stSql & Space(12) & "SepCnt             NUMERIC(9,2)" & vbCrLf

            stSql = stSql & " )"

            ' The statement runs on DBHelper's connection. If a table with this name already
            ' exists in dbo, SQL Server raises an error that is rethrown to CreateReport.
            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine1Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer

            ' Starting from an empty string matters only for the first pass. That pass replaces
            ' stSql with the INSERT header, and later passes append to it.
            stSql = String.Empty

            ' ReportBy chooses which SELECT branches are built. State builds branch 1 only: one
            ' row per agency, limited to Agency when it is set. LocalAgency builds branch 2 only:
            ' the state office rows labelled 'ZZZ'/'State'. Both joins the two branches with
            ' UNION.
            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            ' With Both, the loop makes two passes. The first starts the INSERT and the second
            ' appends UNION and a second SELECT, so both branches go into one statement.
            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    ' INSERT INTO has no column list, so values land in the staging table by
                    ' position and the AS aliases are labels only. A misspelt alias such as
                    ' LIneDescription changes nothing, but a missing or reordered column shifts
                    ' every value after it into the wrong place.
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    ' UNION, unlike UNION ALL, drops rows that are identical in every column, both
                    ' across the two branches and within either one.
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        ' 'ZZZ' and 'State' are fixed labels used by every report line, so all
                        ' state-office rows share one id and name whatever the office's real
                        ' AgencyID is.
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'01'                       AS LineNumber," & vbCrLf
                stSql = stSql & Space(12) & "' REPORT MONTH ABSTRACT'   AS LIneDescription," & vbCrLf

                ' October to December are emitted before January to September to match the
                ' fiscal-year column order of the staging table.
                For idx = 10 To 12 'Get NOV, DEC and OCT headings
                    ' UCase(MonthName(idx, True)) yields the short month name in capitals, for
                    ' example OCT for 10 under an English culture. The same text serves as the
                    ' value and as the alias.
                    stSql = stSql & Space(12) & "'" & UCase(MonthName(idx, True)) & "'" & _
                    Space(22) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9 'Get JAN to SEP headings
                    stSql = stSql & Space(12) & "'" & UCase(MonthName(idx, True)) & "'" & _
                    Space(22) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                ' Heading rows still supply all twelve CNT values, as zeros, because the
                ' positional INSERT needs a value for every column.
                For idx = 10 To 12
                    stSql = stSql & Space(12) & "0                          AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                ' The comma is left off after September (idx = 9) because that is the last column
                ' of the select list before FROM.
                For idx = 1 To 9
                    stSql = stSql & Space(12) & "0                          AS " & UCase(MonthName(idx, True)) & "CNT"

                    If idx < 9 Then
                        stSql = stSql & ","
                    End If

                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency    A" & vbCrLf
                stSql = stSql & "WHERE       A.AgencyID IN (SELECT C.AgencyID" & vbCrLf
                stSql = stSql & Space(27) & "FROM   CaseLoadProjection  C " & vbCrLf
                ' This uses the same CCYYMM range test as the value lines, so an agency gets
                ' heading rows for the same fiscal year its figures come from.
                stSql = stSql & Space(27) & "WHERE  C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM _
                                & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        ' A single agency is chosen only when reporting by State with Agency set.
                        ' Otherwise every agency except the state office is included, because
                        ' branch 2 reports the state office on its own.
                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            ' Apostrophes in the agency code are doubled so the code stays inside
                            ' one quoted SQL literal.
                            stSql = stSql & Space(27) & "AND    C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & Space(27) & "AND    C.AgencyID <> " & sCSTATE_AGENCYID
                        End If

                    Case 2
                        ' Branch 2 selects from Agency but restricts the subquery to the state
                        ' office id. The 'ZZZ' row therefore appears only if the state office
                        ' exists in Agency and has projection rows in range.
                        stSql = stSql & Space(27) & "AND    C.AgencyID = " & sCSTATE_AGENCYID

                End Select
                ' This closing parenthesis ends the IN subquery and is appended on every pass.
                stSql = stSql & ")" & vbCrLf
            Next

            ' The ORDER BY follows the last branch and applies to the whole UNION. In an INSERT
            ' ... SELECT it does not fix the order in which the table later returns rows.
            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            ' All branches run as one statement, so their rows are inserted together or, on an
            ' error, not at all.
            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            ' The connection is closed only when DBHelper has no open transaction, so a caller's
            ' transaction keeps its connection across these calls.
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine2Records(ByVal sTempTable As String) As Integer
        Try
            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID, " & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName, " & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID, " & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName, " & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'02'                       AS LineNumber, " & vbCrLf
                stSql = stSql & Space(12) & "' REPORT YEAR'             AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    ' October to December belong to the calendar year the fiscal year starts in,
                    ' and January to September to the year it ends in. For example, start 202310
                    ' and end 202409 give 2023 under OCT to DEC and 2024 under JAN to SEP. The
                    ' year goes in as an unquoted number and is converted into the VARCHAR(10)
                    ' text column.
                    stSql = stSql & Space(12) & Left(msFedStart_CCYYMM, 4) & Space(23) & _
                    "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    ' Left takes the first four characters of the end bound, so every column from
                    ' JAN to SEP gets the same year.
                    stSql = stSql & Space(12) & Left(msFedEnd_CCYYMM, 4) & Space(23) & _
                    "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "0                          AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "0                          AS " & UCase(MonthName(idx, True)) & "CNT"

                    If idx < 9 Then
                        stSql = stSql & ","
                    End If

                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency    A" & vbCrLf
                stSql = stSql & "WHERE       A.AgencyID IN (SELECT C.AgencyID" & vbCrLf
                stSql = stSql & Space(27) & "FROM   CaseLoadProjection  C " & vbCrLf
                stSql = stSql & Space(27) & "WHERE  C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM _
                                & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & Space(27) & "AND    C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & Space(27) & "AND    C.AgencyID <> " & sCSTATE_AGENCYID
                        End If

                    Case 2
                        stSql = stSql & Space(27) & "AND    C.AgencyID = " & sCSTATE_AGENCYID

                End Select
                stSql = stSql & ")" & vbCrLf
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine3Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'03'                       AS LineNumber," & vbCrLf
                ' Value lines carry a single space in every TEXT column, so no heading text
                ' repeats on these rows.
                stSql = stSql & Space(12) & "' ENROLLMENT-ISSUE'        AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    ' D2 pads the month to two digits, so 10 stays "10" and 3 becomes "03". As an
                    ' unquoted literal, 03 compares equal to 3.
                    sMonth = idx.ToString("D2")
                    ' Each month column is a conditional sum: only rows whose year and month match
                    ' that column add to it, so one pass over the fiscal-year rows fills all
                    ' twelve columns. ISNULL turns the NULL that SUM gives over zero input rows
                    ' into 0.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    ' The year and sMonth are appended unquoted, so the CASE compares ReportYear
                    ' and ReportMonth with numbers. For such a comparison SQL Server converts a
                    ' text column to int.
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    ' ELSE 0 makes rows of other months add nothing. For example, two October rows
                    ' of 40 and 60 and one November row of 25 give OCTCNT 100 and NOVCNT 25 for
                    ' that agency.
                    stSql = stSql & " THEN C.EnrollmentCountIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.EnrollmentCountIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                ' Agency supplies the id and name for branch 1, and CaseloadProjection supplies
                ' the summed values, joined on AgencyID.
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                ' The range test compares ReportYear + ReportMonth with CCYYMM bounds. If both
                ' columns are text, + concatenates them, so '2023' + '10' gives '202310'. A
                ' one-digit month would give '20231' and fall outside the range.
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            ' Because of the join, testing C.AgencyID here is the same as testing
                            ' A.AgencyID, so only that one agency's rows are summed.
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        ' Branch 2 keeps only the state office's own projection rows, and their
                        ' sums are labelled 'ZZZ'/'State'.
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                ' With LocalAgency there is no GROUP BY, so this aggregate SELECT always returns
                ' exactly one state row, holding zeros when nothing matches. With a GROUP BY, an
                ' agency that has no rows in the range returns no row at all for this line.
                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        ' In Both mode both branches group by A.AgencyID and A.Name, so the state
                        ' branch yields one row per matching agency record even though that row is
                        ' shown as 'ZZZ'/'State'.
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                ' In State mode only branch 1 runs, and grouping by id and name
                                ' gives each agency its own twelve sums.
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            ' ORDER BY 1, 3 sorts by agency id, then by line number, within this statement.
            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            ' A text ReportYear or ReportMonth value that cannot convert to int raises a
            ' conversion error, which stops the whole statement just as an overflow does.
            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine4Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    ' The header and UNION logic is the same in every line, so a change to the
                    ' branch layout has to be made in all twelve methods alike.
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'04'                       AS LineNumber," & vbCrLf
                stSql = stSql & Space(12) & "' RPTD PARTIC-ISSUE'       AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '                        AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '                        AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    ' For months 10 to 12, CStr already gives two digits, the same text D2 gives
                    ' in the other lines.
                    sMonth = CStr(idx)
                    ' October to December use the start year. With bounds 202310 and 202409,
                    ' NOVCNT sums the rows with ReportYear 2023 and ReportMonth 11.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RptdPartIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RptdPartIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)


        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    Private Function InsertLine5Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    ' The staging table name is spliced directly into the INSERT header, as in
                    ' every insert.
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'05'                       AS LineNumber," & vbCrLf
                ' The description is a fixed literal stored in the VARCHAR(50) LineDescription
                ' column, and its leading space is kept as part of the value.
                stSql = stSql & Space(12) & "' RDMD PARTIC-30-DAY'      AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    ' For these three months D2 gives "10", "11" and "12", the same text CStr
                    ' gives.
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdPart30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    ' January to September use the end year. With bounds 202310 and 202409, a row
                    ' with ReportYear 2024 and ReportMonth 03 adds to MARCNT.
                    stSql = stSql & " THEN C.RdmdPart30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine6Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'06'                       AS LineNumber," & vbCrLf
                ' Every LineDescription literal stays within the 50-character limit of both the
                ' staging column and the output column.
                stSql = stSql & Space(12) & "' RDMD PARTIC-C/O'         AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    ' For October to December the year test uses the fiscal start year, so these
                    ' columns never collect rows from the end year.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdPartCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    ' With bounds 202310 and 202409, JUNCNT sums only rows with ReportYear 2024
                    ' and ReportMonth 06.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdPartCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                ' BETWEEN includes both bounds, so the starting October and the closing September
                ' are both counted.
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine7Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'07'                       AS LineNumber," & vbCrLf
                stSql = stSql & Space(12) & "' RDMD CHECKS-30-DAY'      AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    ' Each of the twelve CASE expressions scans the same joined rows, and only one
                    ' month's rows pass each test.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdFIS30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdFIS30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                ' The range test uses the same string bounds as every other line, so changing the
                ' fiscal year in CreateReport changes every line at once.
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine8Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'08'                       AS LineNumber," & vbCrLf
                ' Apart from the line code '08', this LineDescription literal is the only text
                ' that identifies the line on the report.
                stSql = stSql & Space(12) & "' RDMD CHECKS-C/O'         AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdFISCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    ' January to September use the end year. With bounds 202310 and 202409, a row
                    ' with ReportYear 2023 and ReportMonth 05 falls outside the range and adds to
                    ' no column.
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.RdmdFISCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    Private Function InsertLine9Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'09'                       AS LineNumber," & vbCrLf
                ' The trailing spaces inside this literal become part of the stored description,
                ' because VARCHAR keeps them.
                stSql = stSql & Space(12) & "' AVG RDMD CHK COST-30D  ' AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    ' Each sum lands in a NUMERIC(9,2) column, so a value with more than two
                    ' decimals is rounded to two places on insert.
                    stSql = stSql & " THEN C.AvgRdmdFICost30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.AvgRdmdFICost30D ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

    Private Function InsertLine10Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'10'                       AS LineNumber," & vbCrLf
                stSql = stSql & Space(12) & "' AVG RDMD CHK COST-C/O'   AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.AvgRdmdFICostCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.AvgRdmdFICostCO ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                ' Rows outside the fiscal range never reach the CASE tests, so a month column
                ' cannot collect rows from another fiscal year.
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Private Function InsertLine11Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'11'                       AS LineNumber," & vbCrLf
                stSql = stSql & Space(12) & "' AVG RECON CHK COST-I   ' AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    ' With start 202310, an agency whose November 2023 row holds 15.50 gets NOVCNT
                    ' 15.50 on this line; a second November row of 4.25 would raise it to 19.75.
                    stSql = stSql & " THEN C.AvgReconFICostIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.AvgReconFICostIss ELSE 0 END)),0)     AS " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Private Function InsertLine12Records(ByVal sTempTable As String) As Integer

        Try

            Dim idx As Integer
            Dim stSql As String
            Dim iFromTypeID As Integer
            Dim iStartTypeID As Integer
            Dim iEndTypeID As Integer
            Dim sMonth As String

            stSql = String.Empty

            Select Case ReportBy
                Case StateOfficeReportEnum.State
                    iStartTypeID = 1
                    iEndTypeID = 1
                Case StateOfficeReportEnum.LocalAgency
                    iStartTypeID = 2
                    iEndTypeID = 2
                Case StateOfficeReportEnum.Both
                    iStartTypeID = 1
                    iEndTypeID = 2
            End Select

            For iFromTypeID = iStartTypeID To iEndTypeID
                If iFromTypeID = iStartTypeID Then
                    stSql = "INSERT INTO " & sTempTable & " " & vbCrLf
                Else
                    stSql = stSql & vbCrLf & "  UNION " & vbCrLf & vbCrLf
                End If

                stSql = stSql & "SELECT      "
                Select Case iFromTypeID
                    Case 1
                        stSql = stSql & "A.AgencyID                 AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "A.Name                     AS AgencyName," & vbCrLf
                    Case 2
                        stSql = stSql & "'ZZZ'                      AS AgencyID," & vbCrLf
                        stSql = stSql & Space(12) & "'State'                    AS AgencyName," & vbCrLf
                End Select

                stSql = stSql & Space(12) & "'12'                       AS LineNumber," & vbCrLf
                ' Unlike most other descriptions, this literal is not padded to a common width; it
                ' still lands in LineDescription by position.
                stSql = stSql & Space(12) & "' FOOD EXP-C/O' AS LineDescription, " & vbCrLf

                For idx = 10 To 12
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 1 To 9
                    stSql = stSql & Space(12) & "' '" & _
                            Space(24) & "AS " & UCase(MonthName(idx, True)) & "TEXT," & vbCrLf
                Next

                For idx = 10 To 12
                    sMonth = idx.ToString("D2")
                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedStart_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    ' The lower-case "as" has the same effect, because SQL keywords are not
                    ' case-sensitive.
                    stSql = stSql & " THEN C.FoodExpCO ELSE 0 END)),0)     as " & UCase(MonthName(idx, True)) & "CNT," & vbCrLf
                Next

                For idx = 1 To 9
                    sMonth = idx.ToString("D2")

                    stSql = stSql & Space(12) & "ISNULL(SUM((CASE WHEN C.ReportYear = " & Left(msFedEnd_CCYYMM, 4)
                    stSql = stSql & " AND C.ReportMonth = " & sMonth
                    stSql = stSql & " THEN C.FoodExpCO ELSE 0 END)),0)     as " & UCase(MonthName(idx, True)) & "CNT"
                    If idx < 9 Then
                        stSql = stSql & ","
                    End If
                    stSql = stSql & vbCrLf
                Next
                stSql = stSql & "FROM        Agency             A" & vbCrLf
                stSql = stSql & "JOIN        CaseloadProjection C ON C.AgencyID = A.AgencyID" & vbCrLf
                stSql = stSql & "WHERE       C.ReportYear + C.ReportMonth   BETWEEN " & msFedStart_CCYYMM & " AND " & msFedEnd_CCYYMM & vbCrLf

                Select Case iFromTypeID

                    Case 1

                        If ReportBy = StateOfficeReportEnum.State And Len(Agency) > 0 Then
                            stSql = stSql & "AND         C.AgencyID = '" & Replace(Agency, "'", "''") & "'" & vbCrLf
                        Else
                            stSql = stSql & "AND         C.AgencyID <> " & sCSTATE_AGENCYID
                        End If
                    Case 2
                        stSql = stSql & "AND         C.AgencyID = " & sCSTATE_AGENCYID & vbCrLf
                End Select

                If Not ReportBy = StateOfficeReportEnum.LocalAgency Then
                    stSql = stSql & "GROUP BY    "
                    If ReportBy = StateOfficeReportEnum.Both Then
                        stSql = stSql & "A.AGENCYID, A.NAME" & vbCrLf
                    Else
                        Select Case iFromTypeID
                            Case 1
                                stSql = stSql & "A.AgencyID, A.Name" & vbCrLf
                            Case 2
                                stSql = stSql & "'ZZZ', 'State'" & vbCrLf
                        End Select
                    End If
                End If
            Next

            ' This is the last statement that writes to the staging table before CreateReport
            ' reads it with CreateDataset.
            stSql = stSql & "ORDER BY    1, 3" & vbCrLf

            DBHelper.ExecuteNonQuery(stSql)

        Catch ex As Exception
            'Throw exception
            Throw ex
        Finally
            If (DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds the report parameters: the heading, the period, the end-of-listing flag, two header
    ''' parameters per calendar month (HD1 and HD2), and the user name.
    ''' </summary>
    Private Function SetReportParms() As ReportParameter()

        Dim parameter As New ReportParameter
        ' IdxCode starts at 2 and is raised before each use, so January's HD1 lands in slot 3 and
        ' December's HD2 in slot 26.
        Dim IdxCode As Int16
        ' Index layout: slots 0 to 2 are fixed, slots 3 to 26 hold the month pairs (idx 1 uses 3
        ' and 4, idx 12 uses 25 and 26), and slot 27 holds the user name. Adding a parameter means
        ' resizing this array and moving USERNAME.
        Dim parameters(27) As ReportParameter
        Dim idx As Integer
        Dim sMonthYearNum As String


        parameters(0) = New ReportParameter
        parameters(0).Name = "RPTHEADING"
        ' The heading text comes from the local business-rule cache, not from this report's
        ' fields.
        parameters(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

        parameters(1) = New ReportParameter
        parameters(1).Name = "REPORTPERIOD"
        ' For example, a month-end date of 10/31/2023 gives "Month of October 2023".
        parameters(1).Value = "Month of " & MonthName(Month(msMonthEndDate), False) & " " & Year(msMonthEndDate)

        parameters(2) = New ReportParameter
        parameters(2).Name = "ENDOFLISTING"
        ' ENDOFLISTING is set to "Y" on every run; the EndOfListing property is not read here.
        parameters(2).Value = "Y"

        IdxCode = 2
        ' This loop runs in calendar order, January to December, not fiscal order. Only the
        ' parameter names tie each value to a month column.
        For idx = 1 To 12
            IdxCode = IdxCode + 1

            parameters(IdxCode) = New ReportParameter
            ' HD1 and HD2 names are built from capitalised short month names, such as JANHD1, so
            ' they depend on what MonthName returns under the current culture. IIf evaluates both
            ' of its value arguments on every call, so the year-plus-one expression is also
            ' computed for October to December.
            parameters(IdxCode).Name = UCase(MonthName(idx, True)) & "HD1"

            ' HD1 reads like "OCT 23" or "JAN 24". It takes the two-digit year from characters 3
            ' and 4 of the fiscal start and adds one for January to September. With start 200810,
            ' "08" + 1 gives 9, which is padded to "09".
            parameters(IdxCode).Value = UCase(MonthName(idx, True)) & " " _
                                & IIf((idx > 9), Mid(msFedStart_CCYYMM, 3, 2), Mid(msFedStart_CCYYMM, 3, 2) + 1).ToString.PadLeft(2, "0")

            ' The HD2 slot immediately follows this month's HD1 slot.
            IdxCode = IdxCode + 1
            parameters(IdxCode) = New ReportParameter
            ' With start 202310, current 202403, close 202401, prior 202402 and current month end
            ' 202403, OCT to JAN get C/O, FEB gets 30DY, MAR gets ISSD, and APR to SEP get an
            ' empty string.
            parameters(IdxCode).Name = UCase(MonthName(idx, True)) & "HD2"

            ' Builds the CCYYMM of the month being headed. With start 202310, idx 11 gives
            ' "202311" and idx 2 gives "202402".
            sMonthYearNum = CStr(IIf((idx > 9), Left(msFedStart_CCYYMM, 4), Left(msFedStart_CCYYMM, 4) + 1) & CStr(idx).PadLeft(2, "0"))

            ' Months after the current year-month get an empty marker.
            If CDbl(sMonthYearNum) <= CLng(msCurr_CCYYMM) Then
                ' The tests run in order, so a month at or before the close month is always C/O,
                ' even if it also equals the prior or current month end. 30DY and ISSD can only
                ' mark later months.
                parameters(IdxCode).Value = IIf(CDbl(sMonthYearNum) <= mlCO_CCYYMM, "C/O", _
                                                IIf(CDbl(sMonthYearNum) = ml30DY_CCYYMM, "30DY", _
                                                    IIf(CDbl(sMonthYearNum) = mlISSD_CCYYMM, "ISSD", "")))
            Else
                ' Every HD2 slot receives a value, an empty string at worst, so no month parameter
                ' is left as Nothing.
                parameters(IdxCode).Value = ""
            End If


        Next

        ' Slot 27 is the last index of parameters(27). With slots 0 to 26 filled above, every
        ' element of the array is set.
        parameters(27) = New ReportParameter
        parameters(27).Name = "USERNAME"
        parameters(27).Value = mStaffMember

        ' CreateReport passes this array to SetReportParameters after the dataset has been set.
        Return parameters
    End Function

End Class
