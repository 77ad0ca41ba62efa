' Holds one security feature record: its numeric id, description, access level description, group
' and group description, plus who created and last modified it and when. The constructor runs
' InitObject. InitObject takes the column mappings from FeatureMapping and loads them into the
' inherited FieldValues collection. It then resets every backing field, so each new instance
' starts with empty strings, a zero id and minimum dates.
Namespace WIC.Security
Public Class Feature
    Inherits DRALENIA.BPDS.BusinessObject


    ''' <summary>
    ''' Backing fields for the public properties. Each property getter and setter reads or writes
    ''' its own field directly, with no checks.
    ''' </summary>
    Private mFeatureId As Integer
    Private mFeatureDescription As String
    Private mAccessLevelDescription As String
    Private mFeatureGroup As String
    Private mFeatureGroupDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property FeatureId() As Int32
        Get
            FeatureId = mFeatureId
        End Get
        Set(ByVal Value As Int32)
            Me.mFeatureId = Value
        End Set
    End Property

    Public Property AccessLevelDescription() As String
        Get
            AccessLevelDescription = mAccessLevelDescription
        End Get
        Set(ByVal Value As String)
            Me.mAccessLevelDescription = Value
        End Set
    End Property

    Public Property FeatureGroup() As String
        Get
            FeatureGroup = mFeatureGroup
        End Get
        Set(ByVal Value As String)
            Me.mFeatureGroup = Value
        End Set
    End Property

    Public Property FeatureDescription() As String
        Get
            FeatureDescription = mFeatureDescription
        End Get
        Set(ByVal Value As String)
            Me.mFeatureDescription = Value
        End Set
    End Property

    Public Property FeatureGroupDescription() As String
        Get
            FeatureGroupDescription = mFeatureGroupDescription
        End Get
        Set(ByVal Value As String)
            Me.mFeatureGroupDescription = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            CreateUserId = mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            CreateDate = mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            ModifyUserId = mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            ModifyDate = mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property

#Region "Public Methods"

    ''' <summary>
    ''' Calls InitObject so the mappings and field values are in place before any property is used.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned first because the next line passes it to FieldValues.Load.
        FieldMappings = WIC.Security.Mapping.FeatureMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' The strings are reset to String.Empty rather than Nothing, so callers can read them
        ' without null checks.
        Me.mFeatureId = 0
        Me.mFeatureDescription = String.Empty
        Me.mAccessLevelDescription = String.Empty
        Me.mFeatureGroup = String.Empty
        Me.mFeatureDescription = String.Empty
        Me.mFeatureGroupDescription = String.Empty

        ' The date fields use Date.MinValue as their starting value, since a Date is a value type
        ' and cannot be Nothing.
        Me.mCreateUserId = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region


End Class
End Namespace
