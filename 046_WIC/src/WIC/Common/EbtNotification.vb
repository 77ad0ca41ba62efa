' Holds one notification recipient record, with its name, e-mail address, process type and create
' and modify audit stamps, as a serializable business object, plus a typed collection of such
' records. The constructor runs InitObject, which takes the field mapping list from
' Mapping.EBTNOTIFICATIONMapping, passes it to FieldValues.Load and then resets every backing
' field, so a new object starts with zero, empty strings and Date.MinValue rather than Nothing.
' EbtNotifications re-exposes the base collection's index with this type, so callers get records
' back without casting.
Imports Wic.Common
Imports DRALENIA.BPDS
Namespace WIC.Common

<Serializable()> Public Class EbtNotification
    Inherits BusinessObject

#Region "properties"
    Private mNOTIFICATIONID As Integer
    Private mFIRSTNAME As String
    Private mLASTNAME As String
    Private mEMAIL As String
    Private mProcessType As String

    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property NOTIFICATIONID() As Integer
        Get
            Return mNOTIFICATIONID
        End Get
        Set(ByVal Value As Integer)
            mNOTIFICATIONID = Value
        End Set
    End Property

    Public Property FIRSTNAME() As String
        Get
            Return mFIRSTNAME
        End Get
        Set(ByVal Value As String)
            mFIRSTNAME = Value
        End Set
    End Property

    Public Property LASTNAME() As String
        Get
            Return mLASTNAME
        End Get
        Set(ByVal Value As String)
            mLASTNAME = Value
        End Set
    End Property


    Public Property EMAIL() As String
        Get
            Return mEMAIL
        End Get
        Set(ByVal Value As String)
            mEMAIL = Value
        End Set
    End Property
    Public Property ProcessType() As String
        Get
            Return mProcessType
        End Get
        Set(ByVal Value As String)
            mProcessType = Value
        End Set
    End Property
    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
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

    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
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

#Region "constructor"

    ''' <summary>
    ''' InitObject has to run here; without it the string properties would return Nothing instead of
    ''' empty strings.
    ''' </summary>
    Sub New()
        InitObject()
    End Sub

#End Region

#Region "functions"

    ''' <summary>
    ''' The order matters: FieldMappings is assigned before it is handed to FieldValues.Load, and
    ''' the scalar fields are reset only after that.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Get field mapping from object Mapping.vb
        Me.FieldMappings = Mapping.EBTNOTIFICATIONMapping.GetMappings

        'Init scalar values
        FieldValues.Load(Me.FieldMappings)

        mNOTIFICATIONID = 0
        mFIRSTNAME = ""
        mLASTNAME = ""
        mEMAIL = ""
        mProcessType = ""
        mCREATEUSERID = ""
        ' Date.MinValue marks a date that has not been set; both audit dates keep it until a
        ' caller assigns one.
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue
    End Sub

    Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class EbtNotifications : Inherits BusinessObjectCollection


    ''' <summary>
    ''' Shadows hides the base indexer with a typed one. The getter's CType throws
    ''' InvalidCastException if the stored element is not an EbtNotification, for example one placed
    ''' through the base class's own indexer.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As EbtNotification
        Get
            Return CType(MyBase.Item(index), EbtNotification)
        End Get
        Set(ByVal Value As EbtNotification)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
End Namespace
