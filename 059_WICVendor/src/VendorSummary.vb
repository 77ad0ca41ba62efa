' Builds the data set and parameters for the vendor summary by peer group report, using a scratch
' database table whose name comes from SystemManager. GetReportData creates that table and inserts
' one row per peer group, vendor, agency (unless a state summary) and food instrument type,
' carrying fiscal-year-to-date count, sum and average of PaidAmt. Later UPDATE passes fill in
' current-period figures, peer group averages, the billable amount and the shared flag. GetDataset
' then copies the rows into a typed DataTable. InsertRecords must run before
' CreateReportParameters because it sets FiscalYearStartDate, and the temp table is dropped in
' GetReportData's Finally block.
#Region " Option Statements "

Option Explicit On 

#End Region

#Region " Imports Statements "

Imports WIC.Utilities

#End Region

''' <summary>This class contains methods to access the data for the reports</summary>
Public Class VendorSummary : Inherits VendorReportingBase

#Region " Namespace level CONSTANTS and variables"

   ''' <summary>
   ''' Name of the scratch table for the current GetReportData call; every insert, update and select
   ''' in the class works against this one table.
   ''' </summary>
   Private mTempTable As String
   ''' <summary>
   ''' Holds the parameters and data set that GetReportData fills and returns.
   ''' </summary>
   Private mReportData As New WIC.Reporting.ReportData

   Private mStartDate As Date
   Private mEndDate As Date
   ''' <summary>
   ''' Set only by InsertRecords from the process control record. It is the lower bound of the
   ''' year-to-date paid-date range and the base of the YTDNBRMONTHS parameter.
   ''' </summary>
   Private FiscalYearStartDate As Date


   Private Const QRY_VENDORSUMMARY As String = "qryVendorSummary"
   Private Const QRY_FIN_FISCAL_YEAR As String = "qryFinFiscalYear"
   Private Const QRY_CALC_CUR_MO_DATA As String = "qryCalcYTDData"
   Private Const QRY_PEERGROUP_DATA As String = "qryPeerGroupData"
   Private Const QRY_TEMP_DATA As String = "qryTempData"

   ''' <summary>
   ''' Column names of the temp table. CreateTempTable, the UPDATE statements and GetDataset must
   ''' all agree on them, and some statements spell names such as CurMoNumb or PeerGroupNumber
   ''' literally, so a rename has to be made in every place.
   ''' </summary>
   Private Const msTEMP_TABLE_CUR_MO_NUMB As String = "CurMoNumb"
   Private Const msTEMP_TABLE_CUR_MO_VALUE As String = "CurMoValue"
   Private Const msTEMP_TABLE_CUR_MO_AVG_PRICE As String = "CurMoAvgPrice"

   Private Const msTEMP_TABLE_PEER_GRP_RDM_AVG_PRICE As String = "PeerGrpRdmAvgPrice"
   Private Const msTEMP_TABLE_PEER_GRP_AVG_PERCENT As String = "PeerGrpAvgPercent"
   Private Const msTEMP_TABLE_PEERGROUP_NUMBER As String = "PeerGroupNumber"
   Private Const msTEMP_TABLE_FITYPE As String = "FIType"
   Private Const msTEMP_TABLE_BILLABLEAMT As String = "BillableAmt"

   Private Const msTEMP_TABLE_YTD_NUMB As String = "YTDNumb"
   Private Const msTEMP_TABLE_YTD_VALUE As String = "YTDValue"
   Private Const msTEMP_TABLE_YTD_AVG_PRICE As String = "YTDAvgPrice"

   Private Const msTEMP_TABLE_PEERGROUP_NAME As String = "PeerGroupName"
   Private Const msTEMP_TABLE_AGENCY_NAME As String = "AgencyName"
   Private Const msTEMP_TABLE_SHARED_FLAG As String = "SharedFlag"

   Const msTEMP_DISTRICT_NAME As String = "DistrictName"
   Const msTEMP_USE_DISTRICT As String = "UseDistrict"


   ''' <summary>
   ''' Public table and column names. UpdateSharedFlag uses the VendorLAAssociation and VendorID
   ''' entries, and GetDataset uses the vendor address entries as output column names.
   ''' </summary>
   Public Const gsTABLE_FOODINSTRUMENT_VENDORID As String = "VendorID"
   Public Const gsTABLE_FOODINSTRUMENTSET_AGENCYID As String = "AGENCYID"
   Public Const gsTABLE_VENDOR_TRADENAME As String = "TradeName"
   Public Const gsTABLE_VENDOR_PHYSICALADDRESS1 As String = "PhysicalAddress1"
   Public Const gsTABLE_VENDOR_PHYSICALADDRESS2 As String = "PhysicalAddress2"
   Public Const gsTABLE_VENDOR_PHYSICALCITY As String = "PhysicalCity"
   Public Const gsTABLE_VENDOR_PHYSICALSTATE As String = "PhysicalStateCD"
   Public Const gsTABLE_VENDOR_PHYSICALZIP As String = "PhysicalZipCode"
   Public Const gsTABLE_VENDOR_DISTRICT As String = "District"
   Public Const gsTABLE_FOODINSTRUMENT_PEERGROUPID As String = "PeerGroup"
   Public Const gsTABLE_AGENCY_NAME As String = "Name"
   Public Const gsTABLE_FOODINSTRUMENT_FOODINSTRUMENTTYPE As String = "FoodInstrumentType"
   Public Const gsTABLE_FOODINSTRUMENT_PAIDAMT As String = "PaidAmt"
   Public Const gsTABLE_DISTRICT_DESCRIPTION As String = "Description"

   Public Const gsTABLE_FOODINSTRUMENTSET_FOODINSTRUMENTSETID As String = "FOODINSTRUMENTSETID"

   Public Const gsTABLE_FOODINSTRUMENTTYPE As String = "FoodInstrumentType"
   Public Const gsTABLE_AGENCY As String = "Agency"
   Public Const gsTABLE_FOODINSTRUMENTSET As String = "FoodInstrumentSet"
   Public Const gsTABLE_VENDOR_VENDORID As String = "VendorID"

   Public Const gsTABLE_FOODINSTRUMENT_PAIDDATE As String = "PaidDate"
   Public Const gsTABLE_FOODINSTRUMENT_FOODINSTRUMENTSETID As String = "FoodInstrumentSetID"
   Public Const gsTABLE_AGENCY_AGENCYID As String = "AgencyID"
   Public Const gsTABLE_DISTRICT_DISTRICT As String = "District"


   Public Const gsTABLE_VENDORLAASSOCIATION_VENDORID As String = "VendorID"
   Public Const gsTABLE_VENDORLAASSOCIATION As String = "VendorLAAssociation"

   ''' <summary>
   ''' Assigned to mReportData.ReportName in GetDataset.
   ''' </summary>
   Private Const msREPORT_NAME As String = "Vendor Summary by Peer Group"
