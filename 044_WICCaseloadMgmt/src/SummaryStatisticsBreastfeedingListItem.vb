' Holds one row of breastfeeding summary counts for a section and agency, as a business object
' whose field mappings come from SummaryStatisticsBreastfeedingListItemMapping. Construction runs
' InitObject, which installs those mappings, loads FieldValues from them, sets the three strings
' to empty and sets all fifty counts to zero. Callers then fill the row through the properties,
' and each property reads or writes one private field and nothing else. Verify does nothing, so
' every stored value is kept as given. A new count behaves like the others only if it gets a
' field, a property and a reset line in InitObject.
Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS.Base

''' <summary>
''' One row of the breastfeeding summary statistics: a Section and agency, then integer counts
''' grouped by age band. Each count has a Mom3MonPart counterpart.
''' </summary>
Public Class SummaryStatisticsBreastfeedingListItem
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Section and agency fields are strings. Every other field is an Integer count.
    ''' </summary>
    Private mSection As String
    ''' <summary>
    ''' Held as a String, so an identifier keeps its characters exactly as set, leading zeros
    ''' included, and this class never trims or parses it.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Stored apart from AgencyId, and setting one never updates or checks the other, so a caller
    ''' can leave the two out of step.
    ''' </summary>
    Private mAgencyDesc As String
    ''' <summary>
    ''' Four counts per group, suffixed Yes, No, Un and InComp. The EverBF groups cover the 3rd
    ''' month and 24 months, each also in a Mom3MonPart form.
    ''' </summary>
    Private mAge3rdMonthEverBFYes As Integer
    ''' <summary>
    ''' The No count is stored on its own rather than worked out from the others. With Yes at 4 and
    ''' nothing else set, No still reads 0.
    ''' </summary>
    Private mAge3rdMonthEverBFNo As Integer
    Private mAge3rdMonthEverBFUn As Integer
    Private mAge3rdMonthEverBFInComp As Integer
    ''' <summary>
    ''' The Mom3MonPart counts use storage separate from the plain counts above. Writing
    ''' Age3rdMonthEverBFYes leaves Age3rdMonthMom3MonPartEverBFYes unchanged, and writing the
    ''' Mom3MonPart count leaves the plain one unchanged.
    ''' </summary>
    Private mAge3rdMonthMom3MonPartEverBFYes As Integer
    Private mAge3rdMonthMom3MonPartEverBFNo As Integer
    Private mAge3rdMonthMom3MonPartEverBFUn As Integer
    Private mAge3rdMonthMom3MonPartEverBFInComp As Integer
    ''' <summary>
    ''' The EverBFCurBF groups for 1 year follow the same Yes, No, Un and InComp split, each in a
    ''' plain and a Mom3MonPart form.
    ''' </summary>
    Private mAge1YearEverBFCurBFYes As Integer
    Private mAge1YearEverBFCurBFNo As Integer
    Private mAge1YearEverBFCurBFUn As Integer
    Private mAge1YearEverBFCurBFInComp As Integer
    Private mAge1YearMom3MonPartEverBFCurBFYes As Integer
    Private mAge1YearMom3MonPartEverBFCurBFNo As Integer
    Private mAge1YearMom3MonPartEverBFCurBFUn As Integer
    Private mAge1YearMom3MonPartEverBFCurBFInComp As Integer
    ''' <summary>
    ''' The 24 month group uses the EverBF suffix set, as the 3rd month group does, and not the
    ''' EverBFCurBF set used for 1 year.
    ''' </summary>
    Private mAge24MonthsEverBFYes As Integer
    Private mAge24MonthsEverBFNo As Integer
    Private mAge24MonthsEverBFUn As Integer
    Private mAge24MonthsEverBFInComp As Integer
    Private mAge24MonthsMom3MonPartEverBFYes As Integer
    Private mAge24MonthsMom3MonPartEverBFNo As Integer
    Private mAge24MonthsMom3MonPartEverBFUn As Integer
    Private mAge24MonthsMom3MonPartEverBFInComp As Integer
    ''' <summary>
    ''' Counts by age band, from 1 day through 3 months, plus StillBF and Incomplete. Each is paired
    ''' with its Mom3MonPart count.
    ''' </summary>
    Private mAge1Day As Integer
    Private mAge1DayMom3MonPart As Integer
    Private mAge2To3Days As Integer
    Private mAge2To3DaysMom3MonPart As Integer
    Private mAge4To7Days As Integer
    Private mAge4To7DaysMom3MonPart As Integer
    Private mAge2Weeks As Integer
    Private mAge2WeeksMom3MonPart As Integer
    Private mAge3Weeks As Integer
    Private mAge3WeeksMom3MonPart As Integer
    Private mAge4To8Weeks As Integer
    Private mAge4To8WeeksMom3MonPart As Integer
    Private mAge3Months As Integer
    Private mAge3MonthsMom3MonPart As Integer
    Private mAge3MonthsStillBF As Integer
    Private mAge3MonthsStillBFMom3MonPart As Integer
    ''' <summary>
    ''' Incomplete is separate from the InComp counts in the EverBF and EverBFCurBF groups, and none
    ''' of those is added into it.
    ''' </summary>
    Private mIncomplete As Integer
    Private mIncompleteMom3MonPart As Integer
    ''' <summary>
    ''' The 3rd month EverBFCurBF group uses the same four suffixes as the other EverBFCurBF groups.
    ''' </summary>
    Private mAge3rdMonthEverBFCurBFYes As Integer
    Private mAge3rdMonthEverBFCurBFNo As Integer
    Private mAge3rdMonthEverBFCurBFUn As Integer
    Private mAge3rdMonthEverBFCurBFInComp As Integer
    Private mAge3rdMonthMom3MonPartEverBFCurBFYes As Integer
    Private mAge3rdMonthMom3MonPartEverBFCurBFNo As Integer
    Private mAge3rdMonthMom3MonPartEverBFCurBFUn As Integer
    Private mAge3rdMonthMom3MonPartEverBFCurBFInComp As Integer

