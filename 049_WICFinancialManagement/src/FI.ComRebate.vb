' Reads and writes rows of the REBATEINVOICEITEM table by building SQL text from the current
' property values and running it through DBHelper. A caller sets the key or filter properties
' first, then calls GetList, GetRec, Add, Update, Delete or one of the CheckInvoiceFor methods,
' each of which reads those properties when it is called. GetList copies each joined row into a
' new DBRebateInvoiceItems holder and collects them in REBATE_INVOICE_ITEMs. DBRebateInvoiceItems
' and DBRebateInvoices only carry values and have no database code, and RebateInvoicePrint adds
' nothing to its base. Every database method shares the one DBHelper connection and leaves it open
' while a transaction is running.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Globalization
Imports WIC.Common.Utilities
Imports WIC.Common.Config

''' <summary>
''' One rebate invoice line, keyed by InvoiceID plus InvoiceSeq. GetRec, Update and Delete refuse to
''' run and return False while either part is zero. Add inserts whatever sequence the caller set, so
''' picking an unused InvoiceSeq is left to the caller.
''' </summary>
Public Class DBRebateInvoiceItem
    Inherits FinancialReportsBase

#Region " Class Data Items "

    'additional attributes needed when dealing with this record
    Private mInvoiceID As Long
    ''' <summary>
    ''' These Long fields sit behind Integer properties, and each is assigned only in its own
    ''' setter. So a field never holds a value outside Integer range, and the narrowing in each
    ''' getter cannot overflow.
    ''' </summary>
    Private mInvoiceSeq As Long
    Private mSupplierID As Long
    Private mAgreementID As Long
    Private mScheduleID As Long
    Private mProductID As Long
    Private mRebatePerUnit As Double = 0
    Private mUnits As Double = 0
    Private mIssueYr As Long
    Private mIssueMo As Long
    ''' <summary>
    ''' None of this class's own methods computes or loads ItemAmt; it holds only what a caller
    ''' sets. The computed amount lives on the DBRebateInvoiceItems copies that GetList builds.
    ''' </summary>
    Private mItemAmt As Double = 0
    Private mProductDesc As String
    ''' <summary>
    ''' Only Add reads this, passing it through NumericLiteral. Before Add is called it must hold
    ''' either the word NULL or parseable numeric text; left as Nothing or empty, Add throws before
    ''' any SQL runs.
    ''' </summary>
    Private mDistributionItemID As String

    ''' <summary>
    ''' GetList fills this with one DBRebateInvoiceItems object per joined row, in query order. It
    ''' is created once in the constructor and never cleared, so a second GetList call appends after
    ''' the first call's entries. Being a VB Collection, its first entry is at index 1.
    ''' </summary>
    Public REBATE_INVOICE_ITEMs As Collection

#End Region

#Region " Constructors - Destructor "
    Public Sub New()
        MyBase.New()

        ' Creating the collection here lets GetList add to it without first checking for Nothing.
        REBATE_INVOICE_ITEMs = New Collection
    End Sub
#End Region

#Region " Class Properties "
    ''' <summary>
    ''' InvoiceID and InvoiceSeq together form the key that GetRec, Update and Delete filter on;
    ''' GetList uses InvoiceID together with SupplierID instead.
    ''' </summary>
    Public Property InvoiceID() As Integer
        Get
            InvoiceID = mInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mInvoiceID = Value
        End Set
    End Property

    Public Property InvoiceSeq() As Integer
        Get
            InvoiceSeq = mInvoiceSeq
        End Get
        Set(ByVal Value As Integer)
            mInvoiceSeq = Value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            SupplierID = mSupplierID
        End Get
        Set(ByVal Value As Integer)
            mSupplierID = Value
        End Set
    End Property

    Public Property AgreementID() As Integer
        Get
            AgreementID = mAgreementID
        End Get
        Set(ByVal Value As Integer)
            mAgreementID = Value
        End Set
    End Property

    Public Property ScheduleID() As Integer
        Get
            ScheduleID = mScheduleID
        End Get
        Set(ByVal Value As Integer)
            mScheduleID = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            ProductID = mProductID
        End Get
        Set(ByVal Value As Integer)
            mProductID = Value
        End Set
    End Property

    Public Property RebatePerUnit() As Double
        Get
            RebatePerUnit = mRebatePerUnit
        End Get
        Set(ByVal Value As Double)
            mRebatePerUnit = Value
        End Set
    End Property

    Public Property Units() As Double
        Get
            Units = mUnits
        End Get
        Set(ByVal Value As Double)
            mUnits = Value
        End Set
    End Property

    Public Property IssueYr() As Integer
        Get
            IssueYr = mIssueYr
        End Get
        Set(ByVal Value As Integer)
            mIssueYr = Value
        End Set
    End Property

    Public Property IssueMo() As Integer
        Get
            IssueMo = mIssueMo
        End Get
        Set(ByVal Value As Integer)
            mIssueMo = Value
        End Set
    End Property

    Public Property ItemAmt() As Double
        Get
            ItemAmt = mItemAmt
        End Get
        Set(ByVal Value As Double)
            mItemAmt = Value
        End Set
    End Property

    Public Property ProductDesc() As String
        Get
            ProductDesc = mProductDesc
        End Get
        Set(ByVal Value As String)
            mProductDesc = Value
        End Set
    End Property

    Public Property DistributionItemID() As String
        Get
            DistributionItemID = mDistributionItemID
        End Get
        Set(ByVal Value As String)
            mDistributionItemID = Value
        End Set
    End Property

