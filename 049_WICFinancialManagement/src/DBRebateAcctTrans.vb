''' <summary>
''' Summary for DBRebateAcctTrans
''' </summary>
Public Class DBRebateAcctTrans
	Inherits FinancialReportsBase


	''' <summary>
	''' Holds one REBATEACCOUNTTRANSACTION row for the lists that DBRebateAcctTran fills; it has no
	''' database methods of its own.
	''' </summary>
	Private mInvoiceID As Integer
	Private mAcctTranID As Integer
	Private mSupplierID As Integer
	Private mTranTypeCd As String
	Private mTranDt As String
	''' <summary>
	''' Amounts are kept as Single, so the setter narrows with CSng and the getter widens back to
	''' Double; 0.1 stored here, for example, reads back as about 0.100000001.
	''' </summary>
	Private mTranAmt As Single
	Private mPrintedInvoiceID As Integer
	Private mRemarks As String
	Private mTranReference As String
	Private mTranTypeCdDesc As String

	Public Property InvoiceID() As Integer
		Get
			Return mInvoiceID
		End Get
		Set(ByVal Value As Integer)
			mInvoiceID = Value
		End Set
	End Property
	Public Property AcctTranID() As Integer
		Get
			Return mAcctTranID
		End Get
		Set(ByVal Value As Integer)
			mAcctTranID = Value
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
			mTranAmt = CSng(Value)
		End Set
	End Property

	Public Property PrintedInvoiceID() As Integer
		Get
			Return mPrintedInvoiceID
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
	''' <summary>
	''' Set only from the dictionary join in DBRebateAcctTran.GetList; objects filled by
	''' GetListBalFwd leave it unset.
	''' </summary>
	Public Property TranTypeCdDesc() As String
		Get
			Return mTranTypeCdDesc
		End Get
		Set(ByVal Value As String)
			mTranTypeCdDesc = Value
		End Set
	End Property

End Class
