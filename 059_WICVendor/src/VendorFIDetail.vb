' Builds a vendor food-instrument report in two stages: query results are staged in a database
' temp table created for each run, then reshaped into a typed DataSet for the reporting layer.
' GetReportData drives the sequence. CreateTempTable names and creates the table, BuildSQL fills
' it with one INSERT...SELECT, SetReportParms derives the heading, month and year-to-date
' parameters, GetDataset reads the table back, and DropTempTable removes it in a Finally block.
' Every step shares the table name held in mTempTableName, so the table must exist before BuildSQL
' or GetDataset runs. Summary rows carry RecType 1; when IncludeDetails is set, one row per paid
' instrument is added with RecType 2.
Imports System.Text
Imports WIC.Utilities
Imports WIC.BusinessRules.ReportFunctions
Imports WIC.Reporting

Public Class VendorFIDetail
    Inherits VendorReportingBase

#Region "Table and Column name Variables"
    Const TempTableName As String = "VendorFIDetail_Temp"
    Const QRYVENDORFIDETAIL As String = "qryVendorFIDetail"
    Const QRYFINFISCALYEAR As String = "qryFinFiscalYear"
    Const QRYCALCCURMODATA As String = "qryCalcYTDData"
    Const QRYPEERGROUPDATA As String = "qryPeerGroupData"
    Const QRYTEMPDATA As String = "qryTempData"

    ''' <summary>
    ''' GetDataset names its DataTable columns with these constants and then looks each name up in
    ''' the rows read back from the temp table, so each one has to match a column created in
    ''' CreateTempTable.
    ''' </summary>
    Const TempTableCurMoNumb As String = "CurMoNumb"
    Const TempTableCurMoValue As String = "CurMoValue"
    Const TempTableCurMoAvgPrice As String = "CurMoAvgPrice"
    Const TempTablePeerGrpRdmAvgPrice As String = "PeerGrpRdmAvgPrice"
    Const TempTablePeerGrpAvgPercent As String = "PeerGrpAvgPercent"
    Const TempTablePeergroupNumber As String = "PeerGroupNumber"
    Const TempTableFIType As String = "FIType"
    Const TempTableBillableAmt As String = "BillableAmt"
    Const TempTableYtdNumb As String = "YTDNumb"
    Const TempTableYtdValue As String = "YTDValue"
    Const TempTableYtdAvgPrice As String = "YTDAvgPrice"
    Const TempTablePeergroupName As String = "PeerGroupName"
    Const TempTableAgencyName As String = "AgencyName"
    Const TempTableSharedFlag As String = "SharedFlag"
    Const TempTableRecType As String = "RecType"
    Const TempTableFISerialNo = "FISerialNo"
    Const TempTableDatepaid As String = "DatePaid"
    Const TempTableDistrictName As String = "DistrictName"
    Const TempTableUseDistrict As String = "UseDistrict"

    Const Tablevendorlaassociation As String = "VendorLAAssociation"
    Const Tablevendorlaassociationcreatedate As String = "Createdate"
    Const Tablevendorlaassociationcreateuserid As String = "Createuserid"
    Const Tablevendorlaassociationlocalagencyid As String = "Localagencyid"
    Const Tablevendorlaassociationmodifydate As String = "Modifydate"
    Const Tablevendorlaassociationmodifyuserid As String = "Modifyuserid"
    Const Tablevendorlaassociationprimaryagency As String = "Primaryagency"
    Const Tablevendorlaassociationupdaterecord As String = "Updaterecord"
    Const Tablevendorlaassociationvendorid As String = "Vendorid"

#End Region
#Region "Variables..."
    ''' <summary>
    ''' Filled and returned by GetReportData; it is created once per instance, so a second
    ''' GetReportData call on the same instance sets its parameters and data on the same object.
    ''' </summary>
    Private mReportData As New ReportData
    Private mStartDate As String
    Private mEndDate As String
    Private mInvokedByMonthEnd As Boolean
    Private mTempTableName As String            'Global Variable to store temptable name'
    Private mVendorId As String
    Private mIncludeDetails As Boolean

    ''' <summary>
    ''' Keys of the parameters that SetReportParms hands to the report.
    ''' </summary>
    Private Const ReportHeadingParameter As String = "RPTHEADING"
    Private Const StateCode As String = "STATECODE"
    Private Const ReportMonth As String = "REPORTMONTH"
    Private Const YTDNBRMonths As String = "YTDNBRMONTHS"


