' Reads and writes vendor records through DBHelper: redeemed food instruments, inventory audits
' and their events, unvoided checks, vendor ranking totals, VQS responses and maps, participant
' ratios, stamp issuance files, price comparisons, audit export templates, complaint types and
' voucher batches. Some methods build SQL text and run it with ExecuteDataSet or ExecuteScalar.
' Others pass a mapping and a Filters collection to Search, or hand an entity to Save or Load.
' Writes that span several rows or entities sit between BeginTrans and CommitTrans, and
' RollbackTrans runs on any exception. Every method ends with the same connection cleanup, so
' calls made inside an outer transaction leave that transaction's connection open.
Imports WIC.Common
Imports System.Data
Imports WIC.FoodInstruments
Imports WIC.BusinessRules.Eligibility
Imports WIC.Data
Imports WIC.Utilities
Imports System.Math
Imports WIC.LocalCache
Imports System
Imports WIC.BusinessRules
Imports WIC.WellFormednessRules
Imports WIC.Reporting
Imports WIC.Common.Constants
Imports System.Text
Imports WIC.Vendor.Mapping
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security
Imports DRALENIA.BPDS.DataAccess

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Redeemed Checks"

    ''' <summary>
    ''' Returns one row for each paid food instrument of the vendor, with the set's participant and
    ''' household. Rows are ordered by serial number. The name is joined with coalesce, so a missing
    ''' middle initial still leaves both separators, as in "Ann  Lee" with two spaces.
    ''' </summary>
    Public Function GetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, ByVal DateStart As Date, ByVal DateEnd As Date) As DataSet
        Try
            Dim strSQL As String = ""
            strSQL &= "select " & vbNewLine
            strSQL &= "FI.SerialNo as Benefit_Number,  " & vbNewLine
            strSQL &= " FIS.StateWicId,  " & vbNewLine
            strSQL &= " coalesce(m.FirstName,'') + ' ' + coalesce(m.MiddleInitial,'') + ' ' + coalesce(m.LastName,'') as Name," & vbNewLine
            strSQL &= " M.HouseholdId,  " & vbNewLine
            strSQL &= "   convert(varchar(10),fi.paiddate,101) as PaidDate  ," & vbNewLine
            strSQL &= " FI.PaidAmt as PaidAmount,  " & vbNewLine
            strSQL &= " FI.PRESENTMENTAMT " & vbNewLine
            strSQL &= "FROM   " & vbNewLine
            strSQL &= " FoodInstrumentSet FIS" & vbNewLine
            ' The WHERE clause tests fi columns, so sets with no food instrument drop out and this
            ' join acts as an inner join. Member stays optional, and an unmatched member yields a
            ' Name of just two spaces.
            strSQL &= " LEFT OUTER JOIN FoodInstrument AS FI ON FI.FoodInstrumentSetId = FIS.FoodInstrumentSetId  " & vbNewLine
            strSQL &= " LEFT OUTER JOIN Member AS M ON FIS.StateWicId = M.StateWicId  " & vbNewLine

            strSQL &= "where not fi.PaidDate is null" & vbNewLine

            ' Doubling each single quote keeps a vendor ID that contains an apostrophe inside the
            ' SQL literal.
            strSQL &= "and fi.VendorId='" & Replace(vendorID, "'", "''") & "'" & vbNewLine

            ' BETWEEN includes both ends, and the full time is written. A DateEnd with no time
            ' part is midnight, so payments later on that day fall outside the range.
            strSQL &= " and fi.paiddate between '" & Format(DateStart, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(DateEnd, "yyyy-MM-dd HH:mm:ss") & "'" & vbNewLine

            strSQL &= " ORDER BY FI.SerialNo  "
            Return DBHelper.ExecuteDataSet(strSQL)

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is open. A call made inside a
            ' transaction, such as SaveInventoryAudit during a caller's BeginTrans, leaves the
            ' connection to whoever owns the transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region "Inventory Audit"

    ''' <summary>
    ''' Zero is rejected before any query runs. The result is Nothing unless exactly one audit
    ''' carries the event ID, so both no match and duplicate matches return Nothing.
    ''' </summary>
    Public Function GetInventoryAuditByEventID(ByVal EventID As Integer) As InvAudit
        If EventID = 0 Then
            Throw New Exception("EventID is required. Operation Cancelled.")
        End If

        Dim mcol As New InvAudits
        Dim m As InvAudit
        Dim filtercol As Filters

        Try
            filtercol = New Filters
            filtercol.Add(New Filter("EVENTID", OperatorType.Equal, EventID), ComparerType.And)

            DBHelper.Search(InvAuditMapping.GetMappings, mcol, filtercol)

            ' Only the single-match case returns an audit. Callers must treat Nothing as "not
            ' uniquely found" rather than only "not found".
            If mcol.Count = 1 Then
                m = mcol.Item(0)
                Return m
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves one audit without opening its own transaction. If the caller already began one, this
    ''' save joins it and the connection stays open.
    ''' </summary>
    Public Function SaveInventoryAudit(ByVal invAudit As InvAudit) As InvAudit
        Try
            DBHelper.Save(invAudit)

            Return invAudit

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' In one transaction, creates the linked event when a new one is supplied and then saves the
    ''' audit. It returns the event, which may be Nothing.
    ''' </summary>
    Public Function SaveInventoryAuditAndEvent(ByVal startDate As Date, ByVal description As String, ByVal invAudit As InvAudit, ByVal EorF As Occurence, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean) As Occurence
        Dim fim As New FoodInstrumentsManager
        Try
            DBHelper.BeginTrans()
            'EorF is Nothing when only the inventory audit is saved without an event.
            If Not (EorF Is Nothing) AndAlso EorF.OccurenceID = 0 Then
                ' The occurrence must be saved first because its generated OccurenceID is copied
                ' into invAudit.EventID. Saving the audit before this would store it without the
                ' new event link. An event that already has an ID leaves the audit's EventID as it
                ' was.
                EorF = SaveOccurence(EorF, ParentID, ParentIsAnEvent)
                invAudit.EventID = EorF.OccurenceID
            End If

            DBHelper.Save(invAudit)

            DBHelper.CommitTrans()
            Return EorF
        Catch ex As Exception
            ' Rolling back removes the new occurrence as well, so a failed audit save leaves no
            ' event behind.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            fim = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' In one transaction, records a follow-up activity for the audit's vendor starting at
    ''' startDate. It relates that activity to the parent event or follow-up, then saves the audit.
    ''' The new activity is returned.
    ''' </summary>
    Public Function SaveInventoryAuditComplete(ByVal startDate As Date, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal InvAudit As InvAudit) As FollowupActivity
        Dim fuA As New FollowupActivity
        Dim filterCol As New Filters
        Dim ddli As New DictionaryListItem
        Try
            DBHelper.BeginTrans()
            With fuA
                .VendorId = InvAudit.VendorID
                .StartDate = startDate
                .Type = 54
            End With

            filterCol.Add(New Filter("Description", OperatorType.Equal, "Inventory Audit Complete"), ComparerType.And)

            ' Item(0) throws when no event type has this description. That happens before anything
            ' is saved, and the transaction is rolled back.
            ddli = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcEventType, False, False).Search(filterCol).Item(0)

            ' The returned activity is kept because its FollowUpActivityId is needed to relate it
            ' to the parent on the next call.
            fuA = SaveFollowupActivity(fuA)

            'Relate FollowupActivity to Parent (Event)
            SaveRelationship(parentId, fuA.FollowUpActivityId, isParentEvent)
            ' The audit is saved last in the same transaction, so a failed relationship save also
            ' discards this audit change.
            DBHelper.Save(InvAudit)
            DBHelper.CommitTrans()
            Return fuA
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ddli = Nothing
            filterCol = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' True when the unvoided food instrument listing has at least one row for the participant's
    ''' StateWicId, and false when it has none.
    ''' </summary>
    Public Function HasUnvoidedChecks(ByVal stateWicId As String) As Boolean
        Dim bResults As Boolean = False
        Dim mcol As New UnVoidedFoodInstrumentListItems
        Dim filtercol As Filters
        Try
            filtercol = New Filters
            filtercol.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)

            DBHelper.Search(UnVoidedFoodInstrumentListItemMapping.GetMappings, mcol, filtercol)
            If mcol.Count > 0 Then
                bResults = True
            End If

            Return bResults
        Catch ex As Exception
            Throw ex
        Finally
            mcol = Nothing
            filtercol = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns redemption totals for one month, either across all vendors or within one peer group,
    ''' together with the ranking list for that month.
    ''' </summary>
    Public Function GetVendorRankingInfo(ByVal peerGroupId As Integer, ByVal month As Integer, ByVal year As Integer) As VendorRankingInfo
        Dim filtercol As New Filters

        Try
            Dim vendorInfo As New VendorRankingInfo
            Dim strSQL As New System.Text.StringBuilder
            ' The month key is the year followed by a two-digit month. Month 7 becomes "07", which
            ' matches the six-character MONTHOFREDEMPTION values.
            Dim extendedMonth As String = year.ToString + month.ToString.PadLeft(2, "0")

            ' A PRIMARYAGENCY value that starts with "Y", after trimming and ignoring case, limits
            ' the totals to vendors in VENDORSSASSOCIATION. Any other value uses
            ' VENDORLAASSOCIATION.
            Dim vendorLA As String = DBHelper.ExecuteScalar("SELECT Value FROM StateBusinessRules WHERE CategoryId='PRIMARYAGENCY'")

            With strSQL
                .Append("SELECT ")
                .Append("MONTHOFREDEMPTION, ")
                .Append("SUM(NUMFIREDEEMED), ")
                .Append("SUM(AMOUNTOFFIREDEEMED) ")
                .Append("FROM ")
                ' JOIN REDEMPTIONHISTORY with VENDOR
                .Append("REDEMPTIONHISTORY RH, VENDOR VR ")
                .Append("WHERE ")
                .Append("RH.VENDORID = VR.VENDORID ")

                ' A peer group of zero or less adds no peer-group condition, so every peer group
                ' is counted.
                If peerGroupId > 0 Then
                    .Append("AND VR.PEERGROUP = ")
                    .Append(peerGroupId)
                End If

                .Append("AND MONTHOFREDEMPTION = '")
                .Append(extendedMonth)
                .Append("' AND RH.VENDORID IN ")
                ' Select proper SA or LA vendors
                If vendorLA.Trim.ToUpper.StartsWith("Y") Then
                    .Append("(SELECT VENDORID FROM VENDORSSASSOCIATION) ")
                Else
                    .Append("(SELECT VENDORID FROM VENDORLAASSOCIATION) ")
                End If
                .Append("GROUP BY MONTHOFREDEMPTION")
            End With

            Dim dsData As DataSet = DBHelper.ExecuteDataSet(strSQL.ToString)

            ' Grouping by a single month gives at most one row. When nothing was redeemed there is
            ' no row, and both totals keep their default values.
            If dsData.Tables(0).Rows.Count > 0 Then
                vendorInfo.RedeemedChecksTotal = Val(dsData.Tables(0).Rows(0).Item(1))
                vendorInfo.RedeemedAmountTotal = CDec(dsData.Tables(0).Rows(0).Item(2))
            End If

            ' The ranking list uses the same peer-group rule as the totals: it is filtered only
            ' when the ID is positive, and always by the month key.
            If peerGroupId > 0 Then
                filtercol.Add(New Filter("PeerGroupId", OperatorType.Equal, peerGroupId), ComparerType.And)
            End If

            filtercol.Add(New Filter("RedemptionMonth", OperatorType.Equal, extendedMonth), ComparerType.And)

            vendorInfo.VendorRankingListItems = New VendorRankingListItems

            DBHelper.Search(VendorRankingListItemMapping.GetMappings, vendorInfo.VendorRankingListItems, filtercol)

            Return vendorInfo

        Catch ex As Exception
            Throw ex
        Finally
            filtercol = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Wraps the single save in a transaction, so a failed save is rolled back before the exception
    ''' is rethrown.
    ''' </summary>
    Public Function SaveVQSResponse(ByVal vqsResponse As VQSResponse) As VQSResponse
        Try
            With DBHelper
                .BeginTrans()
                .Save(vqsResponse)
                .CommitTrans()
            End With
            Return vqsResponse
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' All responses are saved in one transaction, so a failure on any item rolls back the earlier
    ''' saves in the loop. An empty collection commits with nothing saved. The collection passed in
    ''' is what is returned.
    ''' </summary>
    Public Function SaveVQSResponses(ByVal vqsResponses As VQSResponses) As VQSResponses
        Dim vqsResponse As New VQSResponse
        Try
            DBHelper.BeginTrans()
            For Each vqsResponse In vqsResponses
                DBHelper.Save(vqsResponse)
            Next
            DBHelper.CommitTrans()
            Return vqsResponses
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            vqsResponse = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SaveVQSMap(ByVal vqsMap As VQSMap) As VQSMap
        Try
            With DBHelper
                .BeginTrans()
                .Save(vqsMap)
                .CommitTrans()
            End With
            Return vqsMap
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Works like SaveVQSResponses. Here BeginTrans runs before the Try, so an exception from it
    ''' propagates without RollbackTrans or the Finally cleanup.
    ''' </summary>
    Public Function SaveVQSMaps(ByVal vqsMaps As VQSMaps) As VQSMaps
        Dim vqsMap As New VQSMap
        DBHelper.BeginTrans()
        Try
            For Each vqsMap In vqsMaps
                DBHelper.Save(vqsMap)
            Next
            DBHelper.CommitTrans()
            Return vqsMaps
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            vqsMap = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Gets participant ratios of vendors by vendorId for the paid month of startDate
    ''' </summary>
    ''' <returns>VendorParticipantRatios</returns>
    Public Function GetVendorParticipantRatios(ByVal vendorId As String, ByVal startDate As Date, ByVal EndDate As Date, ByVal isSummary As Boolean) As VendorParticipantRatios

        ' Only the year and month of startDate pick the rows. Paid dates are compared through
        ' CONVERT style 112 cut to six characters, which leaves the year and month.
        Dim vendorParticipantRatios As New VendorParticipantRatios
        Dim strSQL As String = String.Empty
        Dim filterCol As New Filters
        Dim singleVendorParticipantRatio As VendorParticipantRatio
        Dim ds As DataSet

        Try

            ' FiscalYear ends up as the four-digit year followed by the padded month. April, for
            ' instance, adds "04", to match the six-character paid-date prefix below.
            Dim FiscalYear = CType(startDate.Year, String)
            Dim FiscalMonth As String
            FiscalMonth = startDate.Month.ToString.PadLeft(2, "0"c)

            FiscalYear &= FiscalMonth


            strSQL &= "SELECT " & vbNewLine
            ' In summary mode DISTINCT applies to the whole select list. That gives one row per
            ' participant and vendor, and the participant's ID lands in the ParticipantCount
            ' column. Otherwise rows are grouped by county, city and ZIP, holding counts of
            ' distinct participants and distinct vendors cast to text.
            If (isSummary = True) Then
                strSQL &= "		distinct(FIS.Statewicid) ParticipantCount," & vbNewLine
            Else
                strSQL &= "			CAST(COUNT(distinct(FIS.Statewicid)) AS VARCHAR) ParticipantCount," & vbNewLine
            End If
            If (isSummary = True) Then
                strSQL &= "			V.TradeName as Vendor, " & vbNewLine
            Else
                strSQL &= "			CAST(COUNT(distinct(FI.VENDORID )) AS VARCHAR)  as Vendor, " & vbNewLine
            End If
            strSQL &= "			V.PHYSICALCITY," & vbNewLine
            strSQL &= "			V.PHYSICALZIPCODE as ZIP, " & vbNewLine
            strSQL &= "						C.NAME , " & vbNewLine

            ' The grouped query has no single vendor per row, so VENDORID is returned as an empty
            ' string to keep the same columns in both modes.
            If (isSummary = True) Then
                strSQL &= "			FI.VENDORID " & vbNewLine
            Else
                strSQL &= "			'' as VENDORID " & vbNewLine
            End If
            strSQL &= "FROM FOODINSTRUMENT FI" & vbNewLine
            strSQL &= "JOIN FOODINSTRUMENTSET FIS ON FI.FOODINSTRUMENTSETID =FIS.FOODINSTRUMENTSETID " & vbNewLine

            strSQL &= "  JOIN V_VENDOR V ON FI.VENDORID =V.VENDORID " & vbNewLine
            strSQL &= "  JOIN AGENCY A ON FIS.AGENCYID =A.AGENCYID   " & vbNewLine

            ' get the county
            strSQL &= "   JOIN COUNTY C ON V.COUNTYCD =C.COUNTYCD  " & vbNewLine

            strSQL &= "  WHERE  FI.VENDORID IS NOT NULL" & vbNewLine

            ' A vendorId of "0" means all vendors, and no vendor condition is added.
            If vendorId <> "0" Then

                strSQL &= " AND FI.VENDORID ='" + Replace(vendorId, "'", "''") & "'" & vbNewLine

            End If

            ' Food instruments from hidden agencies are left out of both modes.
            strSQL &= "AND A.HIDDENAGENCY= 'N'" & vbNewLine
            strSQL &= " AND (CONVERT(char(6),fi.paiddate,112) = '" & FiscalYear & "' )" & vbNewLine
            If (isSummary = False) Then
                strSQL &= " group by " & vbNewLine
                strSQL &= "			C.NAME," & vbNewLine
                strSQL &= "			V.PHYSICALCITY," & vbNewLine
                strSQL &= "			V.PHYSICALZIPCODE  " & vbNewLine
            End If

            ds = DBHelper.ExecuteDataSet(strSQL)

            ' Each row becomes one VendorParticipantRatio. A DBNull column leaves the matching
            ' property at its default. ZIP passes through ZipCode and its ToString before it is
            ' stored.
            For Each dr As DataRowView In ds.Tables(0).DefaultView
                singleVendorParticipantRatio = New VendorParticipantRatio
                With singleVendorParticipantRatio
                    If (dr("ParticipantCount") IsNot DBNull.Value) Then
                        .ParticipantCount = CType(dr("ParticipantCount"), String)
                    End If

                    If (dr("NAME") IsNot DBNull.Value) Then
                        .County = CType(dr("NAME"), String)
                    End If

                    If (dr("Vendor") IsNot DBNull.Value) Then
                        .Vendor = CType(dr("Vendor"), String)
                    End If
                    If (dr("PHYSICALCITY") IsNot DBNull.Value) Then
                        .City = CType(dr("PHYSICALCITY"), String)
                    End If
                    If (dr("ZIP") IsNot DBNull.Value) Then
                        .Zip = New ZipCode(CType(dr("ZIP"), String)).ToString
                    End If
                    If (dr("VENDORID") IsNot DBNull.Value) Then
                        .VendorId = CType(dr("VENDORID"), String)
                    End If

                End With
                vendorParticipantRatios.Add(singleVendorParticipantRatio)

            Next

            Return vendorParticipantRatios

        Catch ex As Exception

            Throw

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns every stamp issuance file list item, with no filter.
    ''' </summary>
    Public Function GetStampIssuanceFileListItems() As StampIssuanceFileListItems
        Dim listItems As New StampIssuanceFileListItems
        Try
            DBHelper.Search(StampIssuanceFileListItemMapping.GetMappings, listItems)
            Return listItems

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetAveActualPriceComparisonListItems() As DataSet
        Try
            Dim ds As New DataSet
            ' foodinstrumenttype is cast to int so that the order is numeric within each peer
            ' group: "10" sorts after "9" rather than after "1".
            Dim strSQL As String = "select * from V_AveActualPriceComparison order by peergroup,cast(foodinstrumenttype as int) asc"

            ds = DBHelper.ExecuteDataSet(strSQL)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Builds a blank inventory audit sheet with one row per active food distribution item marked
    ''' for inventory audit. Price and the three count columns are empty strings for filling in.
    ''' </summary>
    Public Function GetInvAuditDatasetForFoodItemExcelExport() As DataSet
        Try
            Dim strSQL As New System.Text.StringBuilder
            Dim ds As New DataSet

            strSQL.Append("select FDI.DISTRIBUTIONITEMID as ID, FDI.DESCRIPTION as Food_Item, '' as Price, '' as Count_on_Shelf,")
            strSQL.Append(" '' as Count_in_Storage,'' as Total_Inventory from FOODDISTRIBUTIONITEM FDI where IncludeInInventoryAudit = 'Y' and Active='Y'")

            ds = DBHelper.ExecuteDataSet(strSQL.ToString)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds the same blank sheet layout keyed by UPC code. It covers authorized UPCs marked for
    ''' inventory audit whose ProductStatus is 'A'. Matching column names let both sheets share one
    ''' export format.
    ''' </summary>
    Public Function GetInvAuditDatasetForUPCExcelExport() As DataSet
        Try
            Dim strSQL As New System.Text.StringBuilder
            Dim ds As New DataSet

            strSQL.Append("select UPCCD as ID, UPCDESCRIPTION as Food_Item , '' as Price, '' as Count_on_Shelf, ")
            strSQL.Append("  '' as Count_in_Storage,'' as Total_Inventory from EBTAUTHORIZEDUPC eau  ")
            strSQL.Append("where eau.IncludeInInventoryAudit='Y' And ProductStatus='A'")

            ds = DBHelper.ExecuteDataSet(strSQL.ToString)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#Region "ComplaintTypes"

    ''' <summary>
    ''' Returns every complaint type, with no filter.
    ''' </summary>
    Public Function GetComplaintTypes() As ComplaintTypes
        Try
            Dim mcol As New ComplaintTypes
            DBHelper.Search(ComplaintTypeMapping.GetMappings, mcol)
            Return mcol

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves without opening a transaction, so it joins any transaction the caller has open.
    ''' </summary>
    Public Function SaveComplaintType(ByVal ComplaintType As ComplaintType) As ComplaintType
        Try
            DBHelper.Save(ComplaintType)
            Return ComplaintType
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region
#Region "VoucherBatch/VoucherReconciliation"
    Public Function GetVoucherBatch(ByVal voucherBatchID As Integer) As VoucherBatch
        Dim vb As New VoucherBatch
        Try
            ' The key is set before Load because Load fills the batch by its VoucherBatchID.
            vb.VoucherBatchID = voucherBatchID
            DBHelper.Load(vb)
            Return vb
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function GetVoucherReconciliation(ByVal VoucherReconciliationID As Integer) As VoucherReconciliation
        Dim VRecon As New VoucherReconciliation
        Try
            ' The key must be set first, since Load fills the reconciliation by its
            ' VoucherReconciliationID.
            VRecon.VoucherReconciliationID = VoucherReconciliationID
            DBHelper.Load(VRecon)
            Return VRecon
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns all rejections recorded under one reconciliation. An ID with none gives an empty
    ''' collection.
    ''' </summary>
    Public Function GetVoucherReconciliationRejections(ByVal VoucherReconciliationID As Integer) As VoucherReconciliationRejections
        Dim mcol As New VoucherReconciliationRejections
        Dim Filtercol As New Filters
        Try
            Filtercol.Add(New Filter("VoucherReconciliationID", OperatorType.Equal, VoucherReconciliationID), ComparerType.And)
            DBHelper.Search(VoucherReconciliationRejectionMapping.GetMappings, mcol, Filtercol)
            Return mcol

        Catch ex As Exception
            Throw ex
        Finally
            Filtercol = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Each non-empty argument adds an equality filter, and the filters are combined with And.
    ''' Status is matched against the Description column. When all three are empty, the search runs
    ''' with no filter and returns every batch.
    ''' </summary>
    Public Function SearchForVoucherBatches(ByVal VendorID As String, ByVal VoucherBatchID As String, ByVal Status As String) As VoucherBatchViewItems
        Dim mcol As New VoucherBatchViewItems
        Dim filtercol As New Filters

        Try
            If VendorID <> "" Then
                filtercol.Add(New Filter("VendorID", OperatorType.Equal, VendorID), ComparerType.And)
            End If
            If VoucherBatchID <> "" Then
                filtercol.Add(New Filter("VoucherBatchID", OperatorType.Equal, VoucherBatchID), ComparerType.And)
            End If
            If Status <> "" Then
                filtercol.Add(New Filter("Description", OperatorType.Equal, Status), ComparerType.And)
            End If
            If VendorID <> "" Or VoucherBatchID <> "" Or Status <> "" Then
                DBHelper.Search(VoucherBatchViewItemMapping.GetMappings, mcol, filtercol)
            Else
                DBHelper.Search(VoucherBatchViewItemMapping.GetMappings, mcol)
            End If
            Return mcol
        Catch ex As Exception
            Throw ex
        Finally
            filtercol = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

End Class