#Region " Properties "

    ''' <summary>
    ''' Every property in this region passes straight through to one private field and never calls
    ''' FieldValues, so these setters leave the FieldValues loaded in InitObject as they were.
    ''' </summary>
    Public Property Section() As String
        Get
            Return Me.mSection
        End Get
        Set(ByVal Value As String)
            ' Any value is accepted here, including Nothing, which replaces the String.Empty set
            ' in InitObject, so a later read returns Nothing.
            Me.mSection = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            ' Returns String.Empty until a caller sets a value, because InitObject runs during
            ' construction.
            Return Me.mAgencyId
        End Get
        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property

    Public Property AgencyDesc() As String
        Get
            Return Me.mAgencyDesc
        End Get
        Set(ByVal Value As String)
            Me.mAgencyDesc = Value
        End Set
    End Property

    ''' <summary>
    ''' The accessors only store and return values. None of them checks a range or that the counts
    ''' in a group add up.
    ''' </summary>
    Public Property Age3rdMonthEverBFYes() As Integer
        Get
            ' Returns the value last set, or 0 if only InitObject has run. With
            ' Age3rdMonthEverBFYes set to 12, reads return 12 until the next write or the next
            ' InitObject call.
            Return Me.mAge3rdMonthEverBFYes
        End Get
        Set(ByVal Value As Integer)
            ' The field is an Integer, so it holds no count above 2,147,483,647, and this setter
            ' stores whatever Integer it receives.
            Me.mAge3rdMonthEverBFYes = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFNo() As Integer
        Get
            Return Me.mAge3rdMonthEverBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFNo = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFUn() As Integer
        Get
            Return Me.mAge3rdMonthEverBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFUn = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFInComp() As Integer
        Get
            Return Me.mAge3rdMonthEverBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFInComp = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds its own value, so a caller filling the row must set it and Age3rdMonthEverBFYes
    ''' separately.
    ''' </summary>
    Public Property Age3rdMonthMom3MonPartEverBFYes() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFYes = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFNo() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFNo = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFUn() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFUn = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFInComp() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFInComp = Value
        End Set
    End Property

    ''' <summary>
    ''' The 3rd month EverBFCurBF properties are declared apart from the 1 year group but follow the
    ''' same pattern.
    ''' </summary>
    Public Property Age3rdMonthEverBFCurBFYes() As Integer
        Get
            ' Reads the field that InitObject resets second among the count groups, right after
            ' the 3rd month EverBF counts.
            Return Me.mAge3rdMonthEverBFCurBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFCurBFYes = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFCurBFNo() As Integer
        Get
            Return Me.mAge3rdMonthEverBFCurBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFCurBFNo = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFCurBFUn() As Integer
        Get
            Return Me.mAge3rdMonthEverBFCurBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFCurBFUn = Value
        End Set
    End Property

    Public Property Age3rdMonthEverBFCurBFInComp() As Integer
        Get
            Return Me.mAge3rdMonthEverBFCurBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthEverBFCurBFInComp = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFCurBFYes() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFCurBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFCurBFYes = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFCurBFNo() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFCurBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFCurBFNo = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFCurBFUn() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFCurBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFCurBFUn = Value
        End Set
    End Property

    Public Property Age3rdMonthMom3MonPartEverBFCurBFInComp() As Integer
        Get
            Return Me.mAge3rdMonthMom3MonPartEverBFCurBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3rdMonthMom3MonPartEverBFCurBFInComp = Value
        End Set
    End Property

    ''' <summary>
    ''' The 1 year group has only the EverBFCurBF form, with four plain and four Mom3MonPart counts.
    ''' </summary>
    Public Property Age1YearEverBFCurBFYes() As Integer
        Get
            Return Me.mAge1YearEverBFCurBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearEverBFCurBFYes = Value
        End Set
    End Property

    Public Property Age1YearEverBFCurBFNo() As Integer
        Get
            Return Me.mAge1YearEverBFCurBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearEverBFCurBFNo = Value
        End Set
    End Property

    Public Property Age1YearEverBFCurBFUn() As Integer
        Get
            Return Me.mAge1YearEverBFCurBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearEverBFCurBFUn = Value
        End Set
    End Property

    Public Property Age1YearEverBFCurBFInComp() As Integer
        Get
            Return Me.mAge1YearEverBFCurBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearEverBFCurBFInComp = Value
        End Set
    End Property

    Public Property Age1YearMom3MonPartEverBFCurBFYes() As Integer
        Get
            Return Me.mAge1YearMom3MonPartEverBFCurBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearMom3MonPartEverBFCurBFYes = Value
        End Set
    End Property

    Public Property Age1YearMom3MonPartEverBFCurBFNo() As Integer
        Get
            Return Me.mAge1YearMom3MonPartEverBFCurBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearMom3MonPartEverBFCurBFNo = Value
        End Set
    End Property

    Public Property Age1YearMom3MonPartEverBFCurBFUn() As Integer
        Get
            Return Me.mAge1YearMom3MonPartEverBFCurBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearMom3MonPartEverBFCurBFUn = Value
        End Set
    End Property

    Public Property Age1YearMom3MonPartEverBFCurBFInComp() As Integer
        Get
            Return Me.mAge1YearMom3MonPartEverBFCurBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1YearMom3MonPartEverBFCurBFInComp = Value
        End Set
    End Property


    ''' <summary>
    ''' Like the 3rd month EverBF group, the 24 month group exposes four plain counts and four
    ''' Mom3MonPart counts, eight properties in all.
    ''' </summary>
    Public Property Age24MonthsEverBFYes() As Integer
        Get
            Return Me.mAge24MonthsEverBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsEverBFYes = Value
        End Set
    End Property

    Public Property Age24MonthsEverBFNo() As Integer
        Get
            Return Me.mAge24MonthsEverBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsEverBFNo = Value
        End Set
    End Property

    Public Property Age24MonthsEverBFUn() As Integer
        Get
            Return Me.mAge24MonthsEverBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsEverBFUn = Value
        End Set
    End Property

    Public Property Age24MonthsEverBFInComp() As Integer
        Get
            Return Me.mAge24MonthsEverBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsEverBFInComp = Value
        End Set
    End Property

    Public Property Age24MonthsMom3MonPartEverBFYes() As Integer
        Get
            Return Me.mAge24MonthsMom3MonPartEverBFYes
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsMom3MonPartEverBFYes = Value
        End Set
    End Property

    Public Property Age24MonthsMom3MonPartEverBFNo() As Integer
        Get
            Return Me.mAge24MonthsMom3MonPartEverBFNo
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsMom3MonPartEverBFNo = Value
        End Set
    End Property

    Public Property Age24MonthsMom3MonPartEverBFUn() As Integer
        Get
            Return Me.mAge24MonthsMom3MonPartEverBFUn
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsMom3MonPartEverBFUn = Value
        End Set
    End Property

    Public Property Age24MonthsMom3MonPartEverBFInComp() As Integer
        Get
            Return Me.mAge24MonthsMom3MonPartEverBFInComp
        End Get
        Set(ByVal Value As Integer)
            Me.mAge24MonthsMom3MonPartEverBFInComp = Value
        End Set
    End Property

    ''' <summary>
    ''' Age band properties are paired: each plain count is followed by its Mom3MonPart count.
    ''' </summary>
    Public Property Age1Day() As Integer
        Get
            ' Each age band has a single count, with no Yes, No, Un and InComp split like the
            ' EverBF groups.
            Return Me.mAge1Day
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1Day = Value
        End Set
    End Property

    Public Property Age1DayMom3MonPart() As Integer
        Get
            Return Me.mAge1DayMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge1DayMom3MonPart = Value
        End Set
    End Property

    Public Property Age2To3Days() As Integer
        Get
            Return Me.mAge2To3Days
        End Get
        Set(ByVal Value As Integer)
            Me.mAge2To3Days = Value
        End Set
    End Property

    Public Property Age2To3DaysMom3MonPart() As Integer
        Get
            Return Me.mAge2To3DaysMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge2To3DaysMom3MonPart = Value
        End Set
    End Property

    Public Property Age4To7Days() As Integer
        Get
            Return Me.mAge4To7Days
        End Get
        Set(ByVal Value As Integer)
            Me.mAge4To7Days = Value
        End Set
    End Property

    Public Property Age4To7DaysMom3MonPart() As Integer
        Get
            Return Me.mAge4To7DaysMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge4To7DaysMom3MonPart = Value
        End Set
    End Property

    Public Property Age2Weeks() As Integer
        Get
            Return Me.mAge2Weeks
        End Get
        Set(ByVal Value As Integer)
            Me.mAge2Weeks = Value
        End Set
    End Property

    Public Property Age2WeeksMom3MonPart() As Integer
        Get
            Return Me.mAge2WeeksMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge2WeeksMom3MonPart = Value
        End Set
    End Property

    Public Property Age3Weeks() As Integer
        Get
            Return Me.mAge3Weeks
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3Weeks = Value
        End Set
    End Property

    Public Property Age3WeeksMom3MonPart() As Integer
        Get
            Return Me.mAge3WeeksMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3WeeksMom3MonPart = Value
        End Set
    End Property

    Public Property Age4To8Weeks() As Integer
        Get
            Return Me.mAge4To8Weeks
        End Get
        Set(ByVal Value As Integer)
            Me.mAge4To8Weeks = Value
        End Set
    End Property

    Public Property Age4To8WeeksMom3MonPart() As Integer
        Get
            Return Me.mAge4To8WeeksMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge4To8WeeksMom3MonPart = Value
        End Set
    End Property

    Public Property Age3Months() As Integer
        Get
            ' Age3Months and Age3MonthsStillBF read different fields, so the StillBF count can be
            ' larger than the band count and no error is raised.
            Return Me.mAge3Months
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3Months = Value
        End Set
    End Property

    Public Property Age3MonthsMom3MonPart() As Integer
        Get
            Return Me.mAge3MonthsMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3MonthsMom3MonPart = Value
        End Set
    End Property

    Public Property Age3MonthsStillBF() As Integer
        Get
            Return Me.mAge3MonthsStillBF
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3MonthsStillBF = Value
        End Set
    End Property

    Public Property Age3MonthsStillBFMom3MonPart() As Integer
        Get
            Return Me.mAge3MonthsStillBFMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mAge3MonthsStillBFMom3MonPart = Value
        End Set
    End Property

    ''' <summary>
    ''' Incomplete and IncompleteMom3MonPart follow the same pairing as the age bands.
    ''' </summary>
    Public Property Incomplete() As Integer
        Get
            Return Me.mIncomplete
        End Get
        Set(ByVal Value As Integer)
            Me.mIncomplete = Value
        End Set
    End Property

    ''' <summary>
    ''' IncompleteMom3MonPart is the last property and also the last field that InitObject resets.
    ''' </summary>
    Public Property IncompleteMom3MonPart() As Integer
        Get
            Return Me.mIncompleteMom3MonPart
        End Get
        Set(ByVal Value As Integer)
            Me.mIncompleteMom3MonPart = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Calls the overridable InitObject, so the mappings and defaults below are in place as soon as
    ''' the object is built.
    ''' </summary>
    Public Sub New()
        ' InitObject is overridable, so a derived class's override runs here during construction
        ' in place of this one, unless that override calls MyBase.InitObject.
        Me.InitObject()
    End Sub


