' Holds one reference dictionary category: its name, description, a state-defined flag, a value
' type and length, and create/modify user and time stamps. Each value sits behind a plain
' read/write property. InitObject loads mappings from RefDictionaryCategoryMapping and resets all
' nine fields, but the constructor does not call it. A plain New therefore leaves strings Nothing,
' the flag False, the length 0 and the times DateTime.MinValue.
Imports DRALENIA.BPDS.Base
Public Class RefDictionaryCategory
    Inherits DRALENIA.BPDS.BusinessObject
#Region "Private Variables"

    Private mCategory As String
    Private mDescription As String
    Private mStateDefined As Boolean
    Private mValueType As String
    ''' <summary>
    ''' An Integer with no range check on its setter; it reads 0 after InitObject.
    ''' </summary>
    Private mValueLength As Integer
    Private mCreateUserId As String
    Private mCreateDateTime As DateTime
    Private mModifyUserId As String
    Private mModifyDateTime As DateTime

#End Region

#Region "Public Properties"

    Public Property Category() As String
        Get
            Return mCategory
        End Get
        Set(ByVal value As String)
            mCategory = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    Public Property StateDefined() As Boolean
        Get
            Return mStateDefined
        End Get
        Set(ByVal value As Boolean)
            mStateDefined = value
        End Set
    End Property

    Public Property ValueType() As String
        Get
            Return mValueType
        End Get
        Set(ByVal value As String)
            mValueType = value
        End Set
    End Property

    Public Property ValueLength() As Integer
        Get
            Return mValueLength
        End Get
        Set(ByVal value As Integer)
            mValueLength = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDateTime() As DateTime
        Get
            Return mCreateDateTime
        End Get
        Set(ByVal value As DateTime)
            mCreateDateTime = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDateTime() As DateTime
        Get
            Return mModifyDateTime
        End Get
        Set(ByVal value As DateTime)
            mModifyDateTime = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Empty; InitObject is not run here, so construction alone does not assign FieldMappings.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Assigns FieldMappings first because FieldValues.Load reads them, then clears the fields to
    ''' empty, False, 0 or Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.RefDictionaryCategoryMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mCategory = ""
        mDescription = ""
        mStateDefined = False
        mValueType = ""
        mValueLength = 0
        mCreateUserId = ""
        mCreateDateTime = Nothing
        mModifyUserId = ""
        mModifyDateTime = Nothing
    End Sub

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Empty override of the base Verify; no field is validated.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class
