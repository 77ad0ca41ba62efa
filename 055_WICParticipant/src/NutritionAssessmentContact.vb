' Holds one contact record as a business object: InitObject attaches the field mappings from
' NutritionAssessmentContactMapping and resets every field to its default. Each property reads or
' writes its own private field as given, with no checks and no link to other fields. Verify is
' empty, so none of the values are validated here.
Imports WIC.Participant.Mapping

''' <summary>
''' One contact record, keyed by NutritionAssessmentContactID. NutritionAssessmentContactItem
''' rows carry the same ID to attach to it.
''' </summary>
<Serializable()> _
Public Class NutritionAssessmentContact
    Inherits DRALENIA.BPDS.BusinessObject


#Region "Constructors"

    Public Sub New()
        ' The constructor sets no fields itself; the defaults are assigned in InitObject.
        MyBase.New()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Fields start at 0, String.Empty or Date.MinValue until loaded or set. A caller must set
    ''' ContactDate and CertStartDate itself, because Date.MinValue is only the default.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The base initialisation runs first, so the FieldMappings and defaults set below come
        ' after anything it sets.
        MyBase.InitObject()

        ' The Mapping namespace is imported for this call; a field added to this class is not
        ' covered unless GetMappings returns an entry for it.
        FieldMappings = NutritionAssessmentContactMapping.GetMappings()

        mNutritionAssessmentContactID = 0
        mStateWICID = String.Empty
        mContactDate = Date.MinValue
        mCertStartDate = Date.MinValue
        mRFAssigned = String.Empty

        ' The audit fields get the same defaults, and nothing in this class fills them, so
        ' CreateDate stays Date.MinValue unless a caller or a load sets it.
        mCreateUserID = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserID = String.Empty
        mModifyDate = Date.MinValue
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Any integer is accepted, including 0 or a negative value, and a changed ID is not passed on
    ''' to the item rows.
    ''' </summary>
    Public Property NutritionAssessmentContactID() As Integer
        Get
            Return mNutritionAssessmentContactID
        End Get
        Set(ByVal value As Integer)
            mNutritionAssessmentContactID = value
        End Set
    End Property

    Public Property StateWICID() As String
        Get
            Return mStateWICID
        End Get
        Set(ByVal value As String)
            mStateWICID = value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal value As Date)
            mContactDate = value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, so Nothing can replace the String.Empty default.
    ''' </summary>
    Public Property RFAssigned() As String
        Get
            Return mRFAssigned
        End Get
        Set(ByVal value As String)
            mRFAssigned = value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal value As String)
            mModifyUserID = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region "Variables"

    ''' <summary>
    ''' Backing fields, used only by the properties and InitObject.
    ''' </summary>
    Private mNutritionAssessmentContactID As Integer
    Private mStateWICID As String
    Private mContactDate As Date
    Private mCertStartDate As Date
    Private mRFAssigned As String

    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserID As String
    Private mModifyDate As Date

#End Region

#Region "Verify"

    ''' <summary>
    ''' No checks are made, so an empty StateWICID or a ContactDate left at Date.MinValue is
    ''' accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
