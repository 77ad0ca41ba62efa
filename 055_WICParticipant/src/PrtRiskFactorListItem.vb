Public Class PrtRiskFactorListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Code Generated - DO NOT EDIT"
    Private mSateWicId As String
    Private mRiskFactorId As String
    Private mWicStatus As String
    Private mCertStartDate As Date
    Private mCertEffectiveDate As Date
    Private mCertEndDate As Date
    Private mDescription As String
    Private mHighRisk As String

    Public Property HighRisk() As String
        Get
            Return mHighRisk
        End Get
        Set(ByVal Value As String)
            mHighRisk = Value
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

    Public Property RiskFactorId() As String
        Get
            Return mRiskFactorId
        End Get
        Set(ByVal Value As String)
            mRiskFactorId = Value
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

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mCertEffectiveDate = Value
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

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
#End Region

#Region "Base Implementation"
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.PrtRiskFactorListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mSateWicId = ""
        mRiskFactorId = ""
        mWicStatus = ""
        mCertStartDate = Nothing
        mCertEffectiveDate = Nothing
        mCertEndDate = Nothing
        mDescription = ""
        mHighRisk = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

Public Class PrtRiskFactorListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Property Item(ByVal index As Integer) As PrtRiskFactorListItem
        Get
            Return CType(MyBase.Item(index), PrtRiskFactorListItem)
        End Get
        Set(ByVal Value As PrtRiskFactorListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
