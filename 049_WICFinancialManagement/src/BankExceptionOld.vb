' Represents a bank exception record and reposts it to the BankExceptions table. The
' BankExceptionOlds manager builds one SQL UPDATE from a BankExceptionOld's values. The row is
' chosen by LogId. The update sets ReApplyInd to 'Y' and overwrites the paid date, paid amount and
' stamp number. After the statement runs, the shared DBHelper connection is closed unless a
' transaction is open. The record's InitObject loads field mappings and then resets its first six
' fields.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Validation

Public Class BankExceptionOlds
	Inherits WIC.Common.BusinessManagerBase

#Region "Methods"
	''' <summary>
	''' Example: with PaidAmt 12.5, StampNumber O'B and LogId 42, the statement sets paidamt = 12.5
	''' and stampnumber = 'O''B', and ends with where LogId = 42. SerialNo, ProgramCode and the
	''' other properties are not written.
	''' </summary>
	Public Sub Repost(ByVal aBankException As BankExceptionOld)
		Try
			' Single quotes in the stamp number are doubled so they stay inside the SQL string
			' literal. The paid date is sent in a culture-independent yyyyMMdd form with no time
			' of day.
			Dim sSQL As String = _
				"Update BankExceptions Set ReApplyInd = 'Y', " & _
					"paiddate = '" & aBankException.PaidDate.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "', " & _
					"paidamt = " & aBankException.PaidAmt.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _
					"stampnumber = '" & Replace(aBankException.StampNumber, "'", "''") & "' " & _
				"where LogId = " & aBankException.LogId

			DBHelper.ExecuteNonQuery(sSQL)
		Catch ex As Exception
			Throw ex
		Finally
			' A caller's open transaction keeps its connection, so several reposts can share one
			' transaction. Outside a transaction, the connection is closed after each call,
			' whether it succeeded or failed.
			If DBHelper.inTransaction = False Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try
	End Sub

#End Region
End Class

Public Class BankExceptionOld
	Inherits BusinessObject

#Region "Class Level Declarations"
	''' <summary>
	''' Row key used in the WHERE clause of Repost.
	''' </summary>
	Private mLogId As Double
	Private mSerialNo As String
	Private mPaidDate As Date
	Private mPaidAmt As Decimal
	Private mProgramCode As String
	Private mStampNumber As String
	Private mExceptionReason As String
	Private mQuarantineDate As Date
	Private mConsignmentMachineName As String
	Private mBankFileName As String
#End Region

#Region "Properties"
	Public Property LogId() As Double
		Get
			Return mLogId
		End Get
		Set(ByVal Value As Double)
			mLogId = Value
		End Set
	End Property

	Public Property SerialNo() As String
		Get
			Return mSerialNo
		End Get
		Set(ByVal Value As String)
			mSerialNo = Value
		End Set
	End Property

	Public Property PaidDate() As Date
		Get
			Return mPaidDate
		End Get
		Set(ByVal Value As Date)
			mPaidDate = Value
		End Set
	End Property

	Public Property PaidAmt() As Decimal
		Get
			Return mPaidAmt
		End Get
		Set(ByVal Value As Decimal)
			mPaidAmt = Value
		End Set
	End Property

	Public Property ProgramCode() As String
		Get
			Return mProgramCode
		End Get
		Set(ByVal Value As String)
			mProgramCode = Value
		End Set
	End Property

	Public Property StampNumber() As String
		Get
			Return mStampNumber
		End Get
		Set(ByVal Value As String)
			mStampNumber = Value
		End Set
	End Property

	Public Property ExceptionReason() As String
		Get
			Return mExceptionReason
		End Get
		Set(ByVal Value As String)
			mExceptionReason = Value
		End Set
	End Property

	Public Property QuarantineDate() As Date
		Get
			Return mQuarantineDate
		End Get
		Set(ByVal Value As Date)
			mQuarantineDate = Value
		End Set
	End Property

	Public Property ConsignmentMachineName() As String
		Get
			Return mConsignmentMachineName
		End Get
		Set(ByVal Value As String)
			mConsignmentMachineName = Value
		End Set
	End Property

	Public Property BankFileName() As String
		Get
			Return mBankFileName
		End Get
		Set(ByVal Value As String)
			mBankFileName = Value
		End Set
	End Property


#End Region


#Region "Methods"
	Public Sub New()
		InitObject()
	End Sub

	''' <summary>
	''' Mappings come from FoodInstrumentsRedeemedMapping. InitObject resets only the first six
	''' fields. ExceptionReason, ConsignmentMachineName and BankFileName stay Nothing, and
	''' QuarantineDate stays at the Date default.
	''' </summary>
	Protected Overrides Sub InitObject()
		'Load field mappings for object ...
		Me.FieldMappings = Mapping.FoodInstrumentsRedeemedMapping.GetMappings()
		FieldValues.Load(Me.FieldMappings)

		'Initialize object variables ...
		mLogId = 0.0
		mSerialNo = ""
		mPaidDate = Date.MinValue
		mPaidAmt = 0.0
		mProgramCode = ""
		mStampNumber = ""
	End Sub

	Public Overrides Sub Verify()
	End Sub
#End Region
End Class
