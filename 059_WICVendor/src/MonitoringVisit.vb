' Holds one vendor monitoring visit as a business object: twelve scalar fields, two high-risk
' criteria fields and five child collections, each exposed through a plain get/set property with
' no checks. InitObject attaches the object to the field mappings from MonitoringVisitMapping,
' loads them into FieldValues, and then resets the twelve scalar fields to defaults. The child
' collections and the two high-risk fields sit outside that reset. They take their starting values
' from their declarations when the object is built.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

 
''' <summary>
''' One monitoring visit to a vendor. It owns child collections for the areas monitored, reps
''' interviewed, visit reasons, violations and abuses.
''' </summary>
Public Class MonitoringVisit
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructors "

    ''' <summary>
    ''' Does no setup of its own, but the New initializers on the five collection fields still run
    ''' during construction. Every new instance therefore starts with collection objects rather than
    ''' Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    Public Property MonitoringVisitId() As Integer
        Get
            Return mMonitoringVisitId
        End Get
        Set(ByVal Value As Integer)
            mMonitoringVisitId = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the two Integer ids, the vendor key is a String. It reads as Nothing on a new
    ''' instance until InitObject sets it to an empty string.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property MonitorResourceID() As Integer
        Get
            Return mMonitorResourceID
        End Get
        Set(ByVal Value As Integer)
            mMonitorResourceID = Value
        End Set
    End Property

    Public Property VisitDate() As Date
        Get
            Return mVisitDate
        End Get
        Set(ByVal Value As Date)
            mVisitDate = Value
        End Set
    End Property

    Public Property IsComplianceBuyRecommended() As Boolean
        Get
            Return mIsComplianceBuyRecommended
        End Get
        Set(ByVal Value As Boolean)
            mIsComplianceBuyRecommended = Value
        End Set
    End Property

    Public Property IsOnsite() As Boolean
        Get
            Return mIsOnsite
        End Get
        Set(ByVal Value As Boolean)
            mIsOnsite = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal Value As String)
            mComments = Value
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


    ''' <summary>
    ''' This class only stores the audit fields (CreateUserId, CreateDate, ModifyUserId and
    ''' ModifyDate). Apart from the reset in InitObject, nothing here fills them in, so the caller
    ''' or the mapped data must set them.
    ''' </summary>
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
    ''' The setter stores the caller's collection reference, so both sides share the same instance.
    ''' The same holds for the other collection properties.
    ''' </summary>
    Public Property AreasMonitored() As MonitoringAreas
        Get
            Return mAreasMonitored
        End Get
        Set(ByVal Value As MonitoringAreas)
            mAreasMonitored = Value
        End Set
    End Property

    Public Property RepsInterviewed() As InterviewedReps
        Get
            Return mRepsInterviewed
        End Get
        Set(ByVal Value As InterviewedReps)
            mRepsInterviewed = Value
        End Set
    End Property

    Public Property ReasonsForVisit() As MonitoringVisitReasons
        Get
            Return mReasonsForVisit
        End Get
        Set(ByVal Value As MonitoringVisitReasons)
            mReasonsForVisit = Value
        End Set
    End Property

    ''' <summary>
    ''' The property has the same name as its type, Violations. Its backing field is spelled
    ''' mVioaltions, and any edit to the getter or setter must use that name as it stands.
    ''' </summary>
    Public Property Violations() As Violations
        Get
            Return mVioaltions
        End Get
        Set(ByVal Value As Violations)
            mVioaltions = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as False from the field declaration, and only this setter changes it.
    ''' </summary>
    Public Property ApplyHighRiskCriteria As Boolean
        Get
            Return mApplyHighRiskCriteria
        End Get
        Set(ByVal value As Boolean)
            mApplyHighRiskCriteria = value
        End Set
    End Property

    ''' <summary>
    ''' Neither this value nor ApplyHighRiskCriteria is reset in InitObject.
    ''' </summary>
    Public Property HighRiskCriteriaId As Integer
        Get
            Return mHighRiskCriteriaId
        End Get
        Set(ByVal value As Integer)
            mHighRiskCriteriaId = value
        End Set
    End Property


    Public Property Abuses As Abuses
        Get
            Return mAbuses
        End Get
        Set(ByVal value As Abuses)
            mAbuses = value
        End Set
    End Property
#End Region

#Region " Methods "

    ''' <summary>
    ''' The mappings must be set before FieldValues.Load. Dates assigned Nothing read as
    ''' Date.MinValue until set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = MonitoringVisitMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        ' The reset comes after FieldValues.Load, so a later call to InitObject clears values
        ' already on the object. Numbers go to 0, flags to False, and strings to an empty string
        ' rather than Nothing.
        mMonitoringVisitId = 0
        mVendorId = ""
        mMonitorResourceID = 0
        mVisitDate = Nothing
        mIsComplianceBuyRecommended = False
        mIsOnsite = False
        mComments = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' These are declared without initializers. Before InitObject runs, the strings hold Nothing,
    ''' the numbers 0 and the flags False.
    ''' </summary>
    Private mMonitoringVisitId As Integer
    Private mVendorId As String
    Private mMonitorResourceID As Integer
    Private mVisitDate As Date
    Private mIsComplianceBuyRecommended As Boolean
    Private mIsOnsite As Boolean
    Private mComments As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    ''' <summary>
    ''' The child collections are created with the object, and InitObject leaves them untouched, so
    ''' their contents survive it.
    ''' </summary>
    Private mAreasMonitored As New MonitoringAreas
    Private mRepsInterviewed As New InterviewedReps
    Private mReasonsForVisit As New MonitoringVisitReasons
    Private mVioaltions As New Violations

    Private mApplyHighRiskCriteria As Boolean
    Private mHighRiskCriteriaId As Integer
    ''' <summary>
    ''' Declared apart from the other four collections but created the same way, once, when the
    ''' object is constructed.
    ''' </summary>
    Private mAbuses As New Abuses
#End Region

End Class
