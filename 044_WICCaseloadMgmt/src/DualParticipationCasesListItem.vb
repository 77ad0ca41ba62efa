' Holds one row that sets two participation records side by side. To the paired fields of
' EnrollmentReportItemBase it adds, for each side, an investigation code and date, a participation
' CYM and a participation start date. Fields ending in 1 belong to the first record and fields
' ending in 2 to the second. The constructor calls InitObject to reset the added fields, and
' DualParticipationCasesListItems returns its stored elements cast to this type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

Public Class DualParticipationCasesListItem

    Inherits EnrollmentReportItemBase

#Region " Member Variables "
    ''' <summary>
    ''' The setters store whatever they are given, including Nothing. After InitObject, though, the
    ''' codes are empty strings, so they can be compared or joined without a Nothing check.
    ''' </summary>
    Private mPartInvestigationCode1 As String
    Private mPartInvestigationDate1 As DateTime
    Private mPartInvestigationCode2 As String
    Private mPartInvestigationDate2 As DateTime
    ''' <summary>
    ''' These CYM values are kept as integers, unlike the six-character string CYM that FIRedemption
    ''' builds for its procedure. InitObject leaves both at 0.
    ''' </summary>
    Private mParticipationCYM1 As Integer
    Private mParticipationCYM2 As Integer
    ''' <summary>
    ''' On a new instance the start dates hold DateTime.MinValue, the default of an unassigned
    ''' DateTime field.
    ''' </summary>
    Private mPartStartDate1 As DateTime
    Private mPartStartDate2 As DateTime

#End Region

#Region " Public Properties "

    Public Property PartInvestigationCode1() As String
        Get
            ' Return the value of the mPartInvestigationCode
            Return mPartInvestigationCode1
        End Get

        Set(ByVal Value As String)
            ' Set the value of mPartInvestigationCode
            mPartInvestigationCode1 = Value
        End Set
    End Property

    Public Property PartInvestigationDate1() As DateTime
        Get
            Return mPartInvestigationDate1
        End Get
        Set(ByVal Value As DateTime)
            mPartInvestigationDate1 = Value
        End Set
    End Property

    Public Property ParticipationCYM1() As Integer
        Get
            ' Return the value of the mParticipationCYM1
            Return mParticipationCYM1
        End Get

        Set(ByVal Value As Integer)
            ' Set the value of mParticipationCYM
            mParticipationCYM1 = Value
        End Set
    End Property

    Public Property PartInvestigationCode2() As String
        Get
            ' Return the value of the mPartInvestigationCode2
            Return mPartInvestigationCode2
        End Get

        Set(ByVal Value As String)
            ' Set the value of mPartInvestigationCode2
            mPartInvestigationCode2 = Value
        End Set
    End Property

    Public Property PartInvestigationDate2() As DateTime
        Get
            Return mPartInvestigationDate2
        End Get
        Set(ByVal Value As DateTime)
            mPartInvestigationDate2 = Value
        End Set
    End Property

    Public Property ParticipationCYM2() As Integer
        Get
            ' Return the value of the mParticipationCYM2
            Return mParticipationCYM2
        End Get

        Set(ByVal Value As Integer)
            ' Set the value of mParticipationCYM
            mParticipationCYM2 = Value
        End Set
    End Property
    Public Property PartStartDate1() As DateTime
        Get
            Return mPartStartDate1
        End Get
        Set(ByVal Value As DateTime)
            mPartStartDate1 = Value
        End Set
    End Property
    Public Property PartStartDate2() As DateTime
        Get
            Return mPartStartDate2
        End Get
        Set(ByVal Value As DateTime)
            mPartStartDate2 = Value
        End Set
    End Property
#End Region


#Region " Construction / Destruction "

#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub


#End Region

#End Region

#Region " Methods "

    ''' <summary>
    ''' Sets the investigation codes to empty strings, the CYM values to 0 and the investigation
    ''' dates to Nothing, which for a DateTime is DateTime.MinValue.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        'Initialize the member variables

        mPartInvestigationCode1 = ""
        mPartInvestigationDate1 = Nothing
        mParticipationCYM1 = 0
        mParticipationCYM2 = 0
        mPartInvestigationCode2 = ""
        mPartInvestigationDate2 = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so calling it applies no checks to any of these values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class DualParticipationCasesListItems
    Inherits BusinessObjectCollection

#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "

    Public Shadows ReadOnly Property Item(ByVal index As Integer) As DualParticipationCasesListItem
        Get
            ' DirectCast throws InvalidCastException when the element at this index is of another
            ' type. The property is not Default, so callers must write .Item(i) rather than
            ' indexing the collection directly.
            Return DirectCast(MyBase.Item(index), DualParticipationCasesListItem)
        End Get
    End Property

#End Region

#Region " Methods "

#End Region

End Class
