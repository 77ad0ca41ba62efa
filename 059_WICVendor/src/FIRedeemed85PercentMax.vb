' Builds the data for a one-month report of food instruments paid at or above 85 percent of the
' maximum price for their type and peer group. GetReportData first sets the month's start and end
' dates. It then gets a temporary table name, creates the table from the statement built by
' BuildTempTable and fills it with InsertRecords. For a high-risk batch run with IsHighRisk set,
' it also flags matching vendors in VendorHighRisk. It then attaches the report parameters and a
' DataSet copied from the temp table to the returned ReportData. Every step shares the table named
' in mTempTable, and the Finally block drops that table, so all reads of it must happen inside
' GetReportData.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

''' <summary>
''' Class for obtaining data for Food Instruments redeemed within 85% of the maximum allowed.
''' </summary>
Public Class FIRedeemed85PercentMax
    Inherits VendorReportingBase


#Region "Class level fields and variables"

    Private SelectedCCYYMM As String
    Private Printer As String
    Private ReportDestination As Integer
    Private ReportLocation As String
    Private mReportName As String
    ''' <summary>
    ''' Filled with the parameters and the dataset in GetReportData and then returned. Because it is
    ''' a field, a second call on the same instance works on the same object.
    ''' </summary>
    Private mReportData As New WIC.Reporting.ReportData
    ''' <summary>
    ''' Temporary table name taken from SystemManager on each GetReportData call. BuildTempTable,
    ''' InsertRecords, UpdateVendorHighRisk and GetDataset all work on this table, and GetReportData
    ''' drops it in its Finally block.
    ''' </summary>
    Private mTempTable As String

    'Indicator to denote if invoked from High Risk processing.
    Private mIsHighRisk As Boolean
    Const ReportName As String = "FIRdmdWithin85pctMaxAllowed.rpt"
#End Region

#Region "Properties"

    ''' <summary>
    ''' Takes effect only when InvokedFrom is HighRiskBatch; in that case True makes GetReportData
    ''' set the flag in VendorHighRisk.
    ''' </summary>
    Public Property IsHighRisk() As Boolean
        Get
            Return mIsHighRisk
        End Get
        Set(ByVal Value As Boolean)
            mIsHighRisk = Value
        End Set
    End Property

#End Region

