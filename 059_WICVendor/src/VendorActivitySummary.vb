' Builds the data for the vendor activity summary report. It works out the current month and a
' fiscal window, stages one row per vendor with food instruments paid in that window in a scratch
' database table, then copies that table into an in-memory DataSet shaped for the report.
' GetReportData drives the sequence; the other methods share the scratch table name and the month
' dates held in fields. The table has to be created before InsertRecords fills it, and GetDataset
' has to read it before the Finally block drops it. The report parameters carry the heading, the
' selected year-month and the staff member.
#Region " Imports "

Imports WIC.Reporting
Imports WIC.Common

#End Region

Public Class VendorActivitySummary
    Inherits VendorReportingBase

#Region " private Constants "
    Private Const ReportName As String = "VendorActivitySummary.rpt"
#End Region

#Region " Class Members "


    Private SelectedCCYYMM As String
    Private Printer As String
    Private ReportDestination As Integer
    Private ReportLocation As String
    Private mReportName As String

    ''' <summary>
    ''' Created once with the object and filled by each GetReportData call, so repeated calls return
    ''' the same ReportData instance with its parameters and data replaced.
    ''' </summary>
    Private mReportData As New ReportData

    ''' <summary>
    ''' Scratch table name shared by BuildTempTable, InsertRecords, GetDataset and the drop in
    ''' GetReportData; it is set only in GetReportData.
    ''' </summary>
    Private mTempTable As String

    Private mIsHighRisk As Boolean

    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property


#End Region

