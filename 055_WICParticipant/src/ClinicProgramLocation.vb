' Links a clinic program, by its integer id, to an agency and a service site given as string ids,
' with create and modify audit stamps; ClinicProgramLocations is the typed collection. InitObject
' attaches the ClinicProgramLocationMapping field map, loads values through it, and then resets
' the fields to 0, empty strings or Date.MinValue.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class ClinicProgramLocation

    Inherits BusinessObject

#Region "Fields"
    ''' <summary>
    ''' Integer id of the linked program; InitObject's Nothing assignment sets it to 0.
    ''' </summary>
    Private mClinicProgramId As Integer
    ''' <summary>
    ''' AgencyId is a String here, while ClinicProgram.AgencyId is an Integer, so matching the two
    ''' needs a conversion.
    ''' </summary>
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region
    Public Property ClinicProgramId() As Integer
        Get
            Return mClinicProgramId
        End Get
        Set(ByVal Value As Integer)
            mClinicProgramId = Value
        End Set
    End Property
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
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#Region "Constructors"

    ''' <summary>
    ''' Unlike ClinicProgram, this constructor does not call InitObject itself.
    ''' </summary>
    Public Sub New()
        ' do nothing
    End Sub

#End Region

    Protected Overrides Sub InitObject()
        ' The mapping comes first because FieldValues.Load takes it as its argument; the resets
        ' after it decide the fields' values when InitObject returns.
        Me.FieldMappings = ClinicProgramLocationMapping.GetMappings()

        ' Pulls/loads any values from table into the business objects field values
        FieldValues.Load(Me.FieldMappings)

        mClinicProgramId = Nothing
        mAgencyId = ""
        mServiceSiteId = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' No validation; the setters accept any values, including Nothing strings.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class

Public Class ClinicProgramLocations
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As ClinicProgramLocation
        Get
            ' CType throws InvalidCastException if the element is not a ClinicProgramLocation.
            Return CType(MyBase.Item(index), ClinicProgramLocation)
        End Get
        Set(ByVal Value As ClinicProgramLocation)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
