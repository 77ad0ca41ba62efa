''' <summary>
''' Object for holding Bank Reconciliation status report information
''' </summary>
Public Class BankReconciliationStatus
    Inherits DRALENIA.BPDS.BusinessObject

    Private mDailyTotals As String
    Private mFoodInstrument As BankReconciliationItems
    Private mBankException As BankReconciliationItems
    Private mTotals As BankReconciliationItems

    ''' <summary>
    ''' Unlike the other three properties, this is a plain String and gets no default in InitObject.
    ''' </summary>
    Public Property DailyTotals() As String
        Get
            Return mDailyTotals
        End Get
        Set(ByVal value As String)
            mDailyTotals = value
        End Set
    End Property

    Public Property FoodInstrument() As BankReconciliationItems
        Get
            Return mFoodInstrument
        End Get
        Set(ByVal value As WIC.BatchProcess.BankReconciliationItems)
            ' Replaces the whole collection reference; assigning Nothing makes the getter return
            ' Nothing.
            mFoodInstrument = value
        End Set
    End Property
    Public Property BankException() As BankReconciliationItems
        Get
            Return mBankException
        End Get
        Set(ByVal value As WIC.BatchProcess.BankReconciliationItems)
            mBankException = value
        End Set
    End Property

    Public Property Totals() As BankReconciliationItems
        Get
            Return mTotals
        End Get
        Set(ByVal value As WIC.BatchProcess.BankReconciliationItems)
            mTotals = value
        End Set
    End Property

    ''' <summary>
    ''' Gives each of the three collections its own new, empty instance, so the getters return empty
    ''' collections rather than Nothing. No field mappings are assigned here.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        mFoodInstrument = New BankReconciliationItems
        mBankException = New BankReconciliationItems
        mTotals = New BankReconciliationItems
    End Sub

    ''' <summary>
    ''' Empty, so nothing is checked on Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
