' Reads and writes rows of the REBATEINVOICE table, whose name is prefixed with gsQualifier and a
' dot, for one rebate invoice held in this object's properties. GetRec, Update, UpdateAmounts,
' UpdateNumberBreastfed and Delete find their row by InvoiceID, so it must be set first, and Add
' inserts the row under the InvoiceID it is given. GetRec copies a row into the properties, and
' the write methods build their SQL text from those properties. GetList and GetByIDDescending
' append one DBRebateInvoices object per row to REBATE_INVOICEs, while the two previous-invoice
' lookups search by supplier and invoice ID. Every method sends its SQL through DBHelper and, in
' Finally, closes the shared connection unless DBHelper reports an open transaction.
Imports WIC.FinancialManagement
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.Common
Imports RALRIVEL.Common.Utilities


Namespace Global.WIC.FinancialManagement
''' <summary>
''' Each instance stands for one invoice row: its properties are the input for the write methods and
''' the output of GetRec, GetPreviousInvoiceBalance and CheckForPreviousInvoiceThisPeriod.
''' </summary>
Public Class DBRebateInvoice : Inherits FinancialReportsBase
    ''' <summary>
    ''' GetList and GetByIDDescending append to this collection, and nothing here clears it, so a
    ''' second call on the same instance adds its rows after the first call's rows.
    ''' </summary>
    Public REBATE_INVOICEs As New Microsoft.VisualBasic.Collection


#Region "Properties"

    ''' <summary>
    ''' These backing fields start at 0 or Nothing until a caller or GetRec sets them, and InvoiceID
    ''' 0 is the value that makes the single-row methods skip their SQL.
    ''' </summary>
    Private mInvoiceID As Integer
    Private mSupplierID As Integer
    Private mAdjToInvoiceID As Integer
    ''' <summary>
    ''' The invoice date is held as text, read through IsItNull and written through SQLFormat, so
    ''' any date format is handled outside this class.
    ''' </summary>
    Private mInvoiceDt As String
    Private mInvoiceAmt As Double
    Private mInvoiceBeginBal As Double
    Private mInvoiceEndBal As Double
    Private mInvoiceUnits As Integer
    Private mRedeemedYr As Integer
    Private mRedeemedMo As Integer
    ''' <summary>
    ''' The two breastfed counts and ExpressMailRef are loaded only by GetRec and written only by
    ''' UpdateNumberBreastfed, not by Add, Update or UpdateAmounts.
    ''' </summary>
    Private mNbrBreastfed As Integer
    Private mNbrNonBreastfed As Integer
    Private mExpressMailRef As String

    Public Property InvoiceID() As Integer
        Get
            Return mInvoiceID
        End Get

        Set(ByVal Value As Integer)
            mInvoiceID = Value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            Return mSupplierID
        End Get

        Set(ByVal Value As Integer)
            mSupplierID = Value
        End Set
    End Property

    Public Property AdjToInvoiceID() As Integer
        Get
            Return mAdjToInvoiceID
        End Get

        Set(ByVal Value As Integer)
            mAdjToInvoiceID = Value
        End Set
    End Property

    Public Property InvoiceDt() As String
        Get
            Return mInvoiceDt
        End Get

        Set(ByVal Value As String)
            mInvoiceDt = Value
        End Set
    End Property

    Public Property InvoiceAmt() As Double
        Get
            Return mInvoiceAmt
        End Get

        Set(ByVal Value As Double)
            mInvoiceAmt = Value
        End Set
    End Property

    Public Property InvoiceBeginBal() As Double
        Get
            Return mInvoiceBeginBal
        End Get

        Set(ByVal Value As Double)
            mInvoiceBeginBal = Value
        End Set
    End Property

    Public Property InvoiceEndBal() As Double
        Get
            Return mInvoiceEndBal
        End Get

        Set(ByVal Value As Double)
            mInvoiceEndBal = Value
        End Set
    End Property

    Public Property InvoiceUnits() As Integer
        Get
            Return mInvoiceUnits
        End Get

        Set(ByVal Value As Integer)
            mInvoiceUnits = Value
        End Set
    End Property

    Public Property RedeemedYr() As Integer
        Get
            Return mRedeemedYr
        End Get

        Set(ByVal Value As Integer)
            mRedeemedYr = Value
        End Set
    End Property

    Public Property RedeemedMo() As Integer
        Get
            Return mRedeemedMo
        End Get

        Set(ByVal Value As Integer)
            mRedeemedMo = Value
        End Set
    End Property
    Public Property NbrBreastfed() As Integer
        Get
            Return mNbrBreastfed
        End Get

        Set(ByVal Value As Integer)
            mNbrBreastfed = Value
        End Set
    End Property

    Public Property NbrNonBreastfed() As Integer
        Get
            Return mNbrNonBreastfed
        End Get

        Set(ByVal Value As Integer)
            mNbrNonBreastfed = Value
        End Set
    End Property

    Public Property ExpressMailRef() As String
        Get
            Return mExpressMailRef
        End Get

        Set(ByVal Value As String)
            mExpressMailRef = Value
        End Set
    End Property