#End Region

#Region " Class Methods - Functions "

    ''' <summary>
    ''' Loads every item of the invoice in InvoiceID for the supplier in SupplierID, with its
    ''' product description, and appends them to REBATE_INVOICE_ITEMs. Returns True only when the
    ''' collection ends up holding between 1 and 1000 entries. For example, 0 rows gives False, and
    ''' 1001 rows also gives False even though all 1001 are still added.
    ''' </summary>
    Public Function GetList() As Boolean

        Dim cRebateInvItems As DBRebateInvoiceItems = New DBRebateInvoiceItems
        Dim rvDBRebateInvItem As DataRowView
        Dim dtDBRebateInvItems As DataTable
        Dim dsDBRebateInvItems As DataSet
        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim bReturnCode As Boolean

        Try

            sSQL = "SELECT "
            sSQL = sSQL & "I.INVOICEID"
            sSQL = sSQL & ", I.INVOICESEQ"
            sSQL = sSQL & ", I.SUPPLIERID"
            sSQL = sSQL & ", I.AGREEMENTID"
            sSQL = sSQL & ", I.SCHEDULEID"
            sSQL = sSQL & ", I.PRODUCTID"
            sSQL = sSQL & ", I.REBATEPERUNIT"
            sSQL = sSQL & ", I.UNITS"
            sSQL = sSQL & ", I.ISSUEYR"
            sSQL = sSQL & ", I.ISSUEMO"
            sSQL = sSQL & ", P.PRODUCTDESC"
            sSQL = sSQL & " FROM " & gsQualifier & ".REBATEINVOICEITEM I"
            ' The product table is joined in the WHERE clause on both supplier and product. An
            ' item with no matching REBATEMFCTRPRODUCT row for that supplier is therefore left out
            ' of the list.
            sSQL = sSQL & ", " & gsQualifier & ".REBATEMFCTRPRODUCT P"
            sSQL = sSQL & " WHERE "
            ' SupplierID and InvoiceID must be set before the call; if either is still 0, the
            ' query only matches rows that hold 0 in that column.
            sSQL = sSQL & " I.SUPPLIERID = " & SupplierID
            sSQL = sSQL & " AND I.INVOICEID = " & InvoiceID
            sSQL = sSQL & " AND P.SUPPLIERID =  I.SUPPLIERID"
            sSQL = sSQL & " AND P.PRODUCTID =  I.PRODUCTID"
            ' Sorting by description, then year, then month keeps each product's lines together in
            ' issue order.
            sSQL = sSQL & " ORDER BY "
            sSQL = sSQL & " P.PRODUCTDESC"
            sSQL = sSQL & ", I.ISSUEYR"
            sSQL = sSQL & ", I.ISSUEMO"
            dsDBRebateInvItems = DBHelper.ExecuteDataset(sSQL)
            dtDBRebateInvItems = dsDBRebateInvItems.Tables(0)

            ' DefaultView has no filter or sort set here, so the loop walks the rows in the order
            ' the query returned them.
            For Each rvDBRebateInvItem In dtDBRebateInvItems.DefaultView
                cRebateInvItems.InvoiceID = CInt(rvDBRebateInvItem.Item("INVOICEID"))
                ' The InvoiceSeq and product description columns are looked up through named
                ' constants rather than literals. They must resolve to the same columns as
                ' INVOICESEQ and PRODUCTDESC in the SELECT list, or the lookup fails.
                cRebateInvItems.InvoiceSeq = CInt(rvDBRebateInvItem.Item(TableRebateInvoiceItemInvoiceSeq))
                cRebateInvItems.SupplierID = CInt(rvDBRebateInvItem.Item("SUPPLIERID"))
                cRebateInvItems.AgreementID = CInt(rvDBRebateInvItem.Item("AGREEMENTID"))
                cRebateInvItems.ScheduleID = CInt(rvDBRebateInvItem.Item("SCHEDULEID"))
                cRebateInvItems.ProductID = CInt(rvDBRebateInvItem.Item("PRODUCTID"))
                cRebateInvItems.RebatePerUnit = CDbl(rvDBRebateInvItem.Item("REBATEPERUNIT"))
                cRebateInvItems.Units = CDbl(rvDBRebateInvItem.Item("UNITS"))
                cRebateInvItems.IssueYr = CInt(rvDBRebateInvItem.Item("ISSUEYR"))
                cRebateInvItems.IssueMo = CInt(rvDBRebateInvItem.Item("ISSUEMO"))
                cRebateInvItems.ProductDesc = IsItNull(rvDBRebateInvItem.Item(TableRebateMfctrProductProductDescription))
                ' The line amount is derived rather than read. For example, 12 units at 0.85 per
                ' unit gives an ItemAmt of 10.2, subject to Double rounding.
                cRebateInvItems.ItemAmt = cRebateInvItems.Units * cRebateInvItems.RebatePerUnit
                REBATE_INVOICE_ITEMs.Add(cRebateInvItems)
                ' A fresh holder is needed for each row because the collection stores the object
                ' reference. Reusing one object would leave every entry showing the last row's
                ' values.
                cRebateInvItems = New DBRebateInvoiceItems
            Next

            dsDBRebateInvItems = Nothing

            ' This counts the whole collection, so entries left from an earlier call count toward
            ' both the empty test and the 1000 limit.
            If REBATE_INVOICE_ITEMs.Count > 0 Then
                If REBATE_INVOICE_ITEMs.Count > 1000 Then
                    bValid = False
                Else
                    bValid = True
                End If
            Else
                bValid = False
            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing is skipped inside a transaction so the caller's transaction keeps its
            ' connection; every method here follows the same rule.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    ' Close the connection
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode

    End Function

    ''' <summary>
    ''' Fills the non-key properties from the row whose INVOICEID and INVOICESEQ match the current
    ''' key. It returns False only for a zero key. When the key is set but no row matches, it still
    ''' returns True and the properties keep the values they held before. ProductDesc, ItemAmt and
    ''' DistributionItemID are not loaded.
    ''' </summary>
    Public Function GetRec() As Boolean

        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim dsVendor As DataSet
        Dim bReturnCode As Boolean

        Try

            ' Verify that we have an invoice item to retrieve
            If InvoiceID = 0 Or InvoiceSeq = 0 Then
                bValid = False
            Else

                sSQL = "SELECT "
                sSQL = sSQL & "SUPPLIERID"
                sSQL = sSQL & ", AGREEMENTID"
                sSQL = sSQL & ", SCHEDULEID"
                sSQL = sSQL & ", PRODUCTID"
                sSQL = sSQL & ", REBATEPERUNIT"
                sSQL = sSQL & ", UNITS"
                sSQL = sSQL & ", ISSUEYR"
                sSQL = sSQL & ", ISSUEMO"
                sSQL = sSQL & " FROM " & gsQualifier & ".REBATEINVOICEITEM"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "INVOICEID = " & InvoiceID
                sSQL = sSQL & " AND INVOICESEQ = " & InvoiceSeq

                ' retrieve the record
                dsVendor = DBHelper.ExecuteDataset(sSQL)

                ' did we get a record?
                If dsVendor.Tables(0).Rows.Count > 0 Then
                    SupplierID = CInt(dsVendor.Tables(0).Rows(0).Item("SUPPLIERID"))
                    AgreementID = CInt(dsVendor.Tables(0).Rows(0).Item("AGREEMENTID"))
                    ScheduleID = CInt(dsVendor.Tables(0).Rows(0).Item("SCHEDULEID"))
                    ProductID = CInt(dsVendor.Tables(0).Rows(0).Item("PRODUCTID"))
                    RebatePerUnit = CDbl(dsVendor.Tables(0).Rows(0).Item("REBATEPERUNIT"))
                    Units = CDbl(dsVendor.Tables(0).Rows(0).Item("UNITS"))
                    IssueYr = CInt(dsVendor.Tables(0).Rows(0).Item("ISSUEYR"))
                    IssueMo = CInt(dsVendor.Tables(0).Rows(0).Item("ISSUEMO"))
                End If

                ' we are done with the dataset, release it.
                dsVendor = Nothing

            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode

    End Function

    ''' <summary>
    ''' Inserts one row from the current properties, key included. Unlike the other methods it
    ''' neither checks for a zero key nor returns a status; any error raised by the database or by
    ''' NumericLiteral is rethrown to the caller.
    ''' </summary>
    Public Sub Add()

        Dim sSQL As String

        Try
            sSQL = "INSERT INTO " & gsQualifier & ".REBATEINVOICEITEM ("
            sSQL = sSQL & "INVOICEID"
            sSQL = sSQL & ", INVOICESEQ"
            sSQL = sSQL & ", SUPPLIERID"
            sSQL = sSQL & ", AGREEMENTID"
            sSQL = sSQL & ", SCHEDULEID"
            sSQL = sSQL & ", PRODUCTID"
            sSQL = sSQL & ", REBATEPERUNIT"
            sSQL = sSQL & ", DISTRIBUTIONITEMID"
            sSQL = sSQL & ", UNITS"
            sSQL = sSQL & ", ISSUEYR"
            sSQL = sSQL & ", ISSUEMO"
            sSQL = sSQL & ", CREATEUSERID"
            sSQL = sSQL & ", CREATEDTTM"
            sSQL = sSQL & ") VALUES ("
            sSQL = sSQL & InvoiceID
            sSQL = sSQL & ", " & InvoiceSeq
            sSQL = sSQL & ", " & SupplierID
            sSQL = sSQL & ", " & AgreementID
            sSQL = sSQL & ", " & ScheduleID
            sSQL = sSQL & ", " & ProductID
            sSQL = sSQL & ", " & RebatePerUnit
            ' Passing DistributionItemID through NumericLiteral writes it with a period as the
            ' decimal separator whatever the current culture, or as the bare SQL keyword NULL.
            sSQL = sSQL & ", " & NumericLiteral(DistributionItemID)
            sSQL = sSQL & ", " & Units
            sSQL = sSQL & ", " & IssueYr
            sSQL = sSQL & ", " & IssueMo
            ' CREATEUSERID receives whatever SQLFormat produces for an empty string; no user name
            ' is supplied.
            sSQL = sSQL & ", " & SQLFormat("")
            ' Now.Date drops the time of day, so an item added at 15:40 is stamped with midnight
            ' of that day, formatted by StandardDateFormat.
            sSQL = sSQL & ", " & SQLFormat(Now.Date.ToString(StandardDateFormat))
            sSQL = sSQL & ")"
            DBHelper.ExecuteNonQuery(sSQL)

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites every non-key column that GetRec reads, plus the modify user and date, on the row
    ''' matching InvoiceID and InvoiceSeq; DISTRIBUTIONITEMID is left untouched. The result is True
    ''' whenever both key parts are nonzero, even if no row matched, because the affected-row count
    ''' is not examined.
    ''' </summary>
    Public Function Update() As Boolean

        Dim bValid As Boolean = True
        Dim sSQL As String
        Dim bReturnCode As Boolean

        Try

            ' Verify that we have an invoice item to update
            If InvoiceID = 0 Or InvoiceSeq = 0 Then
                bValid = False
            Else

                sSQL = "UPDATE " & gsQualifier & ".REBATEINVOICEITEM SET "
                sSQL = sSQL & "SUPPLIERID = " & SupplierID
                sSQL = sSQL & ", AGREEMENTID = " & AgreementID
                sSQL = sSQL & ", SCHEDULEID = " & ScheduleID
                sSQL = sSQL & ", PRODUCTID = " & ProductID
                sSQL = sSQL & ", REBATEPERUNIT = " & RebatePerUnit
                sSQL = sSQL & ", UNITS = " & Units
                sSQL = sSQL & ", ISSUEYR = " & IssueYr
                sSQL = sSQL & ", ISSUEMO = " & IssueMo
                sSQL = sSQL & ", MODIFYUSERID = " & SQLFormat("")
                sSQL = sSQL & ", MODIFYDATE = " & SQLFormat(Now.Date.ToString(StandardDateFormat))
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "INVOICEID = " & InvoiceID
                sSQL = sSQL & " AND INVOICESEQ = " & InvoiceSeq
                DBHelper.ExecuteNonQuery(sSQL)
            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode

    End Function

    ''' <summary>
    ''' Removes the row with the current InvoiceID and InvoiceSeq. As with Update, a nonzero key
    ''' gives True whether or not a row was actually deleted, and a zero in either part gives False
    ''' and sends no SQL.
    ''' </summary>
    Public Function Delete() As Boolean
        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim bReturnCode As Boolean


        Try

            ' Verify that we have an invoice item to delete
            If InvoiceID = 0 Or InvoiceSeq = 0 Then
                bValid = False
            Else

                sSQL = "DELETE FROM " & gsQualifier & ".REBATEINVOICEITEM"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "INVOICEID = " & InvoiceID
                sSQL = sSQL & " AND INVOICESEQ = " & InvoiceSeq
                DBHelper.ExecuteNonQuery(sSQL)

            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode

    End Function

    ''' <summary>
    ''' Tells whether any invoice item, on any invoice, uses the current SupplierID and ProductID
    ''' pair. A zero in either returns False without touching the database.
    ''' </summary>
    Public Function CheckInvoiceForProduct() As Boolean
        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim dsVendor As DataSet
        Dim HasAgreeing As Long
        Dim bReturnCode As Boolean

        Try

            ' Verify that we have a supplier and a product to check
            If SupplierID = 0 Or ProductID = 0 Then
                bValid = False
            Else

                sSQL = "SELECT"
                sSQL = sSQL & " COUNT( INVOICEID) AS COUNT "
                sSQL = sSQL & " FROM " & gsQualifier & ".REBATEINVOICEITEM"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "SUPPLIERID =  " & SupplierID
                sSQL = sSQL & " AND PRODUCTID =  " & ProductID

                ' retrieve the record
                dsVendor = DBHelper.ExecuteDataset(sSQL)

                ' Resetting to False after the guard means only a nonzero count can turn the
                ' result to True.
                bValid = False
                ' did we get a record?
                If dsVendor.Tables(0).Rows.Count > 0 Then

                    ' An aggregate COUNT with no GROUP BY returns one row even when nothing
                    ' matches, so a count of 0 is what signals that there are no items. The
                    ' row-count test above only guards the indexing.
                    HasAgreeing = CInt(dsVendor.Tables(0).Rows(0).Item("COUNT"))
                    If HasAgreeing <> 0 Then
                        bValid = True
                    End If

                End If

                ' we are done with the dataset, release it.
                dsVendor = Nothing

            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode


    End Function

    ''' <summary>
    ''' Performs the same test as CheckInvoiceForProduct, but on the SupplierID and AgreementID
    ''' pair. The result is returned by assigning to the function name rather than through a local
    ''' variable.
    ''' </summary>
    Public Function CheckInvoiceForAgreement() As Boolean

        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim dsVendor As DataSet
        Dim HasAgreeing As Long

        Try

            ' Verify that we have a supplier and an agreement to check
            If SupplierID = 0 Or AgreementID = 0 Then
                bValid = False
            Else

                sSQL = "SELECT"
                sSQL = sSQL & " COUNT( INVOICEID) AS COUNT "
                sSQL = sSQL & " FROM " & gsQualifier & ".REBATEINVOICEITEM"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "SUPPLIERID =  " & SupplierID
                sSQL = sSQL & " AND AGREEMENTID =  " & AgreementID

                ' retrieve the record
                dsVendor = DBHelper.ExecuteDataset(sSQL)

                bValid = False
                ' did we get a record?
                If dsVendor.Tables(0).Rows.Count > 0 Then

                    HasAgreeing = CInt(dsVendor.Tables(0).Rows(0).Item("COUNT"))
                    If HasAgreeing <> 0 Then
                        bValid = True
                    End If

                End If

                ' we are done with the dataset, release it.
                dsVendor = Nothing

            End If

            CheckInvoiceForAgreement = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks for items that match supplier, agreement and product together. The guard covers only
    ''' SupplierID and AgreementID, so with ProductID at 0 the query still runs and counts only rows
    ''' whose PRODUCTID is 0.
    ''' </summary>
    Public Function CheckInvoiceForProductAgreement() As Boolean
        Dim sSQL As String
        Dim bValid As Boolean = True
        Dim dsVendor As DataSet
        Dim HasAgreeing As Long
        Dim bReturnCode As Boolean

        Try

            ' Starting at False means every path other than a nonzero count returns False.
            bValid = False
            ' Verify that we have a supplier and an agreement to check
            If SupplierID = 0 Or AgreementID = 0 Then
                bValid = False
            Else

                sSQL = "SELECT"
                sSQL = sSQL & " COUNT( INVOICEID) AS COUNT "
                sSQL = sSQL & " FROM " & gsQualifier & ".REBATEINVOICEITEM"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & "SUPPLIERID =  " & SupplierID
                sSQL = sSQL & " AND AGREEMENTID =  " & AgreementID
                sSQL = sSQL & " AND PRODUCTID =  " & ProductID

                ' retrieve the record
                dsVendor = DBHelper.ExecuteDataset(sSQL)

                ' did we get a record?
                If dsVendor.Tables(0).Rows.Count > 0 Then

                    HasAgreeing = CInt(dsVendor.Tables(0).Rows(0).Item("COUNT"))
                    If HasAgreeing <> 0 Then
                        bValid = True
                    End If

                End If

                ' we are done with the dataset, release it.
                dsVendor = Nothing

            End If

            bReturnCode = bValid

        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                ' Only close the db connection if not 
                '   in the middle of a transaction
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return bReturnCode


    End Function

    ''' <summary>
    ''' Turns text into a SQL numeric literal. The word NULL, in any letter case and with
    ''' surrounding spaces, becomes the SQL keyword. Anything else is parsed as a Decimal with the
    ''' invariant culture and written back out, so " 1,234.50 " becomes 1234.50. Empty or
    ''' non-numeric text throws FormatException, and Nothing throws from Decimal.Parse.
    ''' </summary>
    Private Shared Function NumericLiteral(ByVal sValue As String) As String
        If String.Equals(Trim(sValue), "NULL", StringComparison.OrdinalIgnoreCase) Then
            Return "NULL"
        End If
        ' The text appended to the SQL is always the Decimal's own invariant rendering, such as
        ' -3.5, never the caller's original spelling. Trailing zeros in the input are kept because
        ' Decimal preserves scale.
        Return Decimal.Parse(sValue, NumberStyles.Number, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

#End Region

End Class

''' <summary>
''' A plain holder for one joined invoice-item row as produced by GetList, including the product
''' description and the computed ItemAmt. It has no database methods of its own. Unlike
''' DBRebateInvoiceItem, it stores its values in Integer fields and has no DistributionItemID.
''' </summary>
Public Class DBRebateInvoiceItems
    Inherits FinancialReportsBase

#Region " Class Data Items "
    ' additional attributes needed when dealing with this record

    Private mInvoiceID As Integer
    Private mInvoiceSeq As Integer
    Private mSupplierID As Integer
    Private mAgreementID As Integer
    Private mScheduleID As Integer
    Private mProductID As Integer
    Private mRebatePerUnit As Double
    Private mUnits As Double
    Private mIssueYr As Integer
    Private mIssueMo As Integer
    Private mItemAmt As Double
    Private mProductDesc As String

#End Region

#Region " Class Properties "
    Public Property InvoiceID() As Integer
        Get
            InvoiceID = mInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mInvoiceID = Value
        End Set
    End Property

    Public Property InvoiceSeq() As Integer
        Get
            InvoiceSeq = mInvoiceSeq
        End Get
        Set(ByVal Value As Integer)
            mInvoiceSeq = Value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            SupplierID = mSupplierID
        End Get
        Set(ByVal Value As Integer)
            mSupplierID = Value
        End Set
    End Property

    Public Property AgreementID() As Integer
        Get
            AgreementID = mAgreementID
        End Get
        Set(ByVal Value As Integer)
            mAgreementID = Value
        End Set
    End Property

    Public Property ScheduleID() As Integer
        Get
            ScheduleID = mScheduleID
        End Get
        Set(ByVal Value As Integer)
            mScheduleID = Value
        End Set
    End Property

    Public Property ProductID() As Integer
        Get
            ProductID = mProductID
        End Get
        Set(ByVal Value As Integer)
            mProductID = Value
        End Set
    End Property

    Public Property RebatePerUnit() As Double
        Get
            RebatePerUnit = mRebatePerUnit
        End Get
        Set(ByVal Value As Double)
            mRebatePerUnit = Value
        End Set
    End Property

    Public Property Units() As Double
        Get
            Units = mUnits
        End Get
        Set(ByVal Value As Double)
            mUnits = Value
        End Set
    End Property

    Public Property IssueYr() As Integer
        Get
            IssueYr = mIssueYr
        End Get
        Set(ByVal Value As Integer)
            mIssueYr = Value
        End Set
    End Property

    Public Property IssueMo() As Integer
        Get
            IssueMo = mIssueMo
        End Get
        Set(ByVal Value As Integer)
            mIssueMo = Value
        End Set
    End Property

    Public Property ItemAmt() As Double
        Get
            ItemAmt = mItemAmt
        End Get
        Set(ByVal Value As Double)
            mItemAmt = Value
        End Set
    End Property

    Public Property ProductDesc() As String
        Get
            ProductDesc = mProductDesc
        End Get
        Set(ByVal Value As String)
            mProductDesc = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Holds invoice-level figures: amount, begin and end balance, unit count, RedeemedYr and
''' RedeemedMo. Nothing in this class reads or writes the database. The invoice date is kept as
''' text, so any parsing or formatting of it is left to the caller.
''' </summary>
Public Class DBRebateInvoices
    Inherits FinancialReportsBase

#Region " Class Data Items "
    ' additional attributes needed when dealing with this record

    Private mInvoiceID As Long
    ''' <summary>
    ''' As in DBRebateInvoiceItem, these Long fields are written only through Integer setters, so
    ''' they always fit the Integer getters.
    ''' </summary>
    Private mSupplierID As Long
    Private mAdjToInvoiceID As Long
    Private mInvoiceDt As String
    Private mInvoiceAmt As Double
    Private mInvoiceBeginBal As Double
    Private mInvoiceEndBal As Double
    Private mInvoiceUnits As Long
    Private mRedeemedYr As Long
    Private mRedeemedMo As Long


#End Region

#Region " Class Properties "
    Public Property InvoiceID() As Integer
        Get
            InvoiceID = mInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mInvoiceID = Value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            SupplierID = mSupplierID
        End Get
        Set(ByVal Value As Integer)
            mSupplierID = Value
        End Set
    End Property

    Public Property AdjToInvoiceID() As Integer
        Get
            AdjToInvoiceID = mAdjToInvoiceID
        End Get
        Set(ByVal Value As Integer)
            mAdjToInvoiceID = Value
        End Set
    End Property

    Public Property InvoiceDt() As String
        Get
            InvoiceDt = mInvoiceDt
        End Get
        Set(ByVal Value As String)
            mInvoiceDt = Value
        End Set
    End Property

    Public Property InvoiceAmt() As Double
        Get
            InvoiceAmt = mInvoiceAmt
        End Get
        Set(ByVal Value As Double)
            mInvoiceAmt = Value
        End Set
    End Property

    Public Property InvoiceBeginBal() As Double
        Get
            InvoiceBeginBal = mInvoiceBeginBal
        End Get
        Set(ByVal Value As Double)
            mInvoiceBeginBal = Value
        End Set
    End Property

    Public Property InvoiceEndBal() As Double
        Get
            InvoiceEndBal = mInvoiceEndBal
        End Get
        Set(ByVal Value As Double)
            mInvoiceEndBal = Value
        End Set
    End Property

    Public Property InvoiceUnits() As Integer
        Get
            InvoiceUnits = mInvoiceUnits
        End Get
        Set(ByVal Value As Integer)
            mInvoiceUnits = Value
        End Set
    End Property

    Public Property RedeemedYr() As Integer
        Get
            RedeemedYr = mRedeemedYr
        End Get
        Set(ByVal Value As Integer)
            mRedeemedYr = Value
        End Set
    End Property

    Public Property RedeemedMo() As Integer
        Get
            RedeemedMo = mRedeemedMo
        End Get
        Set(ByVal Value As Integer)
            mRedeemedMo = Value
        End Set
    End Property


#End Region

End Class

''' <summary>
''' Declares no members of its own; any behaviour comes from FinancialReportsBase.
''' </summary>
Public Class RebateInvoicePrint
    Inherits FinancialReportsBase


End Class