#End Region

#Region " Namespace level properties "
   ''' <summary>
   ''' The String value is converted to Date on set and back to String on get, so an unparsable
   ''' string raises an InvalidCastException.
   ''' </summary>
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

#End Region

#Region " Namespace level Methods "
   ''' <summary>
   ''' Runs the whole pipeline in a fixed order: create the table, insert the YTD rows, run the
   ''' current-period and peer-group updates, compute the billable amount, and set the shared flag.
   ''' Then it attaches the parameters and the copied data.
   ''' </summary>
   Public Function GetReportData(ByVal sVendorID As String, _
                                 ByVal sStartDate As String, _
                                 ByVal sEndDate As String, _
                                 ByVal sBeginFiscalDate As String, _
                                 ByVal iFedStartMonth As Integer, _
                                 ByVal sReport_Name As String, _
                                 ByVal bStateSummary As Boolean _
                                 ) As WIC.Reporting.ReportData
      Dim nRows As Long
      Dim dsTable As New DataSet
      Dim SysMgr As New SystemManager

      Try
         ' A fresh temp table name is requested for each call, so every report run works on its
         ' own table.
         mTempTable = SysMgr.GetTempTableName
         If Len(mTempTable) > 0 Then
            Me.CreateTempTable()
            ' Returns the total row count of the temp table; zero means no paid food instruments
            ' matched in the fiscal year to date.
            nRows = Me.InsertRecords(mTempTable, sVendorID, sStartDate, sEndDate, bStateSummary)
            ' With no rows there is nothing to update, and the numeric columns simply stay at the
            ' zeros the insert wrote.
            If nRows > 0 Then
               Me.UpdateCurrMonthTotals(mTempTable, sStartDate, sEndDate, bStateSummary, sVendorID)
               Me.UpdatePeerGroupTotals(mTempTable, sStartDate, sEndDate)
               Me.UpdateBillableAmount(mTempTable)
               ' A state summary collapses agencies into one blank agency per row, so the shared
               ' flag is only computed for agency-level output.
               If Not bStateSummary Then
                  Me.UpdateSharedFlag(mTempTable)
               End If
            End If

         End If

         ' Must follow InsertRecords, because YTDNBRMONTHS is computed from FiscalYearStartDate,
         ' which InsertRecords sets.
         Me.mReportData.SetReportParameters(CreateReportParameters(sStartDate, iFedStartMonth, bStateSummary))
         ' GetDataset reads the temp table, so it has to run here, before the Finally block drops
         ' the table.
         Me.mReportData.SetReportData(Me.GetDataset)

         Return Me.mReportData
      Catch ex As Exception
         Throw (ex)
      Finally
         ' Runs on both success and failure, so the scratch table does not outlive the call.
         Me.DropTable(mTempTable)
      End Try

   End Function

   Private Sub CreateTempTable()
      Dim sSQL As String

      Try
         ' Column order here must match the positional SELECT list in InsertRecords, because that
         ' INSERT gives no column list.
         sSQL = "CREATE TABLE " & _
                  Me.DBQualifier & Me.mTempTable & _
                                 " ( "

         sSQL += msTEMP_TABLE_PEERGROUP_NAME & Space(1) & "VARCHAR (50), "

         ' NUMERIC(2) holds whole percentages only, so BILLINGPERCENT values are stored without
         ' decimals.
         sSQL += "BILLINGPERCENT" & Space(1) & "NUMERIC (2), "

         sSQL += msTEMP_TABLE_PEERGROUP_NUMBER & Space(1) & "VARCHAR (2), "
         sSQL += "VendorID" & Space(1) & "VARCHAR (6), "
         sSQL += "AGENCYID" & Space(1) & "VARCHAR (3), "
         sSQL += msTEMP_TABLE_AGENCY_NAME & Space(1) & "VARCHAR (50), "

         sSQL += msTEMP_TABLE_SHARED_FLAG & Space(1) & "CHAR (1), "

         sSQL += msTEMP_TABLE_FITYPE & Space(1) & "VARCHAR (5), "


         sSQL += msTEMP_TABLE_YTD_NUMB & Space(1) & "NUMERIC(10,0), "
         sSQL += msTEMP_TABLE_YTD_VALUE & Space(1) & "NUMERIC(10,2), "
         sSQL += msTEMP_TABLE_YTD_AVG_PRICE & Space(1) & "NUMERIC(10,2), "

         sSQL += msTEMP_TABLE_CUR_MO_NUMB & Space(1) & "NUMERIC(10,0), "
         sSQL += msTEMP_TABLE_CUR_MO_VALUE & Space(1) & "NUMERIC(10,2), "
         sSQL += msTEMP_TABLE_CUR_MO_AVG_PRICE & Space(1) & "NUMERIC(10,2), "

         sSQL += msTEMP_TABLE_PEER_GRP_RDM_AVG_PRICE & Space(1) & "NUMERIC(10,2), "
         sSQL += msTEMP_TABLE_PEER_GRP_AVG_PERCENT & Space(1) & "NUMERIC(10,2), "
         sSQL += msTEMP_TABLE_BILLABLEAMT & Space(1) & "NUMERIC(10,2), "

         sSQL += "TradeName" & Space(1) & "VARCHAR (50), "
         sSQL += "PhysicalAddress1" & Space(1) & "VARCHAR (50), "
         sSQL += "PhysicalAddress2" & Space(1) & "VARCHAR (50), "
         sSQL += "PhysicalCity" & Space(1) & "VARCHAR (30), "
         sSQL += gsTABLE_VENDOR_PHYSICALSTATE & Space(1) & "VARCHAR (2), "
         sSQL += gsTABLE_VENDOR_PHYSICALZIP & Space(1) & "VARCHAR (9)) "

         ' The CREATE TABLE text is run by CreateTable.
         CreateTable(sSQL)
      Catch ex As Exception
         Throw (ex)
      End Try
   End Sub

   ''' <summary>
   ''' Fills the temp table with fiscal-year-to-date aggregates in a single INSERT ... SELECT. The
   ''' current-period and peer-group columns are seeded with zeros for the later UPDATE passes to
   ''' overwrite.
   ''' </summary>
   Private Function InsertRecords(ByVal sTempTable As String, _
                                    ByVal sVendorID As String, _
                                    ByVal sStartDate As String, _
                                    ByVal sEndDate As String, _
                                    ByVal bStateSummary As Boolean _
                                    ) As Integer

      Dim dsTable As New DataSet
      Dim datTableYTD As DataTable
      Dim rowView As DataRowView
      Dim sSQL As String
      Dim nRows As Long

      Dim SysMgr As New SystemManager
      Dim ProcCtl As New ProcessControl
      Try

         ProcCtl = SysMgr.GetProcessControlInformation

         ' The year-to-date window runs from the federal current year start through sEndDate,
         ' independent of sStartDate.
         Me.FiscalYearStartDate = ProcCtl.FederalCurrentYearStartDate

         ' No column list is given, so the SELECT values below map to the temp table columns
         ' purely by position, in CreateTempTable order.
         sSQL = "INSERT INTO " & Me.DBQualifier & sTempTable

         sSQL &= " SELECT "
         sSQL &= "PG.DESCRIPTION"
         sSQL &= ", PG.BILLINGPERCENT"
         sSQL &= ", FI.PeerGroup"

         sSQL &= ", FI.VendorID"
         ' In a state summary, both agency columns get a single space, and the Agency table is
         ' neither joined nor grouped. Each row then totals all agencies for a vendor, peer group
         ' and type.
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
            sSQL &= ", A.Name"
         Else
            sSQL &= ", ' ' "
            sSQL &= ", ' ' "
         End If

         ' Every row starts as not shared; UpdateSharedFlag later flips qualifying rows to 'Y'.
         sSQL &= ", 'N' "     ' shared flag

         sSQL &= ", FI.FoodInstrumentType"
         ' COUNT, SUM and AVG fill YTDNumb, YTDValue and YTDAvgPrice. The six zeros that follow
         ' seed CurMoNumb, CurMoValue, CurMoAvgPrice, PeerGrpRdmAvgPrice, PeerGrpAvgPercent and
         ' BillableAmt.
         sSQL &= ", COUNT(*) AS YTDNumb "
         sSQL &= ", SUM(PaidAmt) "
         sSQL &= ", AVG(PaidAmt) "
         sSQL &= ", 0 "
         sSQL &= ", 0 "
         sSQL &= ", 0 "
         sSQL &= ", 0 "
         sSQL &= ", 0 "
         sSQL &= ", 0 "


         sSQL &= ", V.TradeName"
         sSQL &= ", V.PhysicalAddress1"
         sSQL &= ", V.PhysicalAddress2"
         sSQL &= ", V.PhysicalCity"
         sSQL &= ", V.PhysicalStateCD"
         sSQL &= ", V.PhysicalZipCode"


         sSQL &= " FROM " & Me.DBQualifier & "PEERGROUP PG"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrument FI"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrumentSet FIS"
         sSQL &= " , " & Me.DBQualifier & "V_Vendor V"
         If Not bStateSummary Then
            sSQL &= " , " & Me.DBQualifier & "Agency A"
         End If

         sSQL &= " WHERE "
         ' An empty vendor ID adds no vendor filter, so every vendor is reported.
         If sVendorID <> "" Then
            sSQL &= " V.VendorID = " & "'" & Replace(sVendorID, "'", "''") & "' AND "
         End If

         sSQL &= " V.VendorID = FI.VendorID"
         sSQL &= " AND FI.FoodInstrumentType IS NOT NULL "
         sSQL &= " AND FI.PeerGroup = PG.PEERGROUP"

         ' The fiscal start date is written using the current culture's short date format. The
         ' database has to parse that format and the sEndDate text the same way.
         sSQL &= " AND FI.PaidDate BETWEEN " & "'" & FiscalYearStartDate.ToShortDateString & "'" & " AND " & "'" & Replace(sEndDate, "'", "''") & "'"

         sSQL &= " AND FIS.FOODINSTRUMENTSETID = FI.FoodInstrumentSetID"

         If Not bStateSummary Then
            sSQL &= " AND FIS.AGENCYID = A.AgencyID"
         End If


         sSQL &= " GROUP BY "
         sSQL &= " FI.PeerGroup"
         sSQL &= ", FI.VendorID"
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
            sSQL &= ", A.Name"
         End If
         sSQL &= ", FI.FoodInstrumentType"
         sSQL &= ", PG.DESCRIPTION"
         sSQL &= ", PG.BILLINGPERCENT"
         sSQL &= ", V.TradeName"
         sSQL &= ", V.PhysicalAddress1"
         sSQL &= ", V.PhysicalAddress2"
         sSQL &= ", V.PhysicalCity"
         sSQL &= ", V.PhysicalStateCD"
         sSQL &= ", V.PhysicalZipCode"


         sSQL &= " ORDER BY "
         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.VendorID"
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
         End If
         sSQL &= ", FI.FoodInstrumentType"

         ' Executes the INSERT. The temp table was created empty, so the count that follows equals
         ' the number of rows inserted.
         DBHelper.ExecuteNonQuery(sSQL)

         nRows = CType(DBHelper.ExecuteScalar("Select count(*) FROM " & Me.DBQualifier & mTempTable), Long)

         Return CInt(nRows)

      Catch ex As Exception
         Throw (ex)
      Finally
         ' The connection is closed only outside a transaction, so a caller's open transaction
         ' keeps its connection.
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function
   ' Q: Why do we only check the peergrpcode to do the updates?
   '      Shouldn't we also check the fitype?   What is to gaurantee
   '      that the records retrieved have the same fitype?
   ' C: The peer group is unique in the table PEERGROUP, so
   '      by checking peer group code alone is sufficient.
   Private Function UpdateCurrMonthTotals(ByVal sTempTable As String, _
                                          ByVal sStartDate As String, _
                                          ByVal sEndDate As String, _
                                          ByVal bStateSummary As Boolean, _
                                          ByVal sVendorID As String _
                                          ) As Integer
      Dim dsVendor As New DataSet
      Dim datTableYTD As DataTable
      Dim rowView As DataRowView
      Dim sSQL As String
      Dim nRows As Long

      Try

         ' Aggregates the same grouping as InsertRecords, but over the sStartDate to sEndDate
         ' range, to get the current-period count, sum and average. Each result row is then
         ' written onto its matching temp row.
         sSQL = "SELECT "

         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.VendorID"
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
         End If
         sSQL &= ", FI.FoodInstrumentType"
         sSQL &= ", COUNT(*) AS CurMoNumb"
         sSQL &= ", SUM(PaidAmt) AS CurMoValue"
         sSQL &= ", AVG(PaidAmt) AS CurMoAvgPrice"

         sSQL &= " FROM " & Me.DBQualifier & "PEERGROUP PG"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrument FI"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrumentSet FIS"
         sSQL &= " , " & Me.DBQualifier & "v_Vendor V"

         sSQL &= " WHERE "

         If sVendorID <> "" Then
            sSQL &= " V.VendorID = " & "'" & Replace(sVendorID, "'", "''") & "' AND "
         End If

         sSQL &= "FIS.FOODINSTRUMENTSETID = FI.FoodInstrumentSetID"
         sSQL &= " AND FI.FoodInstrumentType IS NOT NULL "
         sSQL &= " AND FI.PeerGroup = PG.PEERGROUP"
         sSQL &= " AND FI.VendorID = V.VendorID"
         ' Uses both caller dates, unlike the year-to-date insert, which starts at
         ' FiscalYearStartDate.
         sSQL &= " AND FI.PaidDate BETWEEN   '" & Replace(sStartDate, "'", "''") & "' AND '" & Replace(sEndDate, "'", "''") & "'"

         sSQL &= " GROUP BY "
         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.VendorID"
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
         End If
         sSQL &= ", FI.FoodInstrumentType"

         sSQL &= " ORDER BY "
         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.VendorID"
         If Not bStateSummary Then
            sSQL &= ", FIS.AGENCYID"
         End If
         sSQL &= ", FI.FoodInstrumentType"


         ' One UPDATE is issued per aggregated row. A temp row with no paid instruments in the
         ' period keeps CurMoNumb, CurMoValue and CurMoAvgPrice at zero.
         dsVendor = DBHelper.ExecuteDataSet(sSQL.ToString)
         datTableYTD = dsVendor.Tables(0)
         For Each rowView In datTableYTD.DefaultView
            nRows += 1

            sSQL = "UPDATE " & Me.DBQualifier & sTempTable
            ' The aggregate values are concatenated into the SQL as their string form, while key
            ' values pass through SQLFormat and IsItNull.
            sSQL = sSQL & " SET " & "CurMoNumb" & " = " & rowView("CurMoNumb")
            sSQL = sSQL & ", " & msTEMP_TABLE_CUR_MO_VALUE & " = " & rowView(msTEMP_TABLE_CUR_MO_VALUE)
            sSQL = sSQL & ", " & msTEMP_TABLE_CUR_MO_AVG_PRICE & " = " & rowView(msTEMP_TABLE_CUR_MO_AVG_PRICE)

            sSQL &= " WHERE "
            sSQL &= "PeerGroupNumber = " & WIC.Common.Utilities.SQLFormat( _
                                          WIC.Common.Utilities.IsItNull(rowView("PeerGroup")))
            sSQL &= " AND VendorID = " & WIC.Common.Utilities.SQLFormat( _
                                          WIC.Common.Utilities.IsItNull(rowView("VendorID")))

            ' The match keys mirror the grouping. In a state summary, the agency is left out,
            ' because each temp row already spans all agencies.
            If Not bStateSummary Then
               sSQL &= " AND AGENCYID = " & WIC.Common.Utilities.SQLFormat( _
                                             WIC.Common.Utilities.IsItNull(rowView("AGENCYID")))
            End If
            sSQL &= " AND FIType = " & WIC.Common.Utilities.SQLFormat( _
                                              WIC.Common.Utilities.IsItNull(rowView("FoodInstrumentType")))

            DBHelper.ExecuteNonQuery(sSQL)

         Next rowView

         dsVendor = Nothing


      Catch ex As Exception
         Throw (ex)
      Finally
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function

   ''' <summary>
   ''' Computes, over all vendors in the period, each peer group and food instrument type's average
   ''' paid amount and that average marked up by the group's billing percent. The results are
   ''' stamped onto every temp row with that peer group and type.
   ''' </summary>
   Private Function UpdatePeerGroupTotals(ByVal sTempTable As String, _
                                          ByVal sStartDate As String, _
                                          ByVal sEndDate As String _
                                          ) As Integer
      Dim dsVendor As New DataSet
      Dim datTableYTD As DataTable
      Dim rowView As DataRowView
      Dim sSQL As String

      Try

         sSQL = "SELECT "

         sSQL &= "FI.PEERGROUP"
         sSQL &= ", FI.FoodInstrumentType"
         sSQL &= ", AVG(PaidAmt) AS PeerGrpRdmAvgPrice"

         ' For example, BILLINGPERCENT 10 and an average of 20.00 give ROUND(1.10 * 20.00, 2) =
         ' 22.00, the per-instrument amount BillableAmt is measured against.
         sSQL &= ", ROUND(((1 + (PG.BILLINGPERCENT / 100)) * AVG(PaidAmt)), 2)  " & _
                   "AS PeerGrpAvgPercent"

         sSQL &= " FROM " & Me.DBQualifier & "PEERGROUP PG"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrument FI"
         sSQL &= " , " & Me.DBQualifier & "FoodInstrumentSet FIS"


         sSQL &= " WHERE "

         sSQL &= "FIS.FOODINSTRUMENTSETID = FI.FoodInstrumentSetID"

         'join on pg 
         sSQL &= " AND FI.PeerGroup = PG.PEERGROUP"

         sSQL &= " AND FI.FoodInstrumentType IS NOT NULL "

         ' There is no vendor filter, so the averages describe the whole peer group even when the
         ' report is for one vendor.
         sSQL &= " AND FI.PaidDate BETWEEN '" & Replace(sStartDate, "'", "''") & "' AND '" & Replace(sEndDate, "'", "''") & "'"

         sSQL &= " GROUP BY "
         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.FoodInstrumentType"
         sSQL &= ", PG.BILLINGPERCENT"

         sSQL &= " ORDER BY "
         sSQL &= "FI.PeerGroup"
         sSQL &= ", FI.FoodInstrumentType"

         dsVendor = DBHelper.ExecuteDataSet(sSQL.ToString)
         datTableYTD = dsVendor.Tables(0)
         ' Each UPDATE hits all temp rows for the peer group and type, across vendors and
         ' agencies. Combinations with no activity in the period keep zeros.
         For Each rowView In datTableYTD.DefaultView

            sSQL = "UPDATE " & Me.DBQualifier & sTempTable
            sSQL &= " SET PeerGrpRdmAvgPrice = " & _
               WIC.Common.Utilities.IsItNull(rowView(msTEMP_TABLE_PEER_GRP_RDM_AVG_PRICE))
            sSQL &= ", PeerGrpAvgPercent = " & _
               WIC.Common.Utilities.IsItNull(rowView(msTEMP_TABLE_PEER_GRP_AVG_PERCENT))


            sSQL &= " WHERE "
            sSQL &= "PeerGroupNumber = " & WIC.Common.Utilities.SQLFormat( _
                                             WIC.Common.Utilities.IsItNull(rowView("PeerGroup")))
            sSQL &= " AND FIType = " & WIC.Common.Utilities.SQLFormat( _
                                              WIC.Common.Utilities.IsItNull(rowView("FoodInstrumentType")))

            DBHelper.ExecuteNonQuery(sSQL)

         Next rowView

         dsVendor = Nothing

      Catch ex As Exception
         Throw (ex)
      Finally
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function

   ''' <summary>
   ''' Must run after both update passes, since it reads CurMoValue, CurMoNumb and
   ''' PeerGrpAvgPercent.
   ''' </summary>
   Private Function UpdateBillableAmount(ByVal sTempTable As String) As Integer

      Dim sSQL As String

      Try

         sSQL = "UPDATE " & Me.DBQualifier & sTempTable

         ' For example, CurMoValue 500.00, CurMoNumb 20 and PeerGrpAvgPercent 22.00 give 500.00 -
         ' 440.00 = 60.00. A row with no current-period instruments gets 0. If the peer group has
         ' no period data, PeerGrpAvgPercent stays 0, and BillableAmt equals CurMoValue.
         sSQL &= " SET BillableAmt = CurMoValue - ( PeerGrpAvgPercent * CurMoNumb ) "

         DBHelper.ExecuteNonQuery(sSQL.ToString)


      Catch ex As Exception
         Throw (ex)
      Finally
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function

   ''' <summary>
   ''' Builds the fixed six-entry parameter array the report expects, indexed 0 to 5.
   ''' </summary>
   Private Function CreateReportParameters(ByVal sStartDate As String, _
                                           ByVal iFedStartMonth As Integer, _
                                           ByVal bStateSummary As Boolean _
                                           ) As WIC.Reporting.ReportParameter()
      Dim rptParams As New WIC.Reporting.ReportParameter
      Dim stateCode As String = String.Empty
      Dim rptData As New WIC.Reporting.ReportData
      Dim reportParameters() As WIC.Reporting.ReportParameter


      'list the names of the parms needed for the report
      ' to display correctly once on the form
      ' name and set the value
      Try
         ' The return value is set to this same array before it is filled, so the entries written
         ' below are what the caller receives.
         reportParameters = Array.CreateInstance(rptParams.GetType, 6)
         ' The array is returned as it is filled below.
         CreateReportParameters = reportParameters

         ' ReportHeading
         reportParameters(0) = New WIC.Reporting.ReportParameter
         reportParameters(0).Name = "RPTHEADING"
         reportParameters(0).Value = Me.mReportHeading

         ' State Code -- Use if and when spec ever changes again requiring a state code on this report.
         reportParameters(1) = New WIC.Reporting.ReportParameter
         reportParameters(1).Name = "STATECODE"
         ' Always an empty string in this code.
         reportParameters(1).Value = stateCode

         ' Report Month
         reportParameters(2) = New WIC.Reporting.ReportParameter
         reportParameters(2).Name = "REPORTMONTH"
         ' The four-digit year is followed by the month padded to two digits, so month 3 yields
         ' the year then "03".
         reportParameters(2).Value = CStr(Year(CDate(sStartDate))) & Month(CDate(sStartDate)).ToString.PadLeft(2, "0"c)

         ' YTD Number Months
         reportParameters(3) = New WIC.Reporting.ReportParameter
         reportParameters(3).Name = "YTDNBRMONTHS"
         ' DateDiff counts month boundaries crossed, and the +1 makes the count inclusive. A
         ' fiscal start in October and a report start in the following January give 3 + 1 = 4
         ' months.
         reportParameters(3).Value = DateDiff(DateInterval.Month, Me.FiscalYearStartDate, CDate(sStartDate)) + 1

         ' StateSummary
         reportParameters(4) = New WIC.Reporting.ReportParameter
         reportParameters(4).Name = "STATESUMMARY"
         ' Y or N flag that tells the report which layout was produced.
         reportParameters(4).Value = IIf(bStateSummary = True, "Y", "N")

         ' UserName
         reportParameters(5) = New WIC.Reporting.ReportParameter
         ' A missing staff member becomes an empty string, so the USERNAME value is never Nothing.
         If Me.mStaffMember Is Nothing Then Me.mStaffMember = ""
         reportParameters(5).Name = "USERNAME"
         reportParameters(5).Value = Me.mStaffMember

      Catch ex As Exception
         Throw
      End Try
   End Function

   ''' <summary>
   ''' Marks temp rows as shared when their vendor has more than one row in VendorLAAssociation. It
   ''' is only called for agency-level output.
   ''' </summary>
   Private Function UpdateSharedFlag(ByVal sTempTable As String) As Integer
      Dim sSQL As String

      Try
         sSQL = "UPDATE " & Me.DBQualifier & sTempTable & " T "

         sSQL &= " SET SharedFlag = 'Y' "

         ' A correlated count of association rows for the temp row's vendor. A vendor with no
         ' association rows produces no group, so the comparison is not true and the row keeps
         ' 'N'.
         sSQL &= " WHERE (SELECT COUNT( VA.VendorID)"

         '************************************************************
         'CAUTION:!!!!! As of R5 this may not work correctly if a Vendor
         'has multiple jobs under different IDs.
         '*************************************************************
         sSQL &= " FROM " & gsTABLE_VENDORLAASSOCIATION & " VA"
         sSQL &= " WHERE VA." & gsTABLE_VENDORLAASSOCIATION_VENDORID & " = "
         sSQL &= "T." & gsTABLE_FOODINSTRUMENT_VENDORID
         sSQL &= " GROUP BY T." & gsTABLE_FOODINSTRUMENT_VENDORID & ") "
         sSQL &= " > 1"

         DBHelper.ExecuteNonQuery(sSQL.ToString)

      Catch ex As Exception
         Throw (ex)
      Finally
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function

   ''' <summary>
   ''' Reads the finished temp table and copies it into a new DataTable with declared types and
   ''' lengths, under the table name the report binds to.
   ''' </summary>
   Private Function GetDataset() As DataSet
      Dim ds2 As DataSet
      Dim outRow, inRow As DataRow
      Dim outCol As DataColumn
      Dim outNdx, inNdx As Integer
      Dim finalDataSet As New DataSet
      Dim dt As New DataTable

      Try

         ' Casting sorts peer groups numerically, so "10" follows "9" rather than "1". Every
         ' PeerGroupNumber must be numeric text for the cast to succeed.
         ds2 = DBHelper.ExecuteDataSet("SELECT * FROM " & Me.DBQualifier & mTempTable & " ORDER BY CAST(PeerGroupNumber AS INT) ASC")

         ds2.Tables(0).TableName = "VendorSummaryByPeerGroup_ttx"
         mReportData.ReportName = msREPORT_NAME

         ' The columns below follow the temp table's order, because the copy loop pairs each input
         ' column index with the output column of the same index.
         dt.TableName = "VendorSummaryByPeerGroup_ttx"
         '******************************************************
         ' Add columns to data table
         '******************************************************
         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_PEERGROUP_NAME
         outCol.DataType = GetType(String)
         outCol.MaxLength = 50
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = "BillingPercent"
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_PEERGROUP_NUMBER
         outCol.DataType = GetType(String)
         outCol.MaxLength = 2
         dt.Columns.Add(outCol)

         'VendorID
         outCol = New DataColumn
         outCol.ColumnName = "VendorID"
         outCol.DataType = GetType(String)
         outCol.MaxLength = 6
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = "AgencyID"
         outCol.DataType = GetType(String)
         outCol.MaxLength = 3
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_AGENCY_NAME
         outCol.DataType = GetType(String)
         outCol.MaxLength = 50
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_SHARED_FLAG
         outCol.DataType = GetType(String)
         outCol.MaxLength = 1
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_FITYPE
         outCol.DataType = GetType(String)
         outCol.MaxLength = 5
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_YTD_NUMB
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_YTD_VALUE
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_YTD_AVG_PRICE
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_CUR_MO_NUMB
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_CUR_MO_VALUE
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_CUR_MO_AVG_PRICE
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_PEER_GRP_RDM_AVG_PRICE
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_PEER_GRP_AVG_PERCENT
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = msTEMP_TABLE_BILLABLEAMT
         outCol.DataType = GetType(Decimal)
         dt.Columns.Add(outCol)

         '********* end of temp table line items *******************

         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_TRADENAME
         outCol.DataType = GetType(String)
         outCol.MaxLength = 50
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_PHYSICALADDRESS1
         outCol.MaxLength = 50
         outCol.DataType = GetType(String)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_PHYSICALADDRESS2
         outCol.MaxLength = 50
         outCol.DataType = GetType(String)
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_PHYSICALCITY
         outCol.DataType = GetType(String)
         outCol.MaxLength = 30
         dt.Columns.Add(outCol)

         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_PHYSICALSTATE
         outCol.DataType = GetType(String)
         outCol.MaxLength = 2
         dt.Columns.Add(outCol)


         outCol = New DataColumn
         outCol.ColumnName = gsTABLE_VENDOR_PHYSICALZIP
         outCol.DataType = GetType(String)
         outCol.MaxLength = 9
         dt.Columns.Add(outCol)


         '**************************************************
         ' Add data rows from ds2 into finalDataSet table
         '**************************************************

         For Each inRow In ds2.Tables(0).Rows
            outRow = dt.NewRow
            For inNdx = 0 To ds2.Tables(0).Columns.Count - 1  ' for each Column
               ' The loop runs over the input column count but looks values up by the output
               ' column's name. Both tables must keep the same 23 columns in the same order, and
               ' DataRow name lookup is case-insensitive, so BillingPercent finds BILLINGPERCENT.
               outRow(dt.Columns(inNdx).ColumnName) = inRow(dt.Columns(inNdx).ColumnName)
            Next
            dt.Rows.Add(outRow)
         Next
         ' The caller receives a new DataSet holding only this typed table, not the raw query
         ' result.
         finalDataSet.Tables.Add(dt)

         Return finalDataSet

      Catch ex As Exception
         Throw (ex)
      Finally
         If Not DBHelper.inTransaction Then
            If (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
               DBHelper.DatabaseConnection.Close()
            End If
         End If
      End Try
   End Function

#End Region

End Class