#Region "Report generation logic"

    ''' <summary>
    ''' Gets report data.
    ''' </summary>
    ''' <returns></returns>
    ''' <revisions>
    ''' 070
    '''     Description : Implemented change in core vendor reporting base class to 
    '''                   handle Dates.
    ''' </revisions>
    Public Function GetReportData() As WIC.Reporting.ReportData
        ' The steps run in a fixed order. Dates come first because InsertRecords filters on
        ' mMonthStartDate and mMonthEndDate, followed by table creation, inserts, the optional
        ' high-risk update, parameters and the dataset. Any exception is rethrown after the
        ' Finally block has run.
        Dim pc As ProcessControl
        Dim SysMng As WIC.Utilities.SystemManager
        Try
            ' Initialize data access
            pc = New ProcessControl
            SysMng = New SystemManager

            ' Get the current month end date and year month from the process control table
            pc = SysMng.GetProcessControlInformation()

            ' Set the dates based on whether the report was invoked from high-risk processing or not.
            If mInvokedFrom = InvokedFromTypeEnum.HighRiskBatch Then
                mMonthEndDate = pc.CurrentMonthEndDate
                mMonthStartDate = WIC.Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mMonthEndDate))
                SelectedYearMonth = pc.CurrentMonthEndDateYYYYMM
            Else
                Me.BuildDates()
            End If

            ' Temp table for this specific report
            mTempTable = SysMng.GetTempTableName

            ' The table must exist before InsertRecords runs. Its INSERT names no columns, so it
            ' depends on the column order built by BuildTempTable.
            CreateTable(BuildTempTable)
            InsertRecords()

            ' Update vendor high risk table to denote child vendors in parent-child relationship processing.
            If (Me.InvokedFrom = WIC.Common.InvokedFromTypeEnum.HighRiskBatch And Me.IsHighRisk = True) Then
                ' Runs after InsertRecords because it reads the type-1 rows of the temp table, and
                ' before the Finally block drops that table.
                UpdateVendorHighRisk()
            End If

            ' Create Parameters
            ReportHeading = LocalCache.BusinessRules.GetReportHeading
            mReportData.SetReportParameters(CreateReportParameters())

            ' Assign data
            mReportData.SetReportData(GetDataset())

            Return mReportData

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and on failure alike, so the temp table cannot be read after
            ' GetReportData returns.
            DropTable(mTempTable)
            SysMng = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the CREATE TABLE statement. Its 16 columns, in this order, must match both SELECT
    ''' lists in InsertRecords and the column names that GetDataset copies.
    ''' </summary>
    Private Function BuildTempTable() As String
        Try
            Dim SqlSt As String = "CREATE TABLE " & Me.DBQualifier & Me.mTempTable & " ( "
            ' RowType holds '1' for a vendor detail row and '2' for a peer group total row.
            SqlSt &= VendorReportingBase.TEMPTABLEROWTYPE & Space(1) & "VARCHAR (1), "
            SqlSt &= "PeerGroup" & Space(1) & "VARCHAR (3), "
            SqlSt &= VendorReportingBase.TEMPTABLEPEERGROUPDESC & Space(1) & "VARCHAR (50), "
            SqlSt &= "VendorID" & Space(1) & "VARCHAR (6), "
            SqlSt &= VendorReportingBase.TableVendorTradeName & Space(1) & "VARCHAR (50), "
            SqlSt &= Me.TableVendorPhysicalAddress1 & Space(1) & "VARCHAR (50), "
            SqlSt &= Me.TableVendorPhysicalAddress2 & Space(1) & "VARCHAR(50), "
            SqlSt &= Me.TableVendorPhysicalCity & Space(1) & "VARCHAR(30), "
            SqlSt &= VendorReportingBase.TEMPTABLESTATEcd & Space(1) & "VARCHAR(2), "
            SqlSt &= VendorReportingBase.TEMPTABLEZIPCODE & Space(1) & "VARCHAR (9), "
            ' The four banded counts sit between the vendor total and the peer group total, and
            ' InsertRecords fills them in exactly this order.
            SqlSt &= VendorReportingBase.TEMPTABLETOTALFIRDMD & Space(1) & "INTEGER, "
            SqlSt &= VendorReportingBase.TEMPTABLENUMBERFISBELOW90 & Space(1) & "INTEGER, "
            SqlSt &= VendorReportingBase.TEMPTABLENUMBERFISBELOW95 & Space(1) & "INTEGER, "
            SqlSt &= VendorReportingBase.TEMPTABLENUMBERFISBELOW100 & Space(1) & "INTEGER, "
            SqlSt &= VendorReportingBase.TEMPTABLENUMBERFISOVER100 & Space(1) & "INTEGER, "
            SqlSt &= VendorReportingBase.TEMPTABLEPEERGROUPTOTALFIRDMD & Space(1) & "INTEGER ) "
            BuildTempTable = SqlSt
        Catch ex As Exception
            Throw
        End Try

    End Function


    ''' <summary>
    ''' Fills the temp table with one INSERT that unions two kinds of row. A type-1 row is written
    ''' per peer group and vendor with any instrument paid at 85 percent or more of the price. A
    ''' type-2 row is written per peer group with the count of all instruments paid in the month.
    ''' </summary>
    Private Sub InsertRecords()
        Try

            ' Not interested if these values come in empty.
            If (Len(mTempTable) > 0) And (SelectedYearMonth <> String.Empty) Then

                ' INSERT detail rows.
                Dim SqlSt As String
                ' Reached only when there is a table name and a selected month. Otherwise nothing
                ' is inserted and GetDataset returns an empty table.
                SqlSt = "INSERT INTO " & mTempTable & vbCrLf
                SqlSt += "SELECT" & vbCrLf
                SqlSt += "'1'" & vbCrLf
                SqlSt += ", P." & PeerGroupTblPeerGroup & vbCrLf
                SqlSt += ", P." & PeerGroupTblDescription & " AS " & VendorReportingBase.TEMPTABLEPEERGROUPDESC & vbCrLf
                SqlSt += ", V." & VendorReportingBase.TableVendorID & ", V." & VendorReportingBase.TableVendorTradeName & vbCrLf
                SqlSt += ", V." & Me.TableVendorPhysicalAddress1 & ", V." & Me.TableVendorPhysicalAddress2 & vbCrLf
                SqlSt += ", V." & Me.TableVendorPhysicalCity & ", V." & Me.TableVendorPhysicalStateCd & " AS " & VendorReportingBase.TEMPTABLESTATEcd & vbCrLf
                SqlSt += ", V." & Me.TableVendorPhysicalZipcd & vbCrLf
                SqlSt += ", TOT." & VendorReportingBase.TEMPTABLETOTALFIRDMD & vbCrLf
                SqlSt += ", TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW90 & vbCrLf
                SqlSt += ", TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW95 & vbCrLf
                SqlSt += ", TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW100 & vbCrLf
                SqlSt += ", TOT." & VendorReportingBase.TEMPTABLENUMBERFISOVER100 & vbCrLf
                ' Detail rows carry 0 in the peer group total column, because only type-2 rows
                ' fill it.
                SqlSt += ",0 AS " & VendorReportingBase.TEMPTABLEPEERGROUPTOTALFIRDMD & vbCrLf
                SqlSt += "FROM" & vbCrLf

                ' Subquery TOT counts, per vendor and peer group, every paid instrument in the
                ' month and how many of them fall into each price band.
                SqlSt += "(SELECT FI." & VendorReportingBase.FoodInstTblVendorID & vbCrLf
                SqlSt += ", FI." & VendorReportingBase.FoodInstTblPeerGroup & vbCrLf
                SqlSt += ", COUNT(*) AS " & VendorReportingBase.TEMPTABLETOTALFIRDMD & vbCrLf
                ' Bands for a price of 10.00: over 100 percent is a payment above 10.00; 95 to 100
                ' is 9.50 through 10.00 inclusive; 90 to 95 is 9.00 up to but not including 9.50;
                ' 85 to 90 is 8.50 up to but not including 9.00. A payment of 8.40 falls in no
                ' band but still counts in the total.
                SqlSt += ", SUM(CASE WHEN (FI." & FoodInstTblPaidAmt & " > FP." & FoodInstTypeTblPrice & ") THEN 1 ELSE 0 END) AS " & VendorReportingBase.TEMPTABLENUMBERFISOVER100 & vbCrLf

                SqlSt += ", SUM(CASE WHEN ((FI." & FoodInstTblPaidAmt & " >= (FP." & FoodInstTypeTblPrice & " * .95) " & vbCrLf
                SqlSt += "                  AND FI." & FoodInstTblPaidAmt & " <= FP." & FoodInstTypeTblPrice & ")) THEN 1 ELSE 0 END) AS " & VendorReportingBase.TEMPTABLENUMBERFISBELOW100 & vbCrLf

                SqlSt += ", SUM(CASE WHEN ((FI." & FoodInstTblPaidAmt & " >= (FP." & FoodInstTypeTblPrice & " * .90) " & vbCrLf
                SqlSt += "                  AND FI." & FoodInstTblPaidAmt & " < (FP." & FoodInstTypeTblPrice & " * .95))) THEN 1 ELSE 0 END) AS " & VendorReportingBase.TEMPTABLENUMBERFISBELOW95 & vbCrLf

                SqlSt += ", SUM(CASE WHEN ((FI." & FoodInstTblPaidAmt & " >= (FP." & FoodInstTypeTblPrice & " * .85) " & vbCrLf
                SqlSt += "                  AND FI." & FoodInstTblPaidAmt & " < (FP." & FoodInstTypeTblPrice & " * .90))) THEN 1 ELSE 0 END) AS " & VendorReportingBase.TEMPTABLENUMBERFISBELOW90 & vbCrLf
                SqlSt += "FROM FoodInstrument FI" & vbCrLf
                ' The inner join on type and peer group drops instruments that have no price row,
                ' so they count neither in the total nor in any band.
                SqlSt += " JOIN  PeerGroupFoodInstTypePrice FP ON "
                SqlSt += "  FI." & VendorReportingBase.FoodInstTblFoodInstType & " = FP." & VendorReportingBase.FoodInstTypeTblFoodInstType
                SqlSt += "  AND FI.PEERGROUP =FP.PEERGROUP " & vbCrLf


                SqlSt += "WHERE" & vbCrLf
                ' Casting the paid date to Date makes the range cover the whole last day,
                ' including payments with a time after midnight.
                SqlSt += "CAST(FI." & VendorReportingBase.FoodInstTblPaidDate & " AS Date) BETWEEN '" & Format(mMonthStartDate, StandardDateFormat) & "' AND '" & Format(mMonthEndDate, StandardDateFormat) & "'" & vbCrLf
                SqlSt += "AND FI." & VendorReportingBase.FoodInstTblFoodInstType & " = FP." & VendorReportingBase.FoodInstTblFoodInstType & vbCrLf
                SqlSt += "AND FI." & VendorReportingBase.FoodInstTblPaidAmt & " IS NOT NULL " & vbCrLf
                ' Keeps only instrument types with at least one distribution item whose
                ' BaseFoodCategoryID is not 'L'. The type-2 query applies the same filter, so both
                ' kinds of row count the same set of instruments.
                SqlSt += " AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & vbCrLf


                SqlSt += "GROUP BY " & vbCrLf
                SqlSt += " FI." & FoodInstTblPeerGroup & vbCrLf
                SqlSt += ", FI." & Me.FoodInstTblVendorID & vbCrLf
                SqlSt += ") TOT" & vbCrLf

                SqlSt += " JOIN v_Vendor  V ON V." & VendorReportingBase.TableVendorID & " = TOT." & VendorReportingBase.FoodInstTblVendorID & vbCrLf
                SqlSt += " JOIN PEERGROUP P ON "
                SqlSt += " P." & PeerGroupTblPeerGroup & " = TOT." & VendorReportingBase.FoodInstTblPeerGroup & vbCrLf
                ' Keeps only vendor and peer group pairs with at least one instrument in some
                ' band, meaning one paid at 85 percent of the price or more.
                SqlSt += "Where (TOT." & VendorReportingBase.TEMPTABLENUMBERFISOVER100 & " + "
                SqlSt += "TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW100 & " + TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW95 & "+" & vbCrLf
                SqlSt += "     TOT." & VendorReportingBase.TEMPTABLENUMBERFISBELOW90 & ") > 0" & vbCrLf

                ' Union
                SqlSt += "UNION ALL" & vbCrLf

                ' Total Records at the Peer Group Level for all vendors.
                SqlSt += "SELECT" & vbCrLf
                ' In a type-2 row, seven NULL vendor fields and five zero counts keep the
                ' 16-column layout, and the count goes into the peer group total column.
                SqlSt += "'2'" & vbCrLf
                SqlSt += ", P." & PeerGroupTblPeerGroup & vbCrLf
                SqlSt += ", P." & PeerGroupTblDescription & " AS " & VendorReportingBase.TEMPTABLEPEERGROUPDESC & vbCrLf
                SqlSt += ",NULL, NULL, NULL, NULL, NULL, NULL, NULL," & vbCrLf
                SqlSt += "0, 0, 0, 0, 0, " & vbCrLf
                ' Counts every instrument in the peer group under the same date, amount, price-row
                ' and type filters, across all vendors and whatever percentage was paid.
                SqlSt += "COUNT(*) AS " & VendorReportingBase.TEMPTABLEPEERGROUPTOTALFIRDMD & vbCrLf
                SqlSt += "FROM " & vbCrLf
                SqlSt += "FoodInstrument FI " & vbCrLf
                SqlSt += " JOIN PEERGROUP P ON "
                SqlSt += " FI." & FoodInstTblPeerGroup & " = P." & PeerGroupTblPeerGroup & vbCrLf
                SqlSt += " JOIN  PEERGROUPFOODINSTTYPEPRICE as pgfi ON "
                SqlSt += "fi.FOODINSTRUMENTTYPE = pgfi.FOODINSTRUMENTTYPE and "
                SqlSt += "fi.PEERGROUP = pgfi.PEERGROUP" & vbCrLf

                SqlSt += "WHERE" & vbCrLf
                SqlSt += "CAST (FI." & VendorReportingBase.FoodInstTblPaidDate & " AS DAte) BETWEEN '" & Format(mMonthStartDate, StandardDateFormat) & "' AND '" & Format(mMonthEndDate, StandardDateFormat) & "'" & vbCrLf
                SqlSt += "AND FI." & VendorReportingBase.FoodInstTblPaidAmt & " IS NOT NULL " & vbCrLf
                SqlSt += " AND FI.FoodInstrumentType in ( select FoodInstrumentType from FoodInstrumentTypeItem WHERE FoodInstrumentTypeItem.DISTRIBUTIONITEMID in (select DISTRIBUTIONITEMID From FoodDistributionItem Where BaseFoodCategoryID <> 'L') ) " & vbCrLf
                SqlSt += "GROUP BY " & vbCrLf

                SqlSt += " P." & PeerGroupTblPeerGroup & ", P." & PeerGroupTblDescription & vbCrLf
                DBHelper.ExecuteNonQuery(SqlSt)
            End If

        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets Within85Percent to 'Y' on the selected month's VendorHighRisk rows whose vendor has a
    ''' type-1 row in the temp table. Rows without a match keep their current value, and a vendor
    ''' listed under several peer groups is still updated once per row.
    ''' </summary>
    Private Sub UpdateVendorHighRisk()

        Try
            Dim SqlSt As String

            SqlSt = "UPDATE " & DBQualifier & "VendorHighRisk" & vbCrLf
            SqlSt += "SET    Within85Percent = 'Y'" & vbCrLf
            SqlSt += "WHERE  EXISTS(SELECT 1" & vbCrLf
            SqlSt += "              FROM   " & DBQualifier & mTempTable & " T" & vbCrLf
            SqlSt += "              WHERE  T.RowType = '1'" & vbCrLf
            SqlSt += "              AND    T.VendorID = VendorHighRisk.VendorID" & vbCrLf
            ' The month test sits inside EXISTS but refers only to the outer row, so it limits the
            ' update to SelectedYearMonth.
            SqlSt += "              AND    VendorHighRisk.HighRiskMonth = '" & Me.SelectedYearMonth & "')" & vbCrLf

            DBHelper.ExecuteNonQuery(SqlSt)

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the three parameters the report reads: the heading, the fiscal period taken from the
    ''' selected year-month, and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As WIC.Reporting.ReportParameter()
        Dim reportParam As New WIC.Reporting.ReportParameter
        Dim retParam() As WIC.Reporting.ReportParameter
        Try
            ' Create the array for 3 parameter values 
            retParam = Array.CreateInstance(reportParam.GetType, 3)

            retParam(0) = New WIC.Reporting.ReportParameter
            retParam(0).Name = "RPTHEADING"
            retParam(0).Value = Me.mReportHeading

            retParam(1) = New WIC.Reporting.ReportParameter
            retParam(1).Name = "FiscalPeriod"
            retParam(1).Value = Me.mSelectedYearMonth
            retParam(2) = New WIC.Reporting.ReportParameter
            retParam(2).Name = "USERNAME"
            ' A missing staff member is replaced by an empty string, so the USERNAME parameter is
            ' never Nothing.
            If (Me.mStaffMember Is Nothing) Then Me.mStaffMember = ""
            retParam(2).Value = Me.mStaffMember


        Catch ex As Exception
            Throw
        End Try

        Return retParam

    End Function

    ''' <summary>
    ''' Reads the temp table and copies it into a new DataSet. That DataSet holds a single table
    ''' named FIRDMDWITHIN85PCTMAXALLOWED, with typed columns that have the same names as the temp
    ''' table's columns.
    ''' </summary>
    Private Function GetDataset() As DataSet

        Try
            Dim ds As DataSet
            ' Peer groups sort numerically, so 2 comes before 10, and rows are then ordered by
            ' vendor ID within each peer group.
            Dim sq As String = "select * from " & Me.mTempTable & " order by cast(PeerGroup as int) asc, VendorId asc "
            ds = DBHelper.ExecuteDataSet(sq)

            ' Name the table since view name is not in the dataset
            ds.Tables(0).TableName = "FIRDMDWITHIN85PCTMAXALLOWED"

            Dim dsX As New DataSet
            Dim dt As New DataTable
            dt.TableName = "FIRDMDWITHIN85PCTMAXALLOWED"
            Dim dc As DataColumn
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLEROWTYPE
            dc.DataType = GetType(String)
            dc.MaxLength = 1
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = "PeerGroup"
            dc.DataType = GetType(String)
            ' MaxLength 3 matches the PeerGroup column of the temp table, so every value it holds
            ' can be copied into this table.
            dc.MaxLength = 3
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLEPEERGROUPDESC
            dc.DataType = GetType(String)
            dc.MaxLength = 50
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = "VendorID"
            dc.DataType = GetType(String)
            dc.MaxLength = 6
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TableVendorTradeName
            dc.DataType = GetType(String)
            dc.MaxLength = 50
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TableVendorPhysicalAddress1
            dc.DataType = GetType(String)
            dc.MaxLength = 50
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TableVendorPhysicalAddress2
            dc.DataType = GetType(String)
            dc.MaxLength = 50
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TableVendorPhysicalCity
            dc.DataType = GetType(String)
            dc.MaxLength = 30
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLESTATEcd
            dc.DataType = GetType(String)
            dc.MaxLength = 2
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLEZIPCODE
            dc.DataType = GetType(String)
            dc.MaxLength = 9
            dt.Columns.Add(dc)
            dc = New DataColumn
            ' The counts are Integer to match the INTEGER columns of the temp table.
            dc.ColumnName = VendorReportingBase.TEMPTABLETOTALFIRDMD
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLENUMBERFISBELOW90
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLENUMBERFISBELOW95
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLENUMBERFISBELOW100
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLENUMBERFISOVER100
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)
            dc = New DataColumn
            dc.ColumnName = VendorReportingBase.TEMPTABLEPEERGROUPTOTALFIRDMD
            dc.DataType = GetType(Integer)
            dt.Columns.Add(dc)

            Dim dr, drSource As DataRow
            Dim iLoop As Integer
            ' Values are copied by column name, so the target columns must keep the temp table's
            ' names. The inner loop runs over the source column count, which is 16 for both
            ' tables.
            For Each drSource In ds.Tables(0).Rows
                dr = dt.NewRow()
                For iLoop = 0 To ds.Tables(0).Columns.Count - 1
                    dr(dt.Columns(iLoop).ColumnName) = drSource(dt.Columns(iLoop).ColumnName)
                Next
                dt.Rows.Add(dr)
            Next
            dsX.Tables.Add(dt)

            GetDataset = dsX

        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed here only when no transaction is active.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

    End Function

#End Region

End Class
