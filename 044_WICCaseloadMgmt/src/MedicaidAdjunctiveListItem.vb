''' <summary>
''' One agency and service site row of the Medicaid adjunctive eligibility report: the counts
''' by category and the Medicaid counts by the same categories (V_MEDICAID_ADJUNCTIVE_ITEMS).
''' </summary>
Public Class MedicaidAdjunctiveListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Backing fields for the properties below. Each property reads and writes just its own field,
    ''' with no conversion or check, so a value that is set comes back unchanged.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mInfantCount As Integer
    Private mChild12Cnt As Integer
    Private mChild23Cnt As Integer
    Private mChild34Cnt As Integer
    Private mChild45Cnt As Integer
    ''' <summary>
    ''' The pregnant, breastfed and non-breastfed counts are separate categories alongside the
    ''' infant count and the four child counts.
    ''' </summary>
    Private mPregnantCnt As Integer
    Private mBreastFedCnt As Integer
    Private mNonBreastFedCnt As Integer
    ''' <summary>
    ''' The Med fields repeat the eight count categories above one for one, so each Med count pairs
    ''' with the plain count of the same category.
    ''' </summary>
    Private mMedInfantCnt As Integer
    Private mMedChild12Cnt As Integer
    Private mMedChild23Cnt As Integer
    Private mMedChild34Cnt As Integer
    Private mMedChild45Cnt As Integer
    Private mMedPregnantCnt As Integer
    Private mMedBreastfedCnt As Integer
    Private mMedNonBreastfedCnt As Integer
    ''' <summary>
    ''' Held as a String rather than a Date. InitObject starts it as "", so a new item never returns
    ''' Nothing for it.
    ''' </summary>
    Private mCertEffectiveDateCYM As String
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

    ''' <summary>
    ''' The count setters accept any Integer, including negative values. No range is enforced here.
    ''' </summary>
    Public Property InfantCount() As Integer
        Get
            Return mInfantCount
        End Get
        Set(ByVal Value As Integer)
            mInfantCount = Value
        End Set
    End Property

    Public Property Child12Cnt() As Integer
        Get
            Return mChild12Cnt
        End Get
        Set(ByVal Value As Integer)
            mChild12Cnt = Value
        End Set
    End Property

    Public Property Child23Cnt() As Integer
        Get
            Return mChild23Cnt
        End Get
        Set(ByVal Value As Integer)
            mChild23Cnt = Value
        End Set
    End Property

    Public Property Child34Cnt() As Integer
        Get
            Return mChild34Cnt
        End Get
        Set(ByVal Value As Integer)
            mChild34Cnt = Value
        End Set
    End Property

    Public Property Child45Cnt() As Integer
        Get
            Return mChild45Cnt
        End Get
        Set(ByVal Value As Integer)
            mChild45Cnt = Value
        End Set
    End Property

    Public Property PregnantCnt() As Integer
        Get
            Return mPregnantCnt
        End Get
        Set(ByVal Value As Integer)
            mPregnantCnt = Value
        End Set
    End Property

    Public Property BreastFedCnt() As Integer
        Get
            Return mBreastFedCnt
        End Get
        Set(ByVal Value As Integer)
            mBreastFedCnt = Value
        End Set
    End Property

    Public Property NonBreastFedCnt() As Integer
        Get
            Return mNonBreastFedCnt
        End Get
        Set(ByVal Value As Integer)
            mNonBreastFedCnt = Value
        End Set
    End Property

    ''' <summary>
    ''' The Med properties follow the same pattern as the plain counts, so a new category needs a
    ''' field, a property and a reset line in InitObject in both sets.
    ''' </summary>
    Public Property MedInfantCnt() As Integer
        Get
            Return mMedInfantCnt
        End Get
        Set(ByVal Value As Integer)
            mMedInfantCnt = Value
        End Set
    End Property

    Public Property MedChild12Cnt() As Integer
        Get
            Return mMedChild12Cnt
        End Get
        Set(ByVal Value As Integer)
            mMedChild12Cnt = Value
        End Set
    End Property

    Public Property MedChild23Cnt() As Integer
        Get
            Return mMedChild23Cnt
        End Get
        Set(ByVal Value As Integer)
            mMedChild23Cnt = Value
        End Set
    End Property

    Public Property MedChild34Cnt() As Integer
        Get
            Return mMedChild34Cnt
        End Get
        Set(ByVal Value As Integer)
            mMedChild34Cnt = Value
        End Set
    End Property

    Public Property MedChild45Cnt() As Integer
        Get
            Return mMedChild45Cnt
        End Get
        Set(ByVal Value As Integer)
            mMedChild45Cnt = Value
        End Set
    End Property

    Public Property MedPregnantCnt() As Integer
        Get
            Return mMedPregnantCnt
        End Get
        Set(ByVal Value As Integer)
            mMedPregnantCnt = Value
        End Set
    End Property

    Public Property MedBreastfedCnt() As Integer
        Get
            Return mMedBreastfedCnt
        End Get
        Set(ByVal Value As Integer)
            mMedBreastfedCnt = Value
        End Set
    End Property

    Public Property MedNonBreastfedCnt() As Integer
        Get
            Return mMedNonBreastfedCnt
        End Get
        Set(ByVal Value As Integer)
            mMedNonBreastfedCnt = Value
        End Set
    End Property

    Public Property CertEffectiveDateCYM() As String
        Get
            Return mCertEffectiveDateCYM
        End Get
        Set(ByVal Value As String)
            mCertEffectiveDateCYM = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new MedicaidAdjunctiveListItem.
    ''' </summary>
    Public Sub New()
        ' The constructor runs InitObject, so every new item starts with its field mappings loaded
        ' and all fields at their defaults.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before the next line, because FieldValues is loaded from
        ' them.
        FieldMappings = Mapping.MedicaidAdjunctiveListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Strings start as "" and counts as 0, so a freshly built item reads as empty rather than
        ' holding Nothing in its string properties.
        mAgencyId = ""
        mServiceSiteId = ""
        mInfantCount = 0
        mChild12Cnt = 0
        mChild23Cnt = 0
        mChild34Cnt = 0
        mChild45Cnt = 0
        mPregnantCnt = 0
        mBreastFedCnt = 0
        mNonBreastFedCnt = 0
        mMedInfantCnt = 0
        mMedChild12Cnt = 0
        mMedChild23Cnt = 0
        mMedChild34Cnt = 0
        mMedChild45Cnt = 0
        mMedPregnantCnt = 0
        mMedBreastfedCnt = 0
        mMedNonBreastfedCnt = 0
        mCertEffectiveDateCYM = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Overridden with an empty body, so calling Verify neither changes the item nor raises an
    ''' error.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
