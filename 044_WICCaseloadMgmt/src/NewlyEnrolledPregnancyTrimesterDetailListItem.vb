''' <summary>
''' One agency and race row of the newly enrolled pregnant women by trimester report: the
''' twelve trimester counts for one participation month (V_NEWLY_ENROLLED_PREGNANCY_TRIMESTER_DETAIL).
''' </summary>
Public Class NewlyEnrolledPregnancyTrimesterDetailListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Holds one newly enrolled pregnancy trimester detail row as private fields, each behind a
    ''' property that stores and returns the value with no conversion or check. Construction runs
    ''' InitObject, which assigns this row's field mappings, loads the inherited field value store
    ''' from them, and then sets the five descriptive strings and ParticipationCYM to "" and all
    ''' twelve Trimester counts to 0. Callers populate the row through the setters. Verify leaves
    ''' the values unchecked.
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    ''' <summary>
    ''' StateCode sits beside AgencyId and AgencyName, and no code here relates them.
    ''' </summary>
    Private mStateCode As String
    ''' <summary>
    ''' RaceCode and RaceName are stored separately, and nothing keeps the name matching the code.
    ''' </summary>
    Private mRaceCode As String
    Private mRaceName As String
    ''' <summary>
    ''' Each Trimester field is an independent Integer. No property sums them, so a row total adds
    ''' all twelve. For example, six counts of 1 and six counts of 0 give a total of 6.
    ''' </summary>
    Private mTrimester11 As Integer
    Private mTrimester12 As Integer
    Private mTrimester13 As Integer
    Private mTrimester1N As Integer
    Private mTrimester21 As Integer
    Private mTrimester22 As Integer
    Private mTrimester23 As Integer
    Private mTrimester2N As Integer
    Private mTrimester31 As Integer
    Private mTrimester32 As Integer
    Private mTrimester33 As Integer
    Private mTrimester3N As Integer
    ''' <summary>
    ''' ParticipationCYM is a String here, unlike the Integer of the same name in the prescription
    ''' and migrant items, so comparisons follow string order rather than numeric order.
    ''' </summary>
    Private mParticipationCYM As String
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

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property RaceCode() As String
        Get
            Return mRaceCode
        End Get
        Set(ByVal Value As String)
            mRaceCode = Value
        End Set
    End Property

    Public Property RaceName() As String
        Get
            Return mRaceName
        End Get
        Set(ByVal Value As String)
            mRaceName = Value
        End Set
    End Property

    ''' <summary>
    ''' The Trimester setters accept any Integer, including negative values, because nothing checks
    ''' them.
    ''' </summary>
    Public Property Trimester11() As Integer
        Get
            Return mTrimester11
        End Get
        Set(ByVal Value As Integer)
            mTrimester11 = Value
        End Set
    End Property

    Public Property Trimester12() As Integer
        Get
            Return mTrimester12
        End Get
        Set(ByVal Value As Integer)
            mTrimester12 = Value
        End Set
    End Property

    Public Property Trimester13() As Integer
        Get
            Return mTrimester13
        End Get
        Set(ByVal Value As Integer)
            mTrimester13 = Value
        End Set
    End Property

    Public Property Trimester1N() As Integer
        Get
            Return mTrimester1N
        End Get
        Set(ByVal Value As Integer)
            mTrimester1N = Value
        End Set
    End Property

    Public Property Trimester21() As Integer
        Get
            Return mTrimester21
        End Get
        Set(ByVal Value As Integer)
            mTrimester21 = Value
        End Set
    End Property

    Public Property Trimester22() As Integer
        Get
            Return mTrimester22
        End Get
        Set(ByVal Value As Integer)
            mTrimester22 = Value
        End Set
    End Property

    Public Property Trimester23() As Integer
        Get
            Return mTrimester23
        End Get
        Set(ByVal Value As Integer)
            mTrimester23 = Value
        End Set
    End Property

    Public Property Trimester2N() As Integer
        Get
            Return mTrimester2N
        End Get
        Set(ByVal Value As Integer)
            mTrimester2N = Value
        End Set
    End Property

    Public Property Trimester31() As Integer
        Get
            Return mTrimester31
        End Get
        Set(ByVal Value As Integer)
            mTrimester31 = Value
        End Set
    End Property

    Public Property Trimester32() As Integer
        Get
            Return mTrimester32
        End Get
        Set(ByVal Value As Integer)
            mTrimester32 = Value
        End Set
    End Property

    Public Property Trimester33() As Integer
        Get
            Return mTrimester33
        End Get
        Set(ByVal Value As Integer)
            mTrimester33 = Value
        End Set
    End Property

    Public Property Trimester3N() As Integer
        Get
            Return mTrimester3N
        End Get
        Set(ByVal Value As Integer)
            mTrimester3N = Value
        End Set
    End Property

    Public Property ParticipationCYM() As String
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As String)
            mParticipationCYM = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new NewlyEnrolledPregnancyTrimesterDetailListItem.
    ''' </summary>
    Public Sub New()
        ' Calling InitObject here gives every new item the defaults below.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings are assigned first because the following Load call receives FieldMappings
        ' and reads whatever it holds at that moment.
        FieldMappings = Mapping.NewlyEnrolledPregnancyTrimesterDetailListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mAgencyName = ""
        mStateCode = ""
        mRaceCode = ""
        mRaceName = ""
        ' All twelve counts start at 0, so an unfilled row adds nothing to any column or row
        ' total.
        mTrimester11 = 0
        mTrimester12 = 0
        mTrimester13 = 0
        mTrimester1N = 0
        mTrimester21 = 0
        mTrimester22 = 0
        mTrimester23 = 0
        mTrimester2N = 0
        mTrimester31 = 0
        mTrimester32 = 0
        mTrimester33 = 0
        mTrimester3N = 0
        ' ParticipationCYM defaults to "" rather than 0 because it is declared as a String.
        mParticipationCYM = ""
    End Sub 'InitObject

    ''' <summary>
    ''' Verify has an empty body; calling it changes nothing and raises nothing.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
