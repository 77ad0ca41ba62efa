Option Strict Off
Option Explicit On

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.Xml.Serialization.XmlRootAttribute("dsOnlineProfile"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class dsOnlineProfile
    Inherits Global.System.Data.DataSet
    
    Private tableOnlineProfile As OnlineProfileDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("OnlineProfile")) Is Nothing) Then
                MyBase.Tables.Add(New OnlineProfileDataTable(ds.Tables("OnlineProfile")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property OnlineProfile() As OnlineProfileDataTable
        Get
            Return Me.tableOnlineProfile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsOnlineProfile = CType(MyBase.Clone,dsOnlineProfile)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("OnlineProfile")) Is Nothing) Then
                MyBase.Tables.Add(New OnlineProfileDataTable(ds.Tables("OnlineProfile")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableOnlineProfile = CType(MyBase.Tables("OnlineProfile"),OnlineProfileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOnlineProfile) Is Nothing) Then
                Me.tableOnlineProfile.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsOnlineProfile"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsOnlineProfile.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableOnlineProfile = New OnlineProfileDataTable()
        MyBase.Tables.Add(Me.tableOnlineProfile)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeOnlineProfile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsOnlineProfile = New dsOnlineProfile()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    Public Delegate Sub OnlineProfileRowChangeEventHandler(ByVal sender As Object, ByVal e As OnlineProfileRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class OnlineProfileDataTable
        Inherits Global.System.Data.TypedTableBase(Of OnlineProfileRow)
        
        Private columnOnlineProfileID As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnVendorID As Global.System.Data.DataColumn
        
        Private columnOldVendorID As Global.System.Data.DataColumn
        
        Private columnVendorName As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnTelephone As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnLocked As Global.System.Data.DataColumn
        
        Private columnExpirationDate As Global.System.Data.DataColumn
        
        Private columnSecurityQuestionID1 As Global.System.Data.DataColumn
        
        Private columnSecurityAnswer1 As Global.System.Data.DataColumn
        
        Private columnSecurityQuestionID2 As Global.System.Data.DataColumn
        
        Private columnSecurityAnswer2 As Global.System.Data.DataColumn
        
        Private columnSecurityQuestionID3 As Global.System.Data.DataColumn
        
        Private columnSecurityAnswer3 As Global.System.Data.DataColumn
        
        Private columnLastLoginAttempt As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
            Me.TableName = "OnlineProfile"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OnlineProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnlineProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VendorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OldVendorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOldVendorID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VendorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LockedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocked
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ExpirationDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpirationDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityQuestionID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityQuestionID1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityAnswer1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityAnswer1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityQuestionID2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityQuestionID2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityAnswer2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityAnswer2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityQuestionID3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityQuestionID3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SecurityAnswer3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecurityAnswer3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property LastLoginAttemptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastLoginAttempt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As OnlineProfileRow
            Get
                Return CType(Me.Rows(index),OnlineProfileRow)
            End Get
        End Property
        
        Public Event OnlineProfileRowChanging As OnlineProfileRowChangeEventHandler
        
        Public Event OnlineProfileRowChanged As OnlineProfileRowChangeEventHandler
        
        Public Event OnlineProfileRowDeleting As OnlineProfileRowChangeEventHandler
        
        Public Event OnlineProfileRowDeleted As OnlineProfileRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddOnlineProfileRow(ByVal row As OnlineProfileRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddOnlineProfileRow( _
                    ByVal OnlineProfileID As Integer,  _
                    ByVal UserName As String,  _
                    ByVal Password As String,  _
                    ByVal VendorID As String,  _
                    ByVal OldVendorID As String,  _
                    ByVal VendorName As String,  _
                    ByVal FirstName As String,  _
                    ByVal LastName As String,  _
                    ByVal Telephone As String,  _
                    ByVal Email As String,  _
                    ByVal Active As String,  _
                    ByVal Locked As String,  _
                    ByVal ExpirationDate As Date,  _
                    ByVal SecurityQuestionID1 As String,  _
                    ByVal SecurityAnswer1 As String,  _
                    ByVal SecurityQuestionID2 As String,  _
                    ByVal SecurityAnswer2 As String,  _
                    ByVal SecurityQuestionID3 As String,  _
                    ByVal SecurityAnswer3 As String,  _
                    ByVal LastLoginAttempt As Date) As OnlineProfileRow
            Dim rowOnlineProfileRow As OnlineProfileRow = CType(Me.NewRow,OnlineProfileRow)
            Dim columnValuesArray() As Object = New Object() {OnlineProfileID, UserName, Password, VendorID, OldVendorID, VendorName, FirstName, LastName, Telephone, Email, Active, Locked, ExpirationDate, SecurityQuestionID1, SecurityAnswer1, SecurityQuestionID2, SecurityAnswer2, SecurityQuestionID3, SecurityAnswer3, LastLoginAttempt}
            rowOnlineProfileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOnlineProfileRow)
            Return rowOnlineProfileRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OnlineProfileDataTable = CType(MyBase.Clone,OnlineProfileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OnlineProfileDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnOnlineProfileID = MyBase.Columns("OnlineProfileID")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnVendorID = MyBase.Columns("VendorID")
            Me.columnOldVendorID = MyBase.Columns("OldVendorID")
            Me.columnVendorName = MyBase.Columns("VendorName")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnLocked = MyBase.Columns("Locked")
            Me.columnExpirationDate = MyBase.Columns("ExpirationDate")
            Me.columnSecurityQuestionID1 = MyBase.Columns("SecurityQuestionID1")
            Me.columnSecurityAnswer1 = MyBase.Columns("SecurityAnswer1")
            Me.columnSecurityQuestionID2 = MyBase.Columns("SecurityQuestionID2")
            Me.columnSecurityAnswer2 = MyBase.Columns("SecurityAnswer2")
            Me.columnSecurityQuestionID3 = MyBase.Columns("SecurityQuestionID3")
            Me.columnSecurityAnswer3 = MyBase.Columns("SecurityAnswer3")
            Me.columnLastLoginAttempt = MyBase.Columns("LastLoginAttempt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnOnlineProfileID = New Global.System.Data.DataColumn("OnlineProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnlineProfileID)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnVendorID = New Global.System.Data.DataColumn("VendorID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorID)
            Me.columnOldVendorID = New Global.System.Data.DataColumn("OldVendorID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOldVendorID)
            Me.columnVendorName = New Global.System.Data.DataColumn("VendorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorName)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnLocked = New Global.System.Data.DataColumn("Locked", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocked)
            Me.columnExpirationDate = New Global.System.Data.DataColumn("ExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpirationDate)
            Me.columnSecurityQuestionID1 = New Global.System.Data.DataColumn("SecurityQuestionID1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityQuestionID1)
            Me.columnSecurityAnswer1 = New Global.System.Data.DataColumn("SecurityAnswer1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityAnswer1)
            Me.columnSecurityQuestionID2 = New Global.System.Data.DataColumn("SecurityQuestionID2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityQuestionID2)
            Me.columnSecurityAnswer2 = New Global.System.Data.DataColumn("SecurityAnswer2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityAnswer2)
            Me.columnSecurityQuestionID3 = New Global.System.Data.DataColumn("SecurityQuestionID3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityQuestionID3)
            Me.columnSecurityAnswer3 = New Global.System.Data.DataColumn("SecurityAnswer3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSecurityAnswer3)
            Me.columnLastLoginAttempt = New Global.System.Data.DataColumn("LastLoginAttempt", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastLoginAttempt)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnOnlineProfileID}, false))
            Me.columnOnlineProfileID.AllowDBNull = false
            Me.columnOnlineProfileID.Unique = true
            Me.columnUserName.AllowDBNull = false
            Me.columnPassword.MaxLength = 100
            Me.columnVendorID.AllowDBNull = false
            Me.columnVendorID.MaxLength = 6
            Me.columnOldVendorID.MaxLength = 6
            Me.columnVendorName.MaxLength = 50
            Me.columnFirstName.MaxLength = 20
            Me.columnLastName.MaxLength = 25
            Me.columnTelephone.MaxLength = 12
            Me.columnEmail.MaxLength = 100
            Me.columnActive.AllowDBNull = false
            Me.columnActive.MaxLength = 1
            Me.columnLocked.AllowDBNull = false
            Me.columnSecurityQuestionID1.MaxLength = 10
            Me.columnSecurityAnswer1.MaxLength = 100
            Me.columnSecurityQuestionID2.MaxLength = 10
            Me.columnSecurityAnswer2.MaxLength = 100
            Me.columnSecurityQuestionID3.MaxLength = 10
            Me.columnSecurityAnswer3.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewOnlineProfileRow() As OnlineProfileRow
            Return CType(Me.NewRow,OnlineProfileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OnlineProfileRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OnlineProfileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OnlineProfileRowChangedEvent) Is Nothing) Then
                RaiseEvent OnlineProfileRowChanged(Me, New OnlineProfileRowChangeEvent(CType(e.Row,OnlineProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OnlineProfileRowChangingEvent) Is Nothing) Then
                RaiseEvent OnlineProfileRowChanging(Me, New OnlineProfileRowChangeEvent(CType(e.Row,OnlineProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OnlineProfileRowDeletedEvent) Is Nothing) Then
                RaiseEvent OnlineProfileRowDeleted(Me, New OnlineProfileRowChangeEvent(CType(e.Row,OnlineProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OnlineProfileRowDeletingEvent) Is Nothing) Then
                RaiseEvent OnlineProfileRowDeleting(Me, New OnlineProfileRowChangeEvent(CType(e.Row,OnlineProfileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveOnlineProfileRow(ByVal row As OnlineProfileRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsOnlineProfile = New dsOnlineProfile()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "OnlineProfileDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class OnlineProfileRow
        Inherits Global.System.Data.DataRow
        
        Private tableOnlineProfile As OnlineProfileDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOnlineProfile = CType(Me.Table,OnlineProfileDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OnlineProfileID() As Integer
            Get
                Return CType(Me(Me.tableOnlineProfile.OnlineProfileIDColumn),Integer)
            End Get
            Set
                Me(Me.tableOnlineProfile.OnlineProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableOnlineProfile.UserNameColumn),String)
            End Get
            Set
                Me(Me.tableOnlineProfile.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Password() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VendorID() As String
            Get
                Return CType(Me(Me.tableOnlineProfile.VendorIDColumn),String)
            End Get
            Set
                Me(Me.tableOnlineProfile.VendorIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OldVendorID() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.OldVendorIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OldVendorID' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.OldVendorIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VendorName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.VendorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorName' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.VendorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.FirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstName' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.LastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastName' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Telephone() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.TelephoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telephone' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Active() As String
            Get
                Return CType(Me(Me.tableOnlineProfile.ActiveColumn),String)
            End Get
            Set
                Me(Me.tableOnlineProfile.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Locked() As String
            Get
                Return CType(Me(Me.tableOnlineProfile.LockedColumn),String)
            End Get
            Set
                Me(Me.tableOnlineProfile.LockedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ExpirationDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.ExpirationDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpirationDate' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.ExpirationDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityQuestionID1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityQuestionID1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityQuestionID1' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityQuestionID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityAnswer1() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityAnswer1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityAnswer1' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityAnswer1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityQuestionID2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityQuestionID2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityQuestionID2' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityQuestionID2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityAnswer2() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityAnswer2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityAnswer2' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityAnswer2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityQuestionID3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityQuestionID3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityQuestionID3' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityQuestionID3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SecurityAnswer3() As String
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.SecurityAnswer3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SecurityAnswer3' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.SecurityAnswer3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LastLoginAttempt() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOnlineProfile.LastLoginAttemptColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastLoginAttempt' in table 'OnlineProfile' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOnlineProfile.LastLoginAttemptColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.PasswordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPasswordNull()
            Me(Me.tableOnlineProfile.PasswordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOldVendorIDNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.OldVendorIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOldVendorIDNull()
            Me(Me.tableOnlineProfile.OldVendorIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVendorNameNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.VendorNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVendorNameNull()
            Me(Me.tableOnlineProfile.VendorNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFirstNameNull()
            Me(Me.tableOnlineProfile.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastNameNull()
            Me(Me.tableOnlineProfile.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.TelephoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTelephoneNull()
            Me(Me.tableOnlineProfile.TelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEmailNull()
            Me(Me.tableOnlineProfile.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsExpirationDateNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.ExpirationDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetExpirationDateNull()
            Me(Me.tableOnlineProfile.ExpirationDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityQuestionID1Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityQuestionID1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityQuestionID1Null()
            Me(Me.tableOnlineProfile.SecurityQuestionID1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityAnswer1Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityAnswer1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityAnswer1Null()
            Me(Me.tableOnlineProfile.SecurityAnswer1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityQuestionID2Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityQuestionID2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityQuestionID2Null()
            Me(Me.tableOnlineProfile.SecurityQuestionID2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityAnswer2Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityAnswer2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityAnswer2Null()
            Me(Me.tableOnlineProfile.SecurityAnswer2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityQuestionID3Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityQuestionID3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityQuestionID3Null()
            Me(Me.tableOnlineProfile.SecurityQuestionID3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSecurityAnswer3Null() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.SecurityAnswer3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSecurityAnswer3Null()
            Me(Me.tableOnlineProfile.SecurityAnswer3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLastLoginAttemptNull() As Boolean
            Return Me.IsNull(Me.tableOnlineProfile.LastLoginAttemptColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLastLoginAttemptNull()
            Me(Me.tableOnlineProfile.LastLoginAttemptColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class OnlineProfileRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OnlineProfileRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As OnlineProfileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As OnlineProfileRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