#End Region
#Region "Properties"
    ''' <summary>
    ''' Kept as a string because it is both parsed with CDate in SetReportParms and spliced, with
    ''' quotes doubled, into the SQL date ranges in BuildSQL; it is the lower bound of the
    ''' current-period columns, the peer-group averages and the detail rows, and must be set before
    ''' GetReportData.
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
    ''' Upper bound of both the year-to-date range and the current-period range, inserted as a
    ''' quoted literal into each BETWEEN on PaidDate.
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
    ''' GetReportData overwrites this with its sVendorID argument; BuildSQL treats the value "0" as
    ''' all vendors.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    ''' <summary>
    ''' When True, BuildSQL runs a second pass that adds one RecType 2 row per food instrument paid
    ''' between StartDate and EndDate; when False only the grouped summary rows are produced.
    ''' </summary>
    Public Property IncludeDetails() As Boolean
        Get
            Return mIncludeDetails
        End Get
        Set(ByVal value As Boolean)
            mIncludeDetails = value
        End Set
    End Property

#End Region
#Region "Methods..."
    '****************************************************************
    '*******************  Get Report Data   *************************
    '****************************************************************
    Public Function GetReportData(ByVal sVendorID As String, ByVal sStartDate As String, _
                                  ByVal sEndDate As String, ByVal sBeginFiscalDate As String, _
                                  ByVal iFedStartMonth As Int32, ByVal sReport_Name As String, _
                                  ByVal isFoodInstDetail As Boolean) As ReportData
        ' The order matters: the temp table must exist before BuildSQL inserts into it, and
        ' GetDataset reads it only after the insert. The date range comes from the StartDate and
        ' EndDate properties, and the year start comes from mProcessControl.
        Try

            'Create temp tabe'
            CreateTempTable()

            mVendorId = sVendorID

            ' IIf selects two passes when IncludeDetails is True and one pass otherwise; the pass
            ' count decides whether detail rows are unioned onto the summary rows.
            BuildSQL(sVendorID, _
                     mProcessControl.FederalCurrentYearStartDate, _
                     mStartDate, _
                      mEndDate, _
                      IIf(mIncludeDetails, 2, 1))

            'SetReportParameters
            mReportData.SetReportParameters(SetReportParms(isFoodInstDetail))

            'SetReportData
            mReportData.SetReportData(GetDataset(isFoodInstDetail))

            ' The Finally block still runs after this Return and drops the temp table; this is
            ' harmless because GetDataset has already copied the rows into a new DataTable.
            Return mReportData

        Catch ex As Exception
            Throw ex
        Finally
            'Delete Temp Table'
            DropTempTable()

        End Try
    End Function

    '****************************************************************
    '********************** CREATE TEMP TABLE ***********************
    '****************************************************************
    Private Sub CreateTempTable()

        Dim lsSQL As New StringBuilder
        Dim lsSQL2 As New StringBuilder
        Dim loUtilities As New SystemManager


        Try
            ' The name is stored before the CREATE runs so DropTempTable can find it. If
            ' GetTempTableName throws, mTempTableName keeps its earlier value, which is empty on a
            ' fresh instance.
            mTempTableName = loUtilities.GetTempTableName()
            'The Temp Table is used to store the user selected program information.
            'The information stored in the Temp Table is used in the WHERE clause
            'of the SQL Statement.
            lsSQL.Append("CREATE TABLE " & DBQualifier.Trim() & "{TempTableName}  ( ")
            ' Column order is significant: BuildSQL inserts with INSERT INTO ... SELECT and no
            ' column list, so its 28 select expressions land in these 28 columns by position.
            ' Counts and amounts such as YTDNumb are stored as VARCHAR and are turned back into
            ' numbers in GetDataset.
            lsSQL.Append("PeerGroupName VARCHAR(50),  ")
            lsSQL.Append("BILLINGPERCENT NUMERIC(2),  ")
            lsSQL.Append("PeerGroupNumber VARCHAR(2),  ")
            lsSQL.Append("VendorID VARCHAR(6),  ")
            lsSQL.Append("AGENCYID VARCHAR(3),  ")
            lsSQL.Append("AgencyName VARCHAR(50),  ")
            lsSQL.Append("SharedFlag CHAR (1),  ")
            lsSQL.Append("FIType VARCHAR(5),  ")
            lsSQL.Append("YTDNumb VARCHAR(10),  ")
            lsSQL.Append("YTDValue VARCHAR(12),  ")
            lsSQL.Append("YTDAvgPrice VARCHAR(12),  ")
            lsSQL.Append("CurMoNumb VARCHAR(10),  ")
            lsSQL.Append("CurMoValue VARCHAR(10),  ")
            lsSQL.Append("CurMoAvgPrice VARCHAR(12),  ")
            lsSQL.Append("PeerGrpRdmAvgPrice VARCHAR(12),  ")
            lsSQL.Append("PeerGrpAvgPercent NUMERIC(10,2),  ")
            lsSQL.Append("BillableAmt NUMERIC(10,2),  ")
            lsSQL.Append("TradeName VARCHAR(50),  ")
            lsSQL.Append("PhysicalAddress1 VARCHAR(50),  ")
            lsSQL.Append("PhysicalAddress2 VARCHAR(50),  ")
            lsSQL.Append("PhysicalCity VARCHAR(30),  ")
            lsSQL.Append("PHYSICALSTATECD VARCHAR(2),  ")
            lsSQL.Append("PHYSICALZIPCODE VARCHAR(9),  ")
            lsSQL.Append("FISerialNo VARCHAR(8),  ")
            lsSQL.Append("DatePaid VARCHAR(25),  ")
            lsSQL.Append("PaidAmt VARCHAR(9),  ")
            lsSQL.Append("UseDistrict VARCHAR(1),  ")
            lsSQL.Append("RecType VARCHAR(1))")

            ' The qualifier is already in the text, so only the generated name fills the
            ' placeholder.
            lsSQL.Replace("{TempTableName}", mTempTableName)

            ' A failure here is rethrown, so GetReportData stops before BuildSQL and goes straight
            ' to its Finally block.
            CreateTable(lsSQL.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    '****************************************************************************
    '********************** BUILD SELECT, INSERT INTO, FROM, WHERE and ORDER BY *
    '****************************************************************************

    Private Sub BuildSQL(ByVal sVendorID As String, _
                         ByVal sBeginFiscalDate As String, _
                         ByVal sStartDate As String, _
                         ByVal sEndDate As String, _
                         ByVal iQryCnt As Int32)

        Dim iCnt As Int32
        Dim sSQL As String
        ' Declared as String but initialised from the integer 1, so it holds "1"; this is written
        ' as the UseDistrict value of every row in both passes.
        Dim sColConst As String = 1

        Try
            ' Single quotes are doubled because these values are concatenated into SQL string
            ' literals, which keeps a quote in the input from ending the literal.
            sVendorID = Replace(sVendorID, "'", "''")
            sBeginFiscalDate = Replace(sBeginFiscalDate, "'", "''")
            sStartDate = Replace(sStartDate, "'", "''")
            sEndDate = Replace(sEndDate, "'", "''")

            ' No column list follows the table name, so the select list below must match the
            ' column order in CreateTempTable exactly.
            sSQL = "INSERT INTO " & DBQualifier.Trim() & mTempTableName & vbCrLf

            ' Pass 1 builds the grouped summary rows. Pass 2 runs only when iQryCnt is 2; it is
            ' joined with UNION ALL and yields one ungrouped row per instrument. Both passes emit
            ' the same 28 columns, using NULL or 0 wherever the other pass has data.
            For iCnt = 1 To iQryCnt
                If iCnt = 2 Then
                    sSQL &= " UNION ALL " & vbCrLf
                End If

                sSQL &= " SELECT " & vbCrLf 'Select Querty
                sSQL &= "PEERGROUP.DESCRIPTION" & vbCrLf
                ' Detail rows get 0 here instead of the peer group's billing percent.
                sSQL = sSQL & IIf(iCnt = 1, ", PEERGROUP.BILLINGPERCENT", ",0 ") & vbCrLf
                sSQL &= ", FoodInstrument.PeerGroup" & vbCrLf
                sSQL &= ", FoodInstrument.VendorID" & vbCrLf
                ' Fixed placeholder text fills the AGENCYID and AgencyName columns of every row.
                sSQL &= ", 'ZZZ' " & vbCrLf
                sSQL &= ", 'ZZZZZ' " & vbCrLf
                ' SharedFlag is 'N' when the vendor has no VendorLAAssociation rows and 'Y' for
                ' one or more; detail rows leave it NULL.
                sSQL = sSQL & IIf(iCnt = 1, ", CASE WHEN ((SELECT COUNT(*) FROM VendorLAAssociation WHERE VENDORID = FoodInstrument.VENDORID ) = 0) THEN 'N' ELSE 'Y' END", ", NULL ") & vbCrLf
                sSQL &= ", FoodInstrument.FoodInstrumentType" & vbCrLf

                ' The year-to-date count, sum and average cover every row matched by the WHERE
                ' clause, which for pass 1 runs from the year start through EndDate; values are
                ' rounded to two places before the cast to text.
                sSQL = sSQL & IIf(iCnt = 1, ", Cast(COUNT(*) as varchar(10)) AS YTDNumb ", ", NULL ") & vbCrLf
                sSQL = sSQL & IIf(iCnt = 1, ", Cast(ROUND(SUM(PaidAmt),2) as Varchar(12)) ", ", NULL ") & vbCrLf
                sSQL = sSQL & IIf(iCnt = 1, ", Cast(ROUND(AVG(PaidAmt),2) as Varchar(12)) ", ", NULL ") & vbCrLf

                If iCnt = 1 Then
                    ' The current-period figures reuse the year-to-date rows and count or sum only
                    ' those whose PaidDate falls between StartDate and EndDate, so no separate
                    ' query is needed.
                    sSQL = sSQL & ", Cast(SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN 1 ELSE 0 END) as  varchar(10) )" & vbCrLf

                    sSQL = sSQL & ", Cast(ROUND(SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN FoodInstrument.PaidAmt ELSE 0 END),2) as  varchar(10) )" & vbCrLf

                    ' The count guards the average: with no instruments paid in the period it
                    ' yields 0 instead of dividing by zero. For example, three instruments paid
                    ' 10, 20 and 30 in the period give CurMoNumb 3, CurMoValue 60 and
                    ' CurMoAvgPrice 20.
                    sSQL = sSQL & ", Cast(ROUND(CASE WHEN (SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN 1 ELSE 0 END)) > 0" & vbCrLf

                    sSQL = sSQL & "THEN" & vbCrLf
                    sSQL = sSQL & "SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN FoodInstrument.PaidAmt ELSE 0 END) /" & vbCrLf
                    'WIC-378 Change CD to Paid
                    sSQL = sSQL & "SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN 1 ELSE 0 END)" & vbCrLf
                    sSQL = sSQL & "ELSE 0 END,2)  as varchar(10) )" & vbCrLf

                    ' These values come from the left-joined PGB subquery and are NULL when it has
                    ' no row for this peer group and instrument type in the period.
                    sSQL = sSQL & ", Cast(ROUND(PGB.PeerGrpRdmAvgPrice,2) as varchar(12))" & vbCrLf
                    sSQL = sSQL & ", ROUND(PGB.PeerGrpAvgPercent,2)" & vbCrLf
                    ' BillableAmt is the period total minus PeerGrpAvgPercent times the period
                    ' count. With PeerGrpAvgPercent 21 and three instruments totalling 66, it is
                    ' 66 − 21 × 3 = 3.00; a NULL PGB value makes the whole result NULL.
                    sSQL = sSQL & ", ROUND(" & vbCrLf
                    'WIC-378 change CD to Paid
                    sSQL = sSQL & "SUM(CASE WHEN ( FoodInstrument.PaidDate BETWEEN '" & _
                                  sStartDate & "' AND '" & sEndDate & "') THEN FoodInstrument.PaidAmt ELSE 0 END) -" & vbCrLf

                    sSQL = sSQL & "(PGB.PeerGrpAvgPercent * " & vbCrLf
                    'WIC-378 Change CD to Paid
                    sSQL = sSQL & "SUM(CASE WHEN (FoodInstrument.PaidDate BETWEEN '" & sStartDate & _
                                  "' AND '" & sEndDate & "') THEN 1 ELSE 0 END))" & vbCrLf
                    sSQL = sSQL & ",2)" & vbCrLf
                Else
                    ' Detail rows leave the six current-period and peer-group columns empty.
                    sSQL = sSQL & ", NULL " & vbCrLf
                    sSQL = sSQL & ", NULL " & vbCrLf
                    sSQL = sSQL & ", NULL " & vbCrLf
                    sSQL = sSQL & ", NULL " & vbCrLf
                    sSQL = sSQL & ", NULL " & vbCrLf
                    sSQL = sSQL & ", NULL " & vbCrLf
                End If

                sSQL &= ", v_Vendor.TradeName" & vbCrLf
                sSQL &= ", v_Vendor.PhysicalAddress1" & vbCrLf
                sSQL &= ", v_Vendor.PhysicalAddress2" & vbCrLf
                sSQL &= ", v_Vendor.PhysicalCity" & vbCrLf
                sSQL &= ", v_Vendor.PHYSICALSTATECD" & vbCrLf
                sSQL &= ", v_Vendor.PHYSICALZIPCODE" & vbCrLf
                ' Only detail rows fill the serial number, paid date and paid amount; summary rows
                ' get NULL. The paid date is cast to DateTime and then stored in the VARCHAR(25)
                ' DatePaid column, so the database's conversion decides its text form.
                sSQL = sSQL & IIf(iCnt = 1, ", NULL ", ",  FoodInstrument.SerialNo") & vbCrLf
                sSQL = sSQL & IIf(iCnt = 1, ", NULL ", ", Cast(FoodInstrument.PaidDate as DateTime) ") & vbCrLf
                sSQL = sSQL & IIf(iCnt = 1, ", NULL ", ", cast(FoodInstrument.PaidAmt as Varchar(10))") & vbCrLf
                sSQL = sSQL & ", '" & sColConst & "' " & vbCrLf
                ' The pass number becomes RecType, so summary rows are '1' and detail rows '2'.
                sSQL = sSQL & ", '" & iCnt & "' " & vbCrLf
                ' Because these are inner joins, instruments without a matching vendor, instrument
                ' set or peer group are left out of both passes.
                sSQL = sSQL & " FROM " & DBQualifier & "v_Vendor Inner Join " & vbCrLf
                sSQL = sSQL & DBQualifier & "FoodInstrument ON " & vbCrLf
                sSQL = sSQL & DBQualifier & "v_Vendor.VendorID=" & DBQualifier & "FoodInstrument.VendorID INNER JOIN " & vbCrLf
                sSQL = sSQL & DBQualifier & "FOODINSTRUMENTSET ON " & vbCrLf
                sSQL = sSQL & DBQualifier & "FoodInstrument.FoodInstrumentSetID="
                sSQL = sSQL & DBQualifier & "FOODINSTRUMENTSET.FoodInstrumentSetID" & vbCrLf

                sSQL &= " INNER JOIN " & vbCrLf
                sSQL = sSQL & DBQualifier & "PEERGROUP ON " & vbCrLf
                sSQL = sSQL & DBQualifier & "PEERGROUP.PEERGROUP="
                sSQL = sSQL & DBQualifier & "FoodInstrument.PeerGroup" & vbCrLf

                If iCnt = 1 Then
                    ' PGB averages paid amounts per peer group and instrument type across all
                    ' vendors, since it has no vendor filter, for instruments paid between
                    ' StartDate and EndDate. It then scales that average by one plus the billing
                    ' percent over 100 to give PeerGrpAvgPercent.
                    sSQL &= "Left OUTER JOIN (SELECT " & vbCrLf
                    sSQL &= "FoodInstrument.PEERGROUP" & vbCrLf
                    sSQL &= ", FoodInstrument.FoodInstrumentType" & vbCrLf
                    sSQL &= ", AVG(PaidAmt) AS PeerGrpRdmAvgPrice" & vbCrLf
                    sSQL &= ", ROUND(((1 + (PEERGROUP.BILLINGPERCENT / 100)) * AVG(PaidAmt)), 2)  AS PeerGrpAvgPercent" & vbCrLf
                    sSQL &= " FROM " & DBQualifier & "PEERGROUP" & vbCrLf
                    sSQL &= " , " & DBQualifier & "FoodInstrument" & vbCrLf
                    sSQL &= " WHERE " & vbCrLf
                    sSQL &= "FoodInstrument.PeerGroup = PEERGROUP.PEERGROUP" & vbCrLf
                    sSQL &= " AND FoodInstrument.FoodInstrumentType IS NOT NULL " & vbCrLf
                    sSQL &= " AND FoodInstrument.PaidDate BETWEEN '" & sStartDate & "' AND '" & sEndDate & "'" & vbCrLf
                    sSQL &= " GROUP BY " & vbCrLf
                    sSQL &= "FoodInstrument.PeerGroup" & vbCrLf
                    sSQL &= ", FoodInstrument.FoodInstrumentType" & vbCrLf
                    sSQL &= ", PEERGROUP.BILLINGPERCENT" & vbCrLf
                    ' The join is on both instrument type and peer group; because it is a left
                    ' join, it keeps summary groups for which the subquery found nothing.
                    sSQL &= ") PGB ON " & vbCrLf
                    sSQL &= DBQualifier & "FoodInstrument.FoodInstrumentType= PGB.FoodInstrumentType" & vbCrLf
                    sSQL &= " AND " & DBQualifier & "FoodInstrument.PeerGroup= PGB.PeerGroup"
                End If

                sSQL &= " WHERE " & vbCrLf
                ' The value "0" drops the vendor condition so every vendor is reported; the
                ' trailing AND links it to the instrument-type condition that always follows.
                If sVendorID <> "0" Then
                    sSQL &= "v_Vendor.VendorID = '" & sVendorID & "' AND "
                End If

                sSQL &= "FoodInstrument.FoodInstrumentType IS NOT NULL " & vbCrLf
                ' Summary rows take the wider range starting at the year start so the year-to-date
                ' columns are complete, while detail rows take only the current period.
                If iCnt = 1 Then
                    'LoadTotal Begin Fiscal Year start date (sBeginFiscalDate)
                    sSQL &= " AND FoodInstrument.PaidDate BETWEEN '" & sBeginFiscalDate & "' AND '" & sEndDate & "'" & vbCrLf
                Else
                    sSQL &= " AND FoodInstrument.PaidDate BETWEEN '" & sStartDate & "' AND '" & sEndDate & "'" & vbCrLf
                End If


                ' Only the summary pass is grouped. The keys list every non-aggregated column of
                ' that pass, including the PGB values, so each summary row covers one vendor, peer
                ' group and instrument type.
                If iCnt = 1 Then
                    sSQL &= " GROUP BY " & vbCrLf

                    sSQL &= "FoodInstrument.VendorID" & vbCrLf
                    sSQL &= ", FoodInstrument.PeerGroup" & vbCrLf
                    sSQL &= ", FoodInstrument.FoodInstrumentType" & vbCrLf
                    sSQL &= ", PEERGROUP.DESCRIPTION" & vbCrLf
                    sSQL &= ", PEERGROUP.BILLINGPERCENT" & vbCrLf
                    sSQL &= ", v_Vendor.TradeName" & vbCrLf
                    sSQL &= ", v_Vendor.PhysicalAddress1" & vbCrLf
                    sSQL &= ", v_Vendor.PhysicalAddress2" & vbCrLf
                    sSQL &= ", v_Vendor.PhysicalCity" & vbCrLf
                    sSQL &= ", v_Vendor.PHYSICALSTATECD" & vbCrLf
                    sSQL &= ", v_Vendor.PHYSICALZIPCODE" & vbCrLf
                    sSQL &= ", PGB.PeerGrpRdmAvgPrice" & vbCrLf
                    sSQL &= ", PGB.PeerGrpAvgPercent" & vbCrLf

                End If


            Next

            ' This ORDER BY follows the last pass, so it sorts the whole union by position: 4
            ' VendorID, 3 PeerGroup, 5 AGENCYID, 8 FIType, 26 PaidAmt. These numbers must change
            ' if the select list is reordered.
            sSQL &= " ORDER BY " & vbCrLf
            sSQL &= "4, 3, 5, 8, 26 "

            'Insert Data from Query Results into Temp Table
            DBHelper.ExecuteNonQuery(sSQL)
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open, so a caller's transaction
            ' keeps its connection.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    '****************************************************************
    '*******************  Set Report Parameters   *******************
    '****************************************************************
    Private Function SetReportParms(ByVal isFoodInstDetail As Boolean) As ReportParameter()
        Dim lstReportParameter As New List(Of ReportParameter)
        Dim ltemp As ReportParameter
        Dim YTDMonth As Int32
        lstReportParameter.Add(New ReportParameter(ReportHeadingParameter, mReportHeading))
        lstReportParameter.Add(New ReportParameter(StateCode, String.Empty))
        ' REPORTMONTH is the four-digit year of StartDate followed by its month padded to two
        ' digits, so month 3 contributes "03".
        lstReportParameter.Add(New ReportParameter(ReportMonth, CStr(CDate(Me.StartDate).Year) & CStr(CDate(Me.StartDate).Month.ToString.PadLeft(2, "0"))))
        ' An unset staff member is sent as an empty string.
        lstReportParameter.Add(New ReportParameter("USERNAME", IIf(mStaffMember Is Nothing, String.Empty, mStaffMember)))
        ' YTDMonth counts the months from the federal year's start month through StartDate's
        ' month, inclusive, wrapping at the year end. With a start month of 10, StartDate in month
        ' 10 gives 1, month 12 gives 12 − 10 + 1 = 3, and month 3 gives 12 − 10 + 3 + 1 = 6.
        If Month(CDate(Me.StartDate)) = Month(mProcessControl.FederalCurrentYearStartDate) Then
            YTDMonth = 1
        ElseIf Month(CDate(Me.StartDate)) > Month(mProcessControl.FederalCurrentYearStartDate) Then
            YTDMonth = Month(CDate(Me.StartDate)) - Month(mProcessControl.FederalCurrentYearStartDate) + 1
        ElseIf Month(CDate(Me.StartDate)) < Month(mProcessControl.FederalCurrentYearStartDate) Then
            YTDMonth = 12 - Month(mProcessControl.FederalCurrentYearStartDate) + Month(CDate(Me.StartDate)) + 1
        End If

        lstReportParameter.Add(New ReportParameter(YTDNBRMonths, YTDMonth))
        ' Only the summary form of the report receives STATESUMMARY.
        If Not isFoodInstDetail Then
            lstReportParameter.Add(New ReportParameter("STATESUMMARY", "Y"))
        End If
        Return lstReportParameter.ToArray()
    End Function

    ''' <summary>
    ''' Shadows hides any base member of the same name, so calls made through a VendorReportingBase
    ''' reference do not reach this version.
    ''' </summary>
    Private Shadows Function GetDataset(ByVal isFoodInstDetail As Boolean) As DataSet
        Try
            Dim sSql As String
            Dim dsReportData As DataSet
            Dim dsSummaryData As DataSet
            Dim dcColumn As DataColumn
            Dim dtSummaryDataTable As DataTable
            Dim drTempRow As DataRow
            Dim drSummaryRow As DataRow
            Dim idx As Integer
            ' Reads back every row the INSERT put in the temp table; counts and amounts arrive as
            ' text because those temp columns are VARCHAR.
            sSql = "SELECT * FROM " & DBQualifier.Trim() & mTempTableName
            dsReportData = DBHelper.ExecuteDataSet(sSql)
            dsSummaryData = New DataSet
            dtSummaryDataTable = New DataTable
            ' The table name depends on which report form is requested, and the returned DataSet
            ' holds only this table.
            dtSummaryDataTable.TableName = IIf(isFoodInstDetail, "VendorFIDetailByVendor_ttx", "VendorSummaryByPeerGroup_ttx")

            ' The typed columns turn the VARCHAR counts and amounts back into Decimal or Double
            ' when values are assigned in the copy loop; text that cannot be converted raises an
            ' exception there.
            dcColumn = New DataColumn(TempTablePeergroupName, GetType(String))
            dcColumn.MaxLength = 50
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn("BILLINGPERCENT", GetType(Double))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTablePeergroupNumber, GetType(String))
            dcColumn.MaxLength = 2
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn("VendorID", GetType(String))
            dcColumn.MaxLength = 6
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableFoodInstrumentSetAgencyID, GetType(String))
            dcColumn.MaxLength = 3
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableAgencyName, GetType(String))
            dcColumn.MaxLength = 50
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableSharedFlag, GetType(String))
            dcColumn.MaxLength = 1
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableFIType, GetType(String))
            dcColumn.MaxLength = 5
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableYtdNumb, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableYtdValue, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableYtdAvgPrice, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableCurMoNumb, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableCurMoValue, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableCurMoAvgPrice, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTablePeerGrpRdmAvgPrice, GetType(Double))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTablePeerGrpAvgPercent, GetType(Double))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableBillableAmt, GetType(Decimal))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableVendorTradeName, GetType(String))
            dcColumn.MaxLength = 50
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableVendorPhysicalAddress1, GetType(String))
            dcColumn.MaxLength = 50
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableVendorPhysicalAddress2, GetType(String))
            dcColumn.MaxLength = 50
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn()
            dcColumn.ColumnName = TableVendorPhysicalCity
            dcColumn.DataType = GetType(String)
            dcColumn.MaxLength = 30
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableVendorPhysicalState, GetType(String))
            dcColumn.MaxLength = 2
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableVendorPhysicalZip, GetType(String))
            dcColumn.MaxLength = 9
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableFISerialNo, GetType(String))
            dcColumn.MaxLength = 9
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableDatepaid, GetType(String))
            dcColumn.MaxLength = 25
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TableFoodInstrumentPaidAmt, GetType(Double))
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableUseDistrict, GetType(String))
            dcColumn.MaxLength = 1
            dtSummaryDataTable.Columns.Add(dcColumn)

            dcColumn = New DataColumn(TempTableRecType, GetType(String))
            dcColumn.MaxLength = 1
            dtSummaryDataTable.Columns.Add(dcColumn)
            ' For each index up to the source column count, the target column's name is looked up
            ' in the source row, so the copy works by name. Both tables need the same number of
            ' columns and every target name must exist in the temp table, or the lookup fails;
            ' NULLs pass through as DBNull.
            For Each drSummaryRow In dsReportData.Tables(0).Rows
                drTempRow = dtSummaryDataTable.NewRow
                For idx = 0 To dsReportData.Tables(0).Columns.Count - 1
                    drTempRow(dtSummaryDataTable.Columns(idx).ColumnName) = drSummaryRow(dtSummaryDataTable.Columns(idx).ColumnName)
                Next
                dtSummaryDataTable.Rows.Add(drTempRow)
            Next
            dsSummaryData.Tables.Add(dtSummaryDataTable)
            Return dsSummaryData

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection under the same rule as BuildSQL, only when no transaction is
            ' open.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function


    ''' <summary>
    ''' The drop is skipped when no name was ever assigned, which happens on a fresh instance if
    ''' CreateTempTable failed before GetTempTableName returned.
    ''' </summary>
    Private Shadows Sub DropTempTable()
        If Len(mTempTableName) > 0 Then
            Me.DropTable(mTempTableName.Trim)
        End If
    End Sub
#End Region
End Class
