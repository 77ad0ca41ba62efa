' Holds the link from a supplier, agreement, schedule and product to a distribution item, as a
' BusinessObject mapped through RebateAgreementItemRxMapping. The constructor calls InitObject,
' which loads the mappings into FieldValues and resets each backing field to its declared default.
' Verify clears BrokenRules and then requires all five ids to be nonzero, adding one error per
' zero id; exceptions during the checks are turned into a rule instead of being thrown.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

Public Class RebateAgreementItemRx
    Inherits BusinessObject

#Region "Constructors"
    ''' <summary> Constructor. </summary>
    Public Sub New()
        ' Init object
        InitObject()
    End Sub
#End Region

#Region "Properties"
    Private mSupplierId As Integer = 0
    Public Property SupplierId() As Integer
        Get
            Return mSupplierId
        End Get
        Set(ByVal value As Integer)
            mSupplierId = value
        End Set
    End Property

    ''' <summary>
    ''' Every id is an Integer starting at 0, and 0 is exactly the value Verify reports as missing.
    ''' </summary>
    Private mAgreementId As Integer = 0
    Public Property AgreementId() As Integer
        Get
            Return mAgreementId
        End Get
        Set(ByVal value As Integer)
            mAgreementId = value
        End Set
    End Property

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

    ''' <summary>
    ''' DistributionItemId takes the place that RebatePerUnit has in RebateAgreementItem; this
    ''' variant carries no rebate amount.
    ''' </summary>
    Private mDistributionItemId As Integer = 0
    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal value As Integer)
            mDistributionItemId = value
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
    ''' Nothing for a DateTime gives DateTime.MinValue, so an unset audit date is that minimum
    ''' rather than a null.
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
    ''' <summary> Initializes all fields for a new object with default values </summary>
    Protected Overrides Sub InitObject()
        ' Set up the properties
        Me.FieldMappings = Mapping.RebateAgreementItemRxMapping.GetMappings()
        ' The mapping list is loaded before the fields are reset, and the resets match the
        ' declarations, so the object always leaves InitObject at its defaults.
        Me.FieldValues.Load(FieldMappings)
        mSupplierId = 0
        mAgreementId = 0
        mScheduleId = 0
        mProductId = 0
        mDistributionItemId = 0
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub


    ''' <summary> Verifies the business rules. </summary>
    Public Overrides Sub Verify()
        ' Clearing first keeps rules from an earlier call from mixing with the current result.
        BrokenRules.Clear()
        Dim ResourceManager As New ResourceManager
        Try
            'Verify that "SupplierId" is not null.
            If Me.SupplierId = 0 Then
                ' Message 10032 has its {Control Label} placeholder replaced by the field's
                ' display label; the final argument ties the rule to the SupplierId property.
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Supplier Id"), "", "SupplierId")
            End If


            If Me.AgreementId = 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Agreement Id"), "", "AgreementId")
            End If

            ' Unlike RebateAgreementItem, ScheduleId is required here, so a zero schedule is an
            ' error.
            If Me.ScheduleId = 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Schedule Id"), "", "ScheduleId")
            End If

            If Me.ProductId = 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "Product Id"), "", "ProductId")
            End If

            ' A zero DistributionItemId is reported with the label DistributionItem Id and the
            ' property name DistributionItemId.
            If Me.DistributionItemId = 0 Then
                Me.BrokenRules.Add(LevelTypeEnum.Error, ResourceManager.GetString(10032).Replace("{Control Label}", "DistributionItem Id"), "", "DistributionItemId")
            End If

        Catch ex As Exception
            ' A failure in the lookup or checks adds one error holding the exception message and
            ' no property name; any rules added earlier stay in the list.
            Me.BrokenRules.Add(LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ResourceManager = Nothing
        End Try
    End Sub
#End Region

End Class
