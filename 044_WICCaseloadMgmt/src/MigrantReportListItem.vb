''' <summary>
''' One agency, priority and race/ethnicity row of the migrant enrollment and participation
''' reports, with the counts by WIC category.
''' </summary>
Public Class MigrantReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Carries one migrant report row as private fields behind pass-through properties. The
    ''' constructor calls InitObject, which assigns this row's field mappings, loads the inherited
    ''' field value store from them, and then sets every string to "" and every count to 0. Callers
    ''' populate the row through the setters. Verify adds no validation, so the counts are never
    ''' checked against each other.
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    Private mPriorityCode As String
    ''' <summary>
    ''' RaceEthencityCode and RaceDesc are stored independently, and no code here keeps the
    ''' description matching the code.
    ''' </summary>
    Private mRaceEthencityCode As String
    Private mRaceDesc As String
    ''' <summary>
    ''' No total is kept, so a row total must be summed by the caller. For example, counts of 3, 2,
    ''' 1, 4 and 5 across the five categories give a total of 15.
    ''' </summary>
    Private mCountPregnant As Integer
    Private mCountBreastFed As Integer
    Private mCountNonBreastFed As Integer
    Private mCountInfant As Integer
    Private mCountChildren As Integer
    ''' <summary>
    ''' ParticipationCYM is an Integer here, so a source value must convert to a whole number before
    ''' it can be stored.
    ''' </summary>
    Private mParticipationCYM As Integer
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

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property PriorityCode() As String
        Get
            Return mPriorityCode
        End Get
        Set(ByVal Value As String)
            mPriorityCode = Value
        End Set
    End Property

    Public Property RaceEthencityCode() As String
        Get
            Return mRaceEthencityCode
        End Get
        Set(ByVal Value As String)
            mRaceEthencityCode = Value
        End Set
    End Property

    Public Property RaceDesc() As String
        Get
            Return mRaceDesc
        End Get
        Set(ByVal Value As String)
            mRaceDesc = Value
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

    Public Property CountInfant() As Integer
        Get
            Return mCountInfant
        End Get
        Set(ByVal Value As Integer)
            mCountInfant = Value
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
    ''' Creates a new MigrantReportListItem.
    ''' </summary>
    Public Sub New()
        ' The constructor depends on InitObject to give every field its starting value.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before Load because Load is handed that same property and
        ' reads whatever it holds at call time.
        FieldMappings = Mapping.MigrantReportListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mAgencyName = ""
        mPriorityCode = ""
        mRaceEthencityCode = ""
        mRaceDesc = ""
        ' All five counts start at 0, so an item that is never filled in adds nothing to any sum.
        mCountPregnant = 0
        mCountBreastFed = 0
        mCountNonBreastFed = 0
        mCountInfant = 0
        mCountChildren = 0
        mParticipationCYM = 0
    End Sub 'InitObject

    ''' <summary>
    ''' Verify has no body, so any count, including a negative one, passes unchanged.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
