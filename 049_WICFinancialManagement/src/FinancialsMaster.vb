' Groups the five financial reference collections (funds, financial accounts, fund-to-account
' links, natural accounts and accounting periods) into one object that can be passed around as a
' unit. Each property only reads or replaces its backing field, with no validation, loading or
' copying.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Public Class FinancialsMaster

#Region "Variable Declaration"
    ''' <summary>
    ''' No constructor creates these collections, so every property returns Nothing until a caller
    ''' assigns it.
    ''' </summary>
    Private mFunds As Funds
    Private mFinancialAccounts As FinancialAccounts
    Private mFundFinancialAccounts As FundFinancialAccounts
    Private mNaturalAccounts As NaturalAccounts
    Private mAccountingPeriods As AccountingPeriods
#End Region

#Region "Properties"
    Public Property Funds() As Funds
        Get
            Return mFunds
        End Get
        Set(ByVal value As Funds)
            mFunds = value
        End Set
    End Property

    Public Property FinancialAccounts() As FinancialAccounts
        Get
            Return mFinancialAccounts
        End Get
        Set(ByVal value As FinancialAccounts)
            mFinancialAccounts = value
        End Set
    End Property

    Public Property FundFinancialAccounts() As FundFinancialAccounts
        Get
            Return mFundFinancialAccounts
        End Get
        Set(ByVal value As FundFinancialAccounts)
            mFundFinancialAccounts = value
        End Set
    End Property

    Public Property NaturalAccounts() As NaturalAccounts
        Get
            Return mNaturalAccounts
        End Get
        Set(ByVal value As NaturalAccounts)
            mNaturalAccounts = value
        End Set
    End Property

    Public Property AccountingPeriods() As AccountingPeriods
        Get
            Return mAccountingPeriods
        End Get
        Set(ByVal value As AccountingPeriods)
            mAccountingPeriods = value
        End Set
    End Property
#End Region

End Class
