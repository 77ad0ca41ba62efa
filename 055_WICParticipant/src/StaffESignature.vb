' StaffESignature ties a staff id and an integer certification id to a signature string, with
' create and modify user and date fields, and StaffESignatures is its typed collection. The
' constructor calls InitObject, which binds StaffESignatureMapping, loads FieldValues from it, and
' then sets each field to an empty string, zero or Date.MinValue. Verify is empty, so no field is
' required.
Imports System
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class StaffESignature
    Inherits DRALENIA.BPDS.BusinessObject

    Private mStaffID As String
    ''' <summary>
    ''' The certification id is an Int32 here, whereas SignatureListItem keeps its certification id
    ''' as a String.
    ''' </summary>
    Private mCertificationId As Int32
    ''' <summary>
    ''' The signature text is exposed through the CSignature property; like all setters here, it
    ''' stores the value as given, without trimming or checks.
    ''' </summary>
    Private mCSignature As String
    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Sub New()
        InitObject()
    End Sub

    Public Property StaffID() As String
        Get
            Return mStaffID
        End Get
        Set(ByVal value As String)
            mStaffID = value
        End Set
    End Property

    Public Property CertificationID() As Int32
        Get
            Return mCertificationId
        End Get
        Set(ByVal value As Int32)
            mCertificationId = value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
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

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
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

    Public Property CSignature() As String
        Get
            Return mCSignature
        End Get
        Set(ByVal value As String)
            mCSignature = value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load because Load receives FieldMappings.
        FieldMappings = StaffESignatureMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mCertificationId = 0
        mStaffID = ""
        mCSignature = ""
        ' String.Empty and "" are the same value, so every string field starts empty, not Nothing,
        ' once InitObject has run.
        mCreateUserID = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class

Public Class StaffESignatures
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Unlike SmokingAmountItems, this Item is not marked Default. CType throws
    ''' InvalidCastException for an element that is not a StaffESignature.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Int32) As StaffESignature
        Get
            Return CType(MyBase.Item(index), StaffESignature)
        End Get
        Set(ByVal value As StaffESignature)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
