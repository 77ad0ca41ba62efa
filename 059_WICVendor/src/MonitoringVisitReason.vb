' Holds one reason code recorded for a monitoring visit, together with an update-record code and
' create/modify audit stamps. InitObject attaches MonitoringVisitReasonMapping to FieldValues and
' resets each field to 0, an empty string or Nothing. Verify does not check any value.
Imports DRALENIA.BPDS.Base
Imports WIC.Vendor.Mapping

 
Public Class MonitoringVisitReason
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Ties this reason to its visit; 0 after InitObject means no visit has been assigned yet.
    ''' </summary>
    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property

    Public Property ReasonCode() As String
        Get
            Return mReasonCode
        End Get
        Set(ByVal Value As String)
            mReasonCode = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()
        ' The mappings are assigned first because FieldValues.Load is given MyBase.FieldMappings.
        MyBase.FieldMappings = MonitoringVisitReasonMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        mMonitoringVisitId = 0
        mReasonCode = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' Assigning Nothing to a Date field gives Date.MinValue, so both dates start at the
        ' earliest possible value.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' No checks are made here, so a reason with an empty code or a zero visit ID passes
    ''' verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

#Region " Member Variables "

    Private mMonitoringVisitId As Integer
    Private mReasonCode As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

End Class
