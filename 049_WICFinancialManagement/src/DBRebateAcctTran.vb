' Reads and writes rows of the REBATEACCOUNTTRANSACTION table for one supplier's rebate account,
' building each SQL statement as text and running it through DBHelper. Every query takes its
' filter or its values from the current instance, so a caller sets SupplierID, AcctTranID,
' TranTypeCd and the other properties before calling. GetList and GetListBalFwd append
' DBRebateAcctTrans rows to the shared REBATE_ACCOUNT_TRANSACTIONs collection, GetRec loads one
' row into this instance, and Add, Update and Delete change single rows. GetNonprintedAmt totals a
' supplier's rows with no PRINTEDINVOICEID, and UpdateInvoiceID then stamps those same rows, so
' the two work as a pair around invoicing. Each method leaves the connection open while DBHelper
' reports a transaction and closes it otherwise.
Imports WIC.Common.Utilities

''' <summary>
''' Summary for DBRebateAcctTran
''' </summary>
Public Class DBRebateAcctTran
	Inherits FinancialReportsBase

	''' <summary>
	''' Single- or two-letter codes as they are stored in the tables and in the ExternalID column of
	''' the reference dictionary; several share a letter, such as "A" for asset, active,
	''' administrative, actual and adjustment, so a code only has meaning alongside its own column.
	''' </summary>
	Public Const gsEXTERNALID_INDICATOR_YES As String = "Y"
	Public Const gsEXTERNALID_INDICATOR_NO As String = "N"
	Public Const gsEXTERNALID_ACCOUNTING_PERIOD_STATUS_OPEN As String = "O"
	Public Const gsEXTERNALID_ACCOUNTING_PERIOD_STATUS_CLOSED As String = "C"
	Public Const gsEXTERNALID_ACCOUNT_TYPE_ASSET As String = "A"
	Public Const gsEXTERNALID_ACCOUNT_TYPE_EXPENSE As String = "E"
	Public Const gsEXTERNALID_ACCOUNT_TYPE_FUNDBAL As String = "F"
	Public Const gsEXTERNALID_ACCOUNT_TYPE_INCOME As String = "I"
	Public Const gsEXTERNALID_ACCOUNT_TYPE_LIAB As String = "L"
	Public Const gsEXTERNALID_FUND_STATUS_ACTIVE As String = "A"
	Public Const gsEXTERNALID_FUND_STATUS_INACTIVE As String = "I"
	Public Const gsEXTERNALID_FUND_CLASS_ADMINISTRATIVE As String = "A"
	Public Const gsEXTERNALID_FUND_CLASS_FOOD As String = "F"
	Public Const gsEXTERNALID_FUND_CLASS_OTHER As String = "O"
	Public Const gsEXTERNALID_FUND_CLASS_SPECIAL As String = "S"
	Public Const gsEXTERNALID_FUND_TYPE_FEDERAL As String = "F"
	Public Const gsEXTERNALID_FUND_TYPE_STATE As String = "S"
	Public Const gsEXTERNALID_FUND_TYPE_OTHER As String = "O"
	Public Const gsEXTERNALID_JOURNAL_STATUS_SUSPENDED As String = "S"
	Public Const gsEXTERNALID_JOURNAL_STATUS_POSTED As String = "P"
	Public Const gsEXTERNALID_JOURNAL_TYPE_GENERAL_JRNL As String = "GJ"
	Public Const gsEXTERNALID_DEBIT_CREDIT_CD_CREDIT As String = "C"
	Public Const gsEXTERNALID_DEBIT_CREDIT_CD_DEBIT As String = "D"
	Public Const gsEXTERNALID_NORMAL_BALANCE_CREDIT As String = "C"
	Public Const gsEXTERNALID_NORMAL_BALANCE_DEBIT As String = "D"
	Public Const gsEXTERNALID_VALUE_TYPE_ACTUAL As String = "A"
	Public Const gsEXTERNALID_VALUE_TYPE_BUDGET As String = "B"
	Public Const gsEXTERNALID_VALUE_TYPE_FORECAST As String = "F"
	Public Const gsEXTERNALID_FISCAL_YEAR_TYPE_FEDERAL As String = "F"
	Public Const gsEXTERNALID_FISCAL_YEAR_TYPE_STATE As String = "S"
	''' <summary>
	''' Transaction type codes, matched in GetList against ExternalID rows of the REBATEACCTTRANS
	''' dictionary category; the balance-forward code "B" also changes which columns Add and Update
	''' write.
	''' </summary>
	Public Const gsEXTERNALID_REBATE_ACCT_TRANS_INVOICE As String = "I"
	Public Const gsEXTERNALID_REBATE_ACCT_TRANS_PAYMENT As String = "P"
	Public Const gsEXTERNALID_REBATE_ACCT_TRANS_ADJUSTMENT As String = "A"
	Public Const gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD As String = "B"


	''' <summary>
	''' Row limit for GetList and GetListBalFwd: a collection holding more than 1000 entries makes
	''' them return False even though every row was loaded.
	''' </summary>
	Public Const giWIC_DB_MAX_RECS As Integer = 1000

	''' <summary>
	''' The fields are Long, but only the Integer setters write them, so the CInt in each getter
	''' always receives a value within Integer range.
	''' </summary>
	Private mInvoiceID As Long
	Private mAcctTranID As Long
	Private mSupplierID As Long
	Private mTranTypeCd As String
	Private mTranDt As String
	Private mTranAmt As Double
	Private mPrintedInvoiceID As Long
	Private mRemarks As String
	Private mTranReference As String
	''' <summary>
	''' Filled only from the dictionary description in GetList; no method here writes it back to the
	''' table.
	''' </summary>
	Private mTranTypeCdDesc As String

	''' <summary>
	''' Holds DBRebateAcctTrans objects appended by GetList and GetListBalFwd; neither method
	''' empties it first, so calling either twice on one instance leaves the first call's rows in
	''' front of the second's and counts both toward the 1000 limit.
	''' </summary>
	Public REBATE_ACCOUNT_TRANSACTIONs As New Collection

	Public Property InvoiceID() As Integer
		Get
			Return CInt(mInvoiceID)
		End Get
		Set(ByVal Value As Integer)
			mInvoiceID = Value
		End Set
	End Property
	Public Property AcctTranID() As Integer
		Get
			Return CInt(mAcctTranID)
		End Get
		Set(ByVal Value As Integer)
			mAcctTranID = Value
		End Set
	End Property
	Public Property SupplierID() As Integer
		Get
			Return CInt(mSupplierID)
		End Get
		Set(ByVal Value As Integer)
			mSupplierID = Value
		End Set
	End Property
	Public Property TranTypeCd() As String
		Get
			Return mTranTypeCd
		End Get
		Set(ByVal Value As String)
			mTranTypeCd = Value
		End Set
	End Property
	Public Property TranDt() As String
		Get
			Return mTranDt
		End Get
		Set(ByVal Value As String)
			mTranDt = Value
		End Set
	End Property

	Public Property TranAmt() As Double
		Get
			Return mTranAmt
		End Get
		Set(ByVal Value As Double)
			mTranAmt = Value
		End Set
	End Property

	Public Property PrintedInvoiceID() As Integer
		Get
			Return CInt(mPrintedInvoiceID)
		End Get
		Set(ByVal Value As Integer)
			mPrintedInvoiceID = Value
		End Set
	End Property
	Public Property Remarks() As String
		Get
			Return mRemarks
		End Get
		Set(ByVal Value As String)
			mRemarks = Value
		End Set
	End Property

	Public Property TranReference() As String
		Get
			Return mTranReference
		End Get
		Set(ByVal Value As String)
			mTranReference = Value
		End Set
	End Property
	Public Property TranTypeCdDesc() As String
		Get
			Return mTranTypeCdDesc
		End Get
		Set(ByVal Value As String)
			mTranTypeCdDesc = Value
		End Set
	End Property


	''' <summary>
	''' Loads every transaction for this instance's SupplierID, with its type description, into
	''' REBATE_ACCOUNT_TRANSACTIONs and reports whether the list is usable.
	''' </summary>
	Public Function GetList() As Boolean
		Dim oAcctTrans As New DBRebateAcctTrans
		Dim dt As DataTable
		Dim drv As DataRowView
		Dim bListOK As Boolean = False

		' declare local variables
		Dim sSQL As String
		Dim oDS As DataSet

		Try
			sSQL = "SELECT "
			sSQL = sSQL & "A.INVOICEID"
			sSQL = sSQL & ", A.ACCTTRANID"
			sSQL = sSQL & ", A.SUPPLIERID"
			sSQL = sSQL & ", A.TRANTYPECD"
			sSQL = sSQL & ", A.TRANDT"
			sSQL = sSQL & ", A.TRANAMT"
			sSQL = sSQL & ", A.PRINTEDINVOICEID"
			sSQL = sSQL & ", A.REMARKS"
			sSQL = sSQL & ", A.TRANREFERENCE"
			sSQL = sSQL & ", B.Description TRANTYPECDDESC"
			sSQL = sSQL & " FROM " & gsQualifier & ".REBATEACCOUNTTRANSACTION" & " A"
			sSQL = sSQL & ", " & gsQualifier & ".ReferenceDictionary B"
			sSQL = sSQL & " WHERE "
			sSQL = sSQL & " A.SUPPLIERID = " & Me.SupplierID
			sSQL = sSQL & " AND B.Category = 'REBATEACCTTRANS'"
			' The join is written in the WHERE clause, so it acts as an inner join: a transaction
			' whose type code has no REBATEACCTTRANS dictionary entry is left out of the list.
			sSQL = sSQL & " AND B.ExternalID = A.TRANTYPECD"
			' Sorting by date and then by id puts transactions on the same date in the order their
			' ids were assigned.
			sSQL = sSQL & " ORDER BY "
			sSQL = sSQL & " A.TRANDT"
			sSQL = sSQL & ", A.ACCTTRANID"

			oDS = DBHelper.ExecuteDataSet(sSQL)
			' Get the datatable 
			dt = oDS.Tables(0)

			' No sort or filter is set on the default view here, so rows arrive in the ORDER BY
			' order of the query.
			For Each drv In dt.DefaultView
				' A NULL invoice id, as a balance-forward row written by Add carries, is stored as
				' 0.
				oAcctTrans.InvoiceID = If(IsDBNull(drv("INVOICEID")), 0, Convert.ToInt32(drv("INVOICEID")))
				oAcctTrans.AcctTranID = Convert.ToInt32(drv(TableRebateAccountTransactionAcctTranId))
				oAcctTrans.SupplierID = Convert.ToInt32(drv("SUPPLIERID"))
				oAcctTrans.TranTypeCd = IsItNull(drv(TableRebateAccountTransactionTranTypeCD))
				oAcctTrans.TranDt = IsItNull(drv(TableRebateAccountTransactionTrandt))
				oAcctTrans.TranAmt = Convert.ToDouble(drv(TableRebateAccountTransactionTranAmt))
				oAcctTrans.PrintedInvoiceID = If(IsDBNull(drv(TableRebateAccountTransactionPrintedInvoiceId)), 0, Convert.ToInt32(drv(TableRebateAccountTransactionPrintedInvoiceId)))
				oAcctTrans.Remarks = IsItNull(drv(TableRebateAccountTransactionRemarks))
				oAcctTrans.TranReference = IsItNull(drv(TableRebateAccountTransactionTranReference))
				oAcctTrans.TranTypeCdDesc = IsItNull(drv(TableRebateAccountTransactionTranTypeCdDesc))

				REBATE_ACCOUNT_TRANSACTIONs.Add(oAcctTrans)

				' A fresh object is created after each Add so that every collection entry is a
				' separate row; reusing one object would leave all entries showing the last row.
				oAcctTrans = New DBRebateAcctTrans
			Next

			oDS = Nothing

			' Returns True only when the collection holds 1 to 1000 entries: for example 0 rows
			' gives False, 1000 gives True and 1001 gives False.
			If REBATE_ACCOUNT_TRANSACTIONs.Count > 0 Then
				' WARNING:  There is more than GIWIC_DB_MAX_RECS records
				If REBATE_ACCOUNT_TRANSACTIONs.Count > giWIC_DB_MAX_RECS Then
					bListOK = False
				Else
					bListOK = True
				End If
			Else
				bListOK = False
			End If

			Return bListOK

		Catch oExcept As Exception
			Throw oExcept
		Finally
			' While DBHelper reports an open transaction the connection stays open, so several
			' calls can share it and the caller that began the transaction closes it.
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function
	''' <summary>
	''' Returns through fAmount the total TRANAMT of the supplier's transactions not yet assigned a
	''' printed invoice.
	''' </summary>
	Public Sub GetNonprintedAmt(ByVal lSupplierID As Long, ByRef fAmount As Double)

		' declare local variables
		Dim sSQL As String
		Dim oDS As DataSet

		Try
			sSQL = "SELECT "
			' An aggregate with no GROUP BY returns exactly one row, and ISNULL turns a sum over
			' no rows into 0, so fAmount is always overwritten; for example unprinted amounts of
			' 50 and -20 give 30, and none give 0.
			sSQL = sSQL & "ISNULL(SUM(TRANAMT),0) as OutstandingAmt"
			sSQL = sSQL & " FROM " & gsQualifier & ".REBATEACCOUNTTRANSACTION"
			sSQL = sSQL & " WHERE "
			sSQL = sSQL & "SUPPLIERID = " & lSupplierID
			sSQL = sSQL & " AND PRINTEDINVOICEID is NULL"

			oDS = DBHelper.ExecuteDataSet(sSQL)
			If oDS.Tables(0).Rows.Count > 0 Then
				' Now we have an outstanding amount
				fAmount = Convert.ToDouble((oDS.Tables(0).Rows(0)("OutstandingAmt")))

			End If

			oDS = Nothing

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try
	End Sub
	''' <summary>
	''' Like GetList, but limited to rows whose type equals this instance's TranTypeCd, with no
	''' dictionary join and no ORDER BY, so rows come back in whatever order the database returns
	''' them.
	''' </summary>
	Public Function GetListBalFwd() As Boolean
		Dim oAcctTrans As New DBRebateAcctTrans
		Dim dt As DataTable
		Dim drv As DataRowView
		Dim bListOK As Boolean = False

		' declare local variables
		Dim sSQL As String
		Dim oDS As DataSet

		Try
			sSQL = "SELECT "
			sSQL = sSQL & "INVOICEID"
			sSQL = sSQL & ", ACCTTRANID"
			sSQL = sSQL & ", SUPPLIERID"
			sSQL = sSQL & ", TRANTYPECD"
			sSQL = sSQL & ", TRANDT"
			sSQL = sSQL & ", TRANAMT"
			sSQL = sSQL & ", PRINTEDINVOICEID"
			sSQL = sSQL & ", REMARKS"
			sSQL = sSQL & ", TRANREFERENCE"

			sSQL = sSQL & " FROM " & gsQualifier & ".REBATEACCOUNTTRANSACTION"
			sSQL = sSQL & " WHERE "
			sSQL = sSQL & "SUPPLIERID = " & Me.SupplierID
			' TranTypeCd must be set before the call; the value goes through SQLFormat before it
			' is placed in the statement.
			sSQL = sSQL & " AND TRANTYPECD = " & SQLFormat(TranTypeCd)


			oDS = DBHelper.ExecuteDataSet(sSQL)
			' Get the datatable 
			dt = oDS.Tables(0)

			' TranTypeCdDesc is not set here, so entries added by this method leave it unset.
			For Each drv In dt.DefaultView
				oAcctTrans.InvoiceID = If(IsDBNull(drv("INVOICEID")), 0, Convert.ToInt32(drv("INVOICEID")))
				oAcctTrans.AcctTranID = Convert.ToInt32(drv(TableRebateAccountTransactionAcctTranId))
				oAcctTrans.SupplierID = Convert.ToInt32(drv("SUPPLIERID"))
				oAcctTrans.TranTypeCd = IsItNull(drv(TableRebateAccountTransactionTranTypeCD))
				oAcctTrans.TranDt = IsItNull(drv(TableRebateAccountTransactionTrandt))
				oAcctTrans.TranAmt = Convert.ToDouble(drv(TableRebateAccountTransactionTranAmt))
				oAcctTrans.PrintedInvoiceID = If(IsDBNull(drv(TableRebateAccountTransactionPrintedInvoiceId)), 0, Convert.ToInt32(drv(TableRebateAccountTransactionPrintedInvoiceId)))
				oAcctTrans.Remarks = IsItNull(drv(TableRebateAccountTransactionRemarks))
				oAcctTrans.TranReference = IsItNull(drv(TableRebateAccountTransactionTranReference))

				REBATE_ACCOUNT_TRANSACTIONs.Add(oAcctTrans)

				oAcctTrans = New DBRebateAcctTrans
			Next

			oDS = Nothing

			If REBATE_ACCOUNT_TRANSACTIONs.Count > 0 Then
				' WARNING:  There is more than GIWIC_DB_MAX_RECS records
				If REBATE_ACCOUNT_TRANSACTIONs.Count > giWIC_DB_MAX_RECS Then
					bListOK = False
				Else
					bListOK = True
				End If
			Else
				bListOK = False
			End If

			Return bListOK

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function
	''' <summary>
	''' Loads the row whose id equals AcctTranID into this instance; returns False without querying
	''' when AcctTranID is 0, and False when no row matches.
	''' </summary>
	Public Function GetRec() As Boolean

		Dim bGetRecOK As Boolean = True

		' declare local variables
		Dim sSQL As String
		Dim oDS As DataSet

		Try

			If Me.AcctTranID = 0 Then
				bGetRecOK = False
			Else
				sSQL = "SELECT "
				sSQL = sSQL & "SUPPLIERID"
				sSQL = sSQL & ", TRANTYPECD"
				sSQL = sSQL & ", TRANDT"
				sSQL = sSQL & ", TRANAMT"
				sSQL = sSQL & ", INVOICEID"
				sSQL = sSQL & ", PRINTEDINVOICEID"
				sSQL = sSQL & ", REMARKS"
				sSQL = sSQL & ", TRANREFERENCE"

				sSQL = sSQL & " FROM " & gsQualifier & ".REBATEACCOUNTTRANSACTION"
				sSQL = sSQL & " WHERE "
				sSQL = sSQL & "ACCTTRANID = " & AcctTranID

				oDS = DBHelper.ExecuteDataSet(sSQL)

				If oDS.Tables(0).Rows.Count = 0 Then
					' REC NOT FOUND
					bGetRecOK = False
				Else
					' Only the first row is read, and AcctTranID and TranTypeCdDesc are left as
					' they were before the call.
					Me.SupplierID = Convert.ToInt32((oDS.Tables(0).Rows(0)("SUPPLIERID")))
					Me.TranTypeCd = IsItNull(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionTranTypeCD))
					Me.TranDt = IsItNull(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionTrandt))
					Me.TranAmt = Convert.ToDouble(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionTranAmt))
					' NULL invoice ids become 0, the same rule the list methods use.
					Me.InvoiceID = If(IsDBNull(oDS.Tables(0).Rows(0)("INVOICEID")), 0, Convert.ToInt32(oDS.Tables(0).Rows(0)("INVOICEID")))
					Me.PrintedInvoiceID = If(IsDBNull(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionPrintedInvoiceId)), 0, Convert.ToInt32(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionPrintedInvoiceId)))
					Me.Remarks = IsItNull(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionRemarks))
					Me.TranReference = IsItNull(oDS.Tables(0).Rows(0)(TableRebateAccountTransactionTranReference))

				End If

				oDS = Nothing
			End If

			Return bGetRecOK

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function

	''' <summary>
	''' Inserts this instance as a new transaction row, with CREATEUSERID set from gsCryptNoRights
	''' and the creation date set to today.
	''' </summary>
	Public Sub Add()

		Dim sSQL As String

		Try

			sSQL = "INSERT INTO " & gsQualifier & ".REBATEACCOUNTTRANSACTION ("
			' Balance-forward rows get no INVOICEID; the matching test further down drops the
			' value too, and both must change together or the column and value lists no longer
			' line up.
			If Me.TranTypeCd <> gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD Then
				sSQL = sSQL & "INVOICEID, "
			End If
			sSQL = sSQL & TableRebateAccountTransactionAcctTranId
			sSQL = sSQL & ", SUPPLIERID"
			sSQL = sSQL & ", TRANTYPECD"
			sSQL = sSQL & ", TRANDT"
			sSQL = sSQL & ", TRANAMT"
			sSQL = sSQL & ", REMARKS"
			sSQL = sSQL & ", CREATEUSERID"
			sSQL = sSQL & ", CREATEDTTM"
			sSQL = sSQL & ") VALUES ("
			If Me.TranTypeCd <> gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD Then
				sSQL = sSQL & Me.InvoiceID & ", "
			End If
			' The new id comes from GetNextSeqNumber and is not copied into AcctTranID, so an
			' instance that has just been added still needs its id set before GetRec, Update or
			' Delete can find the row.
			sSQL = sSQL & GetNextSeqNumber("RebateAccountTransaction")
			sSQL = sSQL & ", " & Me.SupplierID
			sSQL = sSQL & ", " & SQLFormat(Me.TranTypeCd)
			sSQL = sSQL & ", " & SQLFormat(Me.TranDt)
			sSQL = sSQL & ", " & Me.TranAmt
			sSQL = sSQL & ", " & SQLFormat(Me.Remarks)
			sSQL = sSQL & ", " & SQLFormat(gsCryptNoRights)
			' Now.Date drops the time of day, so CREATEDTTM holds only the date in
			' StandardDateFormat.
			sSQL = sSQL & ", " & SQLFormat(Now.Date.ToString(StandardDateFormat))
			sSQL = sSQL & ")"

			DBHelper.ExecuteNonQuery(sSQL)

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Sub
	''' <summary>
	''' Rewrites the editable columns of the row with this AcctTranID, stamping MODIFYUSERID and
	''' today's date; returns False without querying when AcctTranID is 0.
	''' </summary>
	Public Function Update() As Boolean

		Update = False

		' declare local variables
		Dim sSQL As String

		Try
			If Me.AcctTranID = 0 Then
				Update = False
			Else
				sSQL = "UPDATE " & gsQualifier & ".REBATEACCOUNTTRANSACTION SET "
				sSQL = sSQL & "SUPPLIERID = " & Me.SupplierID
				sSQL = sSQL & ", TRANTYPECD = " & SQLFormat(Me.TranTypeCd)
				sSQL = sSQL & ", TRANDT = " & SQLFormat(Me.TranDt)
				sSQL = sSQL & ", TRANAMT = " & Me.TranAmt
				' For a balance-forward row the stored INVOICEID is left unchanged.
				If Me.TranTypeCd <> gsEXTERNALID_REBATE_ACCT_TRANS_BALANCEFWD Then
					sSQL = sSQL & ", INVOICEID = " & Me.InvoiceID
				End If
				sSQL = sSQL & ", REMARKS = " & SQLFormat(Me.Remarks)
				sSQL = sSQL & ", TRANREFERENCE = " & SQLFormat(Me.TranReference)
				sSQL = sSQL & ", MODIFYUSERID = " & SQLFormat(gsCryptNoRights)
				sSQL = sSQL & ", MODIFYDATE = " & SQLFormat(Now.Date.ToString(StandardDateFormat))
				sSQL = sSQL & " WHERE "
				sSQL = sSQL & "ACCTTRANID = " & AcctTranID

				DBHelper.ExecuteNonQuery(sSQL)
				' True means the statement ran, even if no row had that id; PRINTEDINVOICEID is
				' never changed here.
				Update = True
			End If

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function
	''' <summary>
	''' Sets PRINTEDINVOICEID to this instance's InvoiceID on every transaction of SupplierID that
	''' has none, whatever its AcctTranID.
	''' </summary>
	Public Sub UpdateInvoiceID()

		' declare local variables
		Dim sSQL As String

		Try

			sSQL = "UPDATE " & gsQualifier & ".REBATEACCOUNTTRANSACTION SET "
			sSQL = sSQL & "PRINTEDINVOICEID = " & Me.InvoiceID
			sSQL = sSQL & " WHERE "
			sSQL = sSQL & "SUPPLIERID = " & Me.SupplierID
			' Only rows not yet printed are stamped, so rows already tied to an earlier invoice
			' keep their id, and GetNonprintedAmt returns 0 for the supplier until new rows are
			' added.
			sSQL = sSQL & " AND PRINTEDINVOICEID is NULL"

			DBHelper.ExecuteNonQuery(sSQL)

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try
	End Sub

	''' <summary>
	''' Removes the row with this AcctTranID and returns True once the statement runs; returns False
	''' without querying when AcctTranID is 0.
	''' </summary>
	Public Function Delete() As Boolean

		' declare local variables
		Dim sSQL As String

		Try

			If Me.AcctTranID = 0 Then
				Delete = False
			Else
				sSQL = "DELETE FROM " & gsQualifier & ".REBATEACCOUNTTRANSACTION"
				sSQL = sSQL & " WHERE "
				sSQL = sSQL & "ACCTTRANID = " & AcctTranID

				DBHelper.ExecuteNonQuery(sSQL)

				Delete = True
			End If

		Catch oExcept As Exception
			Throw oExcept
		Finally
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try


	End Function

End Class
