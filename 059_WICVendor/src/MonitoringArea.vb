' Holds the result for one monitoring area within a monitoring visit: the visit ID, a numeric area
' code, yes/no observation flags, sanction points, and the IDs of any violation and abuse
' recorded. Several fields are filled from outside this object.
' MonitoringAreas.AddLocalRefDataFieldValues copies Description, ViolationTypeID, IsActive and
' SortValue from the MonitorArea whose ID matches Val(DescriptionCode). SaveViolationID and
' SaveAbuseID set ViolationId and AbuseId so they can be passed between screens. InitObject
' attaches MonitoringAreaMapping to FieldValues and resets most fields to 0, "" or False.
Imports WIC.Vendor.Mapping

 
Public Class MonitoringArea
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Links this area result to its visit; 0 after InitObject means no visit has been assigned
    ''' yet.
    ''' </summary>
    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property

    ''' <summary>
    ''' This is numeric text. MonitoringAreas converts it with Val and matches the result against
    ''' MonitorArea IDs; for example, "07" becomes 7, and text with no leading digits becomes 0.
    ''' </summary>
    Public Property DescriptionCode() As String
        Get
            Return mDescriptionCode
        End Get
        Set(ByVal Value As String)
            mDescriptionCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled by MonitoringAreas.AddLocalRefDataFieldValues from the matching MonitorArea, and left
    ''' unchanged when no MonitorArea matches.
    ''' </summary>
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property IsResultsOk() As Boolean
        Get
            Return mIsResultsOk
        End Get
        Set(ByVal Value As Boolean)
            mIsResultsOk = Value
        End Set
    End Property

    Public Property IsAbuseNoted() As Boolean
        Get
            Return mIsAbuseNoted
        End Get
        Set(ByVal Value As Boolean)
            mIsAbuseNoted = Value
        End Set
    End Property

    Public Property IsTechinicalAssistanceGiven() As Boolean
        Get
            Return mIsTechinicalAssistanceGiven
        End Get
        Set(ByVal Value As Boolean)
            mIsTechinicalAssistanceGiven = Value
        End Set
    End Property

    Public Property IsNotAudited() As Boolean
        Get
            Return mIsNotAudited
        End Get
        Set(ByVal Value As Boolean)
            mIsNotAudited = Value
        End Set
    End Property

    Public Property IsCommentsGiven() As Boolean
        Get
            Return mIsCommentsGiven
        End Get
        Set(ByVal Value As Boolean)
            mIsCommentsGiven = Value
        End Set
    End Property

    Public Property IsOutcomeDescribed() As Boolean
        Get
            Return mIsOutcomeDescribed
        End Get
        Set(ByVal Value As Boolean)
            mIsOutcomeDescribed = Value
        End Set
    End Property

    Public Property IsOutcomeObserved() As Boolean
        Get
            Return mIsOutcomeObserved
        End Get
        Set(ByVal Value As Boolean)
            mIsOutcomeObserved = Value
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

    ''' <summary>
    ''' Because this is a Short, the value must lie between -32768 and 32767.
    ''' </summary>
    Public Property SanctionPoints() As Short
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Short)
            mSanctionPoints = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by MonitoringAreas.SaveViolationID, which finds this object by ViolationTypeID; it stays
    ''' 0 until a violation is recorded.
    ''' </summary>
    Public Property ViolationId() As Integer
        Get
            Return mViolationId
        End Get
        Set(ByVal Value As Integer)
            mViolationId = Value
        End Set
    End Property


    Public Property ViolationFound() As Boolean
        Get
            Return mViolationFound
        End Get
        Set(ByVal Value As Boolean)
            mViolationFound = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by MonitoringAreas.SaveAbuseID, which finds this object by Val(DescriptionCode) instead
    ''' of by violation type.
    ''' </summary>
    Public Property AbuseId() As Integer
        Get
            Return mAbuseID
        End Get
        Set(ByVal Value As Integer)
            mAbuseID = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the matching MonitorArea's SortValue by AddLocalRefDataFieldValues.
    ''' </summary>
    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal value As Integer)
            mSortValue = value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the matching MonitorArea, then cleared to "" if the ID is not among the active
    ''' violation types that MonitoringAreas has loaded. GetItemByViolationType matches on this
    ''' value.
    ''' </summary>
    Public Property ViolationTypeID As String
        Get
            Return mViolationTypeID
        End Get
        Set(ByVal value As String)
            mViolationTypeID = value
        End Set
    End Property

    ''' <summary>
    ''' A plain Boolean here, unlike the "Y"/"N" text in MonitorArea; it is copied from
    ''' MonitorArea.IsActive.
    ''' </summary>
    Public Property IsActive As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal value As Boolean)
            mIsActive = value
        End Set
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' The mappings are assigned before FieldValues.Load, which is given MyBase.FieldMappings.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = MonitoringAreaMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        mMonitoringVisitId = 0
        mDescriptionCode = ""
        mDescription = ""
        mIsResultsOk = False
        mIsAbuseNoted = False
        mIsTechinicalAssistanceGiven = False
        mIsNotAudited = False
        mIsCommentsGiven = False
        mIsOutcomeDescribed = False
        mIsOutcomeObserved = False
        mCreateUserId = ""
        ' Assigning Nothing to a Date gives Date.MinValue, the same starting value MonitorArea
        ' uses.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mSanctionPoints = 0
        mViolationId = 0
        mViolationFound = False
        mAbuseID = 0
        mSortValue = 0

    End Sub

    ''' <summary>
    ''' No checks are made here, so any combination of values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub


#End Region

#Region " Member Variables "

    Private mMonitoringVisitId As Integer
    Private mDescriptionCode As String
    Private mDescription As String
    Private mIsResultsOk As Boolean
    Private mIsAbuseNoted As Boolean
    Private mIsTechinicalAssistanceGiven As Boolean
    Private mIsNotAudited As Boolean
    Private mIsCommentsGiven As Boolean
    Private mIsOutcomeDescribed As Boolean
    Private mIsOutcomeObserved As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mSanctionPoints As Short
    Private mViolationId As Integer
    Private mViolationFound As Boolean
    Private mAbuseID As Integer
    Private mSortValue As Integer
    ''' <summary>
    ''' InitObject does not assign these two fields, so they keep the language defaults of Nothing
    ''' and False until AddLocalRefDataFieldValues sets them.
    ''' </summary>
    Private mViolationTypeID As String
    Private mIsActive As Boolean

#End Region


End Class
