Imports DRALENIA.BPDS.Utility
Imports DRALENIA.BPDS.Base
Public Class NaturalAccount
    Inherits DRALENIA.BPDS.BusinessObject
#Region " Private Instance Fields "
    Private mNaturalAccountCode As Integer
    Private mNaturalAccountName As String
    Private mNormalAccountBalanceCode As String
    Private mFinancialAccountTypeCode As String
    Private mIsAgencyRequired As Boolean
    Private mIsMandatoryAccount As Boolean
    Private mIsNaturalAccountUsed As Boolean
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region
#Region " Public Properties "
    Public Property NaturalAccountCode() As Integer
        Get
            Return mNaturalAccountCode
        End Get
        Set(ByVal value As Integer)
            mNaturalAccountCode = value
        End Set
    End Property
    Public Property NaturalAccountName() As String
        Get
            Return mNaturalAccountName
        End Get
        Set(ByVal value As String)
            mNaturalAccountName = value
        End Set
    End Property

    Public Property NormalAccountBalanceCode() As String
        Get
            Return mNormalAccountBalanceCode
        End Get
        Set(ByVal value As String)
            mNormalAccountBalanceCode = value
        End Set
    End Property

    Public Property FinancialAccountTypeCode() As String
        Get
            Return mFinancialAccountTypeCode
        End Get
        Set(ByVal value As String)
            mFinancialAccountTypeCode = value
        End Set
    End Property

    Public Property IsAgencyRequired() As Boolean
        Get
            Return mIsAgencyRequired
        End Get
        Set(ByVal value As Boolean)
            mIsAgencyRequired = value
        End Set
    End Property

    Public Property IsMandatoryAccount() As Boolean
        Get
            Return mIsMandatoryAccount
        End Get
        Set(ByVal value As Boolean)
            mIsMandatoryAccount = value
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
    ''' <summary>
    ''' Gets and sets the CreateDate.
    ''' </summary>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets and sets the ModifyUser.
    ''' </summary>
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets and sets the ModifyDate.
    ''' </summary>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property IsNaturalAccountUsed() As Boolean
        Get
            Return mIsNaturalAccountUsed
        End Get
        Set(ByVal value As Boolean)
            mIsNaturalAccountUsed = value
        End Set
    End Property

#End Region
#Region " Constructors "
    ''' <summary>
    ''' Initializes a new instance of the <see cref="NaturalAccount" /> class.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region
    ''' <summary>
    ''' Initializes the object.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = WIC.FinancialManagement.Mapping.NaturalAccountMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mNaturalAccountCode = 0
        mNaturalAccountName = ""
        mNormalAccountBalanceCode = ""
        mFinancialAccountTypeCode = ""
        mIsAgencyRequired = False
        mIsMandatoryAccount = False
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
    End Sub
    ''' <summary>
    ''' Verifies this instance.
    ''' </summary>
    Public Overrides Sub Verify()
        BrokenRules.Clear()
        Dim mResourceManager As New Common.ResourceManager

        Try
            If Me.NaturalAccountCode <= 0 Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Natural Account Code"), "", "NaturalAccountCode")
            End If

            If (Me.FinancialAccountTypeCode.Equals(String.Empty)) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Account Type Code"), "", "AccountType")
            End If
            If (Me.NormalAccountBalanceCode.Equals(String.Empty)) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", "Normal Balance Code"), "", "NormalBalance")
            End If

        Catch ex As Exception
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
        End Try
    End Sub
End Class
