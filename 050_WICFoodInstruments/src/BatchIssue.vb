' Holds one batch issuance as a serializable business object. The constructor calls InitObject,
' which first loads the field mappings from BatchIssueMapping into FieldValues and then resets
' every field to "", 0 or DateTime.MinValue. The properties read and write the private fields
' directly with no checks. Verify adds no rules, so callers supply every value, including the
' audit and void fields.
Imports WIC.Common

''' <summary>
''' One batch issuance with its issuer, check count, agency, service site and void details.
''' </summary>
<Serializable()> _
Public Class BatchIssue
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' BatchIssueDetail and BatchIssueError carry an Integer BatchIssueID of the same type, which
    ''' is how their rows refer to a batch.
    ''' </summary>
    Private mBatchIssueID As Integer
    Private mIssueDate As DateTime
    Private mIssuedBy As String
    ''' <summary>
    ''' NumberOfChecks is stored as given and is not compared with the batch's detail rows here.
    ''' </summary>
    Private mNumberOfChecks As Integer
    ''' <summary>
    ''' AgencyId and ServiceSiteId are strings that start as "" after InitObject, and no check ties
    ''' the site to the agency.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    ''' <summary>
    ''' VoidedDate, VoidedUser and VoidedReason are independent fields, and nothing here requires
    ''' them to be set together.
    ''' </summary>
    Private mVoidedDate As DateTime
    Private mVoidedUser As String
    Private mVoidedReason As String
    Private mCreateUserID As String
    Private mCreateDate As DateTime
    Private mModifyUserID As String
    Private mModifyDate As DateTime

    Public Property BatchIssueID() As Integer
        Get
            Return (mBatchIssueID)
        End Get

        Set(ByVal Value As Integer)
            mBatchIssueID = Value
        End Set

    End Property

    Public Property IssueDate() As DateTime
        Get
            Return (mIssueDate)
        End Get

        Set(ByVal Value As DateTime)
            mIssueDate = Value
        End Set

    End Property

    Public Property IssuedBy() As String
        Get
            Return (mIssuedBy)
        End Get

        Set(ByVal Value As String)
            mIssuedBy = Value
        End Set

    End Property

    Public Property NumberOfChecks() As Integer
        Get
            Return (mNumberOfChecks)
        End Get

        Set(ByVal Value As Integer)
            mNumberOfChecks = Value
        End Set

    End Property

    Public Property AgencyId() As String
        Get
            Return (mAgencyId)
        End Get

        Set(ByVal Value As String)
            mAgencyId = Value
        End Set

    End Property

    Public Property ServiceSiteId() As String
        Get
            Return (mServiceSiteId)
        End Get

        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set

    End Property

    Public Property VoidedDate() As DateTime
        Get
            Return (mVoidedDate)
        End Get

        Set(ByVal Value As DateTime)
            mVoidedDate = Value
        End Set

    End Property

    Public Property VoidedUser() As String
        Get
            Return (mVoidedUser)
        End Get

        Set(ByVal Value As String)
            mVoidedUser = Value
        End Set

    End Property

    Public Property VoidedReason() As String
        Get
            Return (mVoidedReason)
        End Get

        Set(ByVal Value As String)
            mVoidedReason = Value
        End Set

    End Property

    Public Property CreateUserID() As String
        Get
            Return (mCreateUserID)
        End Get

        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set

    End Property

    Public Property CreateDate() As DateTime
        Get
            Return (mCreateDate)
        End Get

        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set

    End Property

    Public Property ModifyUserID() As String
        Get
            Return (mModifyUserID)
        End Get

        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set

    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return (mModifyDate)
        End Get

        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set

    End Property

    ''' <summary>
    ''' Calling InitObject here means FieldValues is loaded from the mappings as soon as the object
    ''' is created, and every field already holds its reset value.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldValues.Load receives the mapping set fetched on this line. If these two lines were
        ' swapped, Load would read whatever FieldMappings held before.
        FieldMappings = WIC.FoodInstruments.Mapping.BatchIssueMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Nothing gives 0 for an Integer and DateTime.MinValue for a DateTime. A new batch
        ' therefore has ID 0, and every date reads MinValue until it is set.
        mBatchIssueID = Nothing
        mIssueDate = Nothing
        mIssuedBy = ""
        mNumberOfChecks = 0
        mAgencyId = ""
        mServiceSiteId = ""
        ' After the reset, VoidedDate reads DateTime.MinValue, and VoidedUser and VoidedReason
        ' read "". The batch keeps these values until a caller sets them.
        mVoidedDate = Nothing
        mVoidedUser = ""
        mVoidedReason = ""
        mCreateUserID = ""
        mCreateDate = Nothing
        mModifyUserID = ""
        mModifyDate = Nothing

    End Sub


    ''' <summary>
    ''' No rule is enforced here. For example, a NumberOfChecks of -1, or a VoidedDate set without a
    ''' VoidedReason, both pass Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
