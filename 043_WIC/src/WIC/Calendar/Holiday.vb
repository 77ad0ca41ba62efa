' Represents one holiday entry for an agency and clinic: the holiday date, a description and
' create/modify audit stamps. Properties wrap private backing fields. The constructor calls
' InitObject, which attaches the HolidayMapping field set, loads field values from it, and blanks
' every field to "" or Date.MinValue. Holidays returns these objects by index.
Imports WIC.Calendar.Mapping

Namespace WIC.Calendar

    Public Class Holiday

        Inherits DRALENIA.BPDS.BusinessObject
        ''' <summary>
        ''' These strings equal the property names exactly. Renaming AgencyId, ClinicId or
        ''' HolidayDate without changing the matching constant leaves the constant naming a property
        ''' that no longer exists.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const ClinicIdPropertyName As String = "ClinicId"
        Public Const HolidayDatePropertyName As String = "HolidayDate"

#Region " Public Properties "

        Public Property AgencyId() As String
            Get
                Return Me.mAgencyId
            End Get
            Set(ByVal Value As String)
                Me.mAgencyId = Value
            End Set
        End Property
        Private mAgencyId As String

        Public Property HolidayDate() As Date
            Get
                Return Me.mHolidayDate
            End Get
            Set(ByVal Value As Date)
                Me.mHolidayDate = Value
            End Set
        End Property
        Private mHolidayDate As Date

        Public Property Description() As String
            Get
                Return Me.mDescription
            End Get
            Set(ByVal Value As String)
                Me.mDescription = Value
            End Set
        End Property
        Private mDescription As String

        ''' <summary>
        ''' CreateUserId, CreateDate, ModifyUserId and ModifyDate are plain read/write properties.
        ''' Nothing in this class stamps them, so they stay "" or Date.MinValue until assigned.
        ''' </summary>
        Public Property CreateUserId() As String
            Get
                Return Me.mCreateUserId
            End Get
            Set(ByVal Value As String)
                Me.mCreateUserId = Value
            End Set
        End Property
        Private mCreateUserId As String

        Public Property CreateDate() As Date
            Get
                Return Me.mCreateDate
            End Get
            Set(ByVal Value As Date)
                Me.mCreateDate = Value
            End Set
        End Property
        Private mCreateDate As Date

        Public Property ModifyUserId() As String
            Get
                Return Me.mModifyUserId
            End Get
            Set(ByVal Value As String)
                Me.mModifyUserId = Value
            End Set
        End Property
        Private mModifyUserId As String

        Public Property ModifyDate() As Date
            Get
                Return Me.mModifyDate
            End Get
            Set(ByVal Value As Date)
                Me.mModifyDate = Value
            End Set
        End Property
        Private mModifyDate As Date


        Public Property ClinicId() As String
            Get
                Return Me.mClinicId
            End Get
            Set(ByVal Value As String)
                Me.mClinicId = Value
            End Set
        End Property
        Private mClinicId As String

#End Region

        Public Sub New()
            InitObject()
        End Sub

        ''' <summary>
        ''' The mappings are assigned before fieldValues.Load, which receives them. All three date
        ''' fields start at Date.MinValue, so a new Holiday has no real HolidayDate until one is
        ''' set.
        ''' </summary>
        Protected Overrides Sub InitObject()
            MyBase.FieldMappings = HolidayMapping.GetMappings
            fieldValues.Load(MyBase.FieldMappings)
            Me.mAgencyId = ""
            Me.mHolidayDate = Date.MinValue
            Me.mDescription = ""
            Me.mCreateUserId = ""
            Me.mCreateDate = Date.MinValue
            Me.mModifyUserId = ""
            Me.mModifyDate = Date.MinValue
            Me.mClinicId = ""
        End Sub

        ''' <summary>
        ''' Performs no checks and returns at once, so every Holiday passes.
        ''' </summary>
        Public Overrides Sub Verify()
            Return
        End Sub


    End Class

End Namespace
