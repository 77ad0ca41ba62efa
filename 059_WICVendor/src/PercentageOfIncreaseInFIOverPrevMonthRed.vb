' Builds a vendor report of each peer group and vendor whose FoodInstrument count for the
' StartDate–EndDate period is more than 15 percent above its count for the month before StartDate.
' Each such row also carries counts, paid amounts and percent changes for windows starting one,
' three, six and twelve months back. GetReportData drives the work: it gets a temp table name,
' creates the table, fills it from one aggregate query plus a per-vendor lookup, then attaches
' report parameters and a reshaped copy of the rows to a ReportData object. mTempTableName is the
' state every step shares, and the table is dropped in a Finally block whether or not the steps
' succeed.
Imports WIC.Common.Utilities
Imports WIC.Utilities.WicConfigurationManagement
Imports DRALENIA.BPDS.DataAccess

Public Class PercentageOfIncreaseInFIOverPrevMonthRed
    Inherits VendorReportingBase
    ''' <summary>
    ''' ReportHeadingParameter and FiscalPeriod name report parameters; the column-name constants
    ''' below match the columns CreateTempTable declares, so GetDataset can copy rows from the temp
    ''' table by column name.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FiscalPeriod As String = "FISCALPERIOD"
    Private Const PEERGROUP As String = "PeerGroup"
    Private Const VENDORID As String = "VendorID"
    Private Const PAIDDATE As String = "PaidDate"
    Private Const PAIDAMT As String = "PaidAmt"
    Private Const STD_DATE_FORMAT As String = "mm/dd/yyyy"
    Private Const FOODINSTRUMENT As String = "FoodInstrument"
    Private Const TRADENAME As String = "TradeName"
    Private Const PHYSICALADDRESS1 As String = "PhysicalAddress1"
    Private Const PHYSICALADDRESS2 As String = "PhysicalAddress2"
    Private Const PHYSICALCITY As String = "PhysicalCity"
    Private Const PHYSICALSTATE As String = "PhysicalStateCD"
    Private Const PHYSICALZIP As String = "PhysicalZipCode"
    Private Const PeerGroupDesc As String = "PeerGroupDesc"
    Private Const CURMOCOUNT As String = "CurMoCount"
    Private Const CURMOPAIDAMT As String = "CurMoPaidAmt"
    Private Const PRIORMOCOUNT As String = "PriorMoCount"
    Private Const PRIORMOPAIDAMT As String = "PriorMoPaidAmt"
    Private Const PERCENTCHANGE As String = "PercentChange"
    Private Const MO3COUNT As String = "Mo3Count"
    Private Const MO3PAIDAMT As String = "Mo3PaidAmt"
    Private Const MO3PERCENTCHANGE As String = "Mo3PercentChange"
    Private Const MO6COUNT As String = "Mo6Count"
    Private Const MO6PAIDAMT As String = "Mo6PaidAmt"
    Private Const MO6PERCENTCHANGE As String = "Mo6PercentChange"
    Private Const LASTYRCOUNT As String = "LastYrCount"
    Private Const LASTYRPAIDAMT As String = "LastYrPaidAmt"
    Private Const LASTYRPERCENTCHANGE As String = "LastYrPercentChange"

    ''' <summary>
    ''' Set by GetReportData and then read by CreateTempTable, InsertRecords, GetDataset and
    ''' DropTempTable, so those private steps only work after GetReportData has assigned it.
    ''' </summary>
    Private mTempTableName As String
    ''' <summary>
    ''' Created once per instance, so a second GetReportData call on the same object overwrites the
    ''' parameters and data of the same ReportData it returned before.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData
    ''' <summary>
    ''' Both dates must hold text CDate can parse before GetReportData runs; InsertRecords rewrites
    ''' them in short date form.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty

    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As String)
            mStartDate = Value
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As String)
            mEndDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole report in a fixed order: create table, insert rows, then build parameters and
    ''' data, because GetDataset reads what InsertRecords wrote. If no temp table name comes back,
    ''' nothing is queried and the ReportData is returned without parameters or data set.
    ''' </summary>
    Public Function GetReportData() As WIC.Reporting.ReportData
        Dim oSystem As New WIC.Utilities.SystemManager

        Try
            'Retrieve the TempTable Name
            mTempTableName = oSystem.GetTempTableName

            ' An empty name skips every database step, and DropTempTable makes the same length
            ' check, so no drop is tried either.
            If Len(mTempTableName) > 0 Then
                'create temp tables
                CreateTempTable()

                InsertRecords()

                'REPORT PARAMETERS
                mReportData.SetReportParameters(CreateReportParameters)

                'DATA
                mReportData.SetReportData(GetDataset)

            End If 'Len(mTempTableName) > 0

            ' The Finally block still drops the temp table after this return, which is safe
            ' because GetDataset has already copied its rows into a separate DataSet.
            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
            'drop the temp table
            DropTempTable()
        End Try
    End Function

    ''' <summary>
    ''' Declares one row per peer group and vendor pair. Paid amounts are text columns and percent
    ''' changes are NUMERIC(4,1), which holds at most 999.9 in magnitude; that is why InsertRecords
    ''' caps percentages at plus or minus 999.
    ''' </summary>
    Private Sub CreateTempTable()
        Dim lsSQL As String

        Try
            lsSQL = "CREATE TABLE " & DBQualifier & mTempTableName & " ( "
            lsSQL &= "PeerGroup VARCHAR (2), "
            lsSQL &= "PeerGroupDesc VARCHAR(50), "
            lsSQL &= "VendorID VARCHAR(6), "
            lsSQL &= "TradeName VARCHAR(50), "
            lsSQL &= "PhysicalAddress1 VARCHAR(50), "
            lsSQL &= "PhysicalAddress2  VARCHAR(50), "
            lsSQL &= "PhysicalCity VARCHAR(30), "
            lsSQL &= "PhysicalStateCD VARCHAR(2), "
            lsSQL &= "PhysicalZipCode VARCHAR(9), "
            lsSQL &= "CurMoCount NUMERIC(7), "
            lsSQL &= "CurMoPaidAmt VARCHAR(15), "
            lsSQL &= "PriorMoCount NUMERIC(7), "
            lsSQL &= "PriorMoPaidAmt VARCHAR(15), "
            lsSQL &= "PercentChange NUMERIC(4,1), "
            lsSQL &= "Mo3Count NUMERIC(7), "
            lsSQL &= "Mo3PaidAmt VARCHAR(15), "
            lsSQL &= "Mo3PercentChange NUMERIC(4,1), "
            lsSQL &= "Mo6Count NUMERIC(7), "
            lsSQL &= "Mo6PaidAmt  VARCHAR(15), "
            lsSQL &= "Mo6PercentChange NUMERIC(4,1), "
            lsSQL &= "LastYrCount NUMERIC(7), "
            lsSQL &= "LastYrPaidAmt VARCHAR(15), "
            lsSQL &= "LastYrPercentChange  NUMERIC(4,1) "
            lsSQL &= ") "

            CreateTable(lsSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Computes four comparison windows from StartDate, runs one grouped query over FoodInstrument,
    ''' then looks up the peer group description and vendor address for each qualifying vendor and
    ''' inserts one temp table row per lookup row. A StartDate that CDate cannot parse throws before
    ''' the Try block, and GetReportData still drops the table.
    ''' </summary>
    Private Sub InsertRecords()
        Dim lsSQL As String
        Dim ldsVendor As New DataSet
        Dim ldsPG As New DataSet
        Dim lsPrevStartDate As String
        Dim lsPrevEndDate As String
        Dim lsStartPrev3Months As String
        Dim lsEndPrev3Months As String
        Dim lsStartPrev6Months As String
        Dim lsEndPrev6Months As String
        Dim lsStartLastYear As String
        Dim lsEndLastYear As String
        Dim ldblPercent As Double
        Dim liClb As Integer
        Dim liRow As Integer
        Dim lsINSERT As String
        Dim lsUPDATE As String
        Dim llLastYrPercent As Long
        Dim llPrior6Percent As Long
        Dim llPrior3Percent As Long
        Dim llCurrPercent As Long

        ' Each window starts 1, 3, 6 or 12 months before StartDate; for example, a StartDate in
        ' month 7 gives window starts in months 6, 4 and 1, and month 7 of the prior year.
        ' AddMonths keeps the day of month, clamped to the target month's length. Each window's
        ' end comes from GetMonthEndDate applied to its start, and the Date results are stored as
        ' strings through implicit conversion.
        lsPrevStartDate = CDate(StartDate).AddMonths(-1)
        lsPrevEndDate = GetMonthEndDate(lsPrevStartDate)

        lsStartPrev3Months = CDate(StartDate).AddMonths(-3)
        lsEndPrev3Months = GetMonthEndDate(lsStartPrev3Months)

        lsStartPrev6Months = CDate(StartDate).AddMonths(-6)
        lsEndPrev6Months = GetMonthEndDate(lsStartPrev6Months)

        lsStartLastYear = CDate(StartDate).AddMonths(-12)
        lsEndLastYear = GetMonthEndDate(lsStartLastYear)

        ' Done after the window starts are computed and before the SQL is built, so the query and
        ' CreateReportParameters see StartDate and EndDate in short date form.
        Me.StartDate = CDate(StartDate).ToShortDateString
        Me.EndDate = CDate(EndDate).ToShortDateString

        Try

            ' Conditional aggregation counts and sums every window in a single pass per PeerGroup
            ' and VendorID. Result columns are read later by position: 0 PeerGroup, 1 VendorID,
            ' then count and amount pairs at 2–3 current, 4–5 prior month, 6–7 three months, 8–9
            ' six months and 10–11 last year. Reordering this select list breaks every index used
            ' below.
            lsSQL = "SELECT * " & vbCrLf
            lsSQL &= "  FROM (SELECT FI.PeerGroup, " & vbCrLf
            lsSQL &= "               FI.VendorID, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(StartDate, 1) & " AND " & SQL_Format(EndDate, 1) & ") THEN 1 ELSE 0 END) AS CURRCOUNT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(StartDate, 1) & " AND " & SQL_Format(EndDate, 1) & ") THEN FI.PaidAmt ELSE 0 END) AS CURRPAIDAMT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsPrevStartDate, 1) & " AND " & SQL_Format(lsPrevEndDate, 1) & ") THEN 1 ELSE 0 END) AS PREVCOUNT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsPrevStartDate, 1) & " AND " & SQL_Format(lsPrevEndDate, 1) & ") THEN FI.PaidAmt ELSE 0 END) AS PREVPAIDAMT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartPrev3Months, 1) & " AND " & SQL_Format(lsEndPrev3Months, 1) & ") THEN 1 ELSE 0 END) AS PREV3COUNT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartPrev3Months, 1) & " AND " & SQL_Format(lsEndPrev3Months, 1) & ") THEN FI.PaidAmt ELSE 0 END) AS PREV3PAIDAMT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartPrev6Months, 1) & " AND " & SQL_Format(lsEndPrev6Months, 1) & ") THEN 1 ELSE 0 END) AS PREV6COUNT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartPrev6Months, 1) & " AND " & SQL_Format(lsEndPrev6Months, 1) & ") THEN FI.PaidAmt ELSE 0 END) AS PREV6PAIDAMT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartLastYear, 1) & " AND " & SQL_Format(lsEndLastYear, 1) & ") THEN 1 ELSE 0 END) AS PREVYRCOUNT, " & vbCrLf
            lsSQL &= "               SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(lsStartLastYear, 1) & " AND " & SQL_Format(lsEndLastYear, 1) & ") THEN FI.PaidAmt ELSE 0 END) AS PREVYRPAIDAMT " & vbCrLf
            lsSQL &= "          FROM " & DBQualifier & "FoodInstrument FI " & vbCrLf
            lsSQL &= "         WHERE FI.PeerGroup IS NOT NULL " & vbCrLf
            lsSQL &= "           AND FI.VendorID IS NOT NULL " & vbCrLf
            ' Bounds the scan from the start of the last-year window through EndDate, which covers
            ' the other windows when EndDate is not before them.
            lsSQL &= "           AND FI.PaidDate BETWEEN " & SQL_Format(lsStartLastYear, 1) & " AND " & SQL_Format(EndDate, 1) & vbCrLf
            lsSQL &= "        GROUP BY FI.PeerGroup, " & vbCrLf
            lsSQL &= "                 FI.VendorID) as FoodInstrumentA " & vbCrLf
            ' Keeps only vendors whose current count is strictly above 1.15 times the prior month
            ' count; with a prior count of 100 the current count must be at least 116. Counts are
            ' never negative, so every kept row has a current count of at least 1, and the percent
            ' divisions below never divide by zero.
            lsSQL &= " WHERE CURRCOUNT > (PREVCOUNT * 1.150)"

            lsSQL &= "        ORDER BY PeerGroup, " & vbCrLf
            lsSQL &= "                 VendorID " & vbCrLf

            ldsVendor = DBHelper.ExecuteDataSet(lsSQL)
            For liClb = 0 To ldsVendor.Tables(0).Rows.Count - 1
                ' Joins the peer group and vendor view on the two keys of the current aggregate
                ' row. No match means the vendor gets no temp table row, and several matches
                ' insert one row each, with identical counts and percentages.
                lsSQL = "SELECT PG.DESCRIPTION, " & vbCrLf
                lsSQL &= "       V.TradeName, " & vbCrLf
                lsSQL &= "       V.PhysicalAddress1, " & vbCrLf
                lsSQL &= "       V.PhysicalAddress2, " & vbCrLf
                lsSQL &= "       V.PhysicalCity, " & vbCrLf
                lsSQL &= "       V.PhysicalStateCD, " & vbCrLf
                lsSQL &= "       V.PhysicalZipCode " & vbCrLf
                lsSQL &= "  FROM " & DBQualifier & "PEERGROUP PG, " & vbCrLf
                lsSQL &= "       " & DBQualifier & "v_Vendor V " & vbCrLf
                lsSQL &= " WHERE PG.PeerGroup = " & SQL_Format(ldsVendor.Tables(0).DefaultView(liClb)(0), 1) & " " & vbCrLf
                lsSQL &= "   AND V.VendorID = " & SQL_Format(ldsVendor.Tables(0).DefaultView(liClb)(1), 1) & " " & vbCrLf

                ldsPG = DBHelper.ExecuteDataSet(lsSQL)

                For liRow = 0 To ldsPG.Tables(0).Rows.Count - 1
                    ' Prior Month Percent
                    ldblPercent = ((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(4)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100
                    ' Values beyond the NUMERIC(4,1) range are pinned to ±999; for example,
                    ' current 1 and comparison 11 gives −1000, which is stored as −999.
                    Select Case ldblPercent
                        Case Is > 999.9
                            llCurrPercent = 999
                        Case Is < -999.9
                            llCurrPercent = -999
                        Case Else
                            llCurrPercent = IsItNull(((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(4)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100)
                    End Select

                    ' Prior 3 Months Percent
                    ldblPercent = ((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(6)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100
                    Select Case ldblPercent
                        Case Is > 999.9
                            llPrior3Percent = 999
                        Case Is < -999.9
                            llPrior3Percent = -999
                        Case Else
                            llPrior3Percent = IsItNull(((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(6)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100)
                    End Select

                    ' Prior 6 Months Percent
                    ldblPercent = ((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(8)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100
                    Select Case ldblPercent
                        Case Is > 999.9
                            llPrior6Percent = 999
                        Case Is < -999.9
                            llPrior6Percent = -999
                        Case Else
                            llPrior6Percent = IsItNull(((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(8)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100)
                    End Select

                    ' Last Year Percent
                    ldblPercent = ((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(10)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100
                    Select Case ldblPercent
                        Case Is > 999.9
                            llLastYrPercent = 999
                        Case Is < -999.9
                            llLastYrPercent = -999
                        Case Else
                            llLastYrPercent = IsItNull(((ldsVendor.Tables(0).DefaultView(liClb)(2) - ldsVendor.Tables(0).DefaultView(liClb)(10)) / ldsVendor.Tables(0).DefaultView(liClb)(2)) * 100)
                    End Select


                    ' The column list must stay in the same order as the VALUES list below. Text
                    ' fields from both queries go through SQL_Format, counts and percentages
                    ' through Convert_DB_Field_Number, and paid amounts are wrapped in single
                    ' quotes because their temp table columns are VARCHAR(15).
                    lsINSERT = "INSERT INTO " & DBQualifier & mTempTableName & " ("
                    lsINSERT &= "PeerGroup, "
                    lsINSERT &= "PeerGroupDesc, "
                    lsINSERT &= "VendorID, "
                    lsINSERT &= "TradeName, "
                    lsINSERT &= "PhysicalAddress1, "
                    lsINSERT &= "PhysicalAddress2, "
                    lsINSERT &= "PhysicalCity, "
                    lsINSERT &= "PhysicalStateCD, "
                    lsINSERT &= "PhysicalZipCode, "
                    lsINSERT &= "CurMoCount, "
                    lsINSERT &= "CurMoPaidAmt, "
                    lsINSERT &= "PriorMoCount, "
                    lsINSERT &= "PriorMoPaidAmt, "
                    lsINSERT &= "PercentChange, "
                    lsINSERT &= "Mo3Count, "
                    lsINSERT &= "Mo3PaidAmt, "
                    lsINSERT &= "Mo3PercentChange, "
                    lsINSERT &= "Mo6Count, "
                    lsINSERT &= "Mo6PaidAmt, "
                    lsINSERT &= "Mo6PercentChange, "
                    lsINSERT &= "LastYrCount, "
                    lsINSERT &= "LastYrPaidAmt, "
                    lsINSERT &= "LastYrPercentChange) "

                    lsINSERT &= "VALUES ("
                    lsINSERT &= SQL_Format(IsItNull(ldsVendor.Tables(0).DefaultView(liClb)(0)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(0)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsVendor.Tables(0).DefaultView(liClb)(1)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(1)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(2)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(3)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(4)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(5)), 1) & ", "
                    lsINSERT &= SQL_Format(IsItNull(ldsPG.Tables(0).DefaultView(liRow)(6)), 1) & ", "
                    lsINSERT &= Convert_DB_Field_Number(ldsVendor.Tables(0).DefaultView(liClb)(2), 2) & ", "
                    lsINSERT &= "'" & ldsVendor.Tables(0).DefaultView(liClb)(3) & "', "
                    lsINSERT &= Convert_DB_Field_Number(ldsVendor.Tables(0).DefaultView(liClb)(4), 2) & ", "
                    lsINSERT &= "'" & ldsVendor.Tables(0).DefaultView(liClb)(5) & "', "
                    lsINSERT &= Convert_DB_Field_Number(llCurrPercent, 2) & ", "
                    lsINSERT &= Convert_DB_Field_Number(ldsVendor.Tables(0).DefaultView(liClb)(6), 2) & ", "
                    lsINSERT &= "'" & ldsVendor.Tables(0).DefaultView(liClb)(7) & "', "
                    lsINSERT &= Convert_DB_Field_Number(llPrior3Percent, 2) & ", "
                    lsINSERT &= Convert_DB_Field_Number(ldsVendor.Tables(0).DefaultView(liClb)(8), 2) & ", "
                    lsINSERT &= "'" & ldsVendor.Tables(0).DefaultView(liClb)(9) & "', "
                    lsINSERT &= Convert_DB_Field_Number(llPrior6Percent, 2) & ", "
                    lsINSERT &= Convert_DB_Field_Number(ldsVendor.Tables(0).DefaultView(liClb)(10), 2) & ", "
                    lsINSERT &= "'" & ldsVendor.Tables(0).DefaultView(liClb)(11) & "', "
                    lsINSERT &= Convert_DB_Field_Number(llLastYrPercent, 2) & ") "

                    DBHelper.ExecuteNonQuery(lsINSERT)
                Next 'ldsPG.Tables(0).Rows.Count - 1
            Next 'ldsVendor.Tables(0).Rows.Count - 1

        Catch ex As Exception
            Throw ex
        Finally
            'close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns three parameters in fixed positions: heading, fiscal period and user name. The array
    ''' declared with upper bound 2 holds exactly those three.
    ''' </summary>
    Private Function CreateReportParameters() As WIC.Reporting.ReportParameter()
        Dim oParam As New WIC.Reporting.ReportParameter()

        Try
            Dim lParamArray(2) As WIC.Reporting.ReportParameter

            'report heading
            lParamArray(0) = New WIC.Reporting.ReportParameter()
            lParamArray(0).Name = ReportHeadingParameter
            lParamArray(0).Value = mReportHeading

            'fiscal period
            lParamArray(1) = New WIC.Reporting.ReportParameter()
            lParamArray(1).Name = FiscalPeriod
            ' Fiscal period is the StartDate year followed by the month padded to two digits, so a
            ' StartDate in month 3 gives the year followed by 03. It relies on StartDate having
            ' already been normalized by InsertRecords.
            lParamArray(1).Value = CType(Convert.ToDateTime(StartDate).Year.ToString() + Convert.ToDateTime(StartDate).Month.ToString().PadLeft(2, "0"c), String)


            'username 
            lParamArray(2) = New WIC.Reporting.ReportParameter()
            lParamArray(2).Name = "USERNAME"
            ' Replaces a Nothing staff member with an empty string on the field itself, so later
            ' calls also see the empty string.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            lParamArray(2).Value = mStaffMember

            Return lParamArray
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads the temp table back and copies it into a new table named PERCENTOFINCREASE, with typed
    ''' and length-limited columns, wrapped in a fresh DataSet. Ordering casts PeerGroup to int, so
    ''' peer group 10 sorts after 2 rather than before it, and this relies on every stored PeerGroup
    ''' being numeric text.
    ''' </summary>
    Private Function GetDataset() As DataSet
        Dim ds As DataSet
        Dim drTempTable As DataRow
        Dim drNew As DataRow
        Dim dtTempTable As DataTable
        Dim dcTempTable As DataColumn
        Dim i As Integer

        Try
            'get the data
            ds = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTableName & " order by cast(Peergroup as int) ,VendorId ")

            'now format the data the way we need it
            Dim dsReturn As New DataSet
            Dim dtFormatted As New DataTable
            dtFormatted.TableName = "PERCENTOFINCREASE"

            'cols
            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PEERGROUP
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 2
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PeerGroupDesc
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 50
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = VENDORID
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 6
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = TRADENAME
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 50
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PHYSICALADDRESS1
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 50
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PHYSICALADDRESS2
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 50
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PHYSICALCITY
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 30
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            ' The state and zip columns take the names held by TEMPTABLESTATEcd and
            ' TEMPTABLEZIPCODE rather than the temp table's column names, so the copy loop maps
            ' them explicitly.
            dcTempTable.ColumnName = TEMPTABLESTATEcd
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 2
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = TEMPTABLEZIPCODE
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 9
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            ' Counts and percentages become Double columns; paid amounts stay strings with the
            ' same 15-character limit as the temp table.
            dcTempTable.ColumnName = CURMOCOUNT
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = CURMOPAIDAMT
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 15
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PRIORMOCOUNT
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PRIORMOPAIDAMT
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 15
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = PERCENTCHANGE
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO3COUNT
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO3PAIDAMT
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 15
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO3PERCENTCHANGE
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO6COUNT
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO6PAIDAMT
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 15
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = MO6PERCENTCHANGE
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = LASTYRCOUNT
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = LASTYRPAIDAMT
            dcTempTable.DataType = GetType(String)
            dcTempTable.MaxLength = 15
            dtFormatted.Columns.Add(dcTempTable)

            dcTempTable = New DataColumn
            dcTempTable.ColumnName = LASTYRPERCENTCHANGE
            dcTempTable.DataType = GetType(Double)
            dtFormatted.Columns.Add(dcTempTable)


            For Each drTempTable In ds.Tables(0).Rows
                drNew = dtFormatted.NewRow()

                ' Loops over the query's columns but names each target by dtFormatted's column at
                ' the same index. The state and zip columns are filled from PhysicalStateCD and
                ' PhysicalZipCode, and every other column is copied by matching name.
                For i = 0 To ds.Tables(0).Columns.Count - 1
                    If dtFormatted.Columns(i).ColumnName = TEMPTABLESTATEcd Then
                        drNew(dtFormatted.Columns(i).ColumnName) = drTempTable(PHYSICALSTATE)
                    ElseIf dtFormatted.Columns(i).ColumnName = TEMPTABLEZIPCODE Then
                        drNew(dtFormatted.Columns(i).ColumnName) = drTempTable(PHYSICALZIP)
                    Else
                        drNew(dtFormatted.Columns(i).ColumnName) = drTempTable(dtFormatted.Columns(i).ColumnName)
                    End If
                Next

                dtFormatted.Rows.Add(drNew)
            Next

            dsReturn.Tables.Add(dtFormatted)

            Return dsReturn

        Catch ex As Exception
            Throw ex
        Finally
            'close the connection
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Called from the Finally block of GetReportData, so it runs even after a failure. The length
    ''' check skips the drop when no temp table name was obtained.
    ''' </summary>
    Private Sub DropTempTable()

        If Len(mTempTableName) > 0 Then
            DropTable(mTempTableName.Trim)
        End If
    End Sub

End Class
