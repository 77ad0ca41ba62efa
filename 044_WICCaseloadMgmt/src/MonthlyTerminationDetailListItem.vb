''' <summary>
''' One terminated participant of the monthly termination detail report (V_MONTHLY_TERMINATION_DETAIL).
''' </summary>
Public Class MonthlyTerminationDetailListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one terminated participant's row of the monthly termination detail report as private
    ''' fields exposed by pass-through properties. Creating an item runs InitObject, which assigns
    ''' this row's field mappings, loads the inherited field value store from them, and then resets
    ''' each string to "" and the date to Date.MinValue. Values arrive through the setters
    ''' afterwards, unchecked. Verify adds no rule of its own.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    ''' <summary>
    ''' TermReasonCode and TermReasonDescription are set separately, and nothing here ties a code to
    ''' its description.
    ''' </summary>
    Private mTermReasonCode As String
    Private mTermReasonDescription As String
    ''' <summary>
    ''' ReportedCYM is a String in this class, unlike the Integer ParticipationCYM in several
    ''' sibling items, so comparing or sorting it follows string order.
    ''' </summary>
    Private mReportedCYM As String
    ''' <summary>
    ''' First and last names are kept apart, so a caller composing a display name must join them and
    ''' handle either one being "".
    ''' </summary>
    Private mFirstName As String
    Private mLastName As String
    Private mStateWicId As String
    Private mWicStatus As String
    ''' <summary>
    ''' CertTermDate is a Date and therefore cannot be empty; the default below stands for "not
    ''' set".
    ''' </summary>
    Private mCertTermDate As Date
    Private mClinicName As String
    Private mAgencyName As String
#End Region

#Region " Public Properties "
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property TermReasonCode() As String
        Get
            Return mTermReasonCode
        End Get
        Set(ByVal Value As String)
            mTermReasonCode = Value
        End Set
    End Property

    Public Property TermReasonDescription() As String
        Get
            Return mTermReasonDescription
        End Get
        Set(ByVal Value As String)
            mTermReasonDescription = Value
        End Set
    End Property

    Public Property ReportedCYM() As String
        Get
            Return mReportedCYM
        End Get
        Set(ByVal Value As String)
            mReportedCYM = Value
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

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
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

    Public Property CertTermDate() As Date
        Get
            Return mCertTermDate
        End Get
        Set(ByVal Value As Date)
            mCertTermDate = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MonthlyTerminationDetailListItem.
    ''' </summary>
    Public Sub New()
        ' Calling InitObject here makes every new item start from the defaults below.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Load is given FieldMappings, so the mappings must be assigned on this line before that
        ' call.
        FieldMappings = Mapping.MonthlyTerminationDetailListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mServiceSiteId = ""
        mTermReasonCode = ""
        mTermReasonDescription = ""
        mReportedCYM = ""
        mFirstName = ""
        mLastName = ""
        mStateWicId = ""
        mWicStatus = ""
        ' A caller testing for a missing termination date must compare against Date.MinValue.
        mCertTermDate = Date.MinValue
        mClinicName = ""
        mAgencyName = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify has an empty body and accepts any combination of values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
