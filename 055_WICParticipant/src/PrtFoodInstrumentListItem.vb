Public Class PrtFoodInstrumentListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Code Generated - DO NOT EDIT"
    Private mSateWicId As String
    Private mTotalFoodInstruments As Integer
    Private mLastUseDate As Date
    Private mFirstUseDate As Date
    Private mCertStartDate As Date
    Private mCertEndDate As Date

    Public Property StateWicId() As String
        Get
            Return mSateWicId
        End Get
        Set(ByVal Value As String)
            mSateWicId = Value
        End Set
    End Property

    Public Property TotalFoodInstruments() As Integer
        Get
            Return mTotalFoodInstruments
        End Get
        Set(ByVal Value As Integer)
            mTotalFoodInstruments = Value
        End Set
    End Property

    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property

    Public Property FirstUseDate() As Date
        Get
            Return mFirstUseDate
        End Get
        Set(ByVal Value As Date)
            mFirstUseDate = Value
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
        FieldMappings = Mapping.PrtFoodInstrumentListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mSateWicId = ""
        mTotalFoodInstruments = 0
        mLastUseDate = Nothing
        mFirstUseDate = Nothing
        mCertStartDate = Nothing
        mCertEndDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

Public Class PrtFoodInstrumentListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Property Item(ByVal index As Integer) As PrtFoodInstrumentListItem
        Get
            Return CType(MyBase.Item(index), PrtFoodInstrumentListItem)
        End Get
        Set(ByVal Value As PrtFoodInstrumentListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
