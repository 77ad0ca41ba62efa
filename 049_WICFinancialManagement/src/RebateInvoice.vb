' Holds an invoice header with its supplier, invoice date, redeemed year and month, units, amount,
' opening and closing balances and two counts, mapped through RebateInvoiceMapping. Every numeric
' field is a Decimal initialised with Nothing, which is 0D, and every date with Nothing, which is
' DateTime.MinValue; these defaults double as the not-supplied markers Verify tests for. The
' constructor calls InitObject to load the mappings and reset the fields. AccountingPeriod formats
' the redeemed month and year as text on each read, and Verify rebuilds BrokenRules with one error
' per required field still at its default.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateInvoice
    Inherits BusinessObject

#Region "Constructors"
    ''' <summary> Constructor. </summary>
    Public Sub New()
        ' Init object
        InitObject()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Assigning Nothing to a Decimal stores 0D, so InvoiceId and the other Decimal fields start at
    ''' zero, not at a null.
    ''' </summary>
    Private mInvoiceId As Decimal = Nothing
    Public Property InvoiceId() As Decimal
        Get
            Return mInvoiceId
        End Get
        Set(ByVal Value As Decimal)
            mInvoiceId = Value
        End Set
    End Property

    Private mSupplierId As Decimal = Nothing
    Public Property SupplierId() As Decimal
        Get
            Return mSupplierId
        End Get
        Set(ByVal Value As Decimal)
            mSupplierId = Value
        End Set
    End Property

    ''' <summary>
    ''' Verify compares this with DateTime.MinValue, which is the value Nothing gives a DateTime.
    ''' </summary>
    Private mInvoiceDate As DateTime = Nothing
    Public Property InvoiceDate() As DateTime
        Get
            Return mInvoiceDate
        End Get
        Set(ByVal Value As DateTime)
            mInvoiceDate = Value
        End Set
    End Property

    Private mRedeemedYear As Decimal = Nothing
    Public Property RedeemedYear() As Decimal
        Get
            Return mRedeemedYear
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedYear = Value
        End Set
    End Property

    Private mRedeemedMonth As Decimal = Nothing
    Public Property RedeemedMonth() As Decimal
        Get
            Return mRedeemedMonth
        End Get
        Set(ByVal Value As Decimal)
            mRedeemedMonth = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only and computed on each read from mRedeemedMonth and mRedeemedYear; it has no backing
    ''' field of its own.
    ''' </summary>
    Public ReadOnly Property AccountingPeriod() As String
        Get
            Dim strAccountingPeriod As String
            Dim strRedeemedMonth As String = String.Empty
            ' Months below 10 get a leading zero: month 3 with year Y gives "03/Y", month 11 gives
            ' "11/Y", and an invoice with both values unset gives "00/0".
            If mRedeemedMonth < 10 Then
                strRedeemedMonth = "0"
            End If

            ' Decimal.ToString keeps any scale the value carries, so a month stored as 3.0 would
            ' print as "03.0"; whole values print without decimals.
            strRedeemedMonth &= mRedeemedMonth.ToString
            strAccountingPeriod = strRedeemedMonth & "/" & mRedeemedYear.ToString
            Return strAccountingPeriod
        End Get
    End Property

    ''' <summary>
    ''' AdjtoInvoiceId is not checked by Verify, so zero, its unset value, is accepted.
    ''' </summary>
    Private mAdjtoInvoiceId As Decimal = Nothing
    Public Property AdjtoInvoiceId() As Decimal
        Get
            Return mAdjtoInvoiceId
        End Get
        Set(ByVal Value As Decimal)
            mAdjtoInvoiceId = Value
        End Set
    End Property

    Private mInvoiceUnits As Decimal = Nothing
    Public Property InvoiceUnits() As Decimal
        Get
            Return mInvoiceUnits
        End Get
        Set(ByVal Value As Decimal)
            mInvoiceUnits = Value
        End Set
    End Property

    Private mInvoiceAmount As Decimal = Nothing
    Public Property InvoiceAmount() As Decimal
        Get
            Return mInvoiceAmount
        End Get
        Set(ByVal Value As Decimal)
            mInvoiceAmount = Value
        End Set
    End Property

    Private mInvoiceBeginBalance As Decimal = Nothing
    Public Property InvoiceBeginBalance() As Decimal
        Get
            Return mInvoiceBeginBalance
        End Get
        Set(ByVal Value As Decimal)
            mInvoiceBeginBalance = Value
        End Set
    End Property

    Private mInvoiceEndBalance As Decimal = Nothing
    Public Property InvoiceEndBalance() As Decimal
        Get
            Return mInvoiceEndBalance
        End Get
        Set(ByVal Value As Decimal)
            mInvoiceEndBalance = Value
        End Set
    End Property

    ''' <summary>
    ''' Neither count is checked by Verify, so zero is accepted for both.
    ''' </summary>
    Private mCountBreastfed As Decimal = Nothing
    Public Property CountBreastfed() As Decimal
        Get
            Return mCountBreastfed
        End Get
        Set(ByVal Value As Decimal)
            mCountBreastfed = Value
        End Set
    End Property

    Private mCountNonBreastfed As Decimal = Nothing
    Public Property CountNonBreastfed() As Decimal
        Get
            Return mCountNonBreastfed
        End Get
        Set(ByVal Value As Decimal)
            mCountNonBreastfed = Value
        End Set
    End Property

    ''' <summary>
    ''' ExpressMailRef starts as an empty string and is not validated.
    ''' </summary>
    Private mExpressMailRef As String = ""
    Public Property ExpressMailRef() As String
        Get
            Return mExpressMailRef
        End Get
        Set(ByVal Value As String)
            mExpressMailRef = Value
        End Set
    End Property

    Private mCreateUserId As String = ""
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As DateTime = Nothing
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String = ""
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime = Nothing
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary> Initializes all fields for a new object with default values </summary>
    Protected Overrides Sub InitObject()
        ' Set up the properties
        Me.FieldMappings = Mapping.RebateInvoiceMapping.GetMappings()
        ' The mapping list is loaded before the fields are reset, so FieldValues is set up from
        ' the mappings whatever the backing fields hold.
        Me.FieldValues.Load(FieldMappings)

        ' Each reset uses the same value as the field's declaration, so the object ends at its
        ' defaults whenever InitObject runs.
        mInvoiceId = Nothing
        mSupplierId = Nothing
        mInvoiceDate = Nothing
        mRedeemedYear = Nothing
        mRedeemedMonth = Nothing
        mAdjtoInvoiceId = Nothing
        mInvoiceUnits = Nothing
        mInvoiceAmount = Nothing
        mInvoiceBeginBalance = Nothing
        mInvoiceEndBalance = Nothing
        mCountBreastfed = Nothing
        mCountNonBreastfed = Nothing
        mExpressMailRef = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary> Verifies the business rules. </summary>
    Public Overrides Sub Verify()
        ' Clearing first means only the current field values are reported; earlier results are
        ' dropped.
        BrokenRules.Clear()

        Dim ResourceManager As New ResourceManager
        Try
            'Verify that "SupplierId" is not null.
            If SupplierId.Equals(0D) Then
                ' SupplierId is a Decimal here, so the comparison uses 0D; Decimal.Equals with an
                ' Integer argument returns False even for zero. Message 10032 has its {Control
                ' Label} placeholder replaced by the label.
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Supplier Id"), "", "SupplierId")
            End If
            ' An invoice date that was never set holds DateTime.MinValue, so this catches it.
            If InvoiceDate.Equals(DateTime.MinValue) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "InvoiceDate "), "", "InvoiceDate")
            End If
            ' Year and month are tested only for zero; any nonzero value, month 13 for example,
            ' passes.
            If RedeemedYear.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Redeemed Year"), "", "RedeemedYear")
            End If
            If RedeemedMonth.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Redeemed Month"), "", "RedeemedMonth")
            End If
            ' Units and amount are rejected only at exactly zero; negative values pass.
            If InvoiceUnits.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice Units"), "", "InvoiceUnits")
            End If
            If InvoiceAmount.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice Amount"), "", "InvoiceAmount")
            End If
            ' Zero is the only value rejected, so a balance of exactly 0 is reported as missing
            ' while a negative balance passes.
            If InvoiceBeginBalance.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice Begin Balance"), "", "InvoiceBeginBalance")
            End If
            If InvoiceEndBalance.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Invoice End Balance"), "", "InvoiceEndBalance")
            End If
        Catch ex As Exception
            ' Any exception in the lookup or the checks becomes one error with the exception
            ' message and no property name, so Verify does not throw from here.
            Me.BrokenRules.Add(LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ResourceManager = Nothing
        End Try
    End Sub
#End Region

End Class
