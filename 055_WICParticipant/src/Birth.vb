' Signature and SignatureListItem are business objects whose constructors call InitObject.
' InitObject binds the type's field mappings, loads FieldValues from them, and then resets each
' private field to an empty string, zero, Date.MinValue or Nothing. SignatureListItem pairs
' participant text fields with a reference to one Signature, which starts as Nothing until a
' caller assigns it. SignatureListItems and Signatures are collections whose typed Item property
' casts the base collection's elements to these types. Verify is empty in both objects, so neither
' checks any field here.
Imports System
Imports WIC.Participant.Mapping
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess

Public Class Signature
    Inherits DRALENIA.BPDS.BusinessObject


    Private mSignatureId As Int32
    Private mSignedDateTime As Date
    Private mESignature As String
    Private mCreateDate As Date
    Private mCreateUserId As String
    Private mModifyDate As Date
    Private mModifyUserId As String

    Public Sub New()
        ' Because InitObject runs here, a new Signature already has its mappings loaded and its
        ' fields at the defaults set there rather than Nothing.
        InitObject()
    End Sub

    Public Property SignatureId() As Int32
        Get
            Return mSignatureId
        End Get

        Set(ByVal value As Int32)
            mSignatureId = value
        End Set
    End Property

    Public Property SignedDateTime() As Date
        Get
            Return mSignedDateTime
        End Get

        Set(ByVal value As Date)
            mSignedDateTime = value
        End Set
    End Property

    Public Property ESignature() As String
        Get
            Return mESignature
        End Get

        Set(ByVal value As String)
            mESignature = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get

        Set(ByVal value As Date)
            mCreateDate = value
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get

        Set(ByVal value As Date)
            mModifyDate = value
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
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, because Load is handed
        ' FieldMappings and would otherwise receive whatever the property held before.
        FieldMappings = SignatureMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mSignatureId = 0
        ' A Date cannot be Nothing; Nothing converts to Date.MinValue, so comparing any of these
        ' date fields with Nothing is True right after InitObject.
        mSignedDateTime = Date.MinValue
        mESignature = ""
        mCreateDate = Date.MinValue
        mCreateUserId = ""
        mModifyDate = Date.MinValue
        mModifyUserId = ""
    End Sub

    ''' <summary>
    ''' The body is empty, so this type adds no broken rules of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

Public Class SignatureListItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mParticipantName As String
    Private mStateWicId As String
    Private mCertificationId As String

    ''' <summary>
    ''' The setter stores the reference it is given, so changes made through that Signature are seen
    ''' by this list item as well.
    ''' </summary>
    Private mSignature As Signature

    Public Sub New()
        InitObject()
    End Sub

    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get

        Set(ByVal value As String)
            mParticipantName = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get

        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property CertificationId() As String
        Get
            Return mCertificationId
        End Get

        Set(ByVal value As String)
            mCertificationId = value
        End Set
    End Property

    Public Property Signature() As Signature
        Get
            Return mSignature
        End Get

        Set(ByVal value As Signature)
            mSignature = value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        FieldMappings = SignatureListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mParticipantName = ""
        mStateWicId = ""
        mCertificationId = ""
        ' Unlike the string fields, the Signature starts as Nothing, so callers must check it
        ' before reading its members.
        mSignature = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class

Public Class SignatureListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows hides the base Item by name with a typed one. Code that holds the collection as a
    ''' BusinessObjectCollection still reaches the untyped base Item.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Int32) As SignatureListItem
        Get
            ' CType throws InvalidCastException when the element at index is not a
            ' SignatureListItem; a Nothing element comes back as Nothing.
            Return CType(MyBase.Item(index), SignatureListItem)
        End Get
        Set(ByVal value As SignatureListItem)
            MyBase.Item(index) = value
        End Set
    End Property

End Class

Public Class Signatures
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()

        MyBase.New()

    End Sub

    Public Shadows Property Item(ByVal index As Integer) As Signature
        Get
            ' The same cast rule applies here: a non-Signature element throws
            ' InvalidCastException, and Nothing passes through unchanged.
            Return CType(MyBase.Item(index), Signature)
        End Get
        Set(ByVal Value As Signature)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
