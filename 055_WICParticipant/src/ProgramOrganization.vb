Public Class ProgramOrganization
    Inherits DRALENIA.BPDS.BusinessObject
    
#Region "Class Code Generated - DO NOT EDIT"        
    Private mProgramId As Integer
    Private mOrganizationId As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mProgramLevel As String
    Private mOrganizationName As String

    Public Property ProgramId() As Integer
        Get
            Return mProgramId
        End Get
        Set(ByVal Value As Integer)
            mProgramId = Value
        End Set
    End Property

    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal Value As Integer)
            mOrganizationId = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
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

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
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

    Public Property ProgramLevel() As String
        Get
            Return mProgramLevel
        End Get
        Set(ByVal Value As String)
            mProgramLevel = Value
        End Set
    End Property

    Public Property OrganizationName() As String
        Get
            Return mOrganizationName
        End Get
        Set(ByVal Value As String)
            mOrganizationName = Value
        End Set
    End Property
#End Region

#Region "Base Implementation"
    Public Sub New()        
    End Sub

    Protected Overrides Sub InitObject()
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mProgramId = 0
        mOrganizationId = 0
        mProgramLevel = ""
        mOrganizationName = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub



#End Region

End Class



Public Class ProgramOrganizations
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Property Item(ByVal index As Integer) As ProgramOrganization
        Get
            Return CType(MyBase.Item(index), ProgramOrganization)
        End Get
        Set(ByVal Value As ProgramOrganization)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