#Region " Protected Methods "

    ''' <summary>
    ''' Runs from the constructor and again whenever it is called later. Each run replaces
    ''' FieldMappings, reloads FieldValues and resets every private field, so values set before a
    ''' second run are lost: Age2Weeks set to 7 reads 0 afterwards.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings must be assigned before FieldValues.Load, which reads them.
        MyBase.FieldMappings = SummaryStatisticsBreastfeedingListItemMapping.GetMappings
        ' The resets that follow change only the private fields, so whatever this load puts into
        ' FieldValues is not overwritten by them.
        Me.FieldValues.Load(MyBase.FieldMappings)

        ' Strings start empty rather than Nothing, and every count starts at 0. A row that is
        ' never filled reports zeros, not missing values.
        Me.mSection = String.Empty
        Me.mAgencyId = String.Empty
        Me.mAgencyDesc = String.Empty
        ' An Integer field already starts at 0 when the object is built, so the first run changes
        ' nothing here. The zero assignments matter when InitObject runs on an object that already
        ' holds counts.
        Me.mAge3rdMonthEverBFYes = 0
        Me.mAge3rdMonthEverBFNo = 0
        Me.mAge3rdMonthEverBFUn = 0
        Me.mAge3rdMonthEverBFInComp = 0
        Me.mAge3rdMonthMom3MonPartEverBFYes = 0
        Me.mAge3rdMonthMom3MonPartEverBFNo = 0
        Me.mAge3rdMonthMom3MonPartEverBFUn = 0
        Me.mAge3rdMonthMom3MonPartEverBFInComp = 0
        ' The 3rd month EverBFCurBF group is reset here, second, although its fields are declared
        ' last. A count added to this group needs a reset line among these eight as well as its
        ' declaration.
        Me.mAge3rdMonthEverBFCurBFYes = 0
        Me.mAge3rdMonthEverBFCurBFNo = 0
        Me.mAge3rdMonthEverBFCurBFUn = 0
        Me.mAge3rdMonthEverBFCurBFInComp = 0
        Me.mAge3rdMonthMom3MonPartEverBFCurBFYes = 0
        Me.mAge3rdMonthMom3MonPartEverBFCurBFNo = 0
        Me.mAge3rdMonthMom3MonPartEverBFCurBFUn = 0
        Me.mAge3rdMonthMom3MonPartEverBFCurBFInComp = 0
        ' The 1 year resets cover only the EverBFCurBF form, matching the eight 1 year fields
        ' declared.
        Me.mAge1YearEverBFCurBFYes = 0
        Me.mAge1YearEverBFCurBFNo = 0
        Me.mAge1YearEverBFCurBFUn = 0
        Me.mAge1YearEverBFCurBFInComp = 0
        Me.mAge1YearMom3MonPartEverBFCurBFYes = 0
        Me.mAge1YearMom3MonPartEverBFCurBFNo = 0
        Me.mAge1YearMom3MonPartEverBFCurBFUn = 0
        Me.mAge1YearMom3MonPartEverBFCurBFInComp = 0
        ' The 24 month group is reset with the same eight suffixes as the 3rd month EverBF group
        ' above.
        Me.mAge24MonthsEverBFYes = 0
        Me.mAge24MonthsEverBFNo = 0
        Me.mAge24MonthsEverBFUn = 0
        Me.mAge24MonthsEverBFInComp = 0
        Me.mAge24MonthsMom3MonPartEverBFYes = 0
        Me.mAge24MonthsMom3MonPartEverBFNo = 0
        Me.mAge24MonthsMom3MonPartEverBFUn = 0
        Me.mAge24MonthsMom3MonPartEverBFInComp = 0
        ' The age band resets run from the youngest band to the oldest, then StillBF and
        ' Incomplete. Each plain count comes directly before its Mom3MonPart count.
        Me.mAge1Day = 0
        Me.mAge1DayMom3MonPart = 0
        Me.mAge2To3Days = 0
        Me.mAge2To3DaysMom3MonPart = 0
        Me.mAge4To7Days = 0
        Me.mAge4To7DaysMom3MonPart = 0
        Me.mAge2Weeks = 0
        Me.mAge2WeeksMom3MonPart = 0
        Me.mAge3Weeks = 0
        Me.mAge3WeeksMom3MonPart = 0
        Me.mAge4To8Weeks = 0
        Me.mAge4To8WeeksMom3MonPart = 0
        Me.mAge3Months = 0
        Me.mAge3MonthsMom3MonPart = 0
        Me.mAge3MonthsStillBF = 0
        Me.mAge3MonthsStillBFMom3MonPart = 0
        ' After this last pair is reset, the object holds only zeros and empty strings until a
        ' caller sets values through the properties.
        Me.mIncomplete = 0
        Me.mIncompleteMom3MonPart = 0
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' No checks are made, so negative or inconsistent counts pass.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
