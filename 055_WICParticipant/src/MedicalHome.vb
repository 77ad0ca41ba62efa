' Holds one medical home record as a business object: an integer id, a name, and creation and
' modification stamps. Properties read and write their private fields directly. InitObject binds
' the field mappings from MedicalHomeMapping, loads FieldValues from them, and then resets each
' field; Verify is empty, so no validation is done here.
Imports Wic.Common
Imports Wic.Participant.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Constants

Public Class MedicalHome
    Inherits DRALENIA.BPDS.BusinessObject

#Region " -- Constructors --"
    Public Sub New()
        'do nothing
    End Sub
#End Region

#Region "-- Private Fields --"
    ''' <summary>
    ''' Integer key, reset to 0 by InitObject.
    ''' </summary>
    Private mMedicalHomeId As Int32
    Private mName As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region

#Region  "-- Public Properties --"
    Public Property MedicalHomeId() As Int32
        Get
            Return mMedicalHomeId
        End Get
        Set(ByVal Value As Int32)
            mMedicalHomeId = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region "-- Methods --"
    ''' <summary>
    ''' FieldMappings is set before FieldValues.Load because Load receives the mappings just
    ''' assigned.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = MedicalHomeMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        Me.mMedicalHomeId = 0
        ' Text fields start as empty strings, not Nothing, and both dates start at Date.MinValue
        ' because DateTime cannot be Nothing.
        Me.mName = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
        'do nothing
    End Sub
#End Region

End Class
