' Carries a dup/undup result for a state WIC id: a numeric SDUP result whose meanings are named by
' the nested DupUnDupResult enum, DCN state flags, high and low DCN values, a low name, and the
' clinic, agency and service site to restore to. The constructor runs the base constructor and
' then InitObject. InitObject resets the duplicate flags and DCN strings and sets the result to
' ErrorOccurred, so an instance reports that value until another result is stored.
Imports DRALENIA.BPDS
Imports WIC.Participant.VelvirexDupData

<Serializable()> _
Public Class VelvirexDupData
    Inherits BusinessObject
    ''' <summary>
    ''' The last six names are aliases, so NewPDup equals Dup1 (0) and NoChange equals NoSdupStatus
    ''' (6). The enum has seven distinct values, 0 through 6, and ErrorOccurred (4) is the only one
    ''' without an alias.
    ''' </summary>
    Public Enum DupUnDupResult
        Dup1 = 0
        Dup2 = 1
        Undup1 = 2
        Undup2 = 3
        ErrorOccurred = 4
        NotOnline = 5
        NoSdupStatus = 6
        NewPDup = Dup1
        PDupInCommonArea = Dup2
        NewPUnDup = Undup1
        PUnDupInCommonArea = Undup2
        NotAvailable = NotOnline
        NoChange = NoSdupStatus
    End Enum

#Region "Member Variables"


    ''' <summary>
    ''' Stored as Integer rather than DupUnDupResult, so the property accepts any Integer, including
    ''' values outside 0 to 6, with no check against the enum.
    ''' </summary>
    Private mSDUPresult As Integer  'DupUnDupResult.ErrorOccurred
    Private mIsDuplicate As Boolean = False

    Private mIsDcnInSpirit As Boolean = False
    ''' <summary>
    ''' InitObject leaves these two flags and the fields from mStateWicID onward untouched, so they
    ''' keep whatever value they already hold when it runs.
    ''' </summary>
    Private mIsDcnCurrentlyArchived As Boolean
    Private mIsDcnCurrentlyUnArchived As Boolean


    Private mHighDCN As String = ""
    Private mLowDCN As String = ""
    Private mStateWicID As String
    Private mLowName As String
    Private mRestoreToClinic As String
    Private mRestoreToAgencyID As String
    Private mRestoreToServiceSiteID As String

#End Region

#Region "Properties"

    Public Property SDUPresult() As Integer
        Get
            Return mSDUPresult
        End Get
        Set(ByVal value As Integer)
            mSDUPresult = value
        End Set
    End Property

    Public Property IsDuplicate() As Boolean
        Get
            Return mIsDuplicate
        End Get
        Set(ByVal value As Boolean)
            mIsDuplicate = value
        End Set
    End Property
    Public Property IsDcnInSpirit() As Boolean
        Get
            Return mIsDcnInSpirit
        End Get
        Set(ByVal value As Boolean)
            mIsDcnInSpirit = value
        End Set
    End Property
    Public Property IsDcnCurrentlyArchived() As Boolean
        Get
            Return mIsDcnCurrentlyArchived
        End Get
        Set(ByVal value As Boolean)
            mIsDcnCurrentlyArchived = value
        End Set
    End Property
    Public Property IsDcnCurrentlyUnArchived() As Boolean
        Get
            Return mIsDcnCurrentlyUnArchived
        End Get
        Set(ByVal value As Boolean)
            mIsDcnCurrentlyUnArchived = value
        End Set
    End Property

    Public Property HighDCN() As String
        Get
            Return mHighDCN
        End Get
        Set(ByVal value As String)
            mHighDCN = value
        End Set
    End Property
    Public Property LowDCN() As String
        Get
            Return mLowDCN
        End Get
        Set(ByVal value As String)
            mLowDCN = value
        End Set
    End Property
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal value As String)
            mStateWicID = value
        End Set
    End Property
    Public Property LowName() As String
        Get
            Return mLowName
        End Get
        Set(ByVal value As String)
            mLowName = value
        End Set
    End Property
    Public Property RestoreToClinic() As String
        Get
            Return mRestoreToClinic
        End Get
        Set(ByVal value As String)
            mRestoreToClinic = value
        End Set
    End Property
    Public Property RestoreToAgencyID() As String
        Get
            Return mRestoreToAgencyID
        End Get
        Set(ByVal value As String)
            mRestoreToAgencyID = value
        End Set
    End Property
    Public Property RestoreToServiceSiteID() As String
        Get
            Return mRestoreToServiceSiteID
        End Get
        Set(ByVal value As String)
            mRestoreToServiceSiteID = value
        End Set
    End Property


#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        ' Called explicitly after MyBase.New(), so the defaults set in InitObject are in place
        ' once the constructor returns.
        Me.InitObject()
    End Sub
#End Region

#Region "Private Methods"


    Protected Overrides Sub InitObject()
        ' These lines repeat the field initializers, so running InitObject again restores these
        ' four fields even after they have been changed.
        Me.mIsDuplicate = False
        Me.mIsDcnInSpirit = False
        Me.mHighDCN = ""
        Me.mLowDCN = ""
        ' 4 is DupUnDupResult.ErrorOccurred, and this value must stay in step with the
        ' enum.
        Me.mSDUPresult = 4
    End Sub

    Public Overrides Sub Verify()
    End Sub


#End Region

End Class
