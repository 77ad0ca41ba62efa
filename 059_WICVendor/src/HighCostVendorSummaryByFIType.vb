' Produces the data and parameters for a vendor summary of high food instrument costs grouped by
' food instrument type. GetReportData first fixes the date range, taking the current month from
' process control when invoked from a visit. It then has GetBusinessRules load threshold values
' that are cached in fields, builds four report parameters, and fills the data through GetDataset.
' GetDataset reads a SQL template stored in a database view, substitutes the dates and two
' thresholds into it as text, and runs it. It then copies eleven named columns of the first result
' table into the table handed to the report.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Reporting
Public Class HighCostVendorSummaryByFIType
    Inherits VendorReportingBase

#Region "Constants"
    ''' <summary>
    ''' Assigned as the ReportName of every result that GetReportData returns.
    ''' </summary>
    Private Const ReportFileName = "HighCostVndrSumByFoodInstrType.rpt"

    Private Const mTEMPTABLEPEERGROUP = "PeerGroup"
    Private Const mTempTablePeerGroupDesc = "PeerGroupDesc"
    Private Const mTempTableVendorId = "VendorId"
    Private Const mTempTableVendorDesc = "VendorDesc"
    Private Const mTempTableFIType = "FoodInstrumentType"
    Private Const mTempTableRank = "Rank"
    Private Const mTempTableShared = "SHARED"
    Private Const mTempTableFINO = "FINo"
    Private Const mTempTableTotalVal = "TotalVal"
    Private Const mTempTableAVGVal = "AVGPRICE"
    Private Const mTempTablePeerGroupAvg = "PeerGroupAvg"
    Private Const mTempTablePCTDiff = "PctDiff"

    Private Const mTempTableItemOnChecks = "ItemOnChecks"
    Private Const mTempTableFormulaType = "FormulaType"

    Private Const TABLEVENDORLAASSOCIATIONLOCALAGENCYID = "AgencyID"
    Private Const TABLEFOODRXITEMFORMULATYPE = "FORMULATYPE"

    Private Const TABLEFOODITEMONCHECKFOODDISTRIBUTIONITEM = "DISTRIBUTIONITEMID"

    Private Const TableFoodInstrumentItem = "FoodInstrumentItem"
    Private Const TableFoodPrescriptionItem = "FoodPrescriptionItem"
    Private Const TableFoodItemFormula = "FoodItemFormula"
    Private Const TableFOODItemId = "FOODITEMID"

    Private Const TABLEVENDORLAASSOCIATION = "VendorLAAssociation"
    Private Const TABLEVENDORSSASSOCIATION = "VendorSSAssociation"

    Private Const TABLEVENDORLAASSOCIATIONVENDORID = "VENDORID"

    Private Const ReportHeadingParameter = "RPTHEADING"
    Private Const FiscalPeriodParameter = "FiscalPeriod"
    Private Const RptName = "RPTNAME"

#End Region 'Constants

    Private msHiCostMinFoodItem As String
    Private msHiCostSumAvg As String
    Private msHiCostMinFI As String
    ''' <summary>
    ''' Cached rule values where empty means not yet loaded; starting them as empty strings rather
    ''' than Nothing lets GetBusinessRules call Trim on them safely.
    ''' </summary>
    Private mHiCostMinFoodItem As String = String.Empty
    Private mHiCostSumAvg As String = String.Empty
    Private mHiCostMinFI As String = String.Empty

    Private mPrimaryAgency As String = String.Empty
    Private mUpdateHighRisk As Boolean = False
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty

    Private mTempTableName As String

#Region "Public Methods"

    ''' <summary>
    ''' Returns a value that identifies the start date
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a value that identifies the end date.
    ''' </summary>
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Gets a value that determines whether or not the vendor will be considered high risk.
    ''' </summary>
    Public Property UpdateHighRisk() As Boolean
        Get
            Return mUpdateHighRisk
        End Get
        Set(ByVal value As Boolean)
            mUpdateHighRisk = value
        End Set
    End Property

    ''' <summary>
    ''' Returns report data created from a temp table
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim rd As New ReportData()
        Dim pc As New ProcessControl()

        Try

            Dim sm As SystemManager = New SystemManager()
            pc = sm.GetProcessControlInformation()


            ' From a visit, the caller's dates are replaced by the current month: EndDate becomes
            ' the month-end date from process control and StartDate the first day of that month,
            ' both as StandardDateFormat text. Other callers must set StartDate and EndDate first.
            If mInvokedFrom = InvokedFromTypeEnum.VISIT Then
                mEndDate = Format(pc.CurrentMonthEndDate, StandardDateFormat)
                mStartDate = Format(Common.Utilities.GetMonthStartDate(Convert.ToDateTime(mEndDate)), StandardDateFormat)
            End If
            sm = Nothing
            ' Rules must load before GetDataset, which pastes mHiCostSumAvg and mHiCostMinFI into
            ' its SQL.
            GetBusinessRules()
            rd.SetReportParameters(SetReportParms())
            rd.SetReportData(GetDataset())
            rd.ReportName = ReportFileName
            Return rd
        Catch ex As Exception
            ' Throw without an argument keeps the original stack trace.
            Throw
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Fills each rule field only while it is blank, so later calls on the same instance reuse the
    ''' values loaded first; each value comes from one scalar query by category.
    ''' </summary>
    Public Sub GetBusinessRules()
        Try
            If mHiCostSumAvg.Trim = String.Empty Then
                mHiCostSumAvg = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_HICOST_VNDR_SUM_AVG_PRICE_DIFF'")
            End If
            If mHiCostMinFI.Trim = String.Empty Then
                mHiCostMinFI = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='VNDR_HICOST_VNDR_SUM_MIN_NUM_FI'")
            End If
            If mHiCostMinFoodItem.Trim = String.Empty Then
                ' This value comes from the reference dictionary table rather than the state
                ' business rules table.
                mHiCostMinFoodItem = DBHelper.ExecuteScalar("SELECT ExternalId AS HiCostMinFoodItem FROM ReferenceDictionary WHERE Category='HIGHCOSTMINFOODITEMS'")
            End If
            If mPrimaryAgency.Trim = String.Empty Then
                mPrimaryAgency = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='PRIMARYAGENCY'")
            End If

        Catch ex As Exception
            Throw
        Finally
            ' Closes the shared connection unless a transaction is open, so work inside a caller's
            ' transaction keeps its connection.
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    Private Sub CreateTempTable()
        Try
            'Build sql to create table.
            Dim sqlCommand As String = "CREATE TABLE " & DBQualifier & Trim(mTempTableName) & " ("
            sqlCommand += mTEMPTABLEPEERGROUP & Space(1) & "VARCHAR (2) " & vbCrLf
            sqlCommand += "," & mTempTablePeerGroupDesc & Space(1) & "VARCHAR(50) " & vbCrLf
            sqlCommand += "," & mTempTableFIType & Space(1) & "VARCHAR(5) " & vbCrLf
            sqlCommand += "," & mTempTableVendorId & Space(1) & "VARCHAR(6) " & vbCrLf
            sqlCommand += "," & mTempTableVendorDesc & Space(1) & "VARCHAR(50) " & vbCrLf
            sqlCommand += "," & mTempTableShared & Space(1) & "VARCHAR(4) " & vbCrLf       '; Y or N
            sqlCommand += "," & mTempTableRank & Space(1) & "VARCHAR(6)"
            sqlCommand += "," & mTempTableFINO & Space(1) & "Numeric(6) " & vbCrLf
            sqlCommand += "," & mTempTableTotalVal & Space(1) & "Numeric(10,2) " & vbCrLf
            sqlCommand += "," & mTempTableAVGVal & Space(1) & "Numeric(10,2) " & vbCrLf
            sqlCommand += "," & mTempTablePeerGroupAvg & Space(1) & "Numeric(10,2) " & vbCrLf
            sqlCommand += "," & mTempTablePCTDiff & Space(1) & "Numeric(10,2)) " & vbCrLf
            DBHelper.ExecuteNonQuery(sqlCommand)
        Catch ex As Exception
            Throw
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns four parameters: heading, fixed report title, the fiscal period as a month name and
    ''' year, and the user name.
    ''' </summary>
    Private Function SetReportParms() As IReportParameter()
        Dim param As New ReportParameter
        Try
            Dim parameters() As ReportParameter = CType(Array.CreateInstance(param.GetType, 4), ReportParameter())

            parameters(0) = New ReportParameter()
            parameters(0).Name = ReportHeadingParameter
            parameters(0).Value = mReportHeading

            parameters(1) = New ReportParameter()
            parameters(1).Name = RptName
            parameters(1).Value = "High Cost Vendor Summary By Food Instrument Type"

            parameters(2) = New ReportParameter()
            parameters(2).Name = FiscalPeriodParameter
            ' Month name, a space, then the four-digit year; a StartDate in month 3 gives March
            ' followed by its year, with both the parsing and the month name following the current
            ' culture.
            parameters(2).Value = MonthName(Month(StartDate)) & " " & Year(StartDate)

            parameters(3) = New ReportParameter()
            parameters(3).Name = "USERNAME"
            ' The inherited field itself is set to an empty string when it is Nothing, so the
            ' change stays for later use of this instance.
            If (mStaffMember Is Nothing) Then
                mStaffMember = ""
            End If
            parameters(3).Value = mStaffMember
            Return parameters

        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Function GetDataset() As DataSet
        Dim aDS As New DataSet()
        Dim aDT As New DataTable()
        Try

            Dim aDR, aValueRow As DataRow
            ' The query text lives in the database: this scalar query returns a template whose
            ' placeholder words are replaced below before it runs.
            Dim sqlCommand As String = DBHelper.ExecuteScalar("SELECT SQLTEXT FROM V_HIGH_COST_FOODINSTRUMENT_SUMMARY_BYFITYPE")

            ' String.Replace is case-sensitive and replaces every occurrence, so the template must
            ' spell each placeholder in capitals exactly as here. The dates go in as
            ' StandardDateFormat text after CDate parses them, and the two thresholds go in
            ' exactly as read.
            sqlCommand = sqlCommand.Replace("STARTDATE", Format(CDate(mStartDate), StandardDateFormat))
            sqlCommand = sqlCommand.Replace("ENDDATE", Format(CDate(mEndDate), StandardDateFormat))
            sqlCommand = sqlCommand.Replace("PERCENTAGEDEFINEDINSBR", mHiCostSumAvg)
            sqlCommand = sqlCommand.Replace("MINFIDEFINEDINSTATEBUSINESSRULE", mHiCostMinFI)
            Dim Ds As DataSet = DBHelper.ExecuteDataSet(sqlCommand)


            Dim aCol As DataColumn


            ' The columns defined below decide what is copied: the result must contain each name,
            ' and strings longer than the given MaxLength are rejected on assignment. PctDiff is
            ' not among them, so it is not carried to the report even if the query returns it.
            aDT.TableName = "HighCostVndrSumByFITYPE_ttx"
            'Peer Group
            aCol = New DataColumn()
            aCol.ColumnName = mTEMPTABLEPEERGROUP
            aCol.DataType = GetType(String)
            aCol.MaxLength = 2
            aDT.Columns.Add(aCol)

            ' Peer Group Desc
            aCol = New DataColumn()
            aCol.ColumnName = mTempTablePeerGroupDesc
            aCol.DataType = GetType(String)
            aCol.MaxLength = 50
            aDT.Columns.Add(aCol)

            'Food Instrument Type
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableFIType
            aCol.DataType = GetType(String)
            aCol.MaxLength = 5
            aDT.Columns.Add(aCol)

            ' Vendor ID
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableVendorId
            aCol.DataType = GetType(String)
            aCol.MaxLength = 6
            aDT.Columns.Add(aCol)


            'Vendor Desc
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableVendorDesc
            aCol.DataType = GetType(String)
            aCol.MaxLength = 50
            aDT.Columns.Add(aCol)

            'Shared
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableShared
            aCol.DataType = GetType(String)
            ' Shared holds a single character in this table, so a longer value from the query
            ' fails the copy.
            aCol.MaxLength = 1
            aDT.Columns.Add(aCol)

            'Rank
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableRank
            aCol.DataType = GetType(String)
            aCol.MaxLength = 3
            aDT.Columns.Add(aCol)

            ' FI Count
            aCol = New DataColumn()
            ' Counts and amounts are all Doubles here, whatever numeric type the query returns,
            ' and values are converted as they are assigned.
            aCol.ColumnName = mTempTableFINO
            aCol.DataType = GetType(Double)
            aDT.Columns.Add(aCol)

            ' Total Val
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableTotalVal
            aCol.DataType = GetType(Double)
            aDT.Columns.Add(aCol)

            ' Avg Price
            aCol = New DataColumn()
            aCol.ColumnName = mTempTableAVGVal
            aCol.DataType = GetType(Double)
            aDT.Columns.Add(aCol)

            ' Peer Group Avg
            aCol = New DataColumn()
            aCol.ColumnName = mTempTablePeerGroupAvg
            aCol.DataType = GetType(Double)
            aDT.Columns.Add(aCol)

            ' Rows are copied one by one and column by column by name, so the returned table keeps
            ' the query's row order.
            For Each aDR In Ds.Tables(0).Rows
                aValueRow = aDT.NewRow
                For i As Integer = 0 To aDT.Columns.Count - 1
                    aValueRow(aDT.Columns(i).ColumnName) = aDR(aDT.Columns(i).ColumnName)
                Next
                aDT.Rows.Add(aValueRow)
            Next

            aDS.Tables.Add(aDT)
            ' Assigning to the function name sets the return value; the Finally block still runs
            ' before control returns.
            GetDataset = aDS
        Catch ex As Exception
            Throw
        Finally
            If (Not DBHelper.inTransaction) Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


#End Region

End Class
