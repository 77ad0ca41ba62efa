' Holds one record read from a bank paid file and sorts it into a single exception reason. The
' constructor runs InitObject, which loads the food instrument field mappings and resets the
' fields to empty strings, zeros, False and Date.MinValue. GetBankErrorCode then tests the fields
' in a fixed order and returns the first reason that applies, or None. Paid and unpaid records go
' through different checks, chosen by IsPaid.
Imports WIC.Common.Log


Public Class BankingPaidFileDetail
    Inherits DRALENIA.BPDS.BusinessObject

    Private mProgramCode As String
    Private mSerialNo As String
    ''' <summary>
    ''' The reject code is read and written through the IssuedCode property, and GetBankErrorCode
    ''' checks it under that name.
    ''' </summary>
    Private mRejectCode As String
    Private mPresentmentAmount As Decimal
    Private mPaidAmount As Decimal
    Private mPaidDate As DateTime
    Private mStampNumber As String
    ''' <summary>
    ''' The reject date is exposed as ExpirationDate, and GetBankErrorCode validates it only for
    ''' unpaid records.
    ''' </summary>
    Private mRejectDate As DateTime
    Private mIsPaid As Boolean

    Private mBankFileName As String

    Public Property ProgramCode() As String
        Get
            Return (mProgramCode)
        End Get

        Set(ByVal Value As String)
            mProgramCode = Value
        End Set

    End Property

    Public Property SerialNo() As String
        Get
            Return (mSerialNo)
        End Get

        Set(ByVal Value As String)
            mSerialNo = Value
        End Set

    End Property

    Public Property IssuedCode() As String
        Get
            Return (mRejectCode)
        End Get

        Set(ByVal Value As String)
            mRejectCode = Value
        End Set

    End Property

    Public Property PresentmentAmount() As Decimal
        Get
            Return (mPresentmentAmount)
        End Get

        Set(ByVal Value As Decimal)
            mPresentmentAmount = Value
        End Set
    End Property

    Public Property PaidAmount() As Decimal
        Get
            Return (mPaidAmount)
        End Get

        Set(ByVal Value As Decimal)
            mPaidAmount = Value
        End Set
    End Property

    Public ReadOnly Property HasPaidDate() As Boolean
        Get
            ' Date.MinValue is the unset marker that InitObject writes, so any later date counts
            ' as a paid date.
            If mPaidDate > Date.MinValue Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property PaidDate() As DateTime
        Get
            Return (mPaidDate)
        End Get

        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property

    Public Property IsPaid() As Boolean
        Get
            Return (mIsPaid)
        End Get

        Set(ByVal Value As Boolean)
            mIsPaid = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return (mStampNumber)
        End Get

        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property


    Public Property ExpirationDate() As DateTime
        Get
            Return (mRejectDate)
        End Get

        Set(ByVal Value As DateTime)
            mRejectDate = Value
        End Set
    End Property

    Public Property BankFileName() As String
        Get
            Return (mBankFileName)
        End Get

        Set(ByVal Value As String)
            mBankFileName = Value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Called from the constructor, so a new record already holds the defaults that
    ''' GetBankErrorCode treats as blank.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.FoodInstruments.Mapping.FoodInstrumentMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mProgramCode = ""
        mSerialNo = ""
        mRejectCode = ""
        mPresentmentAmount = 0
        mPaidAmount = 0
        mPaidDate = Date.MinValue
        mIsPaid = False
        mStampNumber = ""
        mRejectDate = Date.MinValue


    End Sub

    ''' <summary>
    ''' Performs no checks. Record classification is done by GetBankErrorCode instead.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Perform checks and make determination on the error category of this 
    ''' detail record. The top priority reason wins.
    ''' This will return the common response record as a string from the smaller
    ''' resons looked at first and ending with the higher ones.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>this is used to populate the error status field in the database</remarks>
    Public Function GetBankErrorCode() As String

        ' The order of the checks sets the priority. A record with a blank serial and a blank
        ' program code reports NoSerialNum, and values made only of spaces count as blank.
        If SerialNo.Trim = "" Then
            Return Common.Enums.BankExceptionReason.NoSerialNum
        End If

        If ProgramCode.Trim = "" Then
            Return Common.Enums.BankExceptionReason.NoProgramCode

        End If

        ' Check Paid
        If IsPaid Then
            ' A paid amount of zero is treated the same as a missing one.
            If PaidAmount <= 0 Then
                Return Common.Enums.BankExceptionReason.Paid_NoPaidAmt
            End If
            ' IsDate is always True for a DateTime value, so in practice the Date.MinValue
            ' comparison decides this check.
            If Not IsDate(PaidDate) OrElse PaidDate = Date.MinValue Then
                Return Common.Enums.BankExceptionReason.Paid_NoPaidDate
            End If
            If StampNumber.Trim = "" Then
                Return Common.Enums.BankExceptionReason.Paid_NoStampNum
            End If
            ' A paid record must not also carry a reject code. For example, IsPaid True with
            ' amount 5, a date, a stamp and reject code "X" returns Paid_HasRejectCode.
            If IssuedCode.Trim <> "" Then
                Return Common.Enums.BankExceptionReason.Paid_HasRejectCode
            End If
        Else
            ' Check Reject
            If Not IsDate(ExpirationDate) OrElse ExpirationDate = Date.MinValue Then
                ' Unpaid records need a real reject date first and then a reject code. For
                ' example, a set ExpirationDate with a blank IssuedCode returns
                ' Reject_NoRejectCode.
                Return Common.Enums.BankExceptionReason.Reject_InvRejectDate
            End If
            If IssuedCode.Trim = "" Then
                Return Common.Enums.BankExceptionReason.Reject_NoRejectCode
            End If
        End If

        ' Reached only when every check for the record's branch passes.
        Return Common.Enums.BankExceptionReason.None
    End Function

End Class
