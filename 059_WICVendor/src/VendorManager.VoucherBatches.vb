' Manages voucher batches: it searches voucher detail, reconciliation and food instrument records,
' and it keeps each batch's voucher count, presentment total and paid total in step as vouchers
' are added, edited or removed. Posting a batch runs as one transaction. Posting copies each
' voucher's paid or rejected result, and its rejection rows, onto the matching food instrument
' record. All methods share the inherited DBHelper connection. Each one closes that connection in
' its Finally block only when no transaction is pending, so a caller that has begun a transaction
' keeps the connection open across several of these calls.
#Region " Imports "

Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments
Imports WIC.Vendor.Mapping
Imports Sql = DRALENIA.BPDS.DataAccess

#End Region

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Builds an AND filter on serial number and batch, then has DBHelper.Search fill the
    ''' collection created on the next line, using the voucher detail mappings.
    ''' </summary>
    Public Function SearchForVoucherDetail(ByVal SerialNo As String, ByVal VoucherBatchID As Integer) As VoucherDetailItems

        ' Assigning the new collection to the function name sets the return value before the
        ' search runs. When no rows match, the caller gets an empty collection, not Nothing.
        SearchForVoucherDetail = New VoucherDetailItems
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Index hit
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoucherBatchID", Sql.OperatorType.Equals, VoucherBatchID), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' Search fills the instance it is passed, so the cast only changes the declared type.
            ' The rows land in the collection this function returns.
            DBHelper.Search(VoucherDetailItemMapping.GetMappings, CType(SearchForVoucherDetail, DRALENIA.BPDS.BusinessObjectCollection), Filters)

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            ' The connection is closed only when no transaction is open. Inside a transaction,
            ' such as the one PostVoucherBatch begins, closing it here would cut off the steps
            ' still to run.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    'DistributionItemID is constraint on VoucherReconciliation table containing VoucherReconciliationID
    Public Function SearchForVoucherReconciliationViewItems(ByVal SerialNo As String, ByVal DistributionItemId As Integer) As VoucherReconciliationViewItems

        ' Returns an empty collection when nothing matches the serial number and distribution item
        ' pair.
        SearchForVoucherReconciliationViewItems = New VoucherReconciliationViewItems
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Index hit
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' This second condition narrows the result from every line for the serial number to
            ' the one distribution item.
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DistributionItemId", Sql.OperatorType.Equals, DistributionItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(VoucherReconciliationViewItemMapping.GetMappings, CType(SearchForVoucherReconciliationViewItems, DRALENIA.BPDS.BusinessObjectCollection), Filters)

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' The batch ID arrives as a string and is passed to the filter as given.
    ''' </summary>
    Public Function SearchForVoucherBatchVouchers(ByVal VoucherBatchID As String) As VoucherBatchVouchers

        SearchForVoucherBatchVouchers = New VoucherBatchVouchers
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Index hit
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoucherBatchID", Sql.OperatorType.Equals, VoucherBatchID), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(VoucherBatchVoucherMapping.GetMappings, CType(SearchForVoucherBatchVouchers, DRALENIA.BPDS.BusinessObjectCollection), Filters)

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    'Used on web site and forms client
    Public Function SearchForVoucherReconciliations(ByVal SerialNo As String) As VoucherReconciliations

        ' Filters on serial number alone, so reconciliations from every batch that holds this
        ' serial number are returned.
        SearchForVoucherReconciliations = New VoucherReconciliations
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Index hit
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(VoucherReconciliationMapping.GetMappings, CType(SearchForVoucherReconciliations, DRALENIA.BPDS.BusinessObjectCollection), Filters)

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    'Removes the Voucher from the batch and updates the batch totals
    Public Sub DeleteVoucherFromBatch(ByVal VoucherBatchID As Integer, ByVal VoucherReconciliationID As Integer)
        ' Reverses the totals added by SaveVoucherDetails, then removes the voucher's rejection
        ' rows, its item rows and finally the reconciliation itself. This method opens no
        ' transaction of its own, so each save and delete stands alone unless the caller has begun
        ' one.
        Dim sSQL As String
        Dim b As New VoucherBatch
        Dim r As New VoucherReconciliation

        Try
            b.VoucherBatchID = VoucherBatchID
            ' The batch and the reconciliation are both loaded first, because the new totals are
            ' derived from their current stored values.
            DBHelper.Load(b)

            r.VoucherReconciliationID = VoucherReconciliationID
            DBHelper.Load(r)

            ' For example, a batch of 3 vouchers with totals of 150.00 presented and 120.00 paid,
            ' losing a voucher of 50.00 presented and 40.00 paid, becomes 2 vouchers, 100.00 and
            ' 80.00.
            b.NumberVouchers = CType(b.NumberVouchers - 1, Integer)
            b.TotalPresentmentAmt = CType(b.TotalPresentmentAmt - r.PresentmentAmt, Decimal)
            b.TotalPaidAmt = CType(b.TotalPaidAmt - r.PaidAmt, Decimal)
            DBHelper.Save(b)


            ' The child rows keyed by VoucherReconciliationID are removed before the
            ' reconciliation, so no rejection or item rows are left pointing at a deleted voucher.
            sSQL = "delete from VoucherReconciliationRejection"
            sSQL = sSQL & " where VoucherReconciliationID = " & VoucherReconciliationID
            DBHelper.ExecuteNonQuery(sSQL)

            sSQL = "delete from VoucherReconciliationItem"
            sSQL = sSQL & " where VoucherReconciliationID = " & VoucherReconciliationID
            DBHelper.ExecuteNonQuery(sSQL)

            DBHelper.Delete(r)

        Catch ex As Exception

            Throw ex

        Finally
            b = Nothing
            r = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Marks the batch closed with status "C" and the current time. Loading the record first means
    ''' every other column is saved back unchanged.
    ''' </summary>
    Public Sub CloseVoucherBatch(ByVal VoucherBatchID As Integer)

        Dim vb As New VoucherBatch

        Try

            vb.VoucherBatchID = VoucherBatchID
            DBHelper.Load(vb)

            vb.StatusCd = "C"
            vb.DateClosed = Now
            DBHelper.Save(vb)

        Catch ex As Exception

            Throw ex

        Finally

            vb = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Posts a batch inside one transaction: it sets the batch to status "P", then updates the
    ''' matching food instrument for every voucher in the batch. A failure at any step rolls back
    ''' the batch status and all instrument changes together.
    ''' </summary>
    Public Sub PostVoucherBatch(ByVal VoucherBatchID As Integer)

        Dim vb As New VoucherBatch
        Dim vrs As New VoucherReconciliations
        Dim vr As New VoucherReconciliation
        Dim vrj As New VoucherReconciliationRejections
        Dim r As New VoucherReconciliationRejection
        Dim rj As FoodInstrumentRejection
        Dim fi As New FoodInstruments.FoodInstruments
        Dim fi_data As FoodInstrument
        Dim SerialNo As String
        Dim StampNo As String
        Dim v As Vendor_App
        Dim PeerGroup As String

        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim rFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            ' Every DBHelper call from here until the commit or rollback shares this transaction,
            ' and the Finally blocks of any methods called meanwhile leave the connection open.
            DBHelper.BeginTrans()

            vb.VoucherBatchID = VoucherBatchID
            DBHelper.Load(vb)

            ' The batch's VendorID is used twice: as the key for loading the vendor, and later as
            ' the vendor stamped onto each food instrument.
            SerialNo = vb.VendorID
            StampNo = vb.StampNumber

            v = New Vendor_App
            v.VendorId = SerialNo
            DBHelper.Load(v)

            ' The peer group is read once for the vendor and applied to every instrument in the
            ' batch.
            PeerGroup = v.PeerGroupCode
            v = Nothing

            ' The status change is saved before the vouchers are processed. Because it sits inside
            ' the transaction, it is undone if any voucher fails.
            vb.StatusCd = "P"
            vb.DatePosted = Now
            DBHelper.Save(vb)

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoucherBatchID", Sql.OperatorType.Equals, VoucherBatchID), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' Collects every reconciliation in the batch. Each one is handled in the loop below.
            DBHelper.Search(VoucherReconciliationMapping.GetMappings, CType(vrs, DRALENIA.BPDS.BusinessObjectCollection), filters)

            For Each vr In vrs

                'Data may have been edited so load the current data from the database
                fi = New FoodInstruments.FoodInstruments
                ' A new Filters object on each pass stops conditions from earlier vouchers piling
                ' up on this search.
                filters = New DRALENIA.BPDS.DataAccess.Filters
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramCode", Sql.OperatorType.Equals, vr.ProgramCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DeliverySystemType", Sql.OperatorType.Equals, vr.DeliverySystemType), DRALENIA.BPDS.DataAccess.ComparerType.And)
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, vr.SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)
                ' Program code, delivery system type and serial number together pick the
                ' instrument. Only the first match's ID is used, to reload the full record through
                ' Load.
                DBHelper.Search(FoodInstrumentMapping.GetMappings, CType(fi, DRALENIA.BPDS.BusinessObjectCollection), filters)

                fi_data = New FoodInstrument
                fi_data.FoodinstrumentId = fi(0).FoodinstrumentId
                DBHelper.Load(fi_data)
                fi = Nothing

                ' A positive paid amount marks the instrument paid, with that amount as text and
                ' the redeemed date. Zero or less marks it rejected instead. For example, PaidAmt
                ' 12.50 gives IssuedCode "P" and PaidAmount "12.50", while PaidAmt 0 sets
                ' IsRejected.
                If vr.PaidAmt > 0 Then
                    fi_data.IssuedCode = "P"
                    fi_data.PaidAmount = CType(vr.PaidAmt, String)
                    fi_data.PaidDate = vr.RedeemedDate
                Else
                    fi_data.IsRejected = True
                End If

                ' The vendor and stamp number are set whether the voucher was paid or rejected.
                fi_data.VendorId = SerialNo
                fi_data.StampNumber = StampNo

                'This value should already be part of Food Instrument
                fi_data.PeerGroupCode = CType(PeerGroup, Integer)

                'PresentmentAmount can be different from VoucherDetailItem.FICheckAmount (due to editing) so need to update Food Instrument
                If fi_data.PresentmentAmount <= 0 Then fi_data.PresentmentAmount = vr.PresentmentAmt

                DBHelper.Save(fi_data)

                ' IsRejected is read after the save, so an instrument already flagged rejected in
                ' the database also gets this voucher's rejection rows copied, even when PaidAmt
                ' is positive.
                If fi_data.IsRejected Then

                    rFilters = New DRALENIA.BPDS.DataAccess.Filters
                    vrj = New VoucherReconciliationRejections
                    rFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoucherReconciliationID", Sql.OperatorType.Equals, vr.VoucherReconciliationID), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    DBHelper.Search(VoucherReconciliationRejectionMapping.GetMappings, CType(vrj, DRALENIA.BPDS.BusinessObjectCollection), rFilters)

                    ' Each rejection recorded on the voucher becomes a new FoodInstrumentRejection
                    ' row tied to this instrument, with its date and code.
                    For Each r In vrj

                        rj = New FoodInstrumentRejection
                        rj.FoodInstrumentID = fi_data.FoodinstrumentId
                        rj.RejectionDate = r.RejectionDate
                        rj.RejectionCode = r.RejectionCode
                        DBHelper.Save(rj)
                        rj = Nothing

                    Next

                End If

                fi_data = Nothing

            Next

            ' Commits only after every voucher in the batch has been processed.
            DBHelper.CommitTrans()

        Catch ex As Exception

            ' Rolls back the batch status, the instrument updates and the rejection rows, then
            ' passes the error to the caller.
            DBHelper.RollbackTrans()

            Throw ex

        Finally

            vb = Nothing
            vrs = Nothing
            vrj = Nothing
            fi = Nothing
            filters = Nothing
            rFilters = Nothing

            ' Once the transaction has ended through commit or rollback, this check lets the
            ' connection close.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Sub

    'Used on Forms client
    Public Function GetVendorBillingStatementData(ByVal VendorId As String, ByVal VoucherBatchId As String) As VendorBillingStmtListItems
        ' Both keys are strings and are matched with AND. An empty collection comes back when the
        ' vendor has no statement lines in that batch.
        GetVendorBillingStatementData = New VendorBillingStmtListItems
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Index hit
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VendorId", Sql.OperatorType.Equals, VendorId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("VoucherBatchId", Sql.OperatorType.Equals, VoucherBatchId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(WIC.Vendor.Mapping.VendorBillingStmtListItemMapping.GetMappings, CType(GetVendorBillingStatementData, DRALENIA.BPDS.BusinessObjectCollection), Filters)

            Return GetVendorBillingStatementData

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when the serial number is unknown. Otherwise it returns the first row the
    ''' search gives back, whichever delivery system type that row has.
    ''' </summary>
    Public Function GetFoodInstrument(ByVal SerialNo As String) As FoodInstrument

        Dim fis As New FoodInstruments.FoodInstruments
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            'Could return two rows; two different delivery system types
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)

            DBHelper.Search(FoodInstrumentMapping.GetMappings, CType(fis, DRALENIA.BPDS.BusinessObjectCollection), Filters)

            If fis.Count = 0 Then
                Return Nothing
            Else
                'Expect only one row; should be picking the record for the check
                Return fis(0)
            End If

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Looks up by ID through a filtered search rather than Load, so a missing ID gives Nothing
    ''' instead of an empty object.
    ''' </summary>
    Public Function GetFoodInstrumentByID(ByVal FoodInstrumentID As String) As FoodInstrument

        Dim fis As New FoodInstruments.FoodInstruments
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentID", Sql.OperatorType.Equals, FoodInstrumentID), DRALENIA.BPDS.DataAccess.ComparerType.And)

            DBHelper.Search(FoodInstrumentMapping.GetMappings, CType(fis, DRALENIA.BPDS.BusinessObjectCollection), Filters)

            If fis.Count = 0 Then
                Return Nothing
            Else
                Return fis(0)
            End If

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Matches on the same three keys PostVoucherBatch uses, so it returns the record that posting
    ''' would update for a voucher.
    ''' </summary>
    Public Function GetFoodInstrument(ByVal SerialNo As String, ByVal deliverySystemType As String, ByVal programCode As String) As FoodInstrument

        Dim fis As New FoodInstruments.FoodInstruments
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", Sql.OperatorType.Equals, SerialNo), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DeliverySystemType", Sql.OperatorType.Equals, deliverySystemType), DRALENIA.BPDS.DataAccess.ComparerType.And)
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramCode", Sql.OperatorType.Equals, programCode), DRALENIA.BPDS.DataAccess.ComparerType.And)

            DBHelper.Search(FoodInstrumentMapping.GetMappings, CType(fis, DRALENIA.BPDS.BusinessObjectCollection), Filters)

            If fis.Count = 0 Then
                Return Nothing
            Else
                Return fis(0)
            End If

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when no set has this ID, otherwise the first row found.
    ''' </summary>
    Public Function GetFoodInstrumentSet(ByVal FoodInstrumentSetId As Integer) As FoodInstrumentSet

        Dim fis As New FoodInstrumentSets
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters

        Try

            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentSetID", Sql.OperatorType.Equals, FoodInstrumentSetId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(FoodInstrumentSetMapping.GetMappings, CType(fis, DRALENIA.BPDS.BusinessObjectCollection), Filters)

            If fis.Count = 0 Then
                Return Nothing
            Else
                Return fis(0)
            End If

        Catch ex As Exception

            Throw ex

        Finally

            Filters = Nothing

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Runs the sanction points report procedure with a 300 second timeout and returns its result
    ''' as a DataSet. On error it rolls back through the shared helper before rethrowing, and the
    ''' connection is closed in every case.
    ''' </summary>
    Public Function GetVendorSanctionPointsListItems() As DataSet
        Try
            Using vCmd As New SqlClient.SqlCommand
                vCmd.CommandText = "[dbo].[uspReportVendorSanctionPoints]"
                vCmd.CommandType = CommandType.StoredProcedure
                vCmd.CommandTimeout = 300 '5 minutes
                Return Common.modSqlCommand.ExecuteDataSet(vCmd, Me.DBHelper)
            End Using
        Catch ex As Exception
            Common.modSqlCommand.Rollback(Me.DBHelper)
            Common.Utilities.Rethrow(ex)
        Finally
            Common.modSqlCommand.Close(Me.DBHelper)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves the batch exactly as the caller built it and returns the same instance.
    ''' </summary>
    Public Function SaveVoucherBatch(ByVal voucherBatch As VoucherBatch) As VoucherBatch
        Try
            DBHelper.Save(CType(voucherBatch, DRALENIA.BPDS.BusinessObject))
            Return voucherBatch
        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Saves a voucher's reconciliation, item lines and rejections. A VoucherReconciliationID of 0
    ''' marks a new voucher: it is inserted, its items are inserted, and the batch totals grow by
    ''' its amounts. An existing voucher has its stored record and items updated, and the batch
    ''' totals are left as they were.
    ''' </summary>
    Public Function SaveVoucherDetails(ByVal voucherReconciliation As VoucherReconciliation, ByVal voucherDetailItems As VoucherDetailItems, ByVal voucherReconciliationRejections As VoucherReconciliationRejections) As VoucherReconciliation
        Dim vd As New VoucherDetailItem
        Dim vri As VoucherReconciliationItem
        Dim r As New VoucherReconciliationRejection
        Dim b As New VoucherBatch
        Dim vr As New VoucherReconciliation
        Dim conditions As String


        Try

            'Add a new VoucherReconciliation and update the totals of the voucher batch
            If voucherReconciliation.VoucherReconciliationID = 0 Then

                ' Saving fills in the new VoucherReconciliationID, which the item rows and the
                ' rejection delete below read back.
                DBHelper.Save(CType(voucherReconciliation, DRALENIA.BPDS.BusinessObject))

                'Insert into VoucherReconciliationItem
                For Each vd In voucherDetailItems
                    vri = New VoucherReconciliationItem
                    vri.VoucherReconciliationID = voucherReconciliation.VoucherReconciliationID
                    vri.DistributionItemID = vd.DistributionItemID
                    vri.ItemQuantityAllowed = vd.AllowQuantity
                    vri.AmtAllowed = vd.AllowAmount
                    DBHelper.Save(CType(vri, DRALENIA.BPDS.BusinessObject))
                    vri = Nothing
                Next

                b.VoucherBatchID = voucherReconciliation.VoucherBatchID
                DBHelper.Load(CType(b, DRALENIA.BPDS.BusinessObject))

                ' For example, a batch of 2 vouchers with totals of 100.00 presented and 80.00
                ' paid, plus a voucher of 30.00 presented and 25.00 paid, becomes 3 vouchers,
                ' 130.00 and 105.00.
                With b
                    .NumberVouchers = CType(.NumberVouchers + 1, Integer)
                    .TotalPresentmentAmt = CType(.TotalPresentmentAmt + voucherReconciliation.PresentmentAmt, Decimal)
                    .TotalPaidAmt = CType(.TotalPaidAmt + voucherReconciliation.PaidAmt, Decimal)
                End With

                DBHelper.Save(CType(b, DRALENIA.BPDS.BusinessObject))

            Else

                ' The stored record is loaded and only five fields are copied onto it, so any
                ' other column keeps its database value.
                vr.VoucherReconciliationID = voucherReconciliation.VoucherReconciliationID
                DBHelper.Load(CType(vr, DRALENIA.BPDS.BusinessObject))

                'Update VoucherReconciliation record; VoucherBatch is not updated
                vr.PresentmentAmt = voucherReconciliation.PresentmentAmt
                vr.ReconciledDate = voucherReconciliation.ReconciledDate
                vr.RedeemedDate = voucherReconciliation.RedeemedDate
                vr.PaidAmt = voucherReconciliation.PaidAmt
                vr.RejectVoucher = voucherReconciliation.RejectVoucher
                DBHelper.Save(CType(vr, DRALENIA.BPDS.BusinessObject))

                ' Each item is loaded by reconciliation and distribution item, and then only its
                ' allowed quantity and amount are replaced.
                For Each vd In voucherDetailItems
                    vri = New VoucherReconciliationItem
                    vri.VoucherReconciliationID = voucherReconciliation.VoucherReconciliationID
                    vri.DistributionItemID = vd.DistributionItemID
                    DBHelper.Load(CType(vri, DRALENIA.BPDS.BusinessObject))
                    vri.ItemQuantityAllowed = vd.AllowQuantity
                    vri.AmtAllowed = vd.AllowAmount
                    DBHelper.Save(CType(vri, DRALENIA.BPDS.BusinessObject))
                    vri = Nothing
                Next

            End If

            ' All stored rejections for the voucher are deleted and then rewritten from the passed
            ' collection. That collection is therefore the full new set, and an empty one clears
            ' every rejection.
            conditions = "delete from VoucherReconciliationRejection"
            conditions = conditions & " where VoucherReconciliationID = " & voucherReconciliation.VoucherReconciliationID
            DBHelper.ExecuteNonQuery(conditions)


            For Each r In voucherReconciliationRejections
                ' Rejections created before the voucher had an ID carry 0 and are attached to the
                ' voucher here. Rows that already carry an ID keep it.
                If r.VoucherReconciliationID = 0 Then r.VoucherReconciliationID = voucherReconciliation.VoucherReconciliationID
                DBHelper.Save(CType(r, DRALENIA.BPDS.BusinessObject))
            Next

            Return voucherReconciliation
        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Copies the caller's three totals onto a freshly loaded record, so the status, dates and
    ''' other columns keep their stored values. Returns that reloaded record rather than the object
    ''' that was passed in.
    ''' </summary>
    Public Function UpdateVoucherBatchTotals(ByVal voucherBatch As VoucherBatch) As VoucherBatch
        Dim db As New VoucherBatch

        Try

            db.VoucherBatchID = voucherBatch.VoucherBatchID
            DBHelper.Load(CType(db, DRALENIA.BPDS.BusinessObject))

            db.NumberVouchers = voucherBatch.NumberVouchers
            db.TotalPresentmentAmt = voucherBatch.TotalPresentmentAmt
            db.TotalPaidAmt = voucherBatch.TotalPaidAmt
            DBHelper.Save(CType(db, DRALENIA.BPDS.BusinessObject))

            Return db

        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

End Class
