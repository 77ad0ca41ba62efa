' Extends ReferralProgram with state and agency program ids, an agency id, an integer sort value
' and an active flag; ClinicPrograms is its typed collection. The constructor runs InitObject,
' which attaches the ClinicProgramMapping field map, loads values through it, zeroes this class's
' fields and clears the inherited mModifyUserId.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class ClinicProgram

    Inherits ReferralProgram

#Region "Fields"
    Private mStateProgramId As Integer
    Private mAgencyProgramId As Integer
    ''' <summary>
    ''' Integer here, whereas ClinicProgramLocation and ClientSummaryListItem keep AgencyId as a
    ''' String.
    ''' </summary>
    Private mAgencyId As Integer
    ''' <summary>
    ''' Integer here, whereas CertRiskFactorListItem keeps its SortValue as a Date.
    ''' </summary>
    Private mSortValue As Integer
    Private mIsActive As Boolean
#End Region

#Region "Properties"
    Public Property StateProgramId() As Integer
        Get
            Return mStateProgramId
        End Get
        Set(ByVal Value As Integer)
            mStateProgramId = Value
        End Set
    End Property

    Public Property AgencyProgramId() As Integer
        Get
            Return mAgencyProgramId
        End Get
        Set(ByVal Value As Integer)
            mAgencyProgramId = Value
        End Set
    End Property

    Public Property AgencyId() As Integer
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As Integer)
            mAgencyId = Value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        ' The only constructor in these classes that calls InitObject itself; because InitObject
        ' is overridden, this call runs the ClinicProgram version.
        InitObject()
    End Sub

#End Region

    ''' <summary>
    ''' Besides its own fields this also resets mModifyUserId, a field declared in ReferralProgram,
    ''' so that inherited audit value starts empty.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = ClinicProgramMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        mStateProgramId = 0
        mAgencyProgramId = 0
        mAgencyId = 0
        mSortValue = 0
        mIsActive = False
        'base class
        mModifyUserId = ""

    End Sub
    ''' <summary>
    ''' No validation is performed.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class

Public Class ClinicPrograms
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ClinicProgram
        Get
            ' CType throws InvalidCastException if the element is not a ClinicProgram.
            Return CType(MyBase.Item(index), ClinicProgram)
        End Get
        Set(ByVal Value As ClinicProgram)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
