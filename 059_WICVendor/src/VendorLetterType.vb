' Holds one letter type record as a BusinessObject: its id, name, description, active flag and the
' user and date of creation and last change. InitObject binds the object to the field mappings
' from VendorLetterTypeMapping, loads them into FieldValues, and then resets every field to an
' empty string, False or the default date. Verify adds no checks.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class VendorLetterType
    Inherits BusinessObject

#Region "Member Variables"

    ''' <summary>
    ''' The id is kept as text, and InitObject sets it to an empty string rather than Nothing.
    ''' </summary>
    Private mLetterTypeId As String
    Private mLetterName As String
    Private mLetterDescription As String
    Private mIsActive As Boolean
    Private mCreateUser As String
    Private mCreateDate As DateTime
    Private mModifyUser As String
    Private mModifyDate As DateTime
#End Region

#Region "Properties"
    '.LetterTypeId, .LetterName, .LetterDescription, .IsActive, .CreateUser, .CreateDate, .ModifyUser, .ModifyDate
    Public Property LetterTypeId() As String
        Get

            Return mLetterTypeId
        End Get
        Set(ByVal Value As String)

            mLetterTypeId = Value
        End Set
    End Property

    Public Property LetterName() As String
        Get

            Return mLetterName
        End Get
        Set(ByVal Value As String)

            mLetterName = Value
        End Set
    End Property

    Public Property LetterDescription() As String
        Get

            Return mLetterDescription
        End Get
        Set(ByVal Value As String)

            mLetterDescription = Value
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

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region "Base Overrides"
    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned first because FieldValues.Load reads the mappings passed to it
        ' from that property.
        Me.FieldMappings = VendorLetterTypeMapping.GetMappings
        FieldValues.Load(FieldMappings)

        Me.mLetterTypeId = ""
        Me.mLetterName = ""
        Me.mLetterDescription = ""
        Me.mIsActive = False
        Me.mCreateUser = ""
        ' Assigning Nothing to a DateTime gives DateTime.MinValue, so an unset date is never null.
        Me.mCreateDate = Nothing
        Me.mModifyUser = ""
        Me.mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Empty override, so this type enforces no validation rules of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
