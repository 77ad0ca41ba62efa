' Builds a monthly supplier rebate report. GetReportData settles the month, CreateTables makes a
' scratch table, and ProcessData runs the GetSupplierRebate stored procedure, walking its rows as
' consecutive groups keyed by participation date, distribution item, peer group and agreement. For
' each group, totals build up in the class-level accumulator fields, and InsertData writes one
' scratch-table row holding those totals and the rebate (calculated units times rebate per unit).
' GetDataset reads the scratch table back into an in-memory table named RebateReport_ttx, which is
' returned with the report parameters as ReportData, and the scratch table is then dropped.
Imports System.Data.SqlClient

Imports WIC.Reporting


Public Class SupplierRebate

  Inherits WIC.FinancialManagement.FinancialReportsBase


#Region "Class Level Variables"

  ''' <summary>
  ''' Parameter names handed to the report by CreateReportParameters; the report definition has to
  ''' use these same names.
  ''' </summary>
  Private Const ReportHeadingParameter As String = "parReportHeading"
  Private Const SelectedMonthParameter As String = "parSelectedMonth"

  'Declare variables used to accumulate data
  Private mProductAvgPrice As Double
  Private mDollarsRedeemed As Double
  Private mPossibleUnitsOnFI As Long
  Private mCalculatedUnitsPurchased As Long
  ''' <summary>
  ''' Taken from the first row of each group only, like mProductAvgPrice, and reused for every later
  ''' row of that group.
  ''' </summary>
  Private mRebatePerUnitAmount As Double
  ''' <summary>
  ''' Zeroed when each group starts, so the addition in InsertData leaves exactly that group's units
  ''' times rate.
  ''' </summary>
  Private mRebateDollars As Double

  Private mStartDate As Date

  Private mSelectedCCYYMM As String

  Private mSupplierID As Long
  Private mAgreementID As Long

  ''' <summary>
  ''' Name of the scratch table from CreateTables; a non-empty value tells GetReportData's Finally
  ''' block that there is a table to drop.
  ''' </summary>
  Private mTempTableName As String

  Private mReportData As ReportData

#End Region


#Region "Properties"

  Public Property SelectedCCYYMM() As String
    Get
      Return mSelectedCCYYMM
    End Get
    Set(ByVal Value As String)
      mSelectedCCYYMM = Value.Trim
    End Set
  End Property

  Public Property SupplierID() As Long
    Get
      Return mSupplierID
    End Get
    Set(ByVal Value As Long)
      mSupplierID = Value
    End Set
  End Property

#End Region


