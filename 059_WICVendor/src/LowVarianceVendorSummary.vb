' Builds a vendor summary of low-variance food instruments paid between StartDate and EndDate. For
' each vendor, food instrument type and peer group, it counts and totals the instruments whose
' type is flagged low-variance. It keeps only groups with enough instruments and a small spread
' between the lowest and highest paid amounts, and returns them with report parameters.
' GetReportData runs the steps in a fixed order: it creates a work table named by SystemManager,
' reads two thresholds from STATEBUSINESSRULES, inserts the filtered rows into the work table,
' then copies them into an in-memory typed table. The work table is dropped in a Finally block
' after that copy, so the returned data no longer depends on it.
Imports WIC.Utilities
Imports WIC.Reporting
Imports CDS = DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities
Imports WIC.Vqs.BusinessObjects
Public Class LowVarianceVendorSummary
    Inherits VendorReportingBase
    Const ReportHeadingParameter As String = "RPTHEADING"
    Const FedFiscalYearParameter As String = "FISCALPERIOD"
    Const ReportSubHeadingParameter As String = "RPTSUBHEADING"
    Const ReportNameParameter As String = "RPTNAME"
    'Low Variance Vendor Summary Report Constants
    Const PeerGroup As String = "PeerGroup"
    ''' <summary>
    ''' These strings double as SQL column and table names; PeerGroup, FoodInstrument and
    ''' Foodinstrumenttype each name both a column and a table in InsertRecords, so changing one
    ''' changes the generated SQL and the work table's columns.
    ''' </summary>
    Const Description As String = "Description"
    Const RedeemedVenId As String = "RedeemedVenId"
    Const Share As String = "Shared"
    Const foodinstrumenttype As String = "Foodinstrumenttype"
    Const QtyFI As String = "QtyFI"
    Const QTYALL As String = "QTYALL"
    Const QtyPercentage As String = "QtyPercentage"
    Const DollarFIType As String = "DollarFIType"
    Const DollarAll As String = "DollarAll"
    Const DollarPercentage As String = "DollarPercentage"
    Const AvgFIType As String = "AvgFIType"
    Const ReedemedValMax As String = "ReedemedValMax"
    Const ReedemedValMin As String = "ReedemedValMin"
    Const Pctdiff As String = "Pctdiff"
    Const VALUE As String = "VALUE"
    Const STATEBUSINESSRULES As String = "STATEBUSINESSRULES"
    Const CATEGORYID As String = "CATEGORYID"
    Const Vendor As String = "Vendor"
    Const VendorID As String = "VendorID"
    Const VendorLAAssociation As String = "VendorLAAssociation"
    Const VendorSSAssociation As String = "VendorSSAssociation"
    Const SerialNo As String = "SerialNo"
    Const PaidAmt As String = "PaidAmt"
    Const FoodInstrument As String = "FoodInstrument"
    Const PAIDDATE As String = "PAIDDATE"
    Const LowVar As String = "LowVar"
    Const QFI As String = "QFI"
    ' To get the Primary Agency
    Const LVAgencyId As String = "AgencyId"
    Const SHAREDAGENCY As String = "SHAREDAGENCY"


    ''' <summary>
    ''' Set from SystemManager in GetReportData; an empty name skips every database step and makes
    ''' DropTempTable do nothing.
    ''' </summary>
    Private mTempTableName As String
    Private mReportData As New ReportData
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
    Private mReportName As String = "High Cost Food Instruments"
    ''' <summary>
    ''' Minimum number of low-variance instruments a vendor/type/peer-group row needs before it is
    ''' reported, read from the VNDR_LOWVAR_MIN_NUM_FI rule.
    ''' </summary>
    Private mNumberOfChecksBeforeItIsExamined As Integer
    ''' <summary>
    ''' Exclusive upper bound on Pctdiff for a row to be reported, read from the
    ''' VNDR_LOWVAR_HI_LOW_PRICE_DIFF rule.
    ''' </summary>
    Private mHiLowPrice As Integer
    Private mPrimarilyAgency As String
    ''' <summary>
    ''' StartDate and EndDate are kept as text and parsed later, in InsertRecords and
    ''' CreateReportParameters, so both must hold parseable dates before GetReportData runs; the
    ''' empty default fails that conversion.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' When SystemManager gives no work-table name, mReportData is returned with no parameters or
    ''' rows set by this call. Rules must be read before InsertRecords because its filters use them,
    ''' and GetDataset must copy the rows before the Finally block drops the work table.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Dim sysMgr As New SystemManager
        Try
            mTempTableName = sysMgr.GetTempTableName
            If Len(mTempTableName) > 0 Then
                CreateTempTable()
                GetStateBusinessRules()
                InsertRecords()
                mReportData.SetReportParameters(CreateReportParameters())
                mReportData.SetReportData(GetDataset)
            End If
            Return mReportData
        Catch ex As Exception
            Throw ex
        Finally
            DropTempTable()
        End Try
    End Function
    ''' <summary>
    ''' The column order here must match the SELECT list in InsertRecords, because that INSERT names
    ''' no columns and fills them by position.
    ''' </summary>
    Private Sub CreateTempTable()
        Try
            Dim sCmd As String
            sCmd = "CREATE TABLE " & DBQualifier & mTempTableName & " ( "
            sCmd &= PeerGroup & " " & " VARCHAR (2), "
            sCmd &= Description & " " & " VARCHAR(50), "

            sCmd &= RedeemedVenId & " " & " VARCHAR(6), "

            sCmd &= "Shared" & " " & " VARCHAR(1), "

            sCmd &= foodinstrumenttype & " " & "VARCHAR(5), "
            ' Counts use NUMERIC(6); dollar figures and percentages use NUMERIC(7,2), which holds
            ' values up to 99999.99, and Pctdiff uses the wider NUMERIC(10,2).
            sCmd &= QtyFI & " " & " NUMERIC(6), "
            sCmd &= QTYALL & " " & "NUMERIC(6), "
            sCmd &= QtyPercentage & " " & "NUMERIC(7,2), "
            sCmd &= DollarFIType & " " & " NUMERIC(7,2), "
            sCmd &= DollarAll & " " & " NUMERIC(7,2), "
            sCmd &= DollarPercentage & " " & " NUMERIC(7,2), "
            sCmd &= AvgFIType & " " & " NUMERIC(7,2), "
            sCmd &= ReedemedValMax & " " & " NUMERIC(7,2), "
            sCmd &= ReedemedValMin & " " & " NUMERIC(7,2), "
            sCmd &= Pctdiff & " " & "  NUMERIC(10,2) "

            sCmd &= ") "
            ' Just execute
            CreateTable(sCmd)

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The three rule rows are cross-joined, so the first row carries all three values only when
    ''' each category exists. If any category is missing the result is empty and reading
    ''' DefaultView(0) throws.
    ''' </summary>
    Private Sub GetStateBusinessRules()
        Dim sCmd As String
        Dim ds As New DataSet
        Try
            sCmd = "SELECT " & vbCrLf
            sCmd &= "SBR1.VALUE AS HILOWVAR," & vbCrLf
            sCmd &= "SBR2.VALUE AS HILOWPRICE," & vbCrLf
            sCmd &= "SBR3.VALUE AS PRIMARYAGENCY" & vbCrLf
            sCmd &= " FROM " & vbCrLf
            sCmd &= "STATEBUSINESSRULES SBR1, " & vbCrLf
            sCmd &= "STATEBUSINESSRULES SBR2, " & vbCrLf
            sCmd &= "STATEBUSINESSRULES SBR3 " & vbCrLf
            sCmd &= " WHERE " & vbCrLf
            sCmd &= " SBR1.CATEGORYID ='VNDR_LOWVAR_MIN_NUM_FI' AND " & vbCrLf
            sCmd &= " SBR2.CATEGORYID ='VNDR_LOWVAR_HI_LOW_PRICE_DIFF' AND " & vbCrLf
            sCmd &= " SBR3.CATEGORYID ='PRIMARYAGENCY' " & vbCrLf
            ds = DBHelper.ExecuteDataSet(sCmd)
            ' The Double is narrowed into an Integer field, so a fractional rule value is rounded
            ' half to even: 12.5 becomes 12.
            mNumberOfChecksBeforeItIsExamined = CType(ds.Tables(0).DefaultView(0)(0), Double)
            mHiLowPrice = CType(ds.Tables(0).DefaultView(0)(1), Double)
            mPrimarilyAgency = CType(ds.Tables(0).DefaultView(0)(2), String)
        Catch ex As System.Exception
            Throw ex
        Finally
            ' The connection is closed only outside a transaction; inside one it is left open for
            ' the caller.
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' QFI groups instruments whose type has LowVar = 'Y' by vendor, type and peer group. VNDR
    ''' totals every instrument of the vendor in the same date range, so QTYALL and DollarAll act as
    ''' the denominators for the share columns.
    ''' </summary>
    Private Sub InsertRecords()
        Try
            Dim sCmd As String
            Dim sSelect As String
            Dim sWhere As String
            ' Let's build a start and end date
            Dim sStartDate As String
            Dim sEndDate As String

            ' ToShortDateString follows the current culture, and the results are embedded as
            ' quoted literals; BETWEEN includes both end days.
            sStartDate = CDate(StartDate).ToShortDateString
            sEndDate = CDate(EndDate).ToShortDateString

            ' build the command to insert just the FI type information

            sCmd = "INSERT INTO " & DBQualifier & mTempTableName & vbCrLf
            sCmd &= " SELECT " & vbCrLf
            sCmd &= " QFI." & PeerGroup & vbCrLf
            sCmd &= " , P." & Description & vbCrLf
            sCmd &= ", QFI." & RedeemedVenId & vbCrLf
            ' Shared is filled with an empty string, to suit the VARCHAR(1) work-table column.
            sCmd &= ", '' as Shared" & vbCrLf
            sCmd &= ", QFI." & foodinstrumenttype & vbCrLf
            sCmd &= ", QFI." & QtyFI & vbCrLf
            sCmd &= ", VNDR." & QTYALL & vbCrLf
            ' Both counts are cast to decimal so the division is not integer division: 30 of 120
            ' instruments gives 25.00.
            sCmd &= ", ROUND(((cast(QFI." & QtyFI & " as decimal(9,2))) / (cast(VNDR." & QTYALL & " as decimal(9,2))) * 100),2) AS QtyPercentage" & vbCrLf
            sCmd &= ", QFI." & DollarFIType & vbCrLf
            sCmd &= ", VNDR." & DollarAll & vbCrLf
            sCmd &= ", ROUND(((QFI." & DollarFIType & ") / (VNDR." & DollarAll & ") * 100),2) AS  DollarPercentage" & vbCrLf
            ' Average paid per instrument: 1500.00 over 30 instruments gives 50.00.
            sCmd &= ", ROUND(((QFI." & DollarFIType & ") / (QFI." & QtyFI & ")),2) AS  AvgFIType" & vbCrLf
            sCmd &= ", QFI." & ReedemedValMax & " AS  ReedemedValMax" & vbCrLf
            sCmd &= ", QFI." & ReedemedValMin & " AS  ReedemedValMin" & vbCrLf
            ' Spread between the lowest and highest paid amount as a percentage: a minimum of 40
            ' and a maximum of 50 give |0.8 - 1| * 100 = 20.00.
            sCmd &= ",ROUND(ABS(((QFI." & ReedemedValMin & " / QFI." & ReedemedValMax & " )-1)*100),2) AS  Pctdiff" & vbCrLf
            sCmd &= " FROM " & vbCrLf
            sCmd &= PeerGroup & "  P" & vbCrLf
            sCmd &= ",Vendor" & "  V,StoreType S " & vbCrLf
            sCmd &= " , (Select " & vbCrLf
            sCmd &= VendorID & "  AS  RedeemedVenId" & vbCrLf
            sCmd &= " , FI." & foodinstrumenttype & vbCrLf
            sCmd &= " , COUNT(" & SerialNo & ") AS  QtyFI" & vbCrLf
            sCmd &= " , SUM(" & PaidAmt & ") AS  DollarFIType" & vbCrLf
            sCmd &= " , MAX(" & PaidAmt & ") AS  ReedemedValMax" & vbCrLf
            sCmd &= " , MIN(" & PaidAmt & ") AS  ReedemedValMin" & vbCrLf
            sCmd &= " ," & PeerGroup & vbCrLf
            sCmd &= " FROM " & vbCrLf
            sCmd &= FoodInstrument & "  FI " & vbCrLf
            sCmd &= " , Foodinstrumenttype FIT " & vbCrLf
            sCmd &= " WHERE " & vbCrLf
            sCmd &= " FI." & foodinstrumenttype & " =FIT." & foodinstrumenttype & vbCrLf
            sCmd &= " AND " & PAIDDATE & " BETWEEN '" & sStartDate & "' AND '" & sEndDate & "'" & vbCrLf
            sCmd &= " AND  " & LowVar & " = 'Y' " & vbCrLf
            sCmd &= " GROUP BY FI." & foodinstrumenttype & " ," & VendorID & vbCrLf
            sCmd &= " ," & PeerGroup & vbCrLf
            sCmd &= " )QFI, " & vbCrLf

            sCmd &= " (Select " & vbCrLf

            sCmd &= VendorID & "  AS  RedeemedVenId" & vbCrLf
            sCmd &= " , COUNT(" & SerialNo & ") AS  QTYALL" & vbCrLf
            sCmd &= " , SUM(" & PaidAmt & ") AS  DollarAll" & vbCrLf
            sCmd &= " FROM " & vbCrLf
            sCmd &= FoodInstrument & vbCrLf
            sCmd &= " WHERE " & vbCrLf
            sCmd &= " " & PAIDDATE & " BETWEEN '" & sStartDate & "' AND '" & sEndDate & "'" & vbCrLf
            sCmd &= " GROUP BY  " & VendorID & vbCrLf
            sCmd &= " )VNDR " & vbCrLf
            sCmd &= " WHERE " & vbCrLf
            sCmd &= " P." & PeerGroup & " = QFI." & PeerGroup & vbCrLf
            sCmd &= " AND VNDR." & RedeemedVenId & " = QFI." & RedeemedVenId & vbCrLf
            sCmd &= " AND V." & VendorID & " = QFI." & RedeemedVenId & vbCrLf
            ' Vendors whose store type has VENDORTYPE 'P' or 'C' are left out.
            sCmd &= " AND V.STORETYPEID=S.STORETYPEID "
            sCmd &= "  AND (S.VENDORTYPE NOT IN ('P','C'))"
            ' A row is kept only if it has at least the minimum count and a spread strictly below
            ' the hi-low limit; with a limit of 25, the spread of 20 above passes and a spread of
            ' 25 does not.
            sCmd &= " AND QFI.QtyFI>= " & CStr(mNumberOfChecksBeforeItIsExamined) & vbCrLf
            sCmd &= " AND ROUND(ABS(((QFI." & ReedemedValMin & "/ QFI." & ReedemedValMax & " )-1)*100),2) < " & CStr(mHiLowPrice) & vbCrLf

            ' The outer GROUP BY leaves one row per distinct combination of the selected values,
            ' so duplicate matches from the joined tables collapse into one row.
            sCmd &= " GROUP BY QFI." & PeerGroup & vbCrLf
            sCmd &= " ,P." & Description & vbCrLf
            sCmd &= " ,QFI." & RedeemedVenId & vbCrLf
            sCmd &= " ,QFI." & foodinstrumenttype & vbCrLf
            sCmd &= " ,QFI." & QtyFI & vbCrLf
            sCmd &= " ,VNDR." & QTYALL & vbCrLf
            sCmd &= " ,QFI." & DollarFIType & vbCrLf
            sCmd &= " ,VNDR." & DollarAll & vbCrLf
            sCmd &= " ,QFI." & ReedemedValMax & vbCrLf
            sCmd &= " ,QFI." & ReedemedValMin & vbCrLf
            ' Just execute
            DBHelper.ExecuteNonQuery(sCmd)

        Catch ex As System.Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    Private Sub UpdateVendorHighRisk(ByVal sTempTable As String)
        Dim sCmd As String
        Try
            Dim mFiscalPeriod As String = "MONTHEND"
            sCmd = "UPDATE V " & vbCrLf
            sCmd &= "SET LoVar = 'Y'" & vbCrLf
            sCmd &= ",ModifyUserID ='" & mFiscalPeriod & "'" & vbCrLf
            sCmd &= ",MODIFYDTTM = GETDATE()" & vbCrLf
            sCmd &= " FROM " & vbCrLf
            sCmd &= DBQualifier & "VendorHighRisk V " & vbCrLf
            sCmd &= " WHERE EXISTS(" & vbCrLf
            sCmd &= "SELECT T.VendorID" & vbCrLf
            sCmd &= "FROM " & DBQualifier & sTempTable & " T " & vbCrLf
            sCmd &= "WHERE T.VendorID = V.VendorID" & vbCrLf
            sCmd &= "AND V.HighRiskMonth = '" & Year(CDate(StartDate)) & CStr(Month(CDate(StartDate))).PadLeft(2, CChar("0")) & "')" & vbCrLf
            DBHelper.ExecuteNonQuery(sCmd)
        Catch ex As System.Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds three parameters: the heading, the period as the start date's year followed by its
    ''' two-digit month, and the user name.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim RptParam As New ReportParameter
        Try
            Dim params(2) As ReportParameter
            ' params(0) is the Report Heading
            params(0) = New ReportParameter
            params(0).Name = ReportHeadingParameter
            params(0).Value = mReportHeading
            ' params(1) is for a Fiscal Year
            params(1) = New ReportParameter

            params(1).Name = FedFiscalYearParameter
            ' The month is padded to two digits, so month 3 gives "03" after the four-digit year.
            params(1).Value = Convert.ToDateTime(StartDate).Year.ToString & Convert.ToDateTime(StartDate).Month.ToString.PadLeft(2, "0")

            ' params(2) is the user name
            params(2) = New ReportParameter
            params(2).Name = "USERNAME"
            params(2).Value = mStaffMember

            Return params

        Catch ex As System.Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Copies the work table into a typed table named LowVarVndrSum_ttx, so the rows outlive the
    ''' work table once GetReportData drops it.
    ''' </summary>
    Private Function GetDataset() As DataSet
        Try
            Dim ds As DataSet = DBHelper.ExecuteDataSet("SELECT * FROM " & DBQualifier & mTempTableName)
            Dim dsResult As New DataSet
            Dim dtInsert As DataTable = New DataTable
            Dim dcInsert As DataColumn
            dtInsert.TableName = "LowVarVndrSum_ttx"

            dcInsert = New DataColumn
            dcInsert.ColumnName = "peergroup"
            dcInsert.DataType = GetType(String)
            dcInsert.MaxLength = 2
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = "description"
            dcInsert.DataType = GetType(String)
            dcInsert.MaxLength = 50
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = RedeemedVenId
            dcInsert.DataType = GetType(String)
            dcInsert.MaxLength = 6
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = "shared"
            dcInsert.DataType = GetType(String)
            dcInsert.MaxLength = 1
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = "foodinstrumenttype"
            dcInsert.DataType = GetType(String)
            dcInsert.MaxLength = 5
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = QtyFI
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = QTYALL
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = QtyPercentage
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = DollarFIType
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = DollarAll
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = DollarPercentage
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = AvgFIType
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = ReedemedValMax
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = ReedemedValMin
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = Pctdiff
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = "TotalVenPeer"
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            dcInsert = New DataColumn
            dcInsert.ColumnName = "Totalvenrept"
            dcInsert.DataType = GetType(Double)
            dtInsert.Columns.Add(dcInsert)

            For Each drOldData As DataRow In ds.Tables(0).Rows
                Dim drNewData As DataRow
                drNewData = dtInsert.NewRow
                ' The loop walks dtInsert's columns by position, up to the source column count,
                ' and reads the source by name. The first fifteen columns are filled, and
                ' TotalVenPeer and Totalvenrept stay DBNull.
                For iInd As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    drNewData.Item(dtInsert.Columns(iInd).ColumnName) = drOldData.Item(dtInsert.Columns(iInd).ColumnName)
                Next
                dtInsert.Rows.Add(drNewData)
            Next

            dsResult.Tables.Add(dtInsert)

            Return dsResult
        Catch ex As System.Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) Then
                If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' Runs from GetReportData's Finally block, so it also runs after a failure in an earlier step;
    ''' without a name it does nothing.
    ''' </summary>
    Private Sub DropTempTable()

        If Len(mTempTableName) > 0 Then
            DropTable(mTempTableName.Trim)
        End If


    End Sub

End Class
