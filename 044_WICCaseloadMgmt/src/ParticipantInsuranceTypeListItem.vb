' Holds one row of a participant insurance listing. Each row has a county, an insurance type and a
' medical home type, each as a code and a description, plus counts of infants, children, pregnant,
' breast-fed and non-breast-fed participants and a participation period stored as an integer. The
' constructor runs the overridden InitObject, which first binds the row's field mappings to
' FieldValues and then resets every field, so a new item is ready to be filled through its
' properties. ParticipantInsuranceTypeListItems returns these rows by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business class for the listing of Participant Insurance Type.
''' </summary>
Public Class ParticipantInsuranceTypeListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Paired with mCountyName. Code that sets or reads it must use the name CountCode as it
    ''' stands.
    ''' </summary>
    Private mCountCode As String
    Private mCountyName As String
    Private mInsuranceType As String
    ''' <summary>
    ''' Text paired with mInsuranceType. The member name InsuranceDecription must be used exactly as
    ''' spelled.
    ''' </summary>
    Private mInsuranceDecription As String
    Private mMedicalHomeType As String
    Private mMedicalHomeTypeDescription As String
    Private mCountInfants As Integer
    Private mCountChildren As Integer
    Private mCountPregnant As Integer
    Private mCountBreastFed As Integer
    Private mCountNonBreastFed As Integer
    Private mParticipationCYM As Integer
#End Region

#Region " Public Properties "
    Public Property CountCode() As String
        Get
            Return mCountCode
        End Get
        Set(ByVal Value As String)
            mCountCode = Value
        End Set
    End Property

    Public Property CountyName() As String
        Get
            Return mCountyName
        End Get
        Set(ByVal Value As String)
            mCountyName = Value
        End Set
    End Property

    Public Property InsuranceType() As String
        Get
            Return mInsuranceType
        End Get
        Set(ByVal Value As String)
            mInsuranceType = Value
        End Set
    End Property

    Public Property InsuranceDecription() As String
        Get
            Return mInsuranceDecription
        End Get
        Set(ByVal Value As String)
            mInsuranceDecription = Value
        End Set
    End Property

    Public Property MedicalHomeType() As String
        Get
            Return mMedicalHomeType
        End Get
        Set(ByVal Value As String)
            mMedicalHomeType = Value
        End Set
    End Property

    Public Property MedicalHomeTypeDescription() As String
        Get
            Return mMedicalHomeTypeDescription
        End Get
        Set(ByVal Value As String)
            mMedicalHomeTypeDescription = Value
        End Set
    End Property

    Public Property CountInfants() As Integer
        Get
            Return mCountInfants
        End Get
        Set(ByVal Value As Integer)
            mCountInfants = Value
        End Set
    End Property

    Public Property CountChildren() As Integer
        Get
            Return mCountChildren
        End Get
        Set(ByVal Value As Integer)
            mCountChildren = Value
        End Set
    End Property

    Public Property CountPregnant() As Integer
        Get
            Return mCountPregnant
        End Get
        Set(ByVal Value As Integer)
            mCountPregnant = Value
        End Set
    End Property

    Public Property CountBreastFed() As Integer
        Get
            Return mCountBreastFed
        End Get
        Set(ByVal Value As Integer)
            mCountBreastFed = Value
        End Set
    End Property

    Public Property CountNonBreastFed() As Integer
        Get
            Return mCountNonBreastFed
        End Get
        Set(ByVal Value As Integer)
            mCountNonBreastFed = Value
        End Set
    End Property

    Public Property ParticipationCYM() As Integer
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new ParticipantInsuranceTypeList.
    ''' </summary>
    Public Sub New()
        ' Calls the override below, so the mappings are loaded and the defaults set as soon as the
        ' item exists.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because FieldValues.Load takes them to build the field
        ' values.
        FieldMappings = Mapping.ParticipantInsuranceTypeListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Strings start empty and counts at zero, so an item the loader leaves untouched reads as
        ' a blank row with zero totals.
        mCountCode = ""
        mCountyName = ""
        mInsuranceType = ""
        mInsuranceDecription = ""
        mMedicalHomeType = ""
        mMedicalHomeTypeDescription = ""
        mCountInfants = 0
        mCountChildren = 0
        mCountPregnant = 0
        mCountBreastFed = 0
        mCountNonBreastFed = 0
        mParticipationCYM = 0
    End Sub 'InitObject
    ''' <summary>
    ''' No checks are made, so any values, including negative counts, are accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
