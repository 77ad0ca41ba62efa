Public Class PrtGeTopicListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Code Generated - DO NOT EDIT"
    Private mSateWicId As String
    Private mContactDate As Date
    Private mTopicCD As Integer
    Private mDescription As String
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    Private mCONTACTMETHOD As String

    Public Property CONTACTMETHOD() As String
        Get
            Return mCONTACTMETHOD
        End Get
        Set(ByVal Value As String)
            mCONTACTMETHOD = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mSateWicId
        End Get
        Set(ByVal Value As String)
            mSateWicId = Value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As Date)
            mContactDate = Value
        End Set
    End Property

    Public Property TopicCD() As Integer
        Get
            Return mTopicCD
        End Get
        Set(ByVal Value As Integer)
            mTopicCD = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property
#End Region

#Region "Base Implementation"
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.PrtGeTopicListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mSateWicId = ""
        mContactDate = Nothing
        mDescription = ""
        mTopicCD = 0
        mCertStartDate = Nothing
        mCertEndDate = Nothing
        mCONTACTMETHOD = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

Public Class PrtGeTopicListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Property Item(ByVal index As Integer) As PrtGeTopicListItem
        Get
            Return CType(MyBase.Item(index), PrtGeTopicListItem)
        End Get
        Set(ByVal Value As PrtGeTopicListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
