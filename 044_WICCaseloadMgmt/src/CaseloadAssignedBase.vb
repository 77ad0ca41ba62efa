' Abstract base for caseload-assigned rows. It holds service site, WIC status, sub-status and
' priority codes, each paired with a description, plus a participation CYM integer and a count.
' Unlike the list items, its InitObject sets no field mappings; it only resets the strings to
' String.Empty and the integers to 0. The constructor calls InitObject, so a derived class that
' overrides it gets its override run from this base constructor.
Imports DRALENIA.BPDS

Public MustInherit Class CaseloadAssignedBase
    Inherits BusinessObject
#Region "Private Variables"
    Private mServiceSiteId As String
    Private mServiceSiteDesc As String
    Private mWicStatus As String
    Private mWicStatusDesc As String
    Private mWicSubStatus As String
    Private mWicSubStatusDesc As String
    Private mPriorityDesc As String
    Private mPriority As String


    ''' <summary>
    ''' The property is spelled ParticipantionCYM, and any code that looks it up by name must use
    ''' that spelling.
    ''' </summary>
    Private mParticipantionCYM As Integer
    Private mCLCount As Integer
#End Region

#Region "Properties"

    Public Property ServiceSiteId() As String
        Get
            ' Assigning to the property name is the older VB way of returning a value and behaves
            ' the same as Return.
            ServiceSiteId = mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteDesc() As String
        Get
            ServiceSiteDesc = mServiceSiteDesc
        End Get
        Set(ByVal Value As String)
            mServiceSiteDesc = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property WicStatusDesc() As String
        Get
            Return mWicStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicStatusDesc = Value
        End Set
    End Property

    Public Property WicSubStatus() As String
        Get
            Return mWicSubStatus
        End Get
        Set(ByVal Value As String)
            mWicSubStatus = Value
        End Set
    End Property

    Public Property WicSubStatusDesc() As String
        Get
            Return mWicSubStatusDesc
        End Get
        Set(ByVal Value As String)
            mWicSubStatusDesc = Value
        End Set
    End Property

    Public Property PriorityDesc() As String
        Get
            Return mPriorityDesc
        End Get
        Set(ByVal Value As String)
            mPriorityDesc = Value
        End Set
    End Property


    Public Property Priority() As String
        Get
            Return mPriority
        End Get
        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property

    Public Property ParticipantionCYM() As Integer
        Get
            Return mParticipantionCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipantionCYM = Value
        End Set
    End Property

    Public Property CLCount() As Integer
        Get
            Return mCLCount
        End Get
        Set(ByVal Value As Integer)
            mCLCount = Value
        End Set
    End Property

#End Region

#Region "Construction"

    Public Sub New()
        ' This is an overridable call. A derived override runs before the derived class's own
        ' field initializers and constructor body, so it must not rely on them.
        InitObject()
    End Sub

#End Region

#Region "Public Methods"

    Protected Overrides Sub InitObject()
        mServiceSiteId = String.Empty
        mServiceSiteDesc = String.Empty
        mWicStatus = String.Empty
        mWicStatusDesc = String.Empty
        mWicSubStatus = String.Empty
        mWicSubStatusDesc = String.Empty
        mPriority = String.Empty
        mPriorityDesc = String.Empty
        mParticipantionCYM = 0
        mCLCount = 0
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