#End Region

    '------------------------------------------------------------
    '   Get a list of invoices by Supplier
    '------------------------------------------------------------
    Public Function GetList() As Boolean
        ' One fresh object is filled for each row and a new one is made after each Add, so every
        ' collection entry is a separate instance rather than one object overwritten repeatedly.
        Dim oRebateInvoice As New DBRebateInvoices
        Dim dtRebateInvoice As DataTable
        Dim drRebateInvoice As System.Data.DataRowView
        Dim bSqlOK As Boolean = False

        Try
            Dim sSQL As String
            Dim appDataSet As DataSet
            sSQL = "SELECT "
            sSQL += "INVOICEID"
            sSQL += ", SUPPLIERID"
            sSQL += ", ADJTOINVOICEID"
            sSQL += ", INVOICEDT"
            sSQL += ", INVOICEAMT"
            sSQL += ", INVOICEBEGINBAL"
            sSQL += ", INVOICEENDBAL"
            sSQL += ", INVOICEUNITS"
            sSQL += ", REDEEMEDYR"
            sSQL += ", REDEEMEDMO"
            ' The filter uses the SupplierID property of this instance, so callers set SupplierID
            ' before calling.
            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            sSQL += "SUPPLIERID = " & mSupplierID


            appDataSet = DBHelper.ExecuteDataSet(sSQL)
            dtRebateInvoice = appDataSet.Tables(0)

            ' Iterating DefaultView gives DataRowView items, which are indexed by column name in
            ' the same way as the rows.
            For Each drRebateInvoice In dtRebateInvoice.DefaultView
                oRebateInvoice.InvoiceID = Convert.ToInt32(drRebateInvoice("INVOICEID"))
                oRebateInvoice.SupplierID = Convert.ToInt32(drRebateInvoice("SUPPLIERID"))
                ' Some columns are indexed by literal names and others by TableRebateInvoice
                ' constants, and both must match the columns listed in the SELECT text above.
                oRebateInvoice.AdjToInvoiceID = Convert.ToInt32(drRebateInvoice(TableRebateInvoiceAdjToInvoiceId))
                oRebateInvoice.InvoiceDt = IsItNull(drRebateInvoice(TableRebateInvoiceInvoiceDt))
                oRebateInvoice.InvoiceAmt = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceAmt))
                oRebateInvoice.InvoiceBeginBal = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceBeginBal))
                oRebateInvoice.InvoiceEndBal = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceEndBal))
                oRebateInvoice.InvoiceUnits = Convert.ToInt32(drRebateInvoice(TableRebateInvoiceInvoiceUnits))
                oRebateInvoice.RedeemedYr = Convert.ToInt32(drRebateInvoice("REDEEMEDYR"))
                oRebateInvoice.RedeemedMo = Convert.ToInt32(drRebateInvoice("REDEEMEDMO"))
                REBATE_INVOICEs.Add(oRebateInvoice)
                oRebateInvoice = New DBRebateInvoices
            Next

            appDataSet = Nothing

            ' The result is True only when 1 to 1000 entries are in the collection. If 1001 rows
            ' come back, the method returns False, yet all 1001 entries stay in REBATE_INVOICEs.
            ' If no rows come back, it also returns False. The count includes entries left there
            ' by earlier calls.
            If REBATE_INVOICEs.Count > 0 Then
                If REBATE_INVOICEs.Count > 1000 Then
                    bSqlOK = False
                Else
                    bSqlOK = True
                End If
            Else
                bSqlOK = False
            End If

            Return bSqlOK
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when no transaction is active, so calls made inside a
            ' DBHelper transaction leave it open for the statements that follow.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the supplier has no invoice with an INVOICEID below lInvoiceID.
    ''' </summary>
    Public Function GetPreviousInvoiceBalance(ByVal lSupplierID As Long, ByVal lInvoiceID As Long) As Boolean
        ' This method works from its two parameters and not from this instance's SupplierID or
        ' InvoiceID.
        Dim bOK As Boolean = True
        Dim dsInvoice As DataSet

        Try
            Dim sSQL As String
            sSQL = "SELECT "
            sSQL += TableRebateInvoiceInvoiceEndBal
            sSQL += ", REDEEMEDYR"
            sSQL += ", REDEEMEDMO"
            sSQL += ", INVOICEID"

            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            sSQL += "INVOICEID = "
            sSQL += " (SELECT MAX(INVOICEID)"
            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            ' The previous invoice is the highest INVOICEID for the supplier below
            ' lInvoiceID, not the latest by date or period. If the supplier has invoices 101, 105
            ' and 110, lInvoiceID 110 picks 105 and lInvoiceID 105 picks 101, because a later
            ' invoice does not count.
            sSQL += "INVOICEID < " & lInvoiceID
            sSQL += " AND SUPPLIERID = " & lSupplierID & ")"

            dsInvoice = DBHelper.ExecuteDataSet(sSQL)
            ' With no earlier invoice, the subquery MAX gives no match and zero rows come back, so
            ' InvoiceEndBal keeps its current value and the method returns False.
            If dsInvoice.Tables(0).Rows.Count = 0 Then
                bOK = False
            Else
                ' The other selected columns are read but only the end balance is copied, into
                ' this instance's InvoiceEndBal. A caller can then use it as the opening balance
                ' of the next invoice.
                InvoiceEndBal = Convert.ToDouble(dsInvoice.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceEndBal))
            End If


            Return bOK
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' This method looks for another invoice for the same supplier in the same redeemed year and
    ''' month as this instance, takes the highest such INVOICEID, and returns its period and ID in a
    ''' new object. This instance is left unchanged.
    ''' </summary>
    Public Function CheckForPreviousInvoiceThisPeriod() As DBRebateInvoice
        Dim bOK As Boolean = True
        Dim dsInvoice As DataSet
        Dim oRebateInvoice As New DBRebateInvoice

        Try
            Dim sSQL As String
            sSQL = "SELECT "
            sSQL += TableRebateInvoiceInvoiceEndBal
            sSQL += ", REDEEMEDYR"
            sSQL += ", REDEEMEDMO"
            sSQL += ", INVOICEID"

            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            sSQL += "INVOICEID = "
            sSQL += " (SELECT MAX(INVOICEID)"
            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            ' The filter uses this instance's SupplierID, RedeemedYr, RedeemedMo and InvoiceID, so
            ' all four must be set first. For example, if invoices 101 and 104 share month 5 of
            ' the same year and this instance has InvoiceID 104, the match is 101.
            sSQL += "SUPPLIERID = " & mSupplierID
            sSQL += " AND REDEEMEDYR = " & mRedeemedYr
            sSQL += " AND REDEEMEDMO = " & mRedeemedMo
            ' Excluding the instance's own ID lets a saved invoice look for others in its period
            ' without finding itself. With InvoiceID 0, every invoice in the period is considered.
            sSQL += " AND INVOICEID <>  " & mInvoiceID & ")"

            dsInvoice = DBHelper.ExecuteDataSet(sSQL)
            ' With no match, the returned object has InvoiceID, RedeemedYr and RedeemedMo all 0,
            ' so callers can test InvoiceID = 0 to mean no other invoice in this period.
            If dsInvoice.Tables(0).Rows.Count = 0 Then
                oRebateInvoice.RedeemedMo = 0
                oRebateInvoice.RedeemedYr = 0
                oRebateInvoice.InvoiceID = 0
            Else
                ' Only the month, year and ID are copied, and the selected end balance is not
                ' copied into the returned object.
                oRebateInvoice.RedeemedMo = Convert.ToInt32(dsInvoice.Tables(0).Rows(0).Item("REDEEMEDMO"))
                oRebateInvoice.RedeemedYr = Convert.ToInt32(dsInvoice.Tables(0).Rows(0).Item("REDEEMEDYR"))
                oRebateInvoice.InvoiceID = Convert.ToInt32(dsInvoice.Tables(0).Rows(0).Item("INVOICEID"))
            End If


            Return oRebateInvoice
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


    ''' <summary>
    ''' This method appends every invoice of lSupplierID except lInvoiceID to REBATE_INVOICEs, with
    ''' the highest INVOICEID first. Unlike GetList, it returns nothing and applies no row limit.
    ''' </summary>
    Public Sub GetByIDDescending(ByVal lSupplierID As Long, ByVal lInvoiceID As Long)
        Dim oRebateInvoice As New DBRebateInvoices
        Dim dtRebateInvoice As DataTable
        Dim drRebateInvoice As System.Data.DataRowView
        Dim appDataSet As DataSet

        Try
            Dim sSQL As String

            sSQL = "SELECT "
            sSQL += TableRebateInvoiceInvoiceDt
            sSQL += ", INVOICEAMT"
            sSQL += ", INVOICEBEGINBAL"
            sSQL += ", INVOICEENDBAL"
            sSQL += ", INVOICEUNITS"
            sSQL += ", REDEEMEDYR"
            sSQL += ", REDEEMEDMO"
            sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
            sSQL += " WHERE "
            sSQL += "SUPPLIERID = " & lSupplierID
            sSQL += " AND INVOICEID <> " & lInvoiceID
            ' Ordering by INVOICEID makes the first appended entry the most recent invoice by ID,
            ' not by date or period.
            sSQL += " ORDER BY INVOICEID DESC"
            appDataSet = DBHelper.ExecuteDataSet(sSQL)
            dtRebateInvoice = appDataSet.Tables(0)

            For Each drRebateInvoice In dtRebateInvoice.DefaultView
                ' InvoiceID, SupplierID and AdjToInvoiceID are not selected here, so those
                ' properties of each entry stay at the values a new DBRebateInvoices gives them.
                oRebateInvoice.InvoiceDt = IsItNull(drRebateInvoice(TableRebateInvoiceInvoiceDt))
                oRebateInvoice.InvoiceAmt = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceAmt))
                oRebateInvoice.InvoiceBeginBal = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceBeginBal))
                oRebateInvoice.InvoiceEndBal = Convert.ToDouble(drRebateInvoice(TableRebateInvoiceInvoiceEndBal))
                oRebateInvoice.InvoiceUnits = Convert.ToInt32(drRebateInvoice(TableRebateInvoiceInvoiceUnits))
                oRebateInvoice.RedeemedYr = Convert.ToInt32(drRebateInvoice("REDEEMEDYR"))
                oRebateInvoice.RedeemedMo = Convert.ToInt32(drRebateInvoice("REDEEMEDMO"))
                REBATE_INVOICEs.Add(oRebateInvoice)
                ' A new object is made for each row so that the entries already added keep their
                ' own values.
                oRebateInvoice = New DBRebateInvoices
            Next

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    '------------------------------------------------------------
    '   Get a single record
    '------------------------------------------------------------
    Public Function GetRec() As Boolean
        Dim bSqlOK As Boolean = False

        Try
            Dim sSQL As String
            Dim appDataSet As DataSet

            ' An InvoiceID of 0 counts as no record and returns False without querying.
            If InvoiceID = 0 Then
                bSqlOK = False
            Else
                sSQL = "SELECT "
                sSQL += "SUPPLIERID"
                sSQL += ", ADJTOINVOICEID"
                sSQL += ", INVOICEDT"
                sSQL += ", INVOICEAMT"
                sSQL += ", INVOICEBEGINBAL"
                sSQL += ", INVOICEENDBAL"
                sSQL += ", INVOICEUNITS"
                sSQL += ", REDEEMEDYR"
                sSQL += ", REDEEMEDMO"
                sSQL += ", NBRBREASTFED"
                sSQL += ", NBRNONBREASTFED"
                sSQL += ", EXPRESSMAILREF"
                sSQL += " FROM " & gsQualifier & ".REBATEINVOICE"
                sSQL += " WHERE "
                sSQL += "INVOICEID = " & InvoiceID

                appDataSet = DBHelper.ExecuteDataSet(sSQL)

                ' If no row matches, the properties keep their previous values and the method
                ' returns False. Callers must check the result before trusting the fields.
                If appDataSet.Tables(0).Rows.Count > 0 Then
                    ' The row's values overwrite every property except InvoiceID, which was the
                    ' lookup key.
                    SupplierID = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item("SUPPLIERID"))
                    AdjToInvoiceID = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceAdjToInvoiceId))
                    InvoiceDt = IsItNull(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceDt))
                    InvoiceAmt = Convert.ToDouble(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceAmt))
                    InvoiceBeginBal = Convert.ToDouble(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceBeginBal))
                    InvoiceEndBal = Convert.ToDouble(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceEndBal))
                    InvoiceUnits = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceInvoiceUnits))
                    RedeemedYr = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item("REDEEMEDYR"))
                    RedeemedMo = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item("REDEEMEDMO"))
                    ' GetRec is the only read that loads the breastfed counts and ExpressMailRef,
                    ' which UpdateNumberBreastfed later writes back.
                    NbrBreastfed = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceNbrBreastFed))
                    NbrNonBreastfed = Convert.ToInt32(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceNbrNonBreastFed))
                    ExpressMailRef = IsItNull(appDataSet.Tables(0).Rows(0).Item(TableRebateInvoiceExpressMailRef))
                    bSqlOK = True
                End If
                appDataSet = Nothing
            End If

            Return bSqlOK
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


    '------------------------------------------------------------
    '   add a single record
    '------------------------------------------------------------
    Public Sub Add()
        Try
            Dim sSQL As String

            Try
                ' InvoiceID is inserted as given, so the caller must supply a new unique ID.
                ' ADJTOINVOICEID, the breastfed counts and ExpressMailRef are not part of the
                ' insert and can be written afterwards with Update or UpdateNumberBreastfed.
                sSQL = "INSERT INTO " & gsQualifier & ".REBATEINVOICE ("
                sSQL += "INVOICEID"
                sSQL += ", SUPPLIERID"
                sSQL += ", INVOICEDT"
                sSQL += ", INVOICEAMT"
                sSQL += ", INVOICEBEGINBAL"
                sSQL += ", INVOICEENDBAL"
                sSQL += ", INVOICEUNITS"
                sSQL += ", REDEEMEDYR"
                sSQL += ", REDEEMEDMO"
                sSQL += ", CREATEUSERID"
                sSQL += ", CREATEDTTM"
                sSQL += ") VALUES (" & InvoiceID
                sSQL += ", " & SupplierID
                ' String values go through SQLFormat before being placed in the SQL, while numbers
                ' are concatenated as their text forms.
                sSQL += ", " & SQLFormat(InvoiceDt)
                sSQL += ", " & InvoiceAmt
                sSQL += ", " & InvoiceBeginBal
                sSQL += ", " & InvoiceEndBal
                sSQL += ", " & InvoiceUnits
                sSQL += ", " & RedeemedYr
                sSQL += ", " & RedeemedMo
                sSQL += ", " & SQLFormat("")
                ' Now.Date drops the time of day, so the create stamp holds only today's date in
                ' StandardDateFormat.
                sSQL += ", " & SQLFormat(Now.Date.ToString(StandardDateFormat))
                sSQL += ")"

                ' Add has no Catch of its own outside the inner Try, so a failed insert reaches
                ' the caller after Finally runs.
                DBHelper.ExecuteNonQuery(sSQL)

            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    '------------------------------------------------------------
    '   update a single record
    '------------------------------------------------------------
    Public Function Update() As Boolean
        Dim bUpdateRC As Boolean = True
        Dim sSQL As String

        Try
            Try
                ' An InvoiceID of 0 returns False without running SQL. Otherwise True is returned
                ' even if no row had that ID, because the count of affected rows is not checked.
                If InvoiceID = 0 Then
                    bUpdateRC = False
                Else
                    sSQL = "UPDATE " & gsQualifier & ".REBATEINVOICE SET "
                    ' Every core column, including ADJTOINVOICEID, is overwritten from the
                    ' properties, so a caller should load the row with GetRec first or risk
                    ' writing 0 or Nothing over stored values. The breastfed counts and
                    ' ExpressMailRef are not touched here.
                    sSQL += "SUPPLIERID = " & SupplierID
                    sSQL += ", ADJTOINVOICEID = " & AdjToInvoiceID
                    sSQL += ", INVOICEDT = " & SQLFormat(InvoiceDt)
                    sSQL += ", INVOICEAMT = " & InvoiceAmt
                    sSQL += ", INVOICEBEGINBAL = " & InvoiceBeginBal
                    sSQL += ", INVOICEENDBAL = " & InvoiceEndBal
                    sSQL += ", INVOICEUNITS = " & InvoiceUnits
                    sSQL += ", REDEEMEDYR = " & RedeemedYr
                    sSQL += ", REDEEMEDMO = " & RedeemedMo
                    sSQL += ", MODIFYUSERID = " & SQLFormat("")
                    ' The modify stamp, like the create stamp in Add, holds only the current date.
                    sSQL += ", MODIFYDTTM = " & SQLFormat(Now.Date.ToString(StandardDateFormat))
                    sSQL += " WHERE "
                    sSQL += "INVOICEID = " & InvoiceID
                    DBHelper.ExecuteNonQuery(sSQL)
                End If
                Return bUpdateRC

            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    '------------------------------------------------------------
    '   update a single record
    '------------------------------------------------------------
    Public Function UpdateAmounts() As Boolean
        ' Only the amounts, balances and units are written here, leaving the supplier, date and
        ' period as stored.
        Dim bUpdateRC As Boolean = True
        Dim sSQL As String

        Try
            Try
                If InvoiceID = 0 Then
                    bUpdateRC = False
                    Return bUpdateRC
                Else
                    sSQL = "UPDATE " & gsQualifier & ".REBATEINVOICE SET "
                    sSQL += "INVOICEAMT = " & InvoiceAmt
                    sSQL += ", INVOICEBEGINBAL = " & InvoiceBeginBal
                    sSQL += ", INVOICEENDBAL = " & InvoiceEndBal
                    sSQL += ", INVOICEUNITS = " & InvoiceUnits
                    ' A zero AdjToInvoiceID leaves the stored ADJTOINVOICEID unchanged. For
                    ' example, AdjToInvoiceID 0 keeps an existing link to invoice 101, while
                    ' AdjToInvoiceID 105 replaces it with 105. This method cannot clear the link
                    ' back to 0.
                    If AdjToInvoiceID <> 0 Then
                        sSQL += ", ADJTOINVOICEID = " & AdjToInvoiceID
                    End If

                    sSQL += ", MODIFYUSERID = " & SQLFormat("")
                    sSQL += ", MODIFYDTTM = " & SQLFormat(Now.Date.ToString(StandardDateFormat))
                    sSQL += " WHERE "
                    sSQL += "INVOICEID = " & InvoiceID
                    DBHelper.ExecuteNonQuery(sSQL)
                    Return bUpdateRC
                End If


            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    '------------------------------------------------------------
    '   update a single record
    '------------------------------------------------------------
    Public Function UpdateNumberBreastfed() As Boolean
        Dim bUpdateRC As Boolean = True
        Dim sSQL As String

        Try
            Try
                If InvoiceID = 0 Then
                    bUpdateRC = True
                    Return bUpdateRC
                Else
                    ' Only the breastfed counts and ExpressMailRef are written, usually after
                    ' GetRec has loaded them and the caller has changed them.
                    sSQL = "UPDATE " & gsQualifier & ".REBATEINVOICE SET "
                    sSQL += "NBRBREASTFED = " & NbrBreastfed
                    sSQL += ", NBRNONBREASTFED = " & NbrNonBreastfed
                    ' ExpressMailRef is a string and goes through SQLFormat like the other text
                    ' values.
                    sSQL += ", EXPRESSMAILREF = " & SQLFormat(ExpressMailRef)
                    sSQL += ", MODIFYUSERID = " & SQLFormat("")
                    sSQL += ", MODIFYDTTM = " & SQLFormat(Now.Date.ToString(StandardDateFormat))
                    sSQL += " WHERE "
                    sSQL += "INVOICEID = " & InvoiceID
                    DBHelper.ExecuteNonQuery(sSQL)
                End If
                Return bUpdateRC


            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    '------------------------------------------------------------
    '   Delete a single record
    '------------------------------------------------------------
    Public Function Delete() As Boolean
        Dim bDeleteRC As Boolean = True
        Dim sSQL As String

        Try
            ' An InvoiceID of 0 returns False without running SQL. Otherwise True is returned
            ' whether or not a row was deleted.
            If InvoiceID = 0 Then
                bDeleteRC = False
            Else
                sSQL = "DELETE FROM " & gsQualifier & ".REBATEINVOICE"
                sSQL += " WHERE "
                ' The delete matches INVOICEID alone, so only that one invoice is removed and
                ' other invoices that refer to it through ADJTOINVOICEID are left as they are.
                sSQL += "INVOICEID = " & InvoiceID
                DBHelper.ExecuteNonQuery(sSQL)
            End If
            Return bDeleteRC
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
End Class
End Namespace
