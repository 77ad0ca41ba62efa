' Holds one rebate agreement as a business object: supplier, title, effective and expiration
' dates, bill-to address, contact details, contract basis number, an adjustment flag and audit
' fields. The constructor calls InitObject, which installs the RebateAgreementMapping field
' mappings, loads FieldValues from them and resets the fields. Verify then checks that a supplier,
' a title and both dates are filled in, recording each gap as an error in BrokenRules along with
' the property it concerns.
Imports DRALENIA.BPDS.Base

Public Class RebateAgreement
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Instance Fields "
    ''' <summary>
    ''' 0, the value InitObject gives, is what Verify treats as no supplier.
    ''' </summary>
    Private mSupplierId As Integer
    Private mAgreementId As Integer
    ''' <summary>
    ''' A string key, initialised to empty and not checked by Verify.
    ''' </summary>
    Private mBaseFoodCategoryId As String
    Private mAgreementTitle As String
    Private mEffectiveDate As Date
    Private mExpirationDate As Date
    Private mBillToAddress1 As String
    Private mBillToAddress2 As String
    Private mBillToCity As String
    Private mBillToStateCode As String
    Private mBillToZipCode As String
    Private mContactSalutation As String
    Private mContactFirstName As String
    Private mContactLastName As String
    Private mTelephone As String
    Private mFaxNumber As String
    Private mContractBasisNumber As String
    Private mIsAdjustment As Boolean
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Backs BillToAdress only; it is separate from the BillToAddress1/2, city, state and zip
    ''' fields and is not reset by InitObject, so it starts as Nothing rather than an empty string.
    ''' </summary>
    Private mBillingAddress As String
#End Region

#Region " Public Properties "

    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal Value As Integer)
            mSupplierId = Value
        End Set
    End Property
    Public Property AgreementId() As Integer
        Get
            Return mAgreementId
        End Get
        Set(ByVal Value As Integer)
            mAgreementId = Value
        End Set
    End Property
    Public Property BaseFoodCategoryId() As String
        Get
            Return mBaseFoodCategoryId
        End Get
        Set(ByVal value As String)
            mBaseFoodCategoryId = value
        End Set
    End Property
    Public Property AgreementTitle() As String
        Get
            Return mAgreementTitle
        End Get
        Set(ByVal Value As String)
            mAgreementTitle = Value
        End Set
    End Property
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property
    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class builds this value from the address parts or splits it into them; each
    ''' is set on its own.
    ''' </summary>
    Public Property BillToAdress() As String
        Get
            Return mBillingAddress
        End Get
        Set(ByVal value As String)
            mBillingAddress = value
        End Set
    End Property
    Public Property BillToAddress1() As String
        Get
            Return mBillToAddress1
        End Get
        Set(ByVal Value As String)
            mBillToAddress1 = Value
        End Set
    End Property
    Public Property BillToAddress2() As String
        Get
            Return mBillToAddress2
        End Get
        Set(ByVal Value As String)
            mBillToAddress2 = Value
        End Set
    End Property
    Public Property BillToCity() As String
        Get
            Return mBillToCity
        End Get
        Set(ByVal Value As String)
            mBillToCity = Value
        End Set
    End Property
    Public Property BillToStateCode() As String
        Get
            Return mBillToStateCode
        End Get
        Set(ByVal Value As String)
            mBillToStateCode = Value
        End Set
    End Property
    Public Property BillToZipCode() As String
        Get
            Return mBillToZipCode
        End Get
        Set(ByVal Value As String)
            mBillToZipCode = Value
        End Set
    End Property
    Public Property ContactSalutation() As String
        Get
            Return mContactSalutation
        End Get
        Set(ByVal Value As String)
            mContactSalutation = Value
        End Set
    End Property
    Public Property ContactFirstName() As String
        Get
            Return mContactFirstName
        End Get
        Set(ByVal Value As String)
            mContactFirstName = Value
        End Set
    End Property
    Public Property ContactLastName() As String
        Get
            Return mContactLastName
        End Get
        Set(ByVal Value As String)
            mContactLastName = Value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property
    Public Property FaxNumber() As String
        Get
            Return mFaxNumber
        End Get
        Set(ByVal Value As String)
            mFaxNumber = Value
        End Set
    End Property
    Public Property ContractBasisNumber() As String
        Get
            Return mContractBasisNumber
        End Get
        Set(ByVal Value As String)
            mContractBasisNumber = Value
        End Set
    End Property
    Public Property IsAdjustment() As Boolean
        Get
            Return mIsAdjustment
        End Get
        Set(ByVal value As Boolean)
            mIsAdjustment = value
        End Set
    End Property
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region " Constructor "
    Public Sub New()
        ' Runs InitObject so FieldMappings are set up before any property or Verify call.
        InitObject()
    End Sub
#End Region

#Region " Methods "
    Protected Overrides Sub InitObject()
        ' Mappings go first, then FieldValues.Load, which reads them.
        MyBase.FieldMappings = WIC.FinancialManagement.Mapping.RebateAgreementMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mSupplierId = 0
        mAgreementId = 0
        mBaseFoodCategoryId = ""
        mAgreementTitle = ""
        ' Nothing leaves both dates at Date.MinValue, the value Verify reads as not entered.
        mEffectiveDate = Nothing
        mExpirationDate = Nothing
        mBillToAddress1 = ""
        mBillToAddress2 = ""
        mBillToCity = ""
        mBillToStateCode = ""
        mBillToZipCode = ""
        mContactSalutation = ""
        mContactFirstName = ""
        mContactLastName = ""
        mTelephone = ""
        mFaxNumber = ""
        mContractBasisNumber = ""
        mIsAdjustment = False
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
        ' The list is cleared first so repeated Verify calls report only the current state, not
        ' errors from earlier runs.
        BrokenRules.Clear()
        Dim mResourceManager As New Common.ResourceManager

        Try

            ' A new agreement fails here until a supplier is chosen, since InitObject sets 0.
            If Me.SupplierId.Equals(0) Then
                ' Each error uses the same message template with {Control Label} swapped for a
                ' readable field name, and names the property in the last argument; for example, a
                ' new, untouched agreement gets four errors: Supplier Id, Agreement Title,
                ' Effective Date and Expiration Date.
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Supplier Id"), "", "SupplierId")
            End If
            ' VB string equality treats Nothing as equal to an empty string, so an unset or an
            ' empty title both fail, while a title made only of spaces passes.
            If (Me.AgreementTitle = String.Empty) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Agreement Title"), "", "AgreementTitle")
            End If
            ' The dates are checked only for being set, not against each other.
            If (Me.EffectiveDate = Date.MinValue) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Effective Date"), "", "EffectiveDate")
            End If
            If (Me.ExpirationDate = Date.MinValue) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Expiration Date"), "", "ExpirationDate")
            End If

        Catch ex As Exception

            ' Any exception from the message lookup or a check becomes one error with its message
            ' and no property name, and the checks after it are skipped.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally

            mResourceManager = Nothing
        End Try
    End Sub

#End Region

End Class