#Region "Methods"

  ''' <summary>
  ''' The two flags are passed straight to the stored procedure as bit parameters. The call order
  ''' matters: CreateTables must run before ProcessData, and ProcessData before GetDataset, because
  ''' each step works on the table named by mTempTableName.
  ''' </summary>
  Public Function GetReportData(Optional ByRef includeChecks As Boolean = True, Optional ByRef includeEbt As Boolean = True) As ReportData

    Dim objProcessControl As New Utilities.ProcessControl()
    Dim systemManager As WIC.Utilities.SystemManager = New WIC.Utilities.SystemManager

    Try
      ' Online runs ignore the caller's month and supplier, taking the month from the process
      ' control's current month-end date.
      If InvokedFrom = Common.InvokedFromTypeEnum.Online Then
        objProcessControl = systemManager.GetProcessControlInformation()
        mSelectedYearMonth = CStr(Common.Utilities.GetYearMonth(objProcessControl.CurrentMonthEndDate))
        ReportBy = Common.StateOfficeReportEnum.SupplierReport
        SupplierID = 0
      End If

      ' mSelectedYearMonth is either set by the caller or filled in above for online runs.
      mStartDate = Common.Utilities.GetMonthStartDate(mSelectedYearMonth)

      CreateTables()
      ProcessData(includeChecks, includeEbt)

      mReportData = New ReportData()

      mReportData.SetReportParameters(CreateReportParameters)
      mReportData.SetReportData(GetDataset)

      Return (mReportData)

    Catch ex As Exception
      Throw ex
    Finally
      'Set any managed objects declared in this Try block to null here to allow 
      'the .Net Garbage Collection to cleanup any unused objects. While .Net does
      'this automatically this is a safeguard to trigger the cleanup ASAP.

      objProcessControl = Nothing
      systemManager = Nothing

      ' This runs even when a step failed, and only after GetDataset has already copied the rows
      ' into memory; Len of Nothing is 0, so nothing is dropped if no table name was ever
      ' assigned.
      If Len(mTempTableName) > 0 Then
        DropTable(mTempTableName)
      End If

    End Try

  End Function 'GetReportData


  Private Sub CreateTables()

    Dim squeel As String
    Dim systemManager As WIC.Utilities.SystemManager = New WIC.Utilities.SystemManager

    Try
      ' The table has no column list in its INSERTs, so the column order here must match the order
      ' of values built in ProcessData (first eight) and InsertData (last seven).
      mTempTableName = systemManager.GetTempTableName()
      squeel = "CREATE TABLE " & gsQualifier & "." & mTempTableName & " ( "

      squeel += "AGREEMENTID NUMERIC(10), "
      squeel += "SUPPLIERID NUMERIC(10), "
      squeel += "SUPPLIERNAME VARCHAR(50), "
      squeel += "PRODUCTID NUMERIC(10), "
      squeel += "PRODUCTDESC VARCHAR(100), "
      squeel += "PARTICIPATIONDATE VARCHAR(6), "
      squeel += "PEERGROUP VARCHAR(2), "
      squeel += "PEERGROUPDESCRIPTION VARCHAR(50), "
      squeel += "PRODUCTAVGPRICE NUMERIC(5,2), "
      squeel += "DOLLARSREDEEMED NUMERIC(12,2), "
      squeel += "POSSIBLEUNITSONFI NUMERIC(9), "
      squeel += "CALCULATEDUNITSPURCHASED NUMERIC(10), "
      squeel += "REBATEPERUNITAMOUNT NUMERIC(9,5), "
      squeel += "REBATEDOLLARS NUMERIC(12,2), "
      squeel += "DISTRIBUTIONITEMID VARCHAR(10)) "

      CreateTable(squeel)

    Catch ex As Exception
      Throw ex
    End Try

  End Sub 'CreateTables


  ''' <summary>
  ''' Control-break loop: each time the key changes, the previous group is written out, a new group
  ''' is started, and the INSERT prefix is rebuilt from that group's first row.
  ''' </summary>
  Private Sub ProcessData(ByVal includeChecks As Boolean, ByVal includeEbt As Boolean)

    Dim holdSqlI As String = String.Empty
    Dim holdParticipationDate As String = String.Empty
    Dim holdDistributionItemId As String = String.Empty
    Dim holdPeerGroup As String = String.Empty
    Dim holdDeliverySystemType As String = String.Empty
    Dim holdAgreementID As Long

    Dim distributionItemQty As Long

    Dim pastFristMonth As Boolean
    Dim rowCount As Long
    Dim averagePrice As Double

    Dim sqlAdapter As SqlDataAdapter
    Dim mySet As DataSet
    Dim myTable As DataTable
    Dim sqlCommand As SqlCommand
    Dim parameterItem As SqlParameter
    Dim myRowView As DataRowView

    Try
      sqlCommand = New SqlCommand("dbo.GetSupplierRebate", DBHelper.DatabaseConnection)
      sqlCommand.CommandType = CommandType.StoredProcedure

      ' Ten-minute timeout for the stored procedure call.
      sqlCommand.CommandTimeout = 600

      parameterItem = sqlCommand.Parameters.Add("@supplierId", SqlDbType.Int)
      parameterItem.Value = SupplierID

      parameterItem = sqlCommand.Parameters.Add("@startdate", SqlDbType.Date)
      parameterItem.Value = mStartDate

      parameterItem = sqlCommand.Parameters.Add("@expireDate", SqlDbType.Date)
      ' The end bound is exactly one calendar month after the start of the month.
      parameterItem.Value = mStartDate.AddMonths(1)

      parameterItem = sqlCommand.Parameters.Add("@includeChecks", SqlDbType.Bit)
      parameterItem.Value = includeChecks

      parameterItem = sqlCommand.Parameters.Add("@includeEbt", SqlDbType.Bit)
      parameterItem.Value = includeEbt

      mySet = New DataSet
      sqlAdapter = New SqlDataAdapter(sqlCommand)
      sqlAdapter.Fill(mySet)

      myTable = mySet.Tables(0)

      ' Grouping only compares each row with the one before it, so rows sharing a key must arrive
      ' next to each other; with no sort set, DefaultView keeps the procedure's row order.
      For Each myRowView In myTable.DefaultView

        '-- Count the rows selected

        rowCount += 1

        ' Any difference in agreement, participation date, distribution item or peer group closes
        ' the current group.
        If (WIC.Common.Utilities.IsItNull(holdParticipationDate) <> WIC.Common.Utilities.IsItNull(myRowView("ParticipationDate"))) _
        Or (WIC.Common.Utilities.IsItNull(holdDistributionItemId) <> WIC.Common.Utilities.IsItNull(myRowView("DistributionItemId"))) _
        Or (WIC.Common.Utilities.IsItNull(holdPeerGroup) <> WIC.Common.Utilities.IsItNull(myRowView(TableFoodInstrumentPeerGroupId))) _
        Or (WIC.Common.Utilities.IsItNull(holdAgreementID) <> WIC.Common.Utilities.IsItNull(myRowView("AgreementID"))) Then

          ' An empty holdSqlI means no group has been started yet, so there is nothing to flush.
          If holdSqlI <> String.Empty Then
            InsertData(holdParticipationDate, holdDistributionItemId, holdPeerGroup, holdAgreementID, holdSqlI)
          End If

          holdAgreementID = WIC.Common.Utilities.IsItNull(myRowView("AgreementID"))
          holdParticipationDate = WIC.Common.Utilities.IsItNull(myRowView("ParticipationDate"))
          holdDistributionItemId = WIC.Common.Utilities.IsItNull(myRowView("DistributionItemId"))
          holdPeerGroup = WIC.Common.Utilities.IsItNull(myRowView(TableFoodInstrumentPeerGroupId))
          holdDeliverySystemType = WIC.Common.Utilities.IsItNull(myRowView("DeliverySystemType"))
          ' The rate and price are read once per group, so later rows with different values do not
          ' change them.
          mRebatePerUnitAmount = System.Convert.ToDouble(myRowView("RebatePerUnit"))

          Dim overRidePrice As Double = System.Convert.ToDouble(myRowView("OverRidePrice"))
          averagePrice = System.Convert.ToDouble(myRowView("AveragePrice"))

          ' An override price of zero means the average price is used; for example, override 0
          ' with average 2.50 gives 2.50, and override 3.00 gives 3.00.
          If overRidePrice = 0 Then
            mProductAvgPrice = averagePrice
          Else
            mProductAvgPrice = overRidePrice
          End If

          '-- Set the Link fields to their Starting values before any accumulation for this Product
          mDollarsRedeemed = 0
          mPossibleUnitsOnFI = 0
          mCalculatedUnitsPurchased = 0
          mRebateDollars = 0

          ' Makes the next block build the INSERT prefix once, from this first row of the group.
          pastFristMonth = True

        End If

        If pastFristMonth = True Then

          pastFristMonth = False

          ' The prefix holds the eight descriptive columns; InsertData appends the numeric totals
          ' when the group closes.
          holdSqlI = "INSERT INTO " & gsQualifier & "." & mTempTableName & " VALUES ("

          holdSqlI += WIC.Common.Utilities.IsItNull(myRowView("AgreementID"))

          holdSqlI += ", " & WIC.Common.Utilities.IsItNull(myRowView("SupplierID"))
          holdSqlI += ", " & WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(myRowView("SupplierName")))
          holdSqlI += ", " & WIC.Common.Utilities.IsItNull(myRowView("ProductID"))
          holdSqlI += ", " & WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(myRowView("ProductDesc")))
          holdSqlI += ", " & WIC.Common.Utilities.SQLFormat(holdParticipationDate)
          holdSqlI += ", " & WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(myRowView(TableFoodInstrumentPeerGroupId)))
          holdSqlI += ", " & WIC.Common.Utilities.SQLFormat(WIC.Common.Utilities.IsItNull(myRowView(TableReferenceDictionaryDescription)))

        End If

        '-- This information is available in the Original Select statement
        mDollarsRedeemed += CDbl(myRowView(TableFoodInstrumentPaidAmt))
        ' Every row adds its paid amount and item quantity to the group totals, whatever its
        ' delivery type.
        mPossibleUnitsOnFI += CLng(myRowView("ItemQuantity"))

        ' For types C and V, units are estimated as paid amount divided by price, rounded half
        ' away from zero, and capped at the row's item quantity. For example, paid 7.50 at price
        ' 2.00 gives 3.75, which rounds to 4; with an item quantity of 3, only 3 is added.
        If (holdDeliverySystemType = "C") Or
           (holdDeliverySystemType = "V") Then

          If mProductAvgPrice > 0 Then
            distributionItemQty = CLng(System.Math.Round(CDbl(myRowView(TableFoodInstrumentPaidAmt)) / mProductAvgPrice, 0, MidpointRounding.AwayFromZero))
          Else
            ' A price of zero or less adds no calculated units, which also avoids dividing by
            ' zero.
            distributionItemQty = 0
          End If

          If distributionItemQty > CLng(myRowView("ItemQuantity")) Then
            mCalculatedUnitsPurchased += CLng(myRowView("ItemQuantity"))
          Else
            mCalculatedUnitsPurchased += distributionItemQty
          End If

        ElseIf (holdDeliverySystemType = "E") Or
               (holdDeliverySystemType = "D") Or
               (holdDeliverySystemType = "S") Then

          ' Types E, D and S count the full item quantity; any other type adds no calculated
          ' units.
          mCalculatedUnitsPurchased += CLng(myRowView("ItemQuantity"))

        End If

      Next

      ' The last group has no key change after it, so it is written out here.
      If holdSqlI <> String.Empty Then

        '-- The final piece of data has to be stored here

        InsertData(holdParticipationDate, holdDistributionItemId, holdPeerGroup, holdAgreementID, holdSqlI)

      End If

    Catch ex As Exception
      Throw ex
    Finally
      '-- Make sure we close the connection here.

      If Not DBHelper.inTransaction _
      AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        ' The shared connection is closed only when no transaction is open.
        DBHelper.DatabaseConnection.Close()
      End If

    End Try

  End Sub 'ProcessData


  Private Sub InsertData(ByVal ParticipationDate As String, ByVal DistributionItemId As String, ByVal PeerGroup As String,
                         ByVal AgreementID As Long, ByVal SqlI As String)

    Try
      ' Because mRebateDollars was zeroed at group start, this equals units times rate; for
      ' example, 40 units at 0.25 gives 10.
      mRebateDollars += (mCalculatedUnitsPurchased * mRebatePerUnitAmount)

      ' These seven values fill the last seven columns, in the CreateTables order, starting at
      ' PRODUCTAVGPRICE.
      SqlI += (", " & mProductAvgPrice)
      SqlI += (", " & mDollarsRedeemed)
      SqlI += (", " & mPossibleUnitsOnFI)
      SqlI += (", " & mCalculatedUnitsPurchased)
      SqlI += (", " & mRebatePerUnitAmount)
      SqlI += (", " & mRebateDollars)
      SqlI += (", " & WIC.Common.Utilities.SQLFormat(DistributionItemId))
      SqlI += ")"

      ' Runs the finished INSERT for this group.
      DBHelper.ExecuteNonQuery(SqlI)

    Catch ex As Exception
      Throw ex
    Finally
      '-- Make sure we close the connection here.

      If Not DBHelper.inTransaction _
      AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        DBHelper.DatabaseConnection.Close()
      End If

    End Try

  End Sub 'InsertData


  ''' <summary>
  ''' Returns three parameters: heading, selected month and user name.
  ''' </summary>
  Private Function CreateReportParameters() As ReportParameter()

    Try
      Dim reportingParameters As List(Of ReportParameter) = New List(Of ReportParameter)

      reportingParameters.Add(New ReportParameter(ReportHeadingParameter, mReportHeading))
      reportingParameters.Add(New ReportParameter(SelectedMonthParameter, mSelectedYearMonth))
      ' Runs without a staff member use BATCHUSER, and that default is stored back into
      ' mStaffMember.
      If mStaffMember Is Nothing Then mStaffMember = "BATCHUSER"
      reportingParameters.Add(New ReportParameter("USERNAME", mStaffMember))

      Return (reportingParameters.ToArray())

    Catch ex As Exception
      Throw ex
    End Try

  End Function 'CreateReportParameters