#Region " Interface Implementation "

    ''' <summary>
    ''' Runs the report steps in a fixed order: dates, table name, create, fill, heading,
    ''' parameters, data. The scratch table is dropped in the Finally block whether or not a step
    ''' throws, so the returned DataSet must already hold an in-memory copy of its rows.
    ''' </summary>
    Public Function GetReportData() As ReportData

        Dim Sys As WIC.Utilities.SystemManager = Nothing
        Try

            Dim PC As New WIC.Utilities.ProcessControl
            Sys = New WIC.Utilities.SystemManager
            PC = Sys.GetProcessControlInformation

            ' Vendor-invoked runs take the month end from process control and derive the first of
            ' that month from it; other callers get their dates from BuildDates instead.
            If mInvokedFrom = InvokedFromTypeEnum.Vendor Then
                mMonthEndDate = PC.CurrentMonthEndDate
                mMonthStartDate = WIC.Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mMonthEndDate))                 'get the month begin date
            Else
                BuildDates()
            End If

            ' A fresh name is taken each call, so the later CREATE, INSERT, SELECT and drop all
            ' act on this one table.
            mTempTable = Sys.GetTempTableName

            CreateTable(BuildTempTable())
            'Inserts the Records into the Temp Table
            InsertRecords()
            ' The heading has to be set here, before CreateReportParameters reads mReportHeading
            ' into the first parameter.
            ReportHeading = WIC.LocalCache.BusinessRules.GetReportHeading()
            mReportData.SetReportParameters(CreateReportParameters())
            ' GetDataset reads the rows InsertRecords has just written, so these two calls cannot
            ' be reordered.
            mReportData.SetReportData(GetDataset())

        Catch ex As Exception
            Throw ex
        Finally
            'Delete the temp table
            DropTable(mTempTable)

            Sys = Nothing
        End Try
        Return mReportData
    End Function

    ''' <summary>
    ''' Returns CREATE TABLE text only; running it is left to CreateTable. The column sizes match
    ''' the MaxLength values in GetDataset, and the column names must match the literal names used
    ''' in the INSERT in InsertRecords.
    ''' </summary>
    Private Function BuildTempTable() As String
        Try
            Dim sqlStatement As String
            sqlStatement = "CREATE TABLE " + DBQualifier + mTempTable + " ("

            ' Six characters fits the '000000' placeholder that the totals query gives instruments
            ' with no vendor.
            sqlStatement = sqlStatement & "VendorID" & Space(1) & "VARCHAR (6), "
            sqlStatement = sqlStatement + TableVendorTradeName & Space(1) & "VARCHAR (50), "
            sqlStatement = sqlStatement + TableVendorPhysicalAddress1 & Space(1) & "VARCHAR (50), "
            sqlStatement = sqlStatement + TableVendorPhysicalAddress2 & Space(1) & "VARCHAR (50), "
            sqlStatement = sqlStatement + TableVendorPhysicalCity & Space(1) & "VARCHAR (30), "
            sqlStatement = sqlStatement + TEMPTABLESTATEcd & Space(1) & "VARCHAR (2), "
            sqlStatement = sqlStatement + TEMPTABLEZIPCODE & Space(1) & "VARCHAR (9), "


            ' Dates are stored as text ten characters wide, the length of an mm/dd/yyyy value such
            ' as InsertFormattedDate produces.
            sqlStatement = sqlStatement + TEMPTABLEONSYSTEMSINCEDATE & Space(1) & "VARCHAR (10), "
            sqlStatement = sqlStatement + TEMPTABLETERMDATE & Space(1) & "VARCHAR (10), "
            sqlStatement = sqlStatement + TEMPTABLEREINSTATEMENTDATE & Space(1) & "VARCHAR (10), "

            ' Holds the count of paid instruments (FICOUNTYR), not a money amount.
            sqlStatement = sqlStatement + TEMPTABLEFIRDMD & Space(1) & "NUMERIC (7), "
            sqlStatement = sqlStatement + TEMPTABLECURMODOLLARSPROCESSED & Space(1) & "NUMERIC (11,2), "

            ' The remaining money columns are text; they receive the numbers formatted by
            ' Convert_DB_Field_Number.
            sqlStatement = sqlStatement + TEMPTABLECURMODOLLARSPAID & Space(1) & "varchar(15), "
            sqlStatement = sqlStatement + TEMPTABLECURMODOLLARSREJECTED & Space(1) & "varchar(15), "
            sqlStatement = sqlStatement + TEMPTABLEFISYRDOLLARSPROCESSED & Space(1) & "varchar(15), "
            sqlStatement = sqlStatement + TEMPTABLEFISYRDOLLARSPAID & Space(1) & "varchar(15), "
            sqlStatement = sqlStatement + TEMPTABLEFISYRDOLLARSREJECTED & Space(1) & "varchar(15))"

            BuildTempTable = sqlStatement
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Inserts the Records into the Temp Table
    Private Sub InsertRecords()

        ' Reads the monthly and fiscal totals per vendor in one query. For each vendor it then
        ' reads address and latest status details and inserts one scratch row per details row
        ' returned.
        Dim FiscalJulyStartDate As String
        Dim FiscalStartDate As String
        Dim FiscalYearEndDate As String
        Dim FiscalEndDate As String
        Dim Dset As New DataSet
        Try

            ' Both checks are evaluated because And does not short-circuit. When either fails,
            ' nothing is inserted and the report comes out empty.
            If Len(mTempTable) > 0 And SelectedYearMonth <> String.Empty Then 'selectedyearmonth should have been set in Derived class


                ' The fiscal window opens on October 1: in the prior year for months January to
                ' September, in the current year for October to December. For example, a month
                ' starting in March of year Y gives October 1 of Y-1, and a month starting in
                ' November of Y gives October 1 of Y.
                If Month(mMonthStartDate) < 10 Then
                    FiscalJulyStartDate = Format(DateSerial(Year(mMonthStartDate) - 1, 10, 1), StandardDateFormat)
                Else
                    FiscalJulyStartDate = Format(DateSerial(Year(mMonthStartDate), 10, 1), StandardDateFormat)
                End If

                FiscalYearEndDate = mMonthEndDate
                ' DateSerial rolls a month number below 1 back into the previous year. For March,
                ' 3 - 11 = -8 becomes April of the prior year, giving a twelve-month span that
                ' ends with the current month.
                FiscalStartDate = Format(DateSerial(Year(mMonthStartDate), Month(mMonthStartDate) - 11, 1), StandardDateFormat)
                FiscalEndDate = mMonthEndDate


                Dim sqlStatement As String




                ' Each fragment ends with CrLf so that the "--" SQL comments further down cut off
                ' only their own line. Instruments with no vendor are grouped under '000000'.
                sqlStatement = "SELECT ISNULL(FI.VendorID, '000000') AS VendorID, " & ControlChars.CrLf
                ' The count uses the twelve-month span, but the WHERE clause already keeps only
                ' rows paid inside the October-based window. For a March month, the count
                ' therefore covers paid dates from October onward.
                sqlStatement = sqlStatement & _
                                "       SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(FiscalStartDate, DataTypeEnum.dtTypeString) & _
                                " AND " & SQL_Format(FiscalEndDate, DataTypeEnum.dtTypeString) & ") THEN 1 ELSE 0 END) AS FICOUNTYR, " & ControlChars.CrLf
                ' FIPAIDYR and FIPAIDMO sum the paid amount over the fiscal window and over the
                ' current month; both are bounded by the same dates that later feed the Processed
                ' columns.
                sqlStatement = sqlStatement & _
                                "       SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(FiscalJulyStartDate, DataTypeEnum.dtTypeString) & _
                                " AND " & SQL_Format(FiscalYearEndDate, DataTypeEnum.dtTypeString) & ") THEN FI.PaidAmt ELSE 0 END) AS FIPAIDYR, " & ControlChars.CrLf
                sqlStatement = sqlStatement & _
                               "       SUM(CASE WHEN (FI.PaidDate BETWEEN " & SQL_Format(CStr(mMonthStartDate), DataTypeEnum.dtTypeString) & _
                                " AND " & SQL_Format(CStr(mMonthEndDate), DataTypeEnum.dtTypeString) & ") THEN FI.PaidAmt ELSE 0 END) AS FIPAIDMO, " & ControlChars.CrLf
                ' Rejection totals add the presentment amount, not the paid amount, and are keyed
                ' on the latest rejection date from the joined subquery.
                sqlStatement = sqlStatement & _
                                "       SUM(CASE WHEN (FIR.RejectionDate BETWEEN " & SQL_Format(FiscalJulyStartDate, DataTypeEnum.dtTypeString) & _
                                " AND " & SQL_Format(FiscalYearEndDate, DataTypeEnum.dtTypeString) & ") THEN FI.PresentmentAmt ELSE 0 END) AS FIRJCTYR, " & ControlChars.CrLf
                sqlStatement = sqlStatement & _
                          "       SUM(CASE WHEN (FIR.RejectionDate BETWEEN " & SQL_Format(CStr(mMonthStartDate), DataTypeEnum.dtTypeString) & _
                           " AND " & SQL_Format(CStr(mMonthEndDate), DataTypeEnum.dtTypeString) & ") THEN FI.PresentmentAmt ELSE 0 END) AS FIRJCTMO " & ControlChars.CrLf

                sqlStatement = sqlStatement & "  FROM " & DBQualifier & "FoodInstrument FI " & ControlChars.CrLf
                ' The LEFT JOIN keeps instruments with no rejection; their RejectionDate is
                ' NULL, so the rejection CASEs add 0 for them. An instrument with several
                ' rejection rows appears once, with its latest rejection date.
                sqlStatement = sqlStatement & "  LEFT OUTER JOIN (SELECT FOODINSTRUMENTID, MAX(RejectionDate) AS RejectionDate FROM " & DBQualifier & "FoodInstrumentRejection GROUP BY FOODINSTRUMENTID) FIR ON FI.FoodInstrumentID = FIR. FOODINSTRUMENTID" & ControlChars.CrLf
                sqlStatement = sqlStatement & "  -- , " & DBQualifier & "FoodInstrumentRejection FIR " & ControlChars.CrLf
                ' The "--" turns the rest of this line into a SQL comment, so the active filter is
                ' the PaidDate range on the next line.
                sqlStatement = sqlStatement & " WHERE --FI.FoodInstrumentID = FIR. FOODINSTRUMENTID AND " & ControlChars.CrLf
                sqlStatement = sqlStatement & "       FI.PaidDate BETWEEN " & SQL_Format(FiscalJulyStartDate, DataTypeEnum.dtTypeString) & _
                         " AND " & SQL_Format(FiscalYearEndDate, DataTypeEnum.dtTypeString) & " " & ControlChars.CrLf

                ' One result row per vendor, sorted by vendor ID, so the scratch rows are inserted
                ' in that order.
                sqlStatement = sqlStatement & "GROUP BY VendorID " & ControlChars.CrLf
                sqlStatement = sqlStatement & "ORDER BY VendorID"


                Dset = New DataSet
                Dset = DBHelper.ExecuteDataSet(sqlStatement)

                If Dset.Tables(0).Rows.Count > 0 Then

                    Dim dt As DataRow

                    ' Each vendor's totals row stays reachable through Dset.Tables(0).Rows(i)
                    ' inside the inner loop after dt is cleared.
                    For i As Integer = 0 To Dset.Tables(0).Rows.Count - 1
                        dt = Dset.Tables(0).Rows(i)

                        Dim sqlStatement2 As String
                        Dim dt2 As DataRow


                        ' The dates are converted with style 101 to mm/dd/yyyy text before they
                        ' reach InsertFormattedDate.
                        sqlStatement2 = "SELECT " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.TradeName, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.PhysicalAddress1, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.PhysicalAddress2, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.PhysicalCity, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.PHYSICALSTATECD, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       V.PHYSICALZIPCODE, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       CONVERT(VARCHAR, V.DateInitContract, 101) AS DateInitContract, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       CONVERT(VARCHAR, V.ReinstateDate, 101) AS ReinstateDate, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       CONVERT(VARCHAR, SH.DateOfChange, 101) AS DATEOFCHANGE " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       --MAX(CASE WHEN (SH.DateOfChange <= " & SQL_Format(CStr(mMonthEndDate), DataTypeEnum.dtTypeString) & " AND SH.Status = " & SQL_Format("4", DataTypeEnum.dtTypeString) & ") THEN SH.DateOfChange ELSE '' END) AS DATEOFCHANGE " & ControlChars.CrLf

                        sqlStatement2 = sqlStatement2 & "  FROM " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       " & DBQualifier & "v_Vendor V " & ControlChars.CrLf
                        ' The inner join keeps only each vendor's latest status change. A vendor
                        ' with no status history returns no row and is left out of the report.
                        ' Several changes sharing the latest date return several rows, and each is
                        ' inserted.
                        sqlStatement2 = sqlStatement2 & " INNER JOIN " & DBQualifier & "StatusHistory SH ON V.VendorID = SH.VendorID AND SH.DateOfChange = (SELECT MAX(DateOfChange) FROM " & DBQualifier & "StatusHistory WHERE V.VendorID= VendorID)" & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "       --" & DBQualifier & "StatusHistory SH, " & ControlChars.CrLf

                        sqlStatement2 = sqlStatement2 & " WHERE V.VendorID = " & SQL_Format(CStr(dt("VendorID")), DataTypeEnum.dtTypeString) & " " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & " /*  AND V.VendorID = SH.VendorID" & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "GROUP BY " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.TradeName, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.PhysicalAddress1, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.PhysicalAddress2, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.PhysicalCity, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.PHYSICALSTATECD, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.PHYSICALZIPCODE, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.DateInitContract, " & ControlChars.CrLf
                        sqlStatement2 = sqlStatement2 & "         V.ReinstateDate */"
                        dt = Nothing
                        Dim Dset2 As New DataSet

                        Dset2 = DBHelper.ExecuteDataSet(sqlStatement2)

                        ' When the vendor lookup finds nothing, for example for the '000000'
                        ' group, that vendor's totals are dropped.
                        If Dset2.Tables(0).Rows.Count > 0 Then

                            For j As Integer = 0 To Dset2.Tables(0).Rows.Count - 1
                                dt2 = Dset2.Tables(0).Rows(j)
                                Dim InsStatement As String

                                ' Processed equals paid plus rejected. Month paid 120.50 and month
                                ' rejected 30.00 give 150.50 in CurMoDollarsProcessed; the same
                                ' rule for the fiscal totals gives FisYrDollarsProcessed.
                                Dim dmd As Decimal = CDec(Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIPAIDYR"), 5) + Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIRJCTYR"), 5))
                                Dim dollparc As Decimal = CDec(Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIPAIDMO"), 5) + Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIRJCTMO"), 5))


                                ' The column list uses literal names, and the VALUES below must
                                ' stay in the same order.
                                InsStatement = "INSERT INTO " & DBQualifier & mTempTable & " ("
                                InsStatement = InsStatement & "VendorID, "
                                InsStatement = InsStatement & "TradeName, "
                                InsStatement = InsStatement & "PhysicalAddress1, "
                                InsStatement = InsStatement & "PhysicalAddress2, "
                                InsStatement = InsStatement & "PhysicalCity, "
                                InsStatement = InsStatement & "PhysicalState, "
                                InsStatement = InsStatement & "PhysicalZip, "
                                InsStatement = InsStatement & "OnSystemSinceDate, "
                                InsStatement = InsStatement & "TermDate, "
                                InsStatement = InsStatement & "ReinstatementDate, "
                                InsStatement = InsStatement & "FIRdmd, "
                                InsStatement = InsStatement & "CurMoDollarsProcessed, "
                                InsStatement = InsStatement & "CurMoDollarsPaid, "
                                InsStatement = InsStatement & "CurMoDollarsRejected, "
                                InsStatement = InsStatement & "FisYrDollarsProcessed, "
                                InsStatement = InsStatement & "FisYrDollarsPaid, "
                                InsStatement = InsStatement & "FisYrDollarsRejected)"
                                InsStatement = InsStatement & "VALUES ("

                                ' The vendor ID comes from the totals row; the descriptive fields
                                ' come from the vendor lookup row.
                                InsStatement = InsStatement & SQL_Format(IsItNull(Dset.Tables(0).Rows(i)("VendorID")), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorTradeName)), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorPhysicalAddress1)), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorPhysicalAddress2)), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorPhysicalCity)), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorPhysicalState)), DataTypeEnum.dtTypeString) & ", "
                                InsStatement = InsStatement & SQL_Format(IsItNull(dt2(TableVendorPhysicalZip)), DataTypeEnum.dtTypeString) & ", "

                                ' The contract start date fills OnSystemSinceDate, and the latest
                                ' status change date fills TermDate whatever that status is.
                                InsStatement = InsStatement & InsertFormattedDate(dt2(TableVendorDateInitContract)) & ", "
                                InsStatement = InsStatement & InsertFormattedDate(dt2(TABLESTATUSHISTORYDATEOFCHANGE)) & ", "
                                InsStatement = InsStatement & InsertFormattedDate(dt2(TableVendorReinstateDate)) & ", "

                                ' FIRdmd receives the paid-instrument count rather than a dollar
                                ' figure.
                                InsStatement = InsStatement & Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FICOUNTYR"), 2) & ", "

                                ' The money values run in column order: month processed, paid,
                                ' rejected, then fiscal-year processed, paid, rejected.
                                InsStatement = InsStatement & Convert_DB_Field_Number(dollparc, 5) & ", "

                                InsStatement = InsStatement & Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIPAIDMO"), 5) & ", "
                                InsStatement = InsStatement & Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIRJCTMO"), 5) & ", "

                                InsStatement = InsStatement & Convert_DB_Field_Number(dmd, 5) & ", "

                                InsStatement = InsStatement & Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIPAIDYR"), 5) & ", "
                                InsStatement = InsStatement & Convert_DB_Field_Number(Dset.Tables(0).Rows(i)("FIRJCTYR"), 5) & ") "

                                DBHelper.ExecuteNonQuery(InsStatement)
                                dt2 = Nothing
                            Next

                            Dset2.Dispose()
                        End If
                    Next

                End If

            End If
        Catch ex As Exception
            Throw ex
        Finally
            Dset.Dispose()
            ' Inside a caller's transaction the connection stays open so that the transaction can
            ' continue; otherwise it is closed here.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The array holds exactly three parameters. The names are the keys the report receives, and
    ''' the heading must already be set by GetReportData.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()

        Dim rp As New ReportParameter
        Dim rParms As ReportParameter() = _
              DirectCast(Array.CreateInstance(rp.GetType, 3), ReportParameter())
        'Create the report parameters
        rParms(0) = New ReportParameter
        rParms(0).Name = "RPTHEADING"
        rParms(0).Value = mReportHeading

        rParms(1) = New ReportParameter
        rParms(1).Name = "FiscalPeriod"
        rParms(1).Value = mSelectedYearMonth

        rParms(2) = New ReportParameter
        rParms(2).Name = "USERNAME"
        rParms(2).Value = mStaffMember

        Return rParms

    End Function

    Private Function GetDataset() As DataSet
        Try

            Dim tempDataSet As DataSet
            Dim col As DataColumn
            Dim newRow As DataRow

            'Retrieve all the records from the temp table
            tempDataSet = DBHelper.ExecuteDataSet("select * from " & DBQualifier & mTempTable)


            'Table name must be the same name as the report data file to prevent Crystal error at runtime
            tempDataSet.Tables(0).TableName = "VENDORACTIVITYSUMMARY"

            ' Output table built column by column with explicit types and lengths. Its name
            ' matches the report data file, as the existing note requires.
            Dim outputDataSet As New DataSet
            Dim dt As New DataTable

            'Table name must be the same name as the report data file to prevent Crystal error at runtime
            dt.TableName = "VENDORACTIVITYSUMMARY"

            col = New DataColumn
            col.ColumnName = "VendorID"
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 6
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TableVendorTradeName
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TableVendorPhysicalAddress1
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TableVendorPhysicalAddress2
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 50
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TableVendorPhysicalCity
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 30
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLESTATEcd
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 2
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLEZIPCODE
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 9
            dt.Columns.Add(col)

            ' These columns are DateTime, so the date text read from the scratch table is
            ' converted when each row is assigned. DBNull stays null.
            col = New DataColumn
            col.ColumnName = TEMPTABLEONSYSTEMSINCEDATE
            col.DataType = Type.GetType("System.DateTime")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLETERMDATE
            col.DataType = Type.GetType("System.DateTime")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLEREINSTATEMENTDATE
            col.DataType = Type.GetType("System.DateTime")
            dt.Columns.Add(col)

            ' The staged count is converted to Int32 when rows are copied.
            col = New DataColumn
            col.ColumnName = TEMPTABLEFIRDMD
            col.DataType = Type.GetType("System.Int32")
            dt.Columns.Add(col)

            col = New DataColumn
            col.MaxLength = 15
            col.ColumnName = TEMPTABLECURMODOLLARSPROCESSED
            col.DataType = Type.GetType("System.String")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLECURMODOLLARSPAID
            col.MaxLength = 15
            col.DataType = Type.GetType("System.String")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLECURMODOLLARSREJECTED
            col.DataType = Type.GetType("System.String")
            col.MaxLength = 15
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLEFISYRDOLLARSPROCESSED
            col.MaxLength = 15
            col.DataType = Type.GetType("System.String")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLEFISYRDOLLARSPAID
            col.MaxLength = 15
            col.DataType = Type.GetType("System.String")
            dt.Columns.Add(col)

            col = New DataColumn
            col.ColumnName = TEMPTABLEFISYRDOLLARSREJECTED
            col.MaxLength = 15
            col.DataType = Type.GetType("System.String")
            dt.Columns.Add(col)

            ' Copies every scratch row into the typed table. Columns are read and written by name,
            ' but the loop count comes from the scratch table, so the typed table needs at least
            ' as many columns as the scratch table.
            For Each workrow As DataRow In tempDataSet.Tables(0).Rows
                newRow = dt.NewRow()
                For i As Integer = 0 To tempDataSet.Tables(0).Columns.Count - 1
                    newRow(dt.Columns(i).ColumnName) = workrow(dt.Columns(i).ColumnName)
                Next
                dt.Rows.Add(newRow)

            Next
            outputDataSet.Tables.Add(dt)
            GetDataset = outputDataSet
        Catch ex As Exception
            Throw ex
        Finally
            ' This closes the connection the same way InsertRecords does, leaving it open inside a
            ' transaction.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ' Format the Date as MM/dd/yyyy 
    Private Function InsertFormattedDate(ByVal InputString As Object) As String


        ' DBNull, empty text, and "1/1/1900" or "01/01/1900" after trimming are written as NULL.
        ' The vendor query's style-101 conversion would render a 1900-01-01 value as "01/01/1900".
        Try
            ' DBNull, empty text and the text "1/1/1900" or "01/01/1900" are all written as SQL
            ' NULL, not as a date.
            If InputString Is DBNull.Value Then Return "NULL"
            If CStr(InputString) = String.Empty Then Return "NULL"
            If Trim(CStr(InputString)) = "1/1/1900" OrElse Trim(CStr(InputString)) = "01/01/1900" Then Return "NULL"

            Dim DateValue As Date

            ' The implicit string-to-Date conversion follows the current culture. Text it cannot
            ' parse throws, and the Catch rethrows the exception, so the whole insert and report
            ' fail.
            DateValue = Trim(CStr(InputString))
            Return SQL_Format(Format(DateValue, StandardDateFormat), DataTypeEnum.dtTypeDate)
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

End Class
