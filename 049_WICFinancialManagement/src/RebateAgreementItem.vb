' Holds a rebate-per-unit value for a product under a supplier, agreement and schedule, as a
' BusinessObject whose field mappings come from RebateAgreementItemMapping. The constructor runs
' InitObject, which loads those mappings into FieldValues and then resets every backing field to
' its declared default. Verify rebuilds BrokenRules from nothing and adds one error for each
' required value still at zero, so callers should read BrokenRules only after calling Verify.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateAgreementItem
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
    ''' Zero is the unset value for every numeric field in this class, and Verify treats zero as
    ''' missing for SupplierId, AgreementId, ProductId and RebatePerUnit.
    ''' </summary>
    Private mSupplierId As Integer = 0
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal value As Integer)
            mSupplierId = value
        End Set
    End Property

    Private mAgreementId As Integer = 0
    Public Property AgreementId() As Integer
        Get
            Return mAgreementId
        End Get
        Set(ByVal value As Integer)
            mAgreementId = value
        End Set
    End Property

    ''' <summary>
    ''' ScheduleId is stored and mapped but Verify never checks it, so a zero schedule passes
    ''' validation.
    ''' </summary>
    Private mScheduleId As Integer = 0
    Public Property ScheduleId() As Integer
        Get
            Return mScheduleId
        End Get
        Set(ByVal value As Integer)
            mScheduleId = value
        End Set
    End Property

    Private mProductId As Integer = 0
    Public Property ProductId() As Integer
        Get
            Return mProductId
        End Get
        Set(ByVal value As Integer)
            mProductId = value
        End Set
    End Property

    Private mRebatePerUnit As Decimal = 0
    Public Property RebatePerUnit() As Decimal
        Get
            Return mRebatePerUnit
        End Get
        Set(ByVal value As Decimal)
            mRebatePerUnit = value
        End Set
    End Property

    Private mCreateUser As String = ""
    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a DateTime is DateTime.MinValue, not a null, so an unset date reads as that
    ''' minimum value.
    ''' </summary>
    Private mCreateDate As DateTime = Nothing
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUser As String = ""
    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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
    ''' <Summary> 
    ''' Initializes all fields for a new object with default values 
    ''' </Summary>
    Protected Overrides Sub InitObject()
        ' Set up the properties
        Me.FieldMappings = Mapping.RebateAgreementItemMapping.GetMappings()
        ' Mappings are loaded first and the fields reset afterwards; each reset repeats the
        ' field's declared default, so the fields end at those defaults whenever InitObject runs.
        Me.FieldValues.Load(FieldMappings)
        mSupplierId = 0
        mAgreementId = 0
        mScheduleId = 0
        mProductId = 0
        mRebatePerUnit = 0
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub


    ''' <summary> Verifies the business rules. </summary>
    Public Overrides Sub Verify()
        ' Clearing first means each call reports only the current values; rules from an earlier
        ' call do not pile up.
        BrokenRules.Clear()
        Dim ResourceManager As New ResourceManager
        Try
            'Verify that "SupplierId" is not null.
            If Me.SupplierId.Equals(0) Then
                ' Message 10032 is fetched and its {Control Label} placeholder replaced with a
                ' display label; the last argument names the property the rule is attached to.
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Supplier Id"), "", "SupplierId")
            End If


            If Me.AgreementId.Equals(0) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Agreement Id"), "", "AgreementId")
            End If

            ' The D suffix matters: Decimal.Equals given a boxed Integer 0 returns False, so
            ' comparing with 0D is what lets a zero rebate be caught. Only exact zero fails; a
            ' negative rebate passes.
            If Me.RebatePerUnit.Equals(0D) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "RebatePerUnit"), "", "RebatePerUnit")
            End If
            If Me.ProductId.Equals(0) Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Product Id"), "", "ProductId")
            End If


        Catch ex As Exception
            ' Any exception from the resource lookup or the checks becomes one error rule with an
            ' empty property name, so Verify does not throw from this block; rules added before
            ' the failure are kept.
            Me.BrokenRules.Add(LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ResourceManager = Nothing
        End Try
    End Sub
#End Region

End Class