#End Region


#Region "Helper Methods"

  ''' <summary>
  ''' Copies the scratch table's rows into a new table with fixed column names and types for the
  ''' report.
  ''' </summary>
  Private Function GetDataset() As DataSet

    Dim rowIndex As Integer
    Dim parameterItem As DataRow
    Dim reportItem As DataRow
    Dim reportColumn As DataColumn

    Try
      Dim reportTable As DataTable
      Dim reportSet As DataSet
      Dim fourstarReportDataSet As DataSet = Nothing

      ' Reads every row written by InsertData for this run.
      fourstarReportDataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & gsQualifier & "." & mTempTableName)

      reportSet = New DataSet()
      reportTable = New DataTable()
      ' The report looks up its data by this table name.
      reportTable.TableName = "RebateReport_ttx"

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "AgreementID"
      reportColumn.DataType = GetType(Long)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "SupplierID"
      reportColumn.DataType = GetType(Long)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "SupplierName"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 50
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "ProductID"
      reportColumn.DataType = GetType(Long)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "ProductDesc"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 100
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "ParticipationDate"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 6
      reportTable.Columns.Add(reportColumn)


      reportColumn = New DataColumn()
      reportColumn.ColumnName = TableFoodInstrumentPeerGroupId
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 2
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "PeerGroupDescription"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 50
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "ProductAvgPrice"
      reportColumn.DataType = GetType(Double)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "DollarsRedeemed"
      reportColumn.DataType = GetType(String)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "PossibleUnitsOnFI"
      reportColumn.DataType = GetType(Double)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "CalculatedUnitsPurchased"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 135
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "RebatePerUnitAmount"
      reportColumn.DataType = GetType(Double)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "RebateDollars"
      reportColumn.DataType = GetType(Double)
      reportTable.Columns.Add(reportColumn)

      reportColumn = New DataColumn()
      reportColumn.ColumnName = "DistributionItemID"
      reportColumn.DataType = GetType(String)
      reportColumn.MaxLength = 10
      reportTable.Columns.Add(reportColumn)

      For Each parameterItem In fourstarReportDataSet.Tables(0).Rows
        reportItem = reportTable.NewRow

        ' The loop runs over the source table's column count, but each value is copied by the
        ' report column's name, so both tables must keep the same number of columns.
        For rowIndex = 0 To fourstarReportDataSet.Tables(0).Columns.Count - 1
          reportItem(reportTable.Columns(rowIndex).ColumnName) = parameterItem(reportTable.Columns(rowIndex).ColumnName)
        Next

        ' Rows keep the order returned by the SELECT.
        reportTable.Rows.Add(reportItem)
      Next

      reportSet.Tables.Add(reportTable)

      Return (reportSet)

    Catch ex As Exception
      Throw ex
    Finally
      '-- Make sure we close the connection here.

      If Not DBHelper.inTransaction _
      AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
        ' Like the other methods, this closes the shared connection unless a transaction is open.
        DBHelper.DatabaseConnection.Close()
      End If

    End Try

  End Function 'GetDataset

#End Region

End Class 'SupplierRebate
