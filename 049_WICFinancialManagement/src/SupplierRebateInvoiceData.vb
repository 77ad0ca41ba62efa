' Generates one month's supplier rebate invoice from paid food instruments. BuildData turns
' SelectedCCYYMM into month start and end dates. It has CreateRebateInfoTemp copy the rebate
' agreement items in force for that month into a temporary table, then has BuildSQL join that
' table to the paid food instruments and pass the query to ProcessData. ProcessData, inside one
' transaction, writes an invoice header, one extract row per returned row and one invoice item per
' participation month and distribution item. UpdateInvoiceAmt then sets the invoice totals and
' balances and posts a rebate account transaction, and the temporary table, whose name is shared
' through a field, is dropped after the run.
Imports WIC.Common
Imports WIC.Utilities

Public Class SupplierRebateInvoiceData
    Inherits FinancialReportsBase
    ''' <summary>
    ''' Transaction type code given to the rebate account transaction that UpdateInvoiceAmt posts
    ''' for the invoice.
    ''' </summary>
    Const gsEXTERNALID_REBATE_ACCT_TRANS_INVOICE As String = "I"
    Const msMOD_NAME As String = "SupplierRebate"

    Public gsSuperUser As String
    ''' <summary>
    ''' Price used for the current row in ProcessData: the override price when non-zero, else the
    ''' peer group average; it is also written to each extract row.
    ''' </summary>
    Private mdProductAvgPrice As Double
    ''' <summary>
    ''' Running values for the current group in ProcessData (one participation month and
    ''' distribution item), reset to zero each time the group changes; mlCalculatedUnitsPurchased
    ''' and mdRebatePerUnitAmount become the units and rate of that group's invoice item.
    ''' </summary>
    Private mdDollarsRedeemed As Double
    Private mlPossibleUnitsOnFI As Long
    Private mlCalculatedUnitsPurchased As Long
    Private mdRebatePerUnitAmount As Double
    Private mdRebateDollars As Double

    ''' <summary>
    ''' Set by ProcessData from the RebateInvoice sequence when the first row is read; the extract
    ''' rows, invoice items and account transaction of the run carry it.
    ''' </summary>
    Private mInvoiceID As Long
    ''' <summary>
    ''' Copied from BuildData's argument; when True, UpdateInvoiceAmt subtracts the items of
    ''' PreviousInvoiceID from the new totals.
    ''' </summary>
    Private mbAdjusted As Boolean
    Private mPreviousInvoiceID As Long
    ''' <summary>
    ''' Month start and end as strings from the common date helpers; both are embedded as quoted
    ''' literals in the SQL, and mEndDate is parsed again in BuildSQL.
    ''' </summary>
    Private mStartDate As String
    Private mEndDate As String
    ''' <summary>
    ''' Name obtained in CreateRebateInfoTemp, read by both halves of BuildSQL's query, and dropped
    ''' in BuildData's Finally block.
    ''' </summary>
    Private mTempTableRebates As String
    ''' <summary>
    ''' Remark prefix; UpdateInvoiceAmt appends the month as MM/CCYY, plus the adjusted text and the
    ''' adjusted invoice number when there is one.
    ''' </summary>
    Public Const gsINVOICE_REMARK As String = "Generated for period "
    Public Const gsADJUSTED_INVOICE_REMARK As String = " to adjust invoice #"
    ''' <summary>
    ''' Expected as four year digits followed by two month digits: ProcessData and UpdateInvoiceAmt
    ''' split it with Mid, Left and Right, and BuildSQL compares it as text with
    ''' FIS.ParticipationDate.
    ''' </summary>
    Private mSelectedCCYYMM As String
    Private mSupplierID As Long

    Public Property SelectedCCYYMM() As String
        Get
            Return mSelectedCCYYMM
        End Get
        Set(ByVal Value As String)
            mSelectedCCYYMM = Value
        End Set
    End Property


    ''' <summary>
    ''' Exposed as Integer over a Long field. Zero leaves both queries unfiltered by supplier, and
    ''' the value is still stored as the supplier of the invoice, its items and the account
    ''' transaction.
    ''' </summary>
    Public Property SupplierID() As Integer
        Get
            Return mSupplierID
        End Get
        Set(ByVal Value As Integer)
            mSupplierID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the ID assigned during ProcessData, so reading it after BuildData returns the new
    ''' invoice's ID.
    ''' </summary>
    Public Property InvoiceID() As Integer
        Get
            Return mInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mInvoiceID = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only when BuildData is called with bAdjusted True; its invoice items are looked up
    ''' under the same supplier and it becomes the new invoice's AdjToInvoiceID.
    ''' </summary>
    Public Property PreviousInvoiceID() As Integer
        Get
            Return mPreviousInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mPreviousInvoiceID = Value
        End Set
    End Property

    ''' <summary>
    ''' SelectedCCYYMM, SupplierID and, for an adjustment, PreviousInvoiceID must be set before
    ''' calling. The steps must run in this order: the dates feed both queries, and the temporary
    ''' table must exist before BuildSQL reads it. The Finally block drops the temporary table
    ''' whether the run succeeds or throws, so it does not outlive the call.
    ''' </summary>
    Public Function BuildData(ByVal sUserID As String, ByVal bAdjusted As Boolean) As Integer
        Try
            mbAdjusted = bAdjusted
            mStartDate = WIC.Common.Utilities.GetMonthStartDate(SelectedCCYYMM)
            ' The end date is derived from the parsed start date, so both fall in the selected
            ' month.
            mEndDate = WIC.Common.Utilities.GetMonthEndDate(Convert.ToDateTime(mStartDate))
            CreateRebateInfoTemp()
            BuildSQL()
        Catch Excep As Exception
            Throw Excep

        Finally
            DropTable(mTempTableRebates)
        End Try
    End Function

    ''' <summary>
    ''' Creates the temporary table with SELECT INTO, one row per matching RebateAgreementItemRX
    ''' entry, holding supplier and product names, rebate per unit, agreement dates, unit code and
    ''' base food category, limited to the schedule adjustment in force at month end.
    ''' </summary>
    Private Sub CreateRebateInfoTemp()
        Dim sSQL As String
        Dim oSystem As New SystemManager
        Try
            ' Storing the name in the field lets BuildSQL and the drop in BuildData use the same
            ' table.
            mTempTableRebates = oSystem.GetTempTableName()
            sSQL = "SELECT "
            sSQL = sSQL & "RA.SupplierID, "
            sSQL = sSQL & "S.SupplierName, "
            sSQL = sSQL & "RAI.ProductID, "
            sSQL = sSQL & "M.ProductDesc, "
            sSQL = sSQL & "RAI.RebatePerUnit, "
            sSQL = sSQL & "RARX.DistributionItemID, "
            sSQL = sSQL & "RA.EffectiveDT, "
            sSQL = sSQL & "RA.ExpirationDT, "
            sSQL = sSQL & "RA.AgreementID, "
            sSQL = sSQL & "RS.ScheduleID, "
            sSQL = sSQL & "M.UOMCd, "
            sSQL = sSQL & "M.BaseFoodCategoryID "
            sSQL = sSQL & " INTO " & gsQualifier & "." & mTempTableRebates
            sSQL = sSQL & " FROM "
            sSQL = sSQL & gsQualifier & ".RebateAgreement RA, "
            sSQL = sSQL & gsQualifier & ".RebateAgreementItem RAI, "
            sSQL = sSQL & gsQualifier & ".RebateAgreementItemRX RARX, "
            sSQL = sSQL & gsQualifier & ".RebateSchedule RS, "
            sSQL = sSQL & gsQualifier & ".RebateSupplier S, "
            sSQL = sSQL & gsQualifier & ".RebateMfctrProduct M, "
            ' SRS finds, per product, the latest schedule adjustment effective on or before
            ' the month end. Joining RS on that date keeps only the schedule in force for the
            ' month. The maximum is taken per supplier and ProductID, across that supplier's
            ' agreements.
            sSQL = sSQL & "(SELECT MAX(RS.AdjEffectiveDT) As MAXDATE, RAI.SupplierID, RAI.ProductID "
            sSQL = sSQL & "FROM "
            sSQL = sSQL & gsQualifier & ".RebateSchedule RS, "
            sSQL = sSQL & gsQualifier & ".RebateAgreementItem RAI "
            sSQL = sSQL & "WHERE RS.SupplierID = RAI.SupplierID AND "
            sSQL = sSQL & "RS.AgreementID = RAI.AgreementID AND "
            sSQL = sSQL & "RS.ScheduleID = RAI.ScheduleID AND "
            sSQL = sSQL & "RS.AdjEffectiveDT <= '" & mEndDate & "' "
            sSQL = sSQL & "GROUP BY RAI.SupplierID, RAI.ProductID) SRS "
            sSQL = sSQL & "WHERE "
            ' The supplier filter is placed before the join conditions so each fragment's trailing
            ' AND stays valid; with SupplierID zero every supplier is copied.
            If SupplierID <> 0 Then
                sSQL = sSQL & "RARX.SupplierID = " & SupplierID & " AND "
            End If
            ' RARX is the hub of the join: each other table is tied to it by supplier, agreement,
            ' schedule or product.
            sSQL = sSQL & "RARX.SupplierID = RAI.SupplierID AND "
            sSQL = sSQL & "RARX.AgreementID = RAI.AgreementID AND "
            sSQL = sSQL & "RARX.ScheduleID = RAI.ScheduleID AND "
            sSQL = sSQL & "RARX.ProductID = RAI.ProductID AND "
            sSQL = sSQL & "RARX.SupplierID = RA.SupplierID AND "
            sSQL = sSQL & "RARX.AgreementID = RA.AgreementID AND "
            sSQL = sSQL & "RARX.SupplierID = M.SupplierID AND "
            sSQL = sSQL & "RARX.ProductID = M.ProductID AND "
            sSQL = sSQL & "RARX.SupplierID = S.SupplierID AND "
            sSQL = sSQL & "RARX.AgreementID = RS.AgreementID AND "
            sSQL = sSQL & "RARX.SupplierID = RS.SupplierID AND "
            sSQL = sSQL & "RARX.ScheduleID = RS.ScheduleID AND "
            ' Keeping only the schedule whose adjustment date equals SRS.MAXDATE for the same
            ' supplier and product leaves one schedule version per product for the month.
            sSQL = sSQL & "RS.AdjEffectiveDT = SRS.MAXDATE AND "
            sSQL = sSQL & "RAI.SupplierID = SRS.SupplierID AND "
            sSQL = sSQL & "RAI.ProductID = SRS.ProductID  "

            ' CreateTable runs the statement, creating and filling the temporary table.
            CreateTable(sSQL)
        Catch Excep As Exception
            Throw Excep
        End Try

    End Sub

    ''' <summary>
    ''' Builds one UNION ALL query of paid food instrument items that match a rebate row and hands
    ''' it to ProcessData. The first half takes instruments paid within the month whose paid month
    ''' is not before their participation month; the second takes instruments whose participation
    ''' month is the selected month but which were paid in an earlier month.
    ''' </summary>
    Private Sub BuildSQL()
        Dim sSQL As String
        Dim oEndMonth As DateTime
        Dim sCCYYMMDD As String
        Try

            oEndMonth = Convert.ToDateTime(mEndDate)
            ' The month end as yyyyMMdd is the cutoff for the price history subquery.
            sCCYYMMDD = oEndMonth.ToString("yyyyMMdd")

            sSQL = "SELECT "
            sSQL = sSQL + "R.SupplierID, "
            sSQL = sSQL + "R.SupplierName, "
            sSQL = sSQL + "R.ProductID, "
            sSQL = sSQL + "R.ProductDesc, "
            sSQL = sSQL + "FIS.ParticipationDate, "
            sSQL = sSQL + "FI.PeerGroup, "
            sSQL = sSQL + "P.Description, "
            sSQL = sSQL + "ISNULL(PGFI.AveragePrice,0) AS AveragePrice, "
            sSQL = sSQL + "ISNULL(PGFI.OverridePrice,0) AS OverridePrice, "
            sSQL = sSQL + "FI.PaidAmt, "
            sSQL = sSQL + "FII.ItemQuantity, "
            sSQL = sSQL + "R.RebatePerUnit, "
            sSQL = sSQL + "FII.DistributionItemId, "
            sSQL = sSQL + "FIS.FoodInstrumentSetID, "
            sSQL = sSQL + "FI.FoodInstrumentId, "
            sSQL = sSQL + "FI.SerialNo, "
            sSQL = sSQL + "FI.DeliverySystemType, "
            sSQL = sSQL + "FI.ProgramCode, "
            sSQL = sSQL + "FIS.IssuedDate, "
            sSQL = sSQL + "FI.VendorID, "
            sSQL = sSQL + "FI.PaidDate, "
            sSQL = sSQL + "R.UOMCD, "
            sSQL = sSQL + "R.BaseFoodCategoryID, "
            sSQL = sSQL + "R.AgreementID, "
            sSQL = sSQL + "R.ScheduleID, "
            sSQL = sSQL + "V.PhysicalZipCode, "
            sSQL = sSQL + "FI.FOODINSTRUMENTTYPE "
            sSQL = sSQL + "FROM "
            sSQL = sSQL + gsQualifier + ".FoodInstrument FI, "
            sSQL = sSQL + gsQualifier + ".FoodInstrumentSet FIS, "
            sSQL = sSQL + gsQualifier + ".FoodInstrumentItem FII, "
            sSQL = sSQL + gsQualifier + ".PeerGroup P, "
            sSQL = sSQL + gsQualifier + ".PeerGroupFoodItemHistory PGFI, "
            sSQL = sSQL + gsQualifier + ".Vendor V, "
            sSQL = sSQL + gsQualifier + "." & mTempTableRebates & " R, "
            ' PGH finds, per peer group and distribution item, the latest price history change up
            ' to the month end; joining PGFI on that time gives one price row per peer group and
            ' item.
            sSQL = sSQL & "(SELECT PeerGroup, DistributionItemID, MAX(ChangedTTime) AS MChangedTTime"
            sSQL = sSQL & " FROM " & gsQualifier & ".PeerGroupFoodItemHistory WHERE ChangedTTime <= '" & sCCYYMMDD & " 99:99:99'"
            sSQL = sSQL + " GROUP BY PeerGroup, DistributionItemID) PGH "
            sSQL = sSQL + "WHERE "

            ' Same optional supplier filter as in the temporary table, applied to R.
            If SupplierID <> 0 Then
                sSQL = sSQL + "R.SupplierID = " & SupplierID & " AND "
            End If
            ' Only instruments issued within the agreement's effective period and not flagged as
            ' compliance buys are counted.
            sSQL = sSQL + "FIS.IssuedDate BETWEEN R.EffectiveDT AND R.ExpirationDT AND "
            sSQL = sSQL + "FIS.ComplianceBuy = 'N' AND "
            sSQL = sSQL + "FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID AND "
            sSQL = sSQL + "FI.PaidDate BETWEEN '" & mStartDate & "' AND '" & mEndDate & "' AND "
            ' Style 120 starts with the four-digit year and style 101 with the two-digit month, so
            ' the two parts form the paid month as CCYYMM text, compared as text with
            ' ParticipationDate.
            sSQL = sSQL + "CONVERT(varchar(4), FI.PaidDate, 120) + convert(varchar(2), FI.PaidDate,101)  >= FIS.ParticipationDate  AND "
            sSQL = sSQL & "FII.FoodInstrumentId = FI.FoodInstrumentId AND " & vbCrLf
            sSQL = sSQL + "FII.DistributionItemId = R.DistributionItemID AND "
            sSQL = sSQL + "FII.DistributionItemId = PGFI.DistributionItemID AND "
            sSQL = sSQL + "PGFI.PeerGroup = FI.PeerGroup AND "
            sSQL = sSQL + "PGFI.DistributionItemID =  R.DistributionItemID AND "
            sSQL = sSQL + "PGH.PeerGroup = PGFI.Peergroup AND "
            sSQL = sSQL + "PGH.DistributionItemID = PGFI.DistributionItemID AND "
            ' Matching on MChangedTTime drops older history rows for the same peer group and item.
            sSQL = sSQL + "PGH.MChangedTTime = PGFI.ChangedTTime AND "
            sSQL = sSQL + "P.PeerGroup = FI.PeerGroup AND "
            sSQL = sSQL + "V.VendorID = FI.VendorID "

            ' The halves exclude each other by the paid month test (not before versus before the
            ' participation month), so UNION ALL cannot return a row twice.
            sSQL = sSQL + "UNION ALL  "


            sSQL = sSQL + "SELECT "
            sSQL = sSQL + "R.SupplierID, "
            sSQL = sSQL + "R.SupplierName, "
            sSQL = sSQL + "R.ProductID, "
            sSQL = sSQL + "R.ProductDesc, "
            sSQL = sSQL + "FIS.ParticipationDate, "
            sSQL = sSQL + "FI.PeerGroup, "
            sSQL = sSQL + "P.Description, "
            sSQL = sSQL + "ISNULL(PGFI.AveragePrice,0) AS AveragePrice, "
            sSQL = sSQL + "ISNULL(PGFI.OverridePrice,0) AS OverridePrice, "
            sSQL = sSQL + "FI.PaidAmt, "
            sSQL = sSQL + "FII.ItemQuantity, "
            sSQL = sSQL + "R.RebatePerUnit, "
            sSQL = sSQL + "FII.DistributionItemId, "
            sSQL = sSQL + "FIS.FoodInstrumentSetID, "
            sSQL = sSQL + "FI.FoodInstrumentId, "
            sSQL = sSQL + "FI.SerialNo, "
            sSQL = sSQL + "FI.DeliverySystemType, "
            sSQL = sSQL + "FI.ProgramCode, "
            sSQL = sSQL + "FIS.IssuedDate, "
            sSQL = sSQL + "FI.VendorID, "
            sSQL = sSQL + "FI.PaidDate, "
            sSQL = sSQL + "R.UOMCD, "
            sSQL = sSQL + "R.BaseFoodCategoryID, "
            sSQL = sSQL + "R.AgreementID, "
            sSQL = sSQL + "R.ScheduleID, "
            sSQL = sSQL + "V.PhysicalZipCode, "
            sSQL = sSQL + "FI.FOODINSTRUMENTTYPE "
            sSQL = sSQL + "FROM "
            sSQL = sSQL + gsQualifier + ".FoodInstrument FI, "
            sSQL = sSQL + gsQualifier + ".FoodInstrumentSet FIS, "
            sSQL = sSQL + gsQualifier + ".FoodInstrumentItem  FII, "
            sSQL = sSQL + gsQualifier + ".PeerGroup P, "
            sSQL = sSQL + gsQualifier + ".PeerGroupFoodItemHistory PGFI, "
            sSQL = sSQL + gsQualifier + ".Vendor V, "
            sSQL = sSQL + gsQualifier + "." & mTempTableRebates & " R, "
            sSQL = sSQL & "(SELECT PeerGroup, DistributionItemID, MAX(ChangedTTime) AS MChangedTTime"
            sSQL = sSQL & " FROM " & gsQualifier & ".PeerGroupFoodItemHistory WHERE ChangedTTime <= '" & sCCYYMMDD & " 99:99:99'"
            sSQL = sSQL + " GROUP BY PeerGroup, DistributionItemID) PGH "
            sSQL = sSQL + "WHERE "

            If SupplierID <> 0 Then
                sSQL = sSQL + "R.SupplierID = " & SupplierID & " AND "
            End If
            sSQL = sSQL + "FIS.IssuedDate BETWEEN R.EffectiveDT AND R.ExpirationDT AND "
            sSQL = sSQL + "FIS.ComplianceBuy = 'N' AND "
            sSQL = sSQL + "FI.FoodInstrumentSetID = FIS.FoodInstrumentSetID AND "
            ' The selected month is quote-escaped and matched exactly to the participation month;
            ' these instruments' paid dates are not limited to the month range.
            sSQL = sSQL + "FIS.ParticipationDate = '" & Replace(mSelectedCCYYMM, "'", "''") & "' AND "
            sSQL = sSQL + "CONVERT(varchar(4), FI.PaidDate, 120) + convert(varchar(2), FI.PaidDate,101) < FIS.ParticipationDate AND "
            sSQL = sSQL & "FII.FoodInstrumentId = FI.FoodInstrumentId AND " & vbCrLf
            sSQL = sSQL + "FII.DistributionItemId = R.DistributionItemID AND "
            sSQL = sSQL + "FII.DistributionItemId = PGFI.DistributionItemID AND "
            sSQL = sSQL + "PGFI.PeerGroup = FI.PeerGroup AND "
            sSQL = sSQL + "PGFI.DistributionItemID =  R.DistributionItemID AND "
            sSQL = sSQL + "PGH.PeerGroup = PGFI.Peergroup AND "
            sSQL = sSQL + "PGH.DistributionItemID = PGFI.DistributionItemID AND "
            sSQL = sSQL + "PGH.MChangedTTime = PGFI.ChangedTTime AND "
            sSQL = sSQL + "P.PeerGroup = FI.PeerGroup AND "
            sSQL = sSQL + "V.VendorID = FI.VendorID "
            ' This ORDER BY sorts the whole union by distribution item, participation month and
            ' peer group, and ProcessData's grouping relies on that order.
            sSQL = sSQL + "ORDER BY "
            sSQL = sSQL + "FII.DistributionItemId, "
            sSQL = sSQL + "FIS.ParticipationDate, "
            sSQL = sSQL + "FI.Peergroup "

            ProcessData(sSQL)
        Catch Excep As Exception
            Throw Excep
        End Try
    End Sub

    ''' <summary>
    ''' Rows are read in query order, and a group ends whenever ParticipationDate or
    ''' DistributionItemID differs from the previous row's. The first group change creates the
    ''' invoice header; each later change, and the end of the loop, writes the invoice item of the
    ''' group just finished. An item's agreement, schedule and product come from its group's last
    ''' row.
    ''' </summary>
    Private Sub ProcessData(ByVal sSQL As String)
        Dim bFirst As Boolean
        Dim oData As DataTable
        Dim fProductAvgPrice As Double
        Dim fOverridePrice As Double
        Dim fPaidAmount As Single
        Dim fItemQuantity As Single
        Dim iInvoiceSeq As Integer
        Dim fInvoiceAmt As Double
        Dim lSupplierID As Long
        Dim lProductID As Long
        Dim sParticipation As String = String.Empty
        Dim sDistributionItemID As String = String.Empty
        Dim iAgreementID As Long
        Dim iScheduleID As Long
        Dim lTotalUnits As Long
        Dim oDSet As New DataSet
        Dim oDRow As DataRowView
        Dim oInvoice As New DBRebateInvoice
        Dim oInvoiceItem As New DBRebateInvoiceItem
        Dim oAcctTran As New DBRebateAcctTran
        Dim oExtract As New DBRebateExtract

        Try
            bFirst = True
            ' Each record object writes on this builder's connection, in its transaction.
            oInvoice.DBHelper = DBHelper
            oInvoiceItem.DBHelper = DBHelper
            oAcctTran.DBHelper = DBHelper
            oExtract.DBHelper = DBHelper
            ' All rows are loaded into memory before any record is written.
            oDSet = DBHelper.ExecuteDataSet(sSQL)
            oData = oDSet.Tables(0)

            ' With no rows, no transaction is opened and no invoice is created, so InvoiceID keeps
            ' its earlier value.
            If oData.Rows.Count > 0 Then
                DBHelper.BeginTrans()
                ' sParticipation and sDistributionItemID start as empty strings, so the first row
                ' counts as a group change unless both of its values read as empty.
                For Each oDRow In oData.DefaultView
                    If sParticipation <> WIC.Common.Utilities.IsItNull(oDRow("ParticipationDate")) _
                    Or sDistributionItemID <> WIC.Common.Utilities.IsItNull(oDRow("DistributionItemID")) Then
                        If bFirst Then 'initial invoice created as total dollars credited for all items on all food instruments and there is no invoice item
                            ' The header is created on the first row, before any extract row, so
                            ' every extract row gets the invoice ID.
                            mInvoiceID = GetNextSeqNumber("RebateInvoice")
                            oInvoice.InvoiceID = mInvoiceID
                            oInvoice.SupplierID = mSupplierID
                            ' Redeemed month and year come from the selected month: Mid from
                            ' position 5 gives the month and the first four characters give the
                            ' year.
                            oInvoice.InvoiceDt = Now.Date.ToString(StandardDateFormat)
                            oInvoice.RedeemedMo = CInt(Mid(mSelectedCCYYMM, 5))
                            oInvoice.RedeemedYr = CInt(Mid(mSelectedCCYYMM, 1, 4))
                            oInvoice.Add()
                            bFirst = False
                        Else
                            'echo invoice item
                            iInvoiceSeq = iInvoiceSeq + 1
                            ' Units and rate are still the finished group's values, because the
                            ' accumulators are reset only after this item is written; sequence
                            ' numbers start at 1 and rise by one per item.
                            oInvoiceItem.InvoiceID = mInvoiceID
                            oInvoiceItem.SupplierID = mSupplierID
                            oInvoiceItem.AgreementID = iAgreementID
                            oInvoiceItem.InvoiceSeq = iInvoiceSeq
                            oInvoiceItem.IssueMo = CInt(Mid(sParticipation, 5))
                            oInvoiceItem.IssueYr = CInt(Mid(sParticipation, 1, 4))
                            oInvoiceItem.ScheduleID = iScheduleID
                            oInvoiceItem.ProductID = lProductID
                            oInvoiceItem.Units = mlCalculatedUnitsPurchased
                            oInvoiceItem.DistributionItemID = sDistributionItemID
                            oInvoiceItem.RebatePerUnit = mdRebatePerUnitAmount
                            oInvoiceItem.Add()
                            ' These totals across all items are what UpdateInvoiceAmt receives.
                            lTotalUnits = lTotalUnits + mlCalculatedUnitsPurchased
                            fInvoiceAmt = fInvoiceAmt + (mlCalculatedUnitsPurchased * mdRebatePerUnitAmount)
                        End If
                        ' The new group's key and rebate rate are taken from its first row, then
                        ' its running values are cleared.
                        sParticipation = WIC.Common.Utilities.IsItNull(oDRow("ParticipationDate"))
                        sDistributionItemID = WIC.Common.Utilities.IsItNull(oDRow("DistributionItemID"))
                        mdRebatePerUnitAmount = Convert.ToDouble(oDRow("RebatePerUnit"))
                        mdDollarsRedeemed = 0
                        mlPossibleUnitsOnFI = 0
                        mlCalculatedUnitsPurchased = 0
                        mdRebateDollars = 0
                        fPaidAmount = 0
                    End If
                    ' Overwritten on every row, so at a group change and after the loop they hold
                    ' the last row's values.
                    iScheduleID = Convert.ToInt32(oDRow("ScheduleID"))
                    iAgreementID = Convert.ToInt32(oDRow("AgreementID"))
                    lProductID = Convert.ToInt32(oDRow("ProductID"))
                    fOverridePrice = Convert.ToDouble(oDRow("OverRidePrice"))
                    fProductAvgPrice = Convert.ToDouble(oDRow("AveragePrice"))
                    If fOverridePrice = 0 Then
                        mdProductAvgPrice = fProductAvgPrice
                    Else
                        mdProductAvgPrice = fOverridePrice
                    End If
                    'if purchased on or after start date until the end date
                    ' dollars redeemed
                    mdDollarsRedeemed = mdDollarsRedeemed + Convert.ToDouble(oDRow(TableFoodInstrumentPaidAmt))
                    'Possible units purchased
                    mlPossibleUnitsOnFI = mlPossibleUnitsOnFI + Convert.ToSingle(oDRow("ItemQuantity"))
                    ' Calculated units purchased
                    If mdProductAvgPrice <> 0 And Convert.ToDouble(oDRow(TableFoodInstrumentPaidAmt)) <> 0 Then
                        ' Units bought are estimated as the paid amount over the unit price, using
                        ' Math.Round's default round-half-to-even: 7.50 / 2.40 = 3.125 gives 3,
                        ' and 5.00 / 2.00 = 2.5 gives 2.
                        fPaidAmount = Math.Round(Convert.ToDouble(oDRow(TableFoodInstrumentPaidAmt)) / mdProductAvgPrice)
                    Else
                        ' A zero price or a zero paid amount yields zero units for the row.
                        fPaidAmount = 0
                    End If
                    ' The estimate is capped at the item quantity on the instrument: an estimate
                    ' of 3 with ItemQuantity 2 counts 2 units.
                    If fPaidAmount > Convert.ToSingle(oDRow("ItemQuantity")) Then 'Paid more than paid for
                        fItemQuantity = Convert.ToSingle(oDRow("ItemQuantity"))
                        mlCalculatedUnitsPurchased = mlCalculatedUnitsPurchased + Convert.ToSingle(oDRow("ItemQuantity"))
                    Else
                        fItemQuantity = fPaidAmount
                        mlCalculatedUnitsPurchased = mlCalculatedUnitsPurchased + fPaidAmount
                    End If

                    ' write to the rebate extract table
                    oExtract.Supplier_ID = CType(oDRow("SupplierID"), Integer)
                    ' One extract row per query row, carrying the instrument details, this row's
                    ' capped units and the price used.
                    oExtract.Agreement_ID = CType(oDRow("AgreementID"), Integer)
                    oExtract.Schedule_ID = CType(oDRow("ScheduleID"), Integer)
                    oExtract.Product_ID = CType(oDRow("ProductID"), Integer)
                    oExtract.Invoice_ID = mInvoiceID
                    oExtract.Base_Food_Category_ID = CType(oDRow("BaseFoodCategoryID"), String)
                    oExtract.UOM_CD = CType(oDRow(TableRebateExtractUOMCD), String)
                    ' Issue year and month are the first four and last two characters of
                    ' ParticipationDate.
                    oExtract.Issue_YR = CType(Left(CStr(oDRow("ParticipationDate")), 4), Integer)
                    oExtract.Issue_MO = CType(Right(CStr(oDRow("ParticipationDate")), 2), Integer)
                    oExtract.Redeemed_YR = CType(Mid(mSelectedCCYYMM, 1, 4), Integer)
                    oExtract.Redeemed_MO = CType(Mid(mSelectedCCYYMM, 5), Integer)
                    oExtract.Rebate_Per_Unit = CType(oDRow("RebatePerUnit"), Single)
                    oExtract.SerialNo = CType(oDRow("SerialNO"), String)
                    oExtract.DeliverySystemType = CType(oDRow("DeliverySystemType"), String)
                    oExtract.FoodInstrumentID = CType(oDRow("FoodInstrumentId"), Long)
                    oExtract.FoodInstrumentSetID = CType(oDRow(TableFoodInstrumentFoodInstrumentSetID), Long)
                    oExtract.IssuedDate = CType(oDRow("Issueddate"), String)
                    oExtract.PaidDate = CType(oDRow(TableFoodInstrumentPaidDate), String)
                    oExtract.PaidAmt = CType(oDRow(TableFoodInstrumentPaidAmt), Single)
                    oExtract.VendorID = CType(oDRow(TableFoodInstrumentVendorId), String)
                    oExtract.PeerGroup = CType(oDRow(TableFoodInstrumentPeerGroupId), String)
                    oExtract.PhysicalZip = CType(oDRow("PhysicalZipCode"), String)
                    ' Units is the capped estimate for this row alone, not the group total.
                    oExtract.Units = CType(fItemQuantity, Integer)
                    oExtract.DistributionItemID = sDistributionItemID
                    oExtract.FoodInstrumentType = CType(oDRow(TableFoodInstrumentFoodInstrumentType), String)
                    oExtract.ItemPrice = mdProductAvgPrice
                    oExtract.Add()
                Next

                'echo invoice item
                iInvoiceSeq = iInvoiceSeq + 1
                ' The last group is never followed by a change, so its item is written here after
                ' the loop.
                oInvoiceItem.InvoiceID = mInvoiceID
                oInvoiceItem.SupplierID = mSupplierID
                oInvoiceItem.AgreementID = iAgreementID
                oInvoiceItem.InvoiceSeq = iInvoiceSeq
                oInvoiceItem.IssueMo = CInt(Mid(sParticipation, 5))
                oInvoiceItem.IssueYr = CInt(Mid(sParticipation, 1, 4))
                oInvoiceItem.ScheduleID = iScheduleID
                oInvoiceItem.ProductID = lProductID
                oInvoiceItem.Units = mlCalculatedUnitsPurchased
                oInvoiceItem.DistributionItemID = sDistributionItemID
                oInvoiceItem.RebatePerUnit = mdRebatePerUnitAmount
                oInvoiceItem.Add()
                lTotalUnits = lTotalUnits + mlCalculatedUnitsPurchased
                fInvoiceAmt = fInvoiceAmt + (mlCalculatedUnitsPurchased * mdRebatePerUnitAmount)
                oDSet = Nothing
                oInvoice = Nothing
                oInvoiceItem = Nothing

                ' Commit follows UpdateInvoiceAmt, so the header, items, extract rows and account
                ' transaction are kept together or rolled back together.
                If UpdateInvoiceAmt(lTotalUnits, fInvoiceAmt) Then
                    DBHelper.CommitTrans()
                Else
                    DBHelper.RollbackTrans()
                End If
            End If
        Catch ex As Exception
            ' On any failure the open transaction is rolled back and the exception passed on.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' The connection is closed only when no transaction remains open.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Begin balance is the end balance of the supplier's previous invoice, or zero when none is
    ''' found. For an adjustment, the units and rebate value of PreviousInvoiceID's items are
    ''' subtracted: 120 new units at 0.50 (60.00) against 100 old units at 0.50 (50.00) leave 20
    ''' units and 10.00. The end balance adds the non-printed amount: begin 200.00, non-printed
    ''' 15.00 and invoice 10.00 give 225.00. Returns True unless an exception is thrown.
    ''' </summary>
    Private Function UpdateInvoiceAmt(ByVal lUnits As Long, ByVal fAmount As Double) As Boolean
        Dim fBeginAmt As Double
        Dim fNonPrintedAmt As Double
        Dim fReduceAmount As Double
        Dim ix As Integer
        Dim lReduceUnits As Long
        Dim lAdjToInvoiceID As Long
        Dim oAcctTran As DBRebateAcctTran
        Dim oInvoice As DBRebateInvoice
        Dim oInvoiceItem As DBRebateInvoiceItem
        ' send a rebate account transaction for balance + invoice amount
        Try
            oInvoice = New DBRebateInvoice
            oInvoice.DBHelper = DBHelper
            ' The previous balance is looked up by supplier relative to the current invoice ID.
            If oInvoice.GetPreviousInvoiceBalance(mSupplierID, mInvoiceID) Then
                fBeginAmt = oInvoice.InvoiceEndBal
            End If

            fReduceAmount = 0
            lReduceUnits = 0
            ' if adjusted invoice, get last one amount and units and remove from
            If mbAdjusted Then
                oInvoiceItem = New DBRebateInvoiceItem()
                oInvoiceItem.DBHelper = DBHelper
                lAdjToInvoiceID = PreviousInvoiceID
                oInvoiceItem.InvoiceID = CInt(lAdjToInvoiceID)
                oInvoiceItem.SupplierID = mSupplierID
                ' When GetList finds no items, nothing is subtracted.
                If oInvoiceItem.GetList Then
                    With oInvoiceItem.REBATE_INVOICE_ITEMs
                        ' The item collection is read from index 1 to Count.
                        For ix = 1 To .Count
                            fReduceAmount = fReduceAmount + (.Item(ix).RebatePerUnit * .Item(ix).Units)
                            lReduceUnits = lReduceUnits + .Item(ix).Units
                        Next
                    End With
                End If
                oInvoiceItem = Nothing
            End If

            ' A fresh record object is used for the update, so nothing from the balance lookup
            ' carries over.
            oInvoice = Nothing
            oInvoice = New DBRebateInvoice
            oInvoice.DBHelper = DBHelper
            oInvoice.InvoiceAmt = fAmount - fReduceAmount
            oInvoice.InvoiceUnits = CInt(lUnits - lReduceUnits)
            oAcctTran = New DBRebateAcctTran
            oAcctTran.DBHelper = DBHelper
            ' Whatever fNonPrintedAmt holds after this call is added into the end balance.
            oAcctTran.GetNonprintedAmt(mSupplierID, fNonPrintedAmt)
            fNonPrintedAmt = fNonPrintedAmt + fBeginAmt + oInvoice.InvoiceAmt
            oInvoice.InvoiceEndBal = fNonPrintedAmt
            oInvoice.InvoiceBeginBal = fBeginAmt
            oInvoice.InvoiceID = mInvoiceID
            oInvoice.AdjToInvoiceID = CInt(lAdjToInvoiceID)
            ' The account transaction is written only when the amounts update succeeds; otherwise
            ' the function still returns True.
            If oInvoice.UpdateAmounts Then
                oAcctTran.InvoiceID = mInvoiceID
                ' The month comes from the last two characters of SelectedCCYYMM and the year from
                ' the first four.
                oAcctTran.Remarks = SupplierRebateInvoiceData.gsINVOICE_REMARK & Right(Me.mSelectedCCYYMM, 2) & "/" & Left(Me.mSelectedCCYYMM, 4)
                ' AdjToInvoiceID is non-zero only for an adjustment, so only then is the
                ' adjusted-invoice suffix added.
                If oInvoice.AdjToInvoiceID Then
                    oAcctTran.Remarks = oAcctTran.Remarks & SupplierRebateInvoiceData.gsADJUSTED_INVOICE_REMARK & CStr(oInvoice.AdjToInvoiceID)
                End If
                oAcctTran.SupplierID = mSupplierID
                ' The transaction amount is the net invoice amount, after any adjustment
                ' subtraction.
                oAcctTran.TranAmt = oInvoice.InvoiceAmt
                oAcctTran.TranDt = Now.Date.ToString(StandardDateFormat)
                ' credited to Rebate Account
                oAcctTran.TranTypeCd = SupplierRebateInvoiceData.gsEXTERNALID_REBATE_ACCT_TRANS_INVOICE
                oAcctTran.Add()

                ' After the transaction is added, UpdateInvoiceID marks it with this invoice as
                ' its printed invoice.
                oAcctTran.PrintedInvoiceID = mInvoiceID
                oAcctTran.UpdateInvoiceID()
            End If
            oAcctTran = Nothing
            UpdateInvoiceAmt = True
        Catch ex As Exception
            Throw ex
        End Try
    End Function


End Class
