''' <summary>
'''  RiskFactorThreshold Business Object
''' </summary>
Public Class RiskFactorThreshold
    Inherits BusinessObject

#Region " Class Variables "

    ''' <summary>
    ''' ThresholdId, AssignmentType and OperationPriority together identify a threshold when
    ''' RiskFactorThresholds compares collections; ThresholdId alone does not.
    ''' </summary>
    Private mThresholdId As Integer
    Private mAssignmentType As String
    Private mOperationPriority As Integer
    Private mFieldName As String
    ''' <summary>
    ''' Operator is a Visual Basic keyword, so the property is declared as [Operator].
    ''' </summary>
    Private mOperator As String
    Private mFieldValue As String
    Private mFieldUnits As String
    Private mWhoFieldValue As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' the ID of the risk factor
    ''' </summary>
    Public Property ThresholdId() As Integer
        Get
            Return mThresholdId
        End Get
        Set(ByVal Value As Integer)
            mThresholdId = Value
        End Set
    End Property

    ''' <summary>
    ''' the High Risk type
    ''' </summary>
    Public Property AssignmentType() As String
        Get
            Return mAssignmentType
        End Get
        Set(ByVal Value As String)
            mAssignmentType = Value
        End Set
    End Property

    ''' <summary>
    ''' the Operation Priority to be evaluated
    ''' </summary>
    Public Property OperationPriority() As Integer
        Get
            Return mOperationPriority
        End Get
        Set(ByVal Value As Integer)
            mOperationPriority = Value
        End Set
    End Property

    ''' <summary>
    ''' the Field Name to be evaluated
    ''' </summary>
    Public Property FieldName() As String
        Get
            Return mFieldName
        End Get
        Set(ByVal Value As String)
            mFieldName = Value
        End Set
    End Property

    ''' <summary>
    ''' the Operator that needs to be applied
    ''' </summary>
    Public Property [Operator]() As String
        Get
            Return mOperator
        End Get
        Set(ByVal Value As String)
            mOperator = Value
        End Set
    End Property

    ''' <summary>
    ''' the field value to be evaluated
    ''' </summary>
    Public Property FieldValue() As String
        Get
            Return mFieldValue
        End Get
        Set(ByVal Value As String)
            mFieldValue = Value
        End Set
    End Property

    ''' <summary>
    ''' the Field unit that need to be evaluated
    ''' </summary>
    Public Property FieldUnits() As String
        Get
            Return mFieldUnits
        End Get
        Set(ByVal Value As String)
            mFieldUnits = Value
        End Set
    End Property

    ''' <summary>
    ''' the user id who created the record
    ''' </summary>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' the date and time the record was created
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
    ''' the last user id that modified this record
    ''' </summary>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' The date and time that this record was last modified.
    ''' </summary>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The WHO Field Value
    ''' </summary>
    Public Property WHOFieldValue() As String
        Get
            Return mWhoFieldValue
        End Get
        Set(ByVal Value As String)
            mWhoFieldValue = Value
        End Set
    End Property

#End Region

#Region " Constructors / Initailizers "
    ''' <summary>
    ''' Initializes field mappings.  This is
    '''	 the only constructor invoked by DataAccess.Load.  All initialization
    '''	 to support data-binding must be done in this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Sets properties to their default values.
    ''' </summary>
    protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which is given those
        ' mappings.
        FieldMappings = Mapping.RiskFactorThresholdMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' New thresholds start with ThresholdId 0, AssignmentType "" and OperationPriority 0.
        ' Two unfilled thresholds therefore match each other in GetComplement and
        ' GetIntersection.
        mThresholdId = 0
        ' Strings start as "" rather than Nothing, so string members can be called on them
        ' without a Nothing check.
        mAssignmentType = ""
        mOperationPriority = 0
        mFieldName = ""
        mOperator = ""
        mFieldValue = ""
        mFieldUnits = ""
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives Date.MinValue, which is how an unset CreateDate or
        ' ModifyDate reads.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mWhoFieldValue = ""
    End Sub

#End Region

#Region " Miscellaneous Public Methods "

    ''' <summary>
    ''' Verify business rules stipulated by specification.
    ''' </summary>
    ''' <remarks>
    ''' The rules are defined as attributes on the properties of the
    ''' business object.
    ''' </remarks>
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class
