' Holds one monitor resource record for XML serialization and validation. Each property is a plain
' wrapper over a private field, serialized under the XML element name given in its attribute. The
' base class calls InitObject to attach the field mappings and set defaults, and CheckData
' rebuilds BrokenRules from ResourceTypeId and the field that code requires. MonitorResources is a
' typed indexer over the base collection that copies a positive key into the original key when an
' item is stored.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS

Imports WIC.Common.Mapping


Namespace WIC.Common
'''<summary>
'''This class manages the individual monitor, site, group details.
'''</summary>
<XmlRoot(ElementName := "MonitorResource", Namespace := "")> _
Public Class MonitorResource
    Inherits BusinessObjectWithValidation

#Region "MonitorResource Properties"

    ''' <summary>
    ''' Record key; InitObject sets it to 0, and the collection indexer treats only values above 0
    ''' as a key worth copying into the original key.
    ''' </summary>
    Private mMonitorResourceId As Integer
    <XmlElement(ElementName := "MonitorResourceId", DataType := "int")> _
    Public Property MonitorResourceId() As Integer
        Get
            Return (mMonitorResourceId)
        End Get
        Set(ByVal Value As Integer)
            mMonitorResourceId = Value
        End Set
    End Property

    Private mUserId As String
    <XmlElement(ElementName := "UserId", DataType := "string")> _
    Public Property UserId() As String
        Get
            Return (mUserId)
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    Private mResourceName As String
    <XmlElement(ElementName := "ResourceName", DataType := "string")> _
    Public Property ResourceName() As String
        Get
            Return (mResourceName)
        End Get
        Set(ByVal Value As String)
            mResourceName = Value
        End Set
    End Property

    ''' <summary>
    ''' Type code read by CheckData: only "S", "I" and "G" pass, and each one decides which other
    ''' field must be filled.
    ''' </summary>
    Private mResourceTypeId As String
    <XmlElement(ElementName := "ResourceTypeId", DataType := "string")> _
    Public Property ResourceTypeId() As String
        Get
            Return (mResourceTypeId)
        End Get
        Set(ByVal Value As String)
            mResourceTypeId = Value
        End Set
    End Property

    Private mResourceTypeDescription As String
    <XmlElement(ElementName := "ResourceTypeDescription", DataType := "string")> _
    Public Property ResourceTypeDescription() As String
        Get
            Return (mResourceTypeDescription)
        End Get
        Set(ByVal Value As String)
            mResourceTypeDescription = Value
        End Set
    End Property

    Private mIsActive As Boolean
    <XmlElement(ElementName := "IsActive", DataType := "boolean")> _
    Public Property IsActive() As Boolean
        Get
            Return (mIsActive)
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property

    ''' <summary>
    ''' InitObject starts this at True, so a new object is marked no-delete until a caller clears
    ''' it.
    ''' </summary>
    Private mIsNoDelete As Boolean
    <XmlElement(ElementName := "IsNoDelete", DataType := "boolean")> _
    Public Property IsNoDelete() As Boolean
        Get
            Return (mIsNoDelete)
        End Get
        Set(ByVal Value As Boolean)
            mIsNoDelete = Value
        End Set
    End Property

    Private mCreateUserId As String
    <XmlElement(ElementName := "CreateUserId", DataType := "string")> _
    Public Property CreateUserId() As String
        Get
            Return (mCreateUserId)
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts at Date.MinValue; the DateTime overload of AddParameter adds no parameter for
    ''' MinValue, so an unset date is never sent.
    ''' </summary>
    Private mCreateDate As DateTime
    <XmlElement(ElementName := "CreateDate", DataType := "dateTime")> _
    Public Property CreateDate() As DateTime
        Get
            Return (mCreateDate)
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    <XmlElement(ElementName := "ModifyUserId", DataType := "string")> _
    Public Property ModifyUserId() As String
        Get
            Return (mModifyUserId)
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime
    <XmlElement(ElementName := "ModifyDate", DataType := "dateTime")> _
    Public Property ModifyDate() As DateTime
        Get
            Return (mModifyDate)
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

    ' Constructor.
    Public Sub New()
        MyBase.New()
    End Sub

    ' This routine is called by the parent class to initialize the field values.
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load reads them; swapping these two
        ' lines would load from an unset mapping.
        Me.FieldMappings = Mapping.MonitorResourceMapping.GetMappings
        FieldValues.Load(FieldMappings)

        Me.mMonitorResourceId = 0
        Me.mResourceName = String.Empty
        Me.mUserId = String.Empty
        Me.mResourceTypeId = String.Empty
        Me.mResourceTypeDescription = String.Empty
        ' A new object starts inactive but protected from deletion, with empty strings rather than
        ' Nothing for all text fields.
        Me.mIsActive = False
        Me.mIsNoDelete = True
        Me.mCreateUserId = String.Empty
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Date.MinValue
    End Sub

    ' This routine is called by derrived classes to check the data portion of the business object.
    Public Overrides Sub CheckData()
        ' Clear the broken rules collection.
        Me.BrokenRules.Clear()


        ' An empty or Nothing code also fails here, since VB string comparison treats Nothing as
        ' an empty string; for example "T" adds the type rule and then matches none of the checks
        ' below.
        If Me.ResourceTypeId <> "S" AndAlso Me.ResourceTypeId <> "I" AndAlso Me.ResourceTypeId <> "G" Then
            AddBrokenRule(Me.ResourceManager.GetString("RuleMonitorResourceType"), "ResourceTypeId")
        End If

        If Me.ResourceTypeId = "S" Then
            ' OrElse short-circuits, so Length is never read when UserId is Nothing; both Nothing
            ' and "" add the rule.
            If Me.UserId Is Nothing OrElse Me.UserId.Length = 0 Then
                AddBrokenRule(Me.ResourceManager.GetString("RuleRequiredMonitorResourceUserId"), "UserId")
            End If
        End If

        If Me.ResourceTypeId = "I" Then
            If Me.ResourceName Is Nothing OrElse Me.ResourceName.Length = 0 Then
                ' The same message is keyed to "IndividualName" here and to "GroupName" for type
                ' "G", so the rule key depends on the type code, not on the ResourceName property.
                AddBrokenRule(Me.ResourceManager.GetString("RuleRequiredMonitorResourceName"), "IndividualName")
            End If
        End If

        If Me.ResourceTypeId = "G" Then
            If Me.ResourceName Is Nothing OrElse Me.ResourceName.Length = 0 Then
                AddBrokenRule(Me.ResourceManager.GetString("RuleRequiredMonitorResourceName"), "GroupName")
            End If
        End If

    End Sub

End Class

'''<summary>
'''This clas manges a collection of Monitor objects.
'''</summary>
Public Class MonitorResources
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As MonitorResource
        Get
            ' CType throws InvalidCastException if the base collection holds an object of another
            ' type at this index.
            Return (CType(MyBase.Item(index), MonitorResource))
        End Get
        Set(ByVal Value As MonitorResource)
            ' Must keep the original MonitorResourceId in sync.
            If Value.MonitorResourceId > 0 Then modDBHelper.CopyCurrentKeyToOriginalKey(Value)
            ' The key copy happens before the item is stored; Value must not be Nothing, since its
            ' MonitorResourceId is read first.
            MyBase.Item(index) = (Value)
        End Set
    End Property
End Class
End Namespace
