' Holds one interviewed representative record as a BusinessObject. It carries integer keys for the
' representative and its monitoring visit, three name parts, an update code, and create and modify
' audit fields. Each property reads and writes its own private field with no checks. InitObject
' takes the InterviewedRepMapping mappings, loads FieldValues with them, and then resets every
' member to 0, an empty string or the default date.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Summary description for InterviewedRep.
''' </summary>
Public Class InterviewedRep
    Inherits BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' One interviewed representative. MonitoringVisitId holds the visit it belongs to.
    ''' </summary>
    Private mInterviewedRepId, mMonitoringVisitId As Integer
    ''' <summary>
    ''' The name parts are kept separately, and nothing here joins them or requires any of them to
    ''' be filled.
    ''' </summary>
    Private mTitle, mFirstName, mLastName As String
    ''' <summary>
    ''' UpdateRecordCode is passed through unchanged, and the audit user ids have no link to the
    ''' date fields, so setting one never touches the other.
    ''' </summary>
    Private mUpdateRecordCode, mCreateUserId, mModifyUserId As String
    Private mCreateDate, mModifyDate As DateTime
#End Region

#Region " Public Properties "

    Public Property InterviewedRepId() As Integer
        Get
            Return mInterviewedRepId
        End Get
        Set(ByVal Value As Integer)
            mInterviewedRepId = Value
        End Set
    End Property

    ''' <summary>
    ''' The visit key is held as a bare integer; the visit itself is not loaded or checked here, and
    ''' the key stays 0 after InitObject until a caller sets it.
    ''' </summary>
    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal Value As String)
            mTitle = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Class Member Declarations "
    Public Sub New()
        ' Unlike HighRiskReportListItem, this constructor does not call InitObject itself.
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which is given them.
        FieldMappings = Mapping.InterviewedRepMapping.GetMappings
        ' FieldValues is filled from the mappings, but the properties here use only the private
        ' fields, so a value set through a property is not copied into FieldValues by this class.
        FieldValues.Load(FieldMappings)

        ' These resets run after the load, so each member starts at 0 or an empty string; for
        ' example, a fresh object reports InterviewedRepId 0 and LastName "".
        mInterviewedRepId = 0
        mMonitoringVisitId = 0
        mTitle = String.Empty
        mFirstName = String.Empty
        mLastName = String.Empty
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        ' Nothing assigned to a DateTime gives DateTime.MinValue, not a null, so an unset date
        ' must be tested against that value.
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
