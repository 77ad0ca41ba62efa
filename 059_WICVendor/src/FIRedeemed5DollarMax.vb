' Builds the data for a monthly report that counts, for each vendor and peer group, the food
' instruments paid in the month, sorted into one-dollar bands by how far the paid amount falls
' below the highest price set for that instrument type and peer group. GetReportData drives the
' steps in order: it resolves the month, gets a temp table name, creates the table, fills it, may
' flag high-risk vendors, then builds the report parameters and a typed DataSet. The temp table
' name, month dates and year-month are shared fields that each later step reads, so they must be
' set first. The temp table is dropped in a Finally block, whether or not the run succeeds.
Imports WIC.Reporting
Imports WIC.Common
Public Class FIRedeemed5DollarMax
    Inherits VendorReportingBase


    'Constants
    Const ReportName As String = "FIRdmdWithin$5MaxAllowed.rpt"


    'Class Variables
    Private SelectedCCYYMM As String
    Private Printer As String
    Private ReportDestination As Integer
    Private ReportLocation As String
    Private mReportName As String
    ''' <summary>
    ''' Created once per instance, so each call to GetReportData overwrites the parameters and data
    ''' on this same object and returns it.
    ''' </summary>
    Private mReportData As New Reporting.ReportData
    ''' <summary>
    ''' Name of the scratch table every SQL statement in this class targets; it must be assigned
    ''' before CreateTable, InsertRecords, UpdateVendorHighRisk or GetDataset runs.
    ''' </summary>
    Private mTempTable As String
    ''' <summary>
    ''' Only consulted in batch runs, where True makes GetReportData also write the vendor high-risk
    ''' flag.
    ''' </summary>
    Private mIsHighRisk As Boolean

    'Class Properties
    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

    ''' <summary>
    ''' Any exception is rethrown unchanged, and the Finally still drops the temp table, so a
    ''' failure after the table is created does not leave it behind.
    ''' </summary>
    Public Function GetReportData() As Reporting.ReportData
        Dim ProcessControlInfo As Utilities.ProcessControl
        Dim SystemManager As Utilities.SystemManager

        Try
            ProcessControlInfo = New Utilities.ProcessControl
            SystemManager = New Utilities.SystemManager

            ' The process control record supplies the current month-end date and its YYYYMM form
            ' for batch runs.
            ProcessControlInfo = SystemManager.GetProcessControlInformation()


            ' Batch runs take the month from process control. Other callers go through BuildDates,
            ' and the later queries read mMonthStartDate, mMonthEndDate and SelectedYearMonth, so
            ' those must be set by then.
            If mInvokedFrom = InvokedFromTypeEnum.Batch Then
                mMonthEndDate = ProcessControlInfo.CurrentMonthEndDate
                ' The month start is derived from the month-end date, so both ends of the date
                ' filter in InsertRecords describe the same month.
                mMonthStartDate = Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mMonthEndDate))
                ' YYYYMM value that InsertRecords needs to be non-empty and that
                ' UpdateVendorHighRisk matches against HighRiskMonth.
                SelectedYearMonth = ProcessControlInfo.CurrentMonthEndDateYYYYMM
            Else
                Call BuildDates()
            End If
            ' The table name must be fetched before CreateTable, because BuildTempTable builds its
            ' CREATE statement from mTempTable.
            mTempTable = SystemManager.GetTempTableName()
            Call CreateTable(BuildTempTable)
            Call InsertRecords()
            ' Runs after InsertRecords because it reads the vendor rows just written. Interactive
            ' runs never write to VendorHighRisk.
            If InvokedFrom = InvokedFromTypeEnum.Batch And IsHighRisk Then UpdateVendorHighRisk()

            ' Set before CreateReportParameters, which passes mReportHeading to the report.
            ReportHeading = LocalCache.BusinessRules.GetReportHeading()

            'Create Parameters for Report
            mReportData.SetReportParameters(CType(CreateReportParameters(), Wic.Reporting.IReportParameter()))

            'Create DataSet
            mReportData.SetReportData(GetDataset())

            Return mReportData

        Catch ex As Exception

            Throw

        Finally
            ' Runs on success and on failure alike.
            Call DropTable(mTempTable)
            SystemManager = Nothing
        End Try
    End Function

    ''' <summary>
    ''' The INSERT in InsertRecords has no column list, so these 18 columns must keep the same order
    ''' and count as both SELECT branches there.
    ''' </summary>
    Private Function BuildTempTable() As String
        Try
            Dim SQLString As String

            SQLString = "CREATE TABLE " & DBQualifier & mTempTable & " ( "
            SQLString = SQLString & TEMPTABLEROWTYPE & Space(1) & "VARCHAR (1), "
            SQLString = SQLString & "PeerGroup" & Space(1) & "VARCHAR (3), "
            SQLString = SQLString & TEMPTABLEPEERGROUPDESC & Space(1) & "VARCHAR (50), "
            SQLString = SQLString & "VendorID" & Space(1) & "VARCHAR (6), "
            SQLString = SQLString & TableVendorTradeName & Space(1) & "VARCHAR (50), "
            SQLString = SQLString & TableVendorPhysicalAddress1 & Space(1) & "VARCHAR (50), "
            SQLString = SQLString & TableVendorPhysicalAddress2 & Space(1) & "VARCHAR(50), "
            SQLString = SQLString & TableVendorPhysicalCity & Space(1) & "VARCHAR(30), "
            SQLString = SQLString & TEMPTABLESTATEcd & Space(1) & "VARCHAR(2), "
            SQLString = SQLString & TEMPTABLEZIPCODE & Space(1) & "VARCHAR (9), "
            ' The seven count columns are integers. Vendor rows fill the first seven, and
            ' peer-group rows fill only the last one.
            SQLString = SQLString & TEMPTABLETOTALFIRDMD & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISBELOW5 & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISBELOW4 & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISBELOW3 & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISBELOW2 & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISBELOW1 & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLENUMBERFISATMAX & Space(1) & "INTEGER, "
            SQLString = SQLString & TEMPTABLEPEERGROUPTOTALFIRDMD & Space(1) & "INTEGER) "

            Return SQLString

        Catch ex As Exception

            Throw

        End Try
    End Function

    ''' <summary>
    ''' If either the table name or the year-month is empty, no rows are inserted and the report
    ''' comes out empty, without an error.
    ''' </summary>
    Private Sub InsertRecords()
        Try
            Dim SQLString As String

            ' One INSERT loads both row kinds. Row type '1' holds per-vendor band counts, and row
            ' type '2' holds per-peer-group totals.
            If Len(mTempTable) > 0 And SelectedYearMonth <> String.Empty Then
                SQLString = "INSERT INTO " & DBQualifier & mTempTable & vbNewLine
                SQLString &= "SELECT" & vbNewLine
                SQLString &= "'1'" & vbNewLine
                SQLString &= ", P.PEERGROUP" & vbNewLine
                SQLString &= ", P.DESCRIPTION AS PeerGroupDesc" & vbNewLine
                SQLString &= ", V.VendorID, V.TradeName" & vbNewLine
                SQLString &= ", V.PhysicalAddress1, V.PhysicalAddress2" & vbNewLine
                SQLString &= ", V.PhysicalCity, V.PHYSICALSTATECD AS PhysicalState" & vbNewLine
                SQLString &= ", V.PHYSICALZIPCODE" & vbNewLine
                SQLString &= ", TOT.TotalFIRdmd" & vbNewLine
                SQLString &= ", TOT.NumberFIsBelow5" & vbNewLine
                SQLString &= ", TOT.NumberFIsBelow4" & vbNewLine
                SQLString &= ", TOT.NumberFIsBelow3" & vbNewLine
                SQLString &= ", TOT.NumberFIsBelow2" & vbNewLine
                SQLString &= ", TOT.NumberFIsBelow1" & vbNewLine
                SQLString &= ", TOT.NumberFIsAtMax" & vbNewLine
                ' Vendor rows carry 0 for the peer-group total, which only type '2' rows fill.
                SQLString &= ",0 AS PeerGroupTotalFIRdmd" & vbNewLine

                SQLString &= "FROM" & vbNewLine
                SQLString &= " v_Vendor   V, " & vbNewLine
                SQLString &= "PEERGROUP P," & vbNewLine

                SQLString &= "(SELECT Fi.VendorID" & vbNewLine
                SQLString &= ", FI.PeerGroup" & vbNewLine

                SQLString &= ", COUNT(*) AS TotalFIRdmd" & vbNewLine
                ' The difference is the maximum price minus the paid amount. For example, price
                ' 10.00 and paid 7.50 gives 2.50, which counts in NumberFIsBelow3. A difference of
                ' 0 or less counts as at max. A difference above 5.00 counts only in TotalFIRdmd.
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt <= 0) THEN 1 ELSE 0 END) AS NumberFIsAtMax" & vbNewLine
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt > 0 " & vbNewLine
                SQLString &= "                 AND FP.Price - FI.PaidAmt <= 1.00) THEN 1 ELSE 0 END) AS NumberFIsBelow1" & vbNewLine
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt > 1.00 " & vbNewLine
                SQLString &= "                 AND FP.Price - FI.PaidAmt <= 2.00) THEN 1 ELSE 0 END) AS NumberFIsBelow2" & vbNewLine
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt > 2.00 " & vbNewLine
                SQLString &= "                 AND FP.Price - FI.PaidAmt <= 3.00) THEN 1 ELSE 0 END) AS NumberFIsBelow3" & vbNewLine
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt > 3.00 " & vbNewLine
                SQLString &= "                 AND FP.Price - FI.PaidAmt <= 4.00) THEN 1 ELSE 0 END) AS NumberFIsBelow4" & vbNewLine
                SQLString &= ", SUM(CASE WHEN (FP.Price - FI.PaidAmt > 4.00 " & vbNewLine
                SQLString &= "                 AND FP.Price - FI.PaidAmt <= 5.00) THEN 1 ELSE 0 END) AS NumberFIsBelow5" & vbNewLine

                SQLString &= "FROM FoodInstrument FI," & vbNewLine

                ' Collapses any several price rows for a type and peer group to the highest one,
                ' so each instrument joins to exactly one price.
                SQLString &= "(SELECT MAX(PRICE) AS Price, FoodInstrumentType" & vbNewLine
                SQLString &= ", PEERGROUP" & vbNewLine
                SQLString &= "FROM PeerGroupFoodInstTypePrice" & vbNewLine
                SQLString &= "GROUP BY FoodInstrumentType" & vbNewLine
                SQLString &= ", PEERGROUP" & vbNewLine
                SQLString &= ") FP " & vbNewLine

                SQLString &= "WHERE" & vbNewLine
                ' BETWEEN includes both ends, and the cast drops the time of day, so payments at
                ' any time on the last day of the month still count.
                SQLString &= "CAST(FI.PaidDate AS DATE)" & _
                                   " BETWEEN '" & Format(mMonthStartDate, Me.StandardDateFormat) & "'" & _
                                   " AND '" & Format(mMonthEndDate, Me.StandardDateFormat) & "'" & vbNewLine

                SQLString &= "AND FI.FoodInstrumentType = FP.FoodInstrumentType" & vbNewLine
                SQLString &= "AND FI.PeerGroup = FP.PEERGROUP" & vbNewLine
                ' Instruments with no paid amount are left out of every count, including the
                ' total.
                SQLString &= "AND FI.PaidAmt IS NOT NULL " & vbNewLine
                ' Keeps an instrument type if at least one of its distribution items has a base
                ' food category other than 'L'.
                SQLString &= " AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & vbNewLine

                SQLString &= "GROUP BY " & vbNewLine
                SQLString &= " FI.PeerGroup" & vbNewLine
                SQLString &= ", FI.VendorID" & vbNewLine

                SQLString &= ") TOT" & vbNewLine

                SQLString &= "WHERE" & vbNewLine
                SQLString &= "P.PEERGROUP = TOT.PeerGroup" & vbNewLine
                SQLString &= "AND V.VendorID = TOT.VendorID" & vbNewLine
                ' Only vendors with at least one instrument within five dollars of the max are
                ' kept. Their TotalFIRdmd still counts all of their paid instruments in the month.
                SQLString &= "AND (TOT.NumberFIsAtMax + TOT.NumberFIsBelow1 + TOT.NumberFIsBelow2+" & vbNewLine
                SQLString &= "     TOT.NumberFIsBelow3 + TOT.NumberFIsBelow4 + TOT.NumberFIsBelow5) > 0" & vbNewLine
                ' UNION ALL keeps the type '1' and type '2' rows apart without a duplicate check.
                SQLString &= "UNION ALL" & vbNewLine
                SQLString &= "SELECT" & vbNewLine
                SQLString &= "'2'" & vbNewLine
                SQLString &= ", P.PEERGROUP" & vbNewLine
                SQLString &= ", P.DESCRIPTION AS PeerGroupDesc" & vbNewLine
                ' The seven vendor columns (ID through zip) are NULL and the seven vendor counts
                ' are 0, so the 18 columns still line up with the table.
                SQLString &= ",NULL, NULL, NULL, NULL, NULL, NULL, NULL," & vbNewLine
                SQLString &= "0, 0, 0, 0, 0, 0, 0," & vbNewLine
                SQLString &= "COUNT(*) AS PeerGroupTotalFIRdmd" & vbNewLine

                SQLString &= "FROM " & vbNewLine
                SQLString &= "FoodInstrument FI," & vbNewLine
                SQLString &= "PEERGROUP P ," & vbNewLine
                ' Distinct type and peer-group pairs limit the total to types that have a price in
                ' that peer group, matching the scope of the first branch. Without DISTINCT,
                ' duplicate price rows would inflate COUNT(*).
                SQLString &= " (SELECT DISTINCT FOODINSTRUMENTTYPE, PEERGROUP FROM PEERGROUPFOODINSTTYPEPRICE) pgfi " & vbNewLine
                SQLString &= "WHERE" & vbNewLine
                SQLString &= "CAST(FI.PaidDate AS DATE)" & _
                                " BETWEEN '" & Format(mMonthStartDate, Me.StandardDateFormat) & "'" & _
                                " AND '" & Format(mMonthEndDate, Me.StandardDateFormat) & "'" & vbNewLine
                SQLString &= "AND FI.PeerGroup = P.PEERGROUP" & vbNewLine
                SQLString &= "AND FI.PaidAmt IS NOT NULL " & vbNewLine
                SQLString &= " AND fi.FOODINSTRUMENTTYPE = pgfi.FOODINSTRUMENTTYPE and fi.PEERGROUP = pgfi.PEERGROUP" & vbNewLine
                SQLString &= " AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & vbNewLine
                SQLString &= "GROUP BY " & vbNewLine
                SQLString &= " P.PEERGROUP, P.DESCRIPTION" & vbNewLine

                ' Both row kinds are written by this single statement.
                Call DBHelper.ExecuteNonQuery(SQLString)

            End If

        Catch ex As Exception

            Throw
        Finally
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets FiveDollarOfMax to 'Y' on VendorHighRisk rows for the selected month whose vendor has a
    ''' type '1' row in the temp table. It never adds rows and never resets the flag, so vendors
    ''' without a row for that month are not affected.
    ''' </summary>
    Private Sub UpdateVendorHighRisk()

        Try
            Dim SQLString As String

            SQLString = "UPDATE " & DBQualifier & "VendorHighRisk" & vbNewLine
            SQLString &= "SET    FiveDollarOfMax = 'Y'" & vbNewLine
            SQLString &= "WHERE  EXISTS(SELECT 1" & vbNewLine
            SQLString &= "              FROM   " & DBQualifier & mTempTable & " T" & vbNewLine
            ' Type '2' rows have a NULL VendorID and could not match anyway. Filtering on '1'
            ' keeps the test to vendor rows.
            SQLString &= "              WHERE  T.RowType = '1'" & vbNewLine
            SQLString &= "              AND    T.VendorID = VendorHighRisk.VendorID" & vbNewLine
            ' Single quotes in the year-month are doubled so the value stays one SQL string
            ' literal.
            SQLString &= "              AND    VendorHighRisk.HighRiskMonth = '" & Replace(SelectedYearMonth, "'", "''") & "')" & vbNewLine
            Call DBHelper.ExecuteNonQuery(SQLString)

        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Sub


    ''' <summary>
    ''' Returns three named parameters. The names must match those the report definition expects.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim Param As New Reporting.ReportParameter
        Try
            Dim ReportParameterArray() As ReportParameter
            ' Param serves only to supply the element type, which gives a ReportParameter array of
            ' length three.
            ReportParameterArray = Array.CreateInstance(Param.GetType, 3)

            'Report Heading
            ReportParameterArray(0) = New Reporting.ReportParameter
            ReportParameterArray(0).Name = "RPTHEADING"
            ReportParameterArray(0).Value = mReportHeading


            'Fiscal Period
            ReportParameterArray(1) = New Reporting.ReportParameter
            ReportParameterArray(1).Name = "FiscalPeriod"
            ReportParameterArray(1).Value = mSelectedYearMonth

            'mStaffMember
            ReportParameterArray(2) = New Reporting.ReportParameter
            ReportParameterArray(2).Name = "USERNAME"
            ' A missing staff member becomes an empty string, and that value is stored back in the
            ' field for later calls.
            If mStaffMember Is Nothing Then
                mStaffMember = ""
            End If
            ReportParameterArray(2).Value = mStaffMember


            Return ReportParameterArray

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Copies the temp table into a new table whose column types and string lengths are set
    ''' explicitly, and returns it in a new DataSet under the report's table name.
    ''' </summary>
    Private Function GetDataset() As DataSet
        Dim Dataset1 As DataSet
        Dim DataColumn2 As DataColumn
        Dim DataRow2 As DataRow
        Dim Dataset2 As DataSet
        Dim Datatable2 As DataTable
        Dim DataRow As DataRow
        Dim ColumnCounter As Integer

        Try
            Dataset1 = DBHelper.ExecuteDataSet("select * from " & DBQualifier & mTempTable)

            Dataset1.Tables(0).TableName = "FIRDMDWITHIN_5MAXALLOWED"

            'Create new dataset and Datatable
            Dataset2 = New DataSet()
            Datatable2 = New DataTable()

            Datatable2.TableName = "FIRDMDWITHIN_5MAXALLOWED"

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLEROWTYPE
            DataColumn2.DataType = GetType(String)
            ' String columns enforce MaxLength, so assigning a longer value throws an
            ' ArgumentException during the copy.
            DataColumn2.MaxLength = 1
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = "PeerGroup"
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 3
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLEPEERGROUPDESC
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 50
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = "VendorID"
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 6
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TableVendorTradeName
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 50
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TableVendorPhysicalAddress1
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 50
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TableVendorPhysicalAddress2
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 50
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TableVendorPhysicalCity
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 30
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLESTATEcd
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 2
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLEZIPCODE
            DataColumn2.DataType = GetType(String)
            DataColumn2.MaxLength = 9
            Datatable2.Columns.Add(DataColumn2)


            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLETOTALFIRDMD
            ' Integer columns still accept DBNull, which the copy loop may pass through unchanged.
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISBELOW5
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISBELOW4
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISBELOW3
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISBELOW2
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISBELOW1
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLENUMBERFISATMAX
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)

            DataColumn2 = New DataColumn()
            DataColumn2.ColumnName = TEMPTABLEPEERGROUPTOTALFIRDMD
            DataColumn2.DataType = GetType(Integer)
            Datatable2.Columns.Add(DataColumn2)


            For Each DataRow In Dataset1.Tables(0).Rows

                DataRow2 = Datatable2.NewRow()

                ' The loop bound comes from the source column count but indexes the target
                ' columns, so the two tables must have the same number of columns, 18 here.
                For ColumnCounter = 0 To Dataset1.Tables(0).Columns.Count - 1

                    ' Values are matched by column name, not position, so the column order
                    ' returned by SELECT * does not matter. DBNull values, such as the NULL vendor
                    ' fields on type '2' rows, are copied as is.
                    DataRow2(Datatable2.Columns(ColumnCounter).ColumnName) = DataRow(Datatable2.Columns(ColumnCounter).ColumnName)

                Next

                Datatable2.Rows.Add(DataRow2)

            Next

            ' The returned DataSet holds only this typed table. The source DataSet is left unused
            ' after the copy.
            Dataset2.Tables.Add(Datatable2)

            Return Dataset2

        Catch ex As Exception

            Throw

        Finally
            ' Same rule as the other methods: the connection is closed only when no transaction is
            ' open.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
End Class
