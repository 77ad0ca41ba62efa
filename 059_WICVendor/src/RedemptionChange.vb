' Builds the parameters and data for a redemption change report, which compares each vendor's
' food-instrument redemptions per local agency in the report period with the same window three
' months earlier. GetReportData is the entry point: it can take the period from month-end
' processing, then calls SetReportParms and GetDataset, and each of these first reloads the
' redemption limit into a shared field. GetDataset reads the report's SQL text from the database,
' fills in its date and limit placeholders, and copies the result into a fixed twelve-column
' table. CreateTempTable, InsertRecords and DropTempTable create, fill and drop a database temp
' table with the same column order, and they share the temp table name field. After each query the
' connection is closed unless the helper is inside a transaction.
Imports System.text
Imports WIC.Reporting

Public Class RedemptionChange
    Inherits VendorReportingBase

    ' Private String variable to hold StartDate
    Private mStartDate As String

    ' Private String variable to hold EndDate
    Private mEndDate As String

    ' WIC_Maintenance.FNSMonthEnd
    Private mInvokedByMonthEnd As Boolean

    ' Name of the temp table where the ladata will be stored
    Private mTempTableName As String

    ' Object to hold report data,heading,parameters
    Private mReportData As ReportData = New ReportData

    'Variable to hold percentage for redemption limit
    Private mVendorRedemptionLimit As String

    'Constant for reporting query name
    Private Const QRY_LARGENBRFIRRDMDOUTSIDEAREA As String = "qryLargeNbrFIRdmdOutsideArea"

    'Constants for the Report RDL name and Table names used in the SP.
    Private Const msLRG_NBR_FI_RDMD_OUTSIDEAREA As String = "RedemptionChange.rpt"
    Private Const TableVendorLAAssociation As String = "VendorLAAssociation"

    'Constant for report TempTable fields
    Private Const TempTableSharedAgency As String = "SHAREDAGENCY"
    Private Const TempTableAgencyId As String = "AgencyID"
    Private Const TempTableAgencyName As String = "Name"
    Private Const TempTableLocalAgencyName As String = "LOCALAGENCY"
    Private Const TempTableQuantity As String = "Quantity"
    Private Const TempTableTotalQuantity As String = "TotalQuantity"
    Private Const TempTableVendorName As String = "VENDORNAME"
    Private Const TempTableNumberOffI As String = "NUMBEROFFI"
    Private Const TempTableNumberOffI3MonthPrior As String = "NUMBEROFFI_3_MONTH_PRIOR"
    Private Const TempTableDiffi As String = "DIFFFI"
    Private Const TempTableValueOffi As String = "VALUEOFFI"
    Private Const TempTableValueOffi3MonthPrior As String = "VALUEOFFI_3_MONTH_PRIOR"
    Private Const TempTableDiffiValue As String = "DIFFFIVALUE"
    Private Const TempTableLocalAgencyID As String = "LOCALAGENCYID"
    Private Const TempTableTradeName As String = "TRADENAME"
    Private Const FoodInstrumentSetId As String = "FOODINSTRUMENTSETID"
    Private Const TableStateBusinessRuleValue As String = "Value"
    Private Const TableStateBusinessRules As String = "STATEBUSINESSRULES"
    Private Const TABLESTATEBUSINESSRULESCATEGORYID As String = "CATEGORYID"

    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const FedFiscalYearParameter As String = "FiscalPeriod"
    Private Const PriorMonth As String = "PriorMonth"
    Private Const ReportMonth As String = "ReportMonth"
    Private Const RedemptionLimit As String = "RedemptionLimit"
    Private Const UserNameParameter As String = "USERNAME"
    ''' <summary>
    ''' Property to access STARTDATE
    ''' </summary>
    Public Property StartDate() As String
        Get
            StartDate = mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Property to access ENDDATE
    ''' </summary>
    Public Property EndDate() As String
        Get
            EndDate = mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Get Report Data for CLPMonthly Application
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetReportData() As ReportData
        Try
            ' The month-end values must be assigned before SetReportParms runs, because the
            ' parameters are worked out from StartDate.
            If mInvokedByMonthEnd = True Then
                ' End Date is the first of the month AFTER the report month
                mEndDate = mMonthEndDate
                ' The start date comes from the shared utility, using the process-control calendar
                ' month end and its year-month form.
                mStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.CalendarMonthEndDate, mProcessControl.CurrentMonthEndDateYYYYMM)
            End If

            ' Set Report Parameters
            mReportData.SetReportParameters(SetReportParms)

            ' Get dataset for the report
            mReportData.SetReportData(GetDataset())
            ' Return Report data which contains report data and report parameters
            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Insert records into temp table for Retailer Redemption Report
    ''' </summary>
    ''' <remarks></remarks>
    Private Function InsertRecords() As Integer
        Dim mySQLString As String
        Dim flp_ds As DataSet = New DataSet()
        Dim StartDate As String
        Dim EndDate As String
        Try
            GetVendorRedemptionLimit()
            ' DateAdd clamps to the end of a shorter month, so a start on the 31st of May shifts
            ' to the 28th or 29th of February. The parts are joined as M/D/YYYY with no zero
            ' padding.
            StartDate = Month(DateAdd("M", -3, mStartDate)) & "/" & Day(DateAdd("M", -3, Me.StartDate)) & "/" & Year(DateAdd("m", -3, Me.StartDate))
            EndDate = Month(DateAdd("M", -3, mEndDate)) & "/" & Day(DateAdd("M", -3, Me.EndDate)) & "/" & Year(DateAdd("m", -3, Me.EndDate))

            ' The INSERT has no column list, so the twelve SELECT columns must keep the same order
            ' as the columns in CreateTempTable: agency id, agency name, shared flag, vendor,
            ' vendor name, peer group, the two counts, the count change, the two values and the
            ' value change.
            mySQLString = "INSERT INTO " + DBQualifier + mTempTableName & vbCrLf
            mySQLString = mySQLString & "SELECT " & vbCrLf
            mySQLString = mySQLString & " NOOFFI_REPORT_MONTH.LOCALAGENCYID AS LOCALAGENCYID" & vbCrLf
            mySQLString = mySQLString & ",A.Name AS LOCALAGENCY" & vbCrLf
            mySQLString = mySQLString & ",SA.SHAREDAGENCY AS SHAREDAGENCY" & vbCrLf
            mySQLString = mySQLString & ",V.VendorID AS VendorID" & vbCrLf
            mySQLString = mySQLString & ",V.TRADENAME AS VENDORNAME" & vbCrLf
            mySQLString = mySQLString & ",NOOFFI_REPORT_MONTH.PeerGroup AS PeerGroup" & vbCrLf
            mySQLString = mySQLString & ",NOOFFI_REPORT_MONTH.NUMBEROFFI AS NUMBEROFFI" & vbCrLf
            mySQLString = mySQLString & ",NOOFFI_3_MONTH_PRIOR.NUMBEROFFI_3_MONTH_PRIOR AS NUMBEROFFI_3_MONTH_PRIOR" & vbCrLf
            ' COUNT gives integers, and the 1.0 factor forces decimal division. With 130
            ' instruments now against 100 before, integer division would give 1 and a change of 0,
            ' while this gives ((1.3 - 1) * 100) = 30.00.
            mySQLString = mySQLString & ",ROUND(((1.0*NOOFFI_REPORT_MONTH.NUMBEROFFI/NOOFFI_3_MONTH_PRIOR.NUMBEROFFI_3_MONTH_PRIOR)-1)*100,2) AS DIFFFI" & vbCrLf
            mySQLString = mySQLString & ",ROUND(NOOFFI_REPORT_MONTH.VALUEOFFI,2) AS VALUEOFFI" & vbCrLf
            mySQLString = mySQLString & ",ROUND(NOOFFI_3_MONTH_PRIOR.VALUEOFFI_3_MONTH_PRIOR,2) AS VALUEOFFI_3_MONTH_PRIOR" & vbCrLf
            ' PaidAmt sums are divided as they are. A prior value of 800 against 1000 now gives
            ' ((1000 / 800) - 1) * 100 = 25.00.
            mySQLString = mySQLString & ",ROUND(((NOOFFI_REPORT_MONTH.VALUEOFFI/NOOFFI_3_MONTH_PRIOR.VALUEOFFI_3_MONTH_PRIOR)-1)*100,2) AS DIFFFIVALUE" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & DBQualifier & "v_Vendor V," & vbCrLf
            mySQLString = mySQLString & DBQualifier & "Agency A," & vbCrLf
            mySQLString = mySQLString & "(SELECT " & vbCrLf
            mySQLString = mySQLString & "VendorID," & vbCrLf
            ' A vendor linked to two or more agencies is marked SHARED, and any other vendor gets
            ' a single space, which fits the VARCHAR(6) column.
            mySQLString = mySQLString & " CASE WHEN COUNT(AgencyID)>=2 THEN " & vbCrLf
            mySQLString = mySQLString & " 'SHARED' " & vbCrLf
            mySQLString = mySQLString & " ELSE ' ' END AS SHAREDAGENCY" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & DBQualifier & "VendorLAAssociation" & vbCrLf
            mySQLString = mySQLString & " GROUP BY " & vbCrLf
            mySQLString = mySQLString & "VendorID) SA ," & vbCrLf
            mySQLString = mySQLString & "(SELECT " & vbCrLf
            mySQLString = mySQLString & "VendorID AS VendorID," & vbCrLf
            mySQLString = mySQLString & "AgencyID AS LOCALAGENCYID," & vbCrLf
            mySQLString = mySQLString & "PeerGroup," & vbCrLf
            ' Groups instruments paid inside the report window by vendor, agency and peer group.
            ' BETWEEN includes both boundary dates.
            mySQLString = mySQLString & "COUNT(FoodInstrumentType) AS NUMBEROFFI," & vbCrLf
            mySQLString = mySQLString & "SUM(PaidAmt) AS VALUEOFFI" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & DBQualifier & "FoodInstrument X," & DBQualifier & "FOODINSTRUMENTSET FS " & vbCrLf
            mySQLString = mySQLString & " WHERE " & vbCrLf
            mySQLString = mySQLString & "FS.FOODINSTRUMENTSETID = X.FOODINSTRUMENTSETID and "
            mySQLString = mySQLString & "PaidDate BETWEEN '" & Me.StartDate & "' AND '" & Me.EndDate & "'" & vbCrLf
            mySQLString = mySQLString & " GROUP BY " & vbCrLf
            mySQLString = mySQLString & "VendorID," & vbCrLf
            mySQLString = mySQLString & "AgencyID," & vbCrLf
            mySQLString = mySQLString & "PeerGroup) NOOFFI_REPORT_MONTH," & vbCrLf
            mySQLString = mySQLString & "(SELECT " & vbCrLf
            mySQLString = mySQLString & "VendorID AS VendorID," & vbCrLf
            mySQLString = mySQLString & "AgencyID AS LOCALAGENCYID," & vbCrLf
            mySQLString = mySQLString & "PeerGroup AS PeerGroup," & vbCrLf
            mySQLString = mySQLString & "COUNT(FoodInstrumentType) AS NUMBEROFFI_3_MONTH_PRIOR," & vbCrLf
            mySQLString = mySQLString & "SUM(PaidAmt) AS VALUEOFFI_3_MONTH_PRIOR" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & DBQualifier & "FoodInstrument X," & DBQualifier & "FOODINSTRUMENTSET FS " & vbCrLf
            mySQLString = mySQLString & " WHERE " & vbCrLf
            mySQLString = mySQLString & "FS.FOODINSTRUMENTSETID = X.FOODINSTRUMENTSETID and "
            ' Uses the local StartDate and EndDate shifted back three months, not the properties,
            ' so this block covers the earlier window.
            mySQLString = mySQLString & "PaidDate BETWEEN '" & StartDate & "' AND '" & EndDate & "'" & vbCrLf
            mySQLString = mySQLString & " GROUP BY " & vbCrLf
            mySQLString = mySQLString & "VendorID," & vbCrLf
            mySQLString = mySQLString & "AgencyID," & vbCrLf
            mySQLString = mySQLString & "PeerGroup) NOOFFI_3_MONTH_PRIOR " & vbCrLf
            mySQLString = mySQLString & ", ( SELECT " & vbCrLf
            mySQLString = mySQLString & " V.VendorID" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & "v_Vendor V " & vbCrLf

            mySQLString = mySQLString & ",StatusHistory SH" & vbCrLf

            'Condition to pick up vendor with 'Status = Active/Temporary Active' for past 6 months and become 'Inactive / Suspended / Sanctioned' currently
            mySQLString = mySQLString & " WHERE " & vbCrLf
            mySQLString = mySQLString & " V.VendorID = SH.VendorID" & vbCrLf
            ' A vendor qualifies only if its contract began more than six months before the start
            ' date and it has a status 3 or 7 history entry dated before that same point.
            mySQLString = mySQLString & " AND V.DateInitContract < DateADD(month,-6,'" & Me.StartDate & "')" & vbCrLf
            mySQLString = mySQLString & " AND (SH.Status IN (3,7)" & vbCrLf
            mySQLString = mySQLString & " AND SH.DateOfChange < DateADD(month, -6,'" & Me.StartDate & "')) " & vbCrLf
            ' Also excludes any vendor with a status 4, 5 or 6 change between six months before
            ' the start date and the end date.
            mySQLString = mySQLString & " And Not Exists " & vbCrLf
            mySQLString = mySQLString & "(SELECT " & vbCrLf
            mySQLString = mySQLString & " V2.VendorID" & vbCrLf
            mySQLString = mySQLString & " FROM " & vbCrLf
            mySQLString = mySQLString & "v_Vendor V2 " & vbCrLf
            mySQLString = mySQLString & ",StatusHistory SH2" & vbCrLf
            mySQLString = mySQLString & " WHERE " & vbCrLf
            mySQLString = mySQLString & " V2.VendorID = SH2.VendorID AND V2.VendorID = V.VendorID" & vbCrLf
            mySQLString = mySQLString & " AND (SH2.Status IN (4,5,6)" & vbCrLf
            mySQLString = mySQLString & " AND SH2.DateOfChange BETWEEN DateADD(month, -6,'" & Me.StartDate & "') AND '" & Me.EndDate & "')))TV" & vbCrLf
            mySQLString = mySQLString & " WHERE " & vbCrLf
            ' Comma joins turn these WHERE conditions into inner joins, so a vendor and agency
            ' pair with no redemptions in either window gives no row.
            mySQLString = mySQLString & " TV.VendorID=V.VendorID" & vbCrLf
            mySQLString = mySQLString & " AND V.VendorID=NOOFFI_REPORT_MONTH.VendorID" & vbCrLf
            mySQLString = mySQLString & " AND A.AgencyID=NOOFFI_REPORT_MONTH.LOCALAGENCYID" & vbCrLf
            mySQLString = mySQLString & " AND NOOFFI_REPORT_MONTH.VendorID=SA.VendorID" & vbCrLf
            mySQLString = mySQLString & " AND NOOFFI_REPORT_MONTH.VendorID=NOOFFI_REPORT_MONTH.VendorID" & vbCrLf
            ' The two windows are matched on agency and vendor only, not on peer group.
            mySQLString = mySQLString & " AND NOOFFI_REPORT_MONTH.LOCALAGENCYID=NOOFFI_3_MONTH_PRIOR.LOCALAGENCYID" & vbCrLf
            mySQLString = mySQLString & " AND NOOFFI_REPORT_MONTH.VendorID=NOOFFI_3_MONTH_PRIOR.VendorID" & vbCrLf
            ' Both percentage changes must be strictly greater than the limit. With a limit of 25,
            ' a 30.00 count change passes, but a 25.00 value change fails the row.
            mySQLString = mySQLString & " AND ROUND(((1.0*NOOFFI_REPORT_MONTH.NUMBEROFFI/NOOFFI_3_MONTH_PRIOR.NUMBEROFFI_3_MONTH_PRIOR)-1)*100,2) > " & mVendorRedemptionLimit & vbCrLf
            mySQLString = mySQLString & " AND ROUND(((NOOFFI_REPORT_MONTH.VALUEOFFI/NOOFFI_3_MONTH_PRIOR.VALUEOFFI_3_MONTH_PRIOR)-1)*100,2) > " & mVendorRedemptionLimit & vbCrLf
            mySQLString = mySQLString & " ORDER BY " & vbCrLf
            mySQLString = mySQLString & " NOOFFI_REPORT_MONTH.LOCALAGENCYID," & vbCrLf
            mySQLString = mySQLString & " V.VendorID," & vbCrLf
            mySQLString = mySQLString & " NOOFFI_REPORT_MONTH.PeerGroup"


            ' The statement runs through the dataset call, and the rows land in the temp table on
            ' the server side.
            flp_ds = DBHelper.ExecuteDataSet(mySQLString)
        Catch ex As Exception
            Throw ex
        Finally
            ' Close the database connection if not part of a transaction.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' set Report parameters
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SetReportParms() As ReportParameter()
        Dim oReportParam As ReportParameter = New ReportParameter
        Try
            ' Reloads the limit so that the RedemptionLimit parameter matches the value the query
            ' uses.
            GetVendorRedemptionLimit()


            ' Allocate space for the report parameters
            Dim oReportParams() As ReportParameter = CType(Array.CreateInstance(oReportParam.GetType(), 6), ReportParameter())

            ' Report Heading
            oReportParams(0) = New ReportParameter
            oReportParams(0).Name = ReportHeadingParameter
            oReportParams(0).Value = mReportHeading

            ' Fiscal Year
            oReportParams(1) = New ReportParameter
            oReportParams(1).Name = FedFiscalYearParameter
            ' StartDate is converted from text to a date here. MonthName with False gives the full
            ' name, so a start in May of year Y reads "May Y".
            oReportParams(1).Value = MonthName(Month(StartDate), False) & " " & Year(StartDate)

            'ReportMonth
            oReportParams(2) = New ReportParameter
            oReportParams(2).Name = ReportMonth
            ' A start in May of year Y gives "5/Y".
            oReportParams(2).Value = Month(StartDate) & "/" & Year(StartDate)

            'PriorMonth
            oReportParams(3) = New ReportParameter
            oReportParams(3).Name = PriorMonth
            ' Three months back from the start month, so May of year Y gives "2/Y", and February
            ' of year Y gives "11/" followed by the year before.
            oReportParams(3).Value = Month(DateAdd("M", -3, Me.StartDate)) & "/" & Year(DateAdd("m", -3, Me.StartDate))


            'RedemptionLimit
            oReportParams(4) = New ReportParameter
            oReportParams(4).Name = RedemptionLimit
            oReportParams(4).Value = mVendorRedemptionLimit

            'Report parameters USERNAME
            oReportParams(5) = New ReportParameter
            oReportParams(5).Name = UserNameParameter
            ' The user name is passed so the report can print who ran it.
            oReportParams(5).Value = mStaffMember

            Return oReportParams
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Create the Temp table needed for the report data.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateTempTable()
        Dim mySQLString As New StringBuilder
        Dim oSysMgr As New WIC.Utilities.SystemManager
        Try
            ' Get the temp table name
            mTempTableName = oSysMgr.GetTempTableName()

            ' Generate the create statement for the temp table.
            mySQLString.Append("CREATE TABLE ")
            mySQLString.Append(DBQualifier).Append(mTempTableName).Append(" ( ")
            ' Column names and order must match the SELECT in InsertRecords and the table built in
            ' GetDataset. The string widths here match the MaxLength values set there.
            mySQLString.Append(TempTableAgencyId).Append(Space(1)).Append("VARCHAR  (3), ")
            mySQLString.Append(TempTableAgencyName).Append(Space(1)).Append("VARCHAR (50), ")
            mySQLString.Append(TempTableSharedAgency).Append(Space(1)).Append("VARCHAR (6), ")
            mySQLString.Append("VendorID").Append(Space(1)).Append("VARCHAR (6), ")
            mySQLString.Append(TempTableVendorName).Append(Space(1)).Append("VARCHAR (50), ")
            mySQLString.Append("PeerGroup").Append(Space(1)).Append("VARCHAR (2), ")
            mySQLString.Append(TempTableNumberOffI).Append(Space(1)).Append(" VARCHAR(8), ")
            mySQLString.Append(TempTableNumberOffI3MonthPrior).Append(Space(1)).Append(" VARCHAR(8), ")
            mySQLString.Append(TempTableDiffi).Append(Space(1)).Append("NUMERIC, ")
            mySQLString.Append(TempTableValueOffi).Append(Space(1)).Append("NUMERIC, ")
            mySQLString.Append(TempTableValueOffi3MonthPrior).Append(Space(1)).Append("NUMERIC, ")
            mySQLString.Append(TempTableDiffiValue).Append(Space(1)).Append("NUMERIC)")


            ' Create the temp table
            CreateTable(mySQLString.ToString())
        Catch ex As Exception
            Throw ex
        Finally
            oSysMgr = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Drop the Temp table  used for the report data.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DropTempTable()
        ' Drop the table used for the agency
        DropTable(mTempTableName.Trim())
    End Sub

    ''' <summary>
    ''' Get Dataset for the Redemption Change Report
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDataset() As DataSet
        Dim oDataSet As DataSet
        Dim pos As Integer
        Dim inputSQL As String

        Try


            'Get the text of the SQL Query from the Database
            inputSQL = CStr(DBHelper.ExecuteScalar("select SQLTEXT from V_REDEMPTIONCHANGE"))

            Dim StartDate3Months As Date
            Dim EndDate3Months As Date

            GetVendorRedemptionLimit()


            ' Same three-month shift as in InsertRecords, giving the earlier comparison window.
            ' The text is converted to Date on assignment.
            StartDate3Months = Month(DateAdd("M", -3, Me.mStartDate)) & "/" & Day(DateAdd("M", -3, Me.StartDate)) & "/" & Year(DateAdd("m", -3, Me.StartDate))
            EndDate3Months = Month(DateAdd("M", -3, Me.mEndDate)) & "/" & Day(DateAdd("M", -3, Me.EndDate)) & "/" & Year(DateAdd("m", -3, Me.EndDate))

            ' Replace is case-sensitive and matches whole tokens, so the query must spell each
            ' placeholder exactly like this. The Date values are turned back into text when
            ' substituted.
            inputSQL = inputSQL.Replace("CURRENTMONTHSTART", Me.mStartDate)
            inputSQL = inputSQL.Replace("CURRENTMONTHEND", Me.mEndDate)
            inputSQL = inputSQL.Replace("3MONTHSSTART", StartDate3Months)
            inputSQL = inputSQL.Replace("3MONTHSEND", EndDate3Months)
            ' The limit is placed as raw text, so the stored query decides how it is compared.
            inputSQL = inputSQL.Replace("REDEMPTIONLIMIT", mVendorRedemptionLimit)

            ' Runs the filled-in query and takes the first table of the result as the report rows.
            oDataSet = DBHelper.ExecuteDataSet(inputSQL)

            Dim oDataSoruceDD As DataSet = New DataSet
            Dim oDataTableTTX As DataTable = New DataTable
            Dim oDataColumn As DataColumn

            ' The table name and the column names below are what the report layout binds to.
            oDataTableTTX.TableName = "RedemptionChange_ttx"

            ' String columns get MaxLength, so a longer value from the query makes the row
            ' assignment throw instead of being cut short.
            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableLocalAgencyID
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 3
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableLocalAgencyName
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 50
            oDataTableTTX.Columns.Add(oDataColumn)


            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableSharedAgency
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 6
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "VENDORID"
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 6
            oDataTableTTX.Columns.Add(oDataColumn)


            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableVendorName
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 50
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = "PEERGROUP"
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 2
            oDataTableTTX.Columns.Add(oDataColumn)


            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableNumberOffI
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 8
            oDataTableTTX.Columns.Add(oDataColumn)


            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableNumberOffI3MonthPrior
            oDataColumn.DataType = GetType(System.String)
            oDataColumn.MaxLength = 8
            oDataTableTTX.Columns.Add(oDataColumn)


            ' The four percentage and value columns are typed Double, so numeric results from the
            ' query are converted when assigned.
            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableDiffi
            oDataColumn.DataType = GetType(System.Double)
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableValueOffi
            oDataColumn.DataType = GetType(System.Double)
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableValueOffi3MonthPrior
            oDataColumn.DataType = GetType(System.Double)
            oDataTableTTX.Columns.Add(oDataColumn)

            oDataColumn = New DataColumn
            oDataColumn.ColumnName = TempTableDiffiValue
            oDataColumn.DataType = GetType(System.Double)
            oDataTableTTX.Columns.Add(oDataColumn)

            Dim oDataRowSource As DataRow


            ' Copies each source row into the fixed layout, column by column.
            For Each oDataRowSource In oDataSet.Tables(0).Rows
                Dim oDataRow As DataRow
                oDataRow = oDataTableTTX.NewRow()

                ' Loops over the source column count but looks up both sides by the target column
                ' names in position order. The query may return at most twelve columns, and each
                ' name used must exist in its result.
                For pos = 0 To oDataSet.Tables(0).Columns.Count - 1
                    oDataRow.Item(oDataTableTTX.Columns(pos).ColumnName) = oDataRowSource.Item(oDataTableTTX.Columns(pos).ColumnName)
                Next
                oDataTableTTX.Rows.Add(oDataRow)
            Next

            ' Only the shaped table is returned, and the raw query dataset is left behind.
            oDataSoruceDD.Tables.Add(oDataTableTTX)

            Return oDataSoruceDD

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed here rather than after the query, so it stays open while
            ' the rows are copied and is closed on failure as well.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' Loads the vendor redemption change limit from the state business rules into
    ''' mVendorRedemptionLimit, which the SQL and the report parameters both read.
    ''' </summary>
    Private Sub GetVendorRedemptionLimit()

        Dim oSql As SqlClient.SqlDataReader = Nothing
        Dim strSql As StringBuilder = New StringBuilder()


        Try

            strSql.Append("SELECT ").Append(vbCrLf)
            strSql.Append(TableStateBusinessRuleValue).Append(vbCrLf)
            strSql.Append(" FROM ").Append(vbCrLf)
            strSql.Append(TableStateBusinessRules).Append(vbCrLf)
            strSql.Append(" WHERE ").Append(vbCrLf)
            ' The category key is fixed text, so only rows in that single rule category are read.
            strSql.Append(TABLESTATEBUSINESSRULESCATEGORYID).Append(" ='VNDR_REDEMPCHANGE_LIMIT'").Append(vbCrLf)


            oSql = DBHelper.ExecuteReader(strSql.ToString)


            ' Each row overwrites the field, so with several matching rows the last one read wins.
            ' With no rows the field keeps its earlier value, which is Nothing on first use.
            While oSql.Read
                mVendorRedemptionLimit = oSql.Item(TableStateBusinessRuleValue)
            End While

        Catch ex As Exception
            Throw ex
        Finally
            ' The reader is closed before the connection, and only if it was opened and is not
            ' already closed.
            If oSql IsNot Nothing AndAlso Not oSql.IsClosed Then
                oSql.Close()
            End If

            oSql = Nothing

            ' The same transaction rule as the other queries: the connection is closed only when
            ' no transaction needs it.
            If Not DBHelper.inTransaction Then

                'Close database connection.
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                    DBHelper.DatabaseConnection.Close()
                End If

            End If
        End Try

    End Sub




End Class
