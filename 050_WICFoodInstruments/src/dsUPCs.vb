' Holds UPC records in a typed DataSet with one table, "dtUPC", whose rows are keyed by the UPCCD
' and STATECD pair. The file also has the typed row class, the row-event argument class and two
' shared GetUPC overloads that copy values between a row and a UPC object. Every construction and
' XML read path ends with InitVars, which points the cached tabledtUPC field and the table's 32
' cached column fields at the columns actually present; SchemaChanged repeats this after a table
' or relation is removed. The table creates its columns in a fixed order that AdddtUPCRow's value
' array depends on, and every typed row accessor reads through the cached columns. The
' schema-provider methods give XML serialization a schema written from a throwaway instance and
' add it to the caller's schema set only when no byte-identical copy is already there.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.IO

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsUPCs"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsUPCs
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the set's "dtUPC" table, which the dtUPC property returns without any
    ''' lookup. InitClass assigns it when the table is created, and InitVars re-reads it by name
    ''' from Tables. It is therefore Nothing whenever Tables holds no table of that name, for
    ''' instance after an incoming schema without one was read or after that table was removed.
    ''' </summary>
    Private tabledtUPC As dtUPCDataTable

    ''' <summary>
    ''' Backing field for the SchemaSerializationMode override. It starts as IncludeSchema, the
    ''' value InitClass also sets. The serialization constructor and ReadXmlSerializable compare the
    ''' incoming payload's mode against IncludeSchema to choose how the schema is rebuilt, and Clone
    ''' copies this field onto the copy by hand.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Copies a row into a new UPC. Nullable string columns arrive as String.Empty and nullable
    ''' decimal columns as 0, because their getters substitute those values for DBNull. A null
    ''' ITEMPRICE therefore reads as a price of 0. The getters for PLUIND, CREATEDTTM, MODIFYDTTM,
    ''' MANUALAUTHORIZATIONFLAG, PRESCRIPTIONREQUIRED and IncludeInInventoryAudit throw
    ''' StrongTypingException on DBNull, so the row must hold values in those columns. APLTypeText
    ''' is not copied in either direction.
    ''' </summary>
    Public Shared Function GetUPC(ByVal R As dsUPCs.dtUPCRow) As UPC
        ' Option Strict Off lets each assignment below convert implicitly between a column's type
        ' and the matching UPC member's type. Where the two types differ, a value that cannot be
        ' converted fails at run time on its own line rather than at compile time.
        Dim O As New UPC
        ' The copy runs top to bottom. The first getter that throws stops it, and the partly
        ' filled UPC is dropped with O, so the caller gets an exception and no object.
        O.UpcCd = R.UPCCD
        O.StateCd = R.STATECD
        O.UpcDescription = R.UPCDESCRIPTION
        O.UnitOfMeasureCd = R.UNITOFMEASURECD
        ' UPCPACKAGESIZEUNITS, QUANTITY, ALLOWABLE, STARTDATE and ENDDATE are required columns
        ' whose getters have no DBNull handling. On a row where one of them is still DBNull, for
        ' example a fresh row from NewdtUPCRow, the copy fails with InvalidCastException on that
        ' line, not with the StrongTypingException that the nullable Boolean and date getters
        ' raise.
        O.UpcPackageSizeUnits = R.UPCPACKAGESIZEUNITS
        O.Quantity = R.QUANTITY
        O.IsAllowable = R.ALLOWABLE
        O.StartDate = R.STARTDATE
        O.EndDate = R.ENDDATE
        O.IsPLU = R.PLUIND
        O.DistributionItemID = R.DISTRIBUTIONITEMID
        O.CreateUserId = R.CREATEUSERID
        O.CreateDate = R.CREATEDTTM
        O.ModifyUserId = R.MODIFYUSERID
        O.ModifyDate = R.MODIFYDTTM
        O.FoodCategory = R.FOODCATEGORYCD
        O.IsIncludeInInventoryAudit = R.IncludeInInventoryAudit
        O.FoodSubcategory = R.FOODSUBCATEGORYCD
        O.BenefitUnit = R.BENEFITUNIT
        O.ItemPrice = R.ITEMPRICE
        O.PriceType = R.PRICETYPE
        O.AcceptOrIdentificationCode = R.CARDACCEPTORIDENTIFICATIONCODE
        O.PurchaseIndicator = R.PURCHASEINDICATOR
        O.UpcLength = R.UPCPLUDATALENGTH
        ' The REBATEITEM getter throws StrongTypingException on DBNull, so the column is tested by
        ' name first. When it is null, IsRebateItem keeps the value a new UPC starts with.
        If Not R("REBATEITEM") Is System.DBNull.Value Then
            O.IsRebateItem = R.REBATEITEM
        End If
        O.ShortDescription = R.SHORTPRODUCTDESCRIPTION
        O.IsManuallyAuthorized = R.MANUALAUTHORIZATIONFLAG
        O.ProductStatus = R.PRODUCTSTATUS
        O.IsPrescriptionRequired = R.PRESCRIPTIONREQUIRED
        O.EbtMarCalculationMethod = R.MARCalcMethod
        O.APLTypes = R.APLTYPES
        Return O
    End Function

    ''' <summary>
    ''' Builds a row from a UPC. The row comes from a new, empty table N and is never added to it,
    ''' so it is returned detached. Rows.Add on another table throws for a row owned by a different
    ''' table. To store the values there, copy its ItemArray into a row created by the target table.
    ''' </summary>
    Public Shared Function GetUPC(ByVal R As UPC) As dsUPCs.dtUPCRow
        ' A new table is built on every call only to supply the columns and their limits, so each
        ' conversion creates all 32 columns and the key constraint. Because this table never holds
        ' other rows, the key constraint has nothing to compare against here. A UPC whose UpcCd
        ' and StateCd repeat an existing row is only detected when its values are added to a table
        ' that already holds that pair.
        Dim N As New dsUPCs.dtUPCDataTable
        ' The row starts with DBNull in every column, because InitClass sets no default values.
        ' Each column then gets the value of its UPC member, except APLTypeText, which is never
        ' assigned below.
        Dim O As dtUPCRow = N.NewdtUPCRow

        ' The MaxLength limits apply on each assignment below, so a UpcCd longer than 20
        ' characters or a StateCd longer than 2 stops the conversion at that line. The throwaway
        ' table and the partly filled row are then discarded.
        O.UPCCD = R.UpcCd
        O.STATECD = R.StateCd
        O.UPCDESCRIPTION = R.UpcDescription
        O.UNITOFMEASURECD = R.UnitOfMeasureCd
        O.UPCPACKAGESIZEUNITS = R.UpcPackageSizeUnits
        O.QUANTITY = R.Quantity
        O.ALLOWABLE = R.IsAllowable
        O.STARTDATE = R.StartDate
        O.ENDDATE = R.EndDate
        O.PLUIND = R.IsPLU
        O.DISTRIBUTIONITEMID = R.DistributionItemID
        O.CREATEUSERID = R.CreateUserId
        O.CREATEDTTM = R.CreateDate
        O.MODIFYUSERID = R.ModifyUserId
        O.MODIFYDTTM = R.ModifyDate
        O.FOODCATEGORYCD = R.FoodCategory
        O.IncludeInInventoryAudit = R.IsIncludeInInventoryAudit
        O.FOODSUBCATEGORYCD = R.FoodSubcategory
        O.BENEFITUNIT = R.BenefitUnit
        ' A UPC price of 0 is stored as 0, never as DBNull. Worked round trip: a row with a null
        ' ITEMPRICE reads as 0 through the first overload, and writing that UPC back through this
        ' overload stores 0, so the null is lost. Nullable string columns behave the same way,
        ' with String.Empty in place of 0.
        O.ITEMPRICE = R.ItemPrice
        O.PRICETYPE = R.PriceType
        O.CARDACCEPTORIDENTIFICATIONCODE = R.AcceptOrIdentificationCode
        O.PURCHASEINDICATOR = R.PurchaseIndicator
        O.UPCPLUDATALENGTH = R.UpcLength
        ' REBATEITEM always receives a value here. A row that held DBNull in that column keeps,
        ' after passing through both overloads, whatever IsRebateItem a new UPC starts with,
        ' stored in the String column through the conversion Option Strict Off allows.
        O.REBATEITEM = R.IsRebateItem
        O.SHORTPRODUCTDESCRIPTION = R.ShortDescription
        O.MANUALAUTHORIZATIONFLAG = R.IsManuallyAuthorized
        O.PRODUCTSTATUS = R.ProductStatus
        O.PRESCRIPTIONREQUIRED = R.IsPrescriptionRequired
        O.MARCalcMethod = R.EbtMarCalculationMethod
        ' APLTypeText is the one column left untouched, so it stays DBNull in the returned row and
        ' reads as String.Empty through its getter.
        O.APLTYPES = R.APLTypes
        Return O
    End Function

    ''' <summary>
    ''' Builds the typed table through InitClass and only then starts watching Tables and Relations
    ''' for removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' InitClass runs between BeginInit and EndInit, the ISupportInitialize pairing that marks
        ' the set as being initialized while its table is added.
        Me.BeginInit()
        ' The handlers are attached after InitClass, so the Tables.Add inside InitClass never
        ' reaches SchemaChanged. That call would ignore an addition anyway.
        Me.InitClass()
        ' Catches table or relation removal so tabledtUPC is re-read instead of pointing at a
        ' table no longer in the set.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The third argument, False, stops the base constructor from building the schema itself.
        ' This constructor then rebuilds it from info in the order below, and it never calls
        ' InitClass, so the typed table and its settings come only from the payload.
        MyBase.New(info, context, False)
        ' Binary payloads already carry the tables, so only tabledtUPC is rebound. InitVars(False)
        ' skips the column rebinding, which the table's serialization constructor does through its
        ' own InitVars.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            ' The binary path attaches the same removal handlers as the other constructors, doing
            ' so before it returns early.
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path carries the schema as a string stored under "XmlSchema".
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With an embedded schema, the typed table is built first and the dataset-level settings
        ' are copied. The rest is then merged with MissingSchemaAction.Add, so any extra tables or
        ' columns in the schema are added rather than dropped. InitVars must follow the Merge so
        ' the cached fields point at the columns the Merge created.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The schema text is parsed from memory into a scratch set, so its table description
            ' and set-level settings can be inspected before anything joins this instance.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A schema without a "dtUPC" table leaves the set without one, and dtUPC then returns
            ' Nothing.
            If (Not (ds.Tables("dtUPC")) Is Nothing) Then
                ' Between this Add and the InitVars call below, the typed table has no columns and
                ' its column fields are unset. Its column properties and the typed row accessors
                ' must not be used in that window.
                MyBase.Tables.Add(New dtUPCDataTable(ds.Tables("dtUPC")))
            End If
            ' Because this constructor never runs InitClass, these copies are the only source of
            ' the set's name, prefix, namespace, locale, case rule and constraint setting on the
            ' XML path. EnforceConstraints follows the payload, not InitClass's True.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The scratch set holds only schema, so the Merge brings over tables and columns but
            ' no rows. The False argument, which chooses whether incoming values overwrite current
            ' ones, has no rows to act on here.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema above is in place.
        Me.GetSerializationData(info, context)
        ' Attaching the handlers last keeps the schema reads and the Merge above, which only add
        ' tables, away from SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' Relations gets the same handler, so removing a relation also re-reads the cached table,
        ' although this set creates no relations of its own.
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(False),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtUPC() As dtUPCDataTable
        Get
            ' Returns the cached field, so the result is only as current as the last InitClass or
            ' InitVars call. Callers on paths that can drop the table must check for Nothing.
            Return Me.tabledtUPC
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(True),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' The mode is held in this class's own field. The serialization constructor and
            ' ReadXmlSerializable learn the incoming mode from DetermineSchemaSerializationMode,
            ' not from this property.
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows the base property only to attach Hidden designer visibility. Callers get the
            ' same MyBase.Tables collection.
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone rebuilds the copy's tables, so InitVars points tabledtUPC and its columns
        ' at the copy's own table. The schema mode lives in a field of this class and is copied
        ' here by hand.
        Dim cln As dsUPCs = CType(MyBase.Clone, dsUPCs)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the Tables collection out of property persistence; InitClass
        ' creates the typed table instead.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' InitClass adds no relations, and returning False keeps the empty Relations collection
        ' out of property persistence as well.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Called when the set is read through IXmlSerializable. DetermineSchemaSerializationMode
        ' decides from the reader's content whether the input carries its own schema, which must
        ' be rebuilt, or relies on the schema already in place.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the current tables so the incoming schema can rebuild them without
            ' clashing with the existing "dtUPC".
            Me.Reset()
            ' A plain DataSet first takes the whole input, so its tables and settings can be
            ' inspected and merged instead of being loaded straight into the typed table.
            Dim NewDataSet As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Unlike the serialization constructor, this path reads schema and data together, so
            ' the Merge below carries rows as well as columns into the rebuilt typed table.
            NewDataSet.ReadXml(reader)
            If (Not (NewDataSet.Tables("dtUPC")) Is Nothing) Then
                ' If the input has no "dtUPC" table, none is added. InitVars then leaves
                ' tabledtUPC as Nothing, and dtUPC returns Nothing until a table of that name is
                ' added and InitVars runs again.
                MyBase.Tables.Add(New dtUPCDataTable(NewDataSet.Tables("dtUPC")))
            End If
            ' The incoming set's name, prefix, namespace, locale, case rule and EnforceConstraints
            ' replace this instance's values. From here on the input's constraint setting, not
            ' InitClass's True, governs rows added later.
            Me.DataSetName = NewDataSet.DataSetName
            Me.Prefix = NewDataSet.Prefix
            Me.Namespace = NewDataSet.Namespace
            Me.Locale = NewDataSet.Locale
            Me.CaseSensitive = NewDataSet.CaseSensitive
            Me.EnforceConstraints = NewDataSet.EnforceConstraints
            ' Merge with MissingSchemaAction.Add keeps any extra columns or tables in the input;
            ' InitVars afterwards rebinds the cached fields.
            Me.Merge(NewDataSet, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Without an embedded schema, the existing typed table's schema is used to read the
            ' data, and InitVars then refreshes the cached fields.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Writes this instance's schema to memory and parses it back as an XmlSchema object. Both
        ' schema-provider methods call it on a throwaway instance, then compare the result with xs
        ' and add it to xs.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' Passing Nothing as the encoding makes the writer use its default UTF-8 encoding, so the
        ' bytes compared in the provider methods are UTF-8 text.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The write left the position at the end, where Read would find nothing, so the stream is
        ' rewound first.
        stream.Position = 0
        ' Read gets no validation callback, so a schema that fails to parse surfaces as an
        ' exception from this call rather than as a warning.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        ' The parameterless form always rebinds the table's columns too. Every caller in this
        ' class uses it, except the binary serialization constructor, which calls InitVars(False).
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The CType needs the table found under "dtUPC" to be a dtUPCDataTable: a plain DataTable
        ' of that name makes this line throw InvalidCastException, while a missing table gives
        ' Nothing.
        Me.tabledtUPC = CType(MyBase.Tables("dtUPC"), dtUPCDataTable)
        If (initTable = True) Then
            If (Not (Me.tabledtUPC) Is Nothing) Then
                Me.tabledtUPC.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        ' These values identify the set in its XML and schema. The schema providers read Namespace
        ' back from a fresh instance, so changing it here changes the namespace that both
        ' GetTypedDataSetSchema and GetTypedTableSchema advertise.
        Me.DataSetName = "dsUPCs"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsUPCs.xsd"
        ' With EnforceConstraints True, the key constraint on UPCCD and STATECD and the
        ' AllowDBNull rules apply as rows are added.
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The table builds all its columns and its key in its own constructor before it joins
        ' Tables. The field is assigned first, so dtUPC works as soon as the set's constructor
        ' returns.
        Me.tabledtUPC = New dtUPCDataTable()
        MyBase.Tables.Add(Me.tabledtUPC)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializedtUPC() As Boolean
        ' Returning False keeps the dtUPC property out of designer persistence, in line with
        ' ShouldSerializeTables.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals are acted on. After one, tabledtUPC is re-read from Tables and becomes
        ' Nothing if "dtUPC" was the table removed. Additions are ignored.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and the serialized schema.
        Dim ds As dsUPCs = New dsUPCs()
        ' The returned complex type is only a wrapper that accepts any element from this set's
        ' namespace. The full typed schema reaches the caller separately, through xs.
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Adds the schema to xs only if no identical one is there. Each schema already in xs under
        ' the same target namespace is written out and compared byte by byte with this one, and an
        ' exact match returns without adding.
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' Both streams are closed in the Finally block, whether the loop returns early on a
            ' match or runs out of candidates.
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 is written once with this set's schema and reused as the reference for every
                ' candidate in the loop.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for every candidate, so it is emptied before each write.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot match, so the byte loop runs only on
                    ' same-length pairs.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Stops at the first differing byte; reaching the end of s1 means every
                        ' byte matched. Example: two 100-byte schemas that differ at index 40 stop
                        ' with Position 41, and 41 is not 100, so the loop moves on to the next
                        ' schema.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            ' A match returns the wrapper type without calling xs.Add, so repeated
                            ' calls for the same schema do not add a second identical copy.
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when no identical schema was found, including when xs holds none for this
        ' namespace.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature for the table's four typed row events. Each passes the table as sender and a
    ''' dtUPCRowChangeEvent that carries the row, already cast, and the row action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Delegate Sub dtUPCRowChangeEventHandler(ByVal sender As Object, ByVal e As dtUPCRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtUPCDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtUPCRow)

        ''' <summary>
        ''' The 32 cached column fields below are assigned by InitClass as the columns are created
        ''' and re-read by name in InitVars. Every column property and every typed row accessor
        ''' reads through them, so they must be rebound whenever the columns are replaced.
        ''' </summary>
        Private columnUPCCD As Global.System.Data.DataColumn

        Private columnSTATECD As Global.System.Data.DataColumn

        Private columnUPCDESCRIPTION As Global.System.Data.DataColumn

        Private columnUNITOFMEASURECD As Global.System.Data.DataColumn

        Private columnUPCPACKAGESIZEUNITS As Global.System.Data.DataColumn

        Private columnQUANTITY As Global.System.Data.DataColumn

        Private columnALLOWABLE As Global.System.Data.DataColumn

        Private columnSTARTDATE As Global.System.Data.DataColumn

        Private columnENDDATE As Global.System.Data.DataColumn

        Private columnPLUIND As Global.System.Data.DataColumn

        Private columnCREATEUSERID As Global.System.Data.DataColumn

        Private columnCREATEDTTM As Global.System.Data.DataColumn

        Private columnMODIFYUSERID As Global.System.Data.DataColumn

        Private columnMODIFYDTTM As Global.System.Data.DataColumn

        Private columnDISTRIBUTIONITEMID As Global.System.Data.DataColumn

        Private columnFOODCATEGORYCD As Global.System.Data.DataColumn

        Private columnFOODSUBCATEGORYCD As Global.System.Data.DataColumn

        Private columnBENEFITUNIT As Global.System.Data.DataColumn

        Private columnITEMPRICE As Global.System.Data.DataColumn

        Private columnPRICETYPE As Global.System.Data.DataColumn

        Private columnCARDACCEPTORIDENTIFICATIONCODE As Global.System.Data.DataColumn

        Private columnPURCHASEINDICATOR As Global.System.Data.DataColumn

        Private columnUPCPLUDATALENGTH As Global.System.Data.DataColumn

        Private columnREBATEITEM As Global.System.Data.DataColumn

        Private columnSHORTPRODUCTDESCRIPTION As Global.System.Data.DataColumn

        Private columnPRODUCTSTATUS As Global.System.Data.DataColumn

        Private columnPRESCRIPTIONREQUIRED As Global.System.Data.DataColumn

        Private columnMANUALAUTHORIZATIONFLAG As Global.System.Data.DataColumn

        Private columnIncludeInInventoryAudit As Global.System.Data.DataColumn

        Private columnMARCalcMethod As Global.System.Data.DataColumn

        Private columnAPLTYPES As Global.System.Data.DataColumn

        Private columnAPLTypeText As Global.System.Data.DataColumn

        Private Sub dtUPCDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.STATECDColumn.ColumnName) Then
            End If

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' The fixed name "dtUPC" is the key used by the set's InitVars, the XML read paths and
            ' the schema-driven constructor. A table under any other name is never bound to
            ' tabledtUPC.
            Me.TableName = "dtUPC"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            ' The name is taken from the source table, which the callers find under "dtUPC", so
            ' the set's InitVars can look this table up after the Merge.
            Me.TableName = table.TableName
            ' Only settings that differ from the source table's dataset are copied, so values the
            ' source inherited keep following this table's own dataset. No columns are created
            ' here; they arrive with the Merge that follows this constructor.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their string form, so two CultureInfo objects for the
            ' same culture count as equal and the table keeps following its dataset's locale.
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
            ' Columns come back with the serialized data, so only the cached column fields are
            ' rebound.
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' These read-only properties return the cached DataColumn objects. They are Nothing until
        ''' InitClass or InitVars has run, for instance just after the dtUPCDataTable(DataTable)
        ''' constructor, before the Merge.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UPCCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCCD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property STATECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATECD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UPCDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCDESCRIPTION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UNITOFMEASURECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNITOFMEASURECD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UPCPACKAGESIZEUNITSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCPACKAGESIZEUNITS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property QUANTITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQUANTITY
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ALLOWABLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALLOWABLE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property STARTDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTARTDATE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ENDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnENDDATE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PLUINDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPLUIND
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property DISTRIBUTIONITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMID
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FOODCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODCATEGORYCD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FOODSUBCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODSUBCATEGORYCD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property BENEFITUNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBENEFITUNIT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ITEMPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnITEMPRICE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PRICETYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRICETYPE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CARDACCEPTORIDENTIFICATIONCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCARDACCEPTORIDENTIFICATIONCODE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PURCHASEINDICATORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPURCHASEINDICATOR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UPCPLUDATALENGTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCPLUDATALENGTH
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property REBATEITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREBATEITEM
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property SHORTPRODUCTDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHORTPRODUCTDESCRIPTION
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PRODUCTSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRODUCTSTATUS
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PRESCRIPTIONREQUIREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRESCRIPTIONREQUIRED
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MANUALAUTHORIZATIONFLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMANUALAUTHORIZATIONFLAG
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property IncludeInInventoryAuditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncludeInInventoryAudit
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property MARCalcMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARCalcMethod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property APLTYPESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPLTYPES
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property APLTypeTextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPLTypeText
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(False)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until AcceptChanges runs.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtUPCRow
            Get
                ' Indexes Rows directly, so an index outside 0 to Count minus 1 throws
                ' IndexOutOfRangeException. A Deleted row is still returned, but reading its
                ' current values through the typed accessors then throws
                ' DeletedRowInaccessibleException.
                Return CType(Me.Rows(index), dtUPCRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of RowChanging, RowChanged, RowDeleting and RowDeleted. Handlers
        ''' receive the row already cast to dtUPCRow, together with the same DataRowAction the base
        ''' event carried.
        ''' </summary>
        Public Event dtUPCRowChanging As dtUPCRowChangeEventHandler

        Public Event dtUPCRowChanged As dtUPCRowChangeEventHandler

        Public Event dtUPCRowDeleting As dtUPCRowChangeEventHandler

        Public Event dtUPCRowDeleted As dtUPCRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AdddtUPCRow(ByVal row As dtUPCRow)
            ' Adding runs the table's checks. While constraints are enforced, a row whose required
            ' columns, UPCCD through ENDDATE, still hold DBNull throws NoNullAllowedException, and
            ' a repeated key pair throws ConstraintException; either way the row is not added.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AdddtUPCRow(ByVal UPCCD As String, ByVal STATECD As String, ByVal UPCDESCRIPTION As String, ByVal UNITOFMEASURECD As String, ByVal UPCPACKAGESIZEUNITS As Decimal, ByVal QUANTITY As Decimal, ByVal ALLOWABLE As Boolean, ByVal STARTDATE As Date, ByVal ENDDATE As Date, ByVal PLUIND As Boolean, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal DISTRIBUTIONITEMID As Decimal, ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String, ByVal BENEFITUNIT As String, ByVal ITEMPRICE As Decimal, ByVal PRICETYPE As String, ByVal CARDACCEPTORIDENTIFICATIONCODE As String, ByVal PURCHASEINDICATOR As Decimal, ByVal UPCPLUDATALENGTH As String, ByVal REBATEITEM As String, ByVal SHORTPRODUCTDESCRIPTION As String, ByVal PRODUCTSTATUS As String, ByVal PRESCRIPTIONREQUIRED As Boolean, ByVal MANUALAUTHORIZATIONFLAG As Boolean, ByVal IncludeInInventoryAudit As Boolean, ByVal MARCalcMethod As String, ByVal APLTYPES As String, ByVal APLTypeText As String) As dtUPCRow
            ' NewRow goes through NewRowFromBuilder, which creates a dtUPCRow, so this cast holds.
            Dim rowdtUPCRow As dtUPCRow = CType(Me.NewRow, dtUPCRow)
            ' Values are matched to columns by position. This array must follow the column order
            ' set in InitClass, so adding, removing or reordering a column means changing both
            ' places.
            Dim columnValuesArray() As Object = New Object() {UPCCD, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, UPCPACKAGESIZEUNITS, QUANTITY, ALLOWABLE, STARTDATE, ENDDATE, PLUIND, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, DISTRIBUTIONITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD, BENEFITUNIT, ITEMPRICE, PRICETYPE, CARDACCEPTORIDENTIFICATIONCODE, PURCHASEINDICATOR, UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION, PRODUCTSTATUS, PRESCRIPTIONREQUIRED, MANUALAUTHORIZATIONFLAG, IncludeInInventoryAudit, MARCalcMethod, APLTYPES, APLTypeText}
            ' The array has 32 entries, one per column. ItemArray throws for an array longer than
            ' the column count, while a shorter one would leave the trailing columns untouched, so
            ' a missed entry would silently leave APLTypeText or its neighbours at DBNull.
            rowdtUPCRow.ItemArray = columnValuesArray
            ' The row is added only after all values are in place, so the key and null checks see
            ' the complete row. A duplicate pair or a missing required value throws here, and
            ' nothing is returned.
            Me.Rows.Add(rowdtUPCRow)
            Return rowdtUPCRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByUPCCDSTATECD(ByVal UPCCD As String, ByVal STATECD As String) As dtUPCRow
            ' Key values go in primary-key order, UPCCD then STATECD. Returns Nothing when no row
            ' matches.
            Return CType(Me.Rows.Find(New Object() {UPCCD, STATECD}), dtUPCRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtUPCDataTable = CType(MyBase.Clone, dtUPCDataTable)
            ' The base Clone creates the copy through CreateInstance; InitVars points the column
            ' fields at the copy's columns instead of leaving them unset.
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Must return the typed table so base operations such as Clone produce a
            ' dtUPCDataTable.
            Return New dtUPCDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Columns are looked up by name. A name with no column leaves its field Nothing, and
            ' the row accessors for it then fail.
            Me.columnUPCCD = MyBase.Columns("UPCCD")
            ' The name indexer falls back to a case-insensitive match when no column has the exact
            ' spelling, so a schema that writes a name in a different case still binds its field.
            Me.columnSTATECD = MyBase.Columns("STATECD")
            Me.columnUPCDESCRIPTION = MyBase.Columns("UPCDESCRIPTION")
            Me.columnUNITOFMEASURECD = MyBase.Columns("UNITOFMEASURECD")
            Me.columnUPCPACKAGESIZEUNITS = MyBase.Columns("UPCPACKAGESIZEUNITS")
            Me.columnQUANTITY = MyBase.Columns("QUANTITY")
            Me.columnALLOWABLE = MyBase.Columns("ALLOWABLE")
            Me.columnSTARTDATE = MyBase.Columns("STARTDATE")
            Me.columnENDDATE = MyBase.Columns("ENDDATE")
            Me.columnPLUIND = MyBase.Columns("PLUIND")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnDISTRIBUTIONITEMID = MyBase.Columns("DISTRIBUTIONITEMID")
            Me.columnFOODCATEGORYCD = MyBase.Columns("FOODCATEGORYCD")
            Me.columnFOODSUBCATEGORYCD = MyBase.Columns("FOODSUBCATEGORYCD")
            Me.columnBENEFITUNIT = MyBase.Columns("BENEFITUNIT")
            Me.columnITEMPRICE = MyBase.Columns("ITEMPRICE")
            Me.columnPRICETYPE = MyBase.Columns("PRICETYPE")
            Me.columnCARDACCEPTORIDENTIFICATIONCODE = MyBase.Columns("CARDACCEPTORIDENTIFICATIONCODE")
            Me.columnPURCHASEINDICATOR = MyBase.Columns("PURCHASEINDICATOR")
            Me.columnUPCPLUDATALENGTH = MyBase.Columns("UPCPLUDATALENGTH")
            Me.columnREBATEITEM = MyBase.Columns("REBATEITEM")
            Me.columnSHORTPRODUCTDESCRIPTION = MyBase.Columns("SHORTPRODUCTDESCRIPTION")
            Me.columnPRODUCTSTATUS = MyBase.Columns("PRODUCTSTATUS")
            Me.columnPRESCRIPTIONREQUIRED = MyBase.Columns("PRESCRIPTIONREQUIRED")
            Me.columnMANUALAUTHORIZATIONFLAG = MyBase.Columns("MANUALAUTHORIZATIONFLAG")
            Me.columnIncludeInInventoryAudit = MyBase.Columns("IncludeInInventoryAudit")
            Me.columnMARCalcMethod = MyBase.Columns("MARCalcMethod")
            Me.columnAPLTYPES = MyBase.Columns("APLTYPES")
            ' Unlike InitClass, this creates no columns and adds no constraints. It only rebinds
            ' fields to columns that another step, such as a Merge, XML read or deserialization,
            ' has already created.
            Me.columnAPLTypeText = MyBase.Columns("APLTypeText")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' Creation order fixes column positions, which the value array in AdddtUPCRow relies
            ' on.
            Me.columnUPCCD = New Global.System.Data.DataColumn("UPCCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCD)
            Me.columnSTATECD = New Global.System.Data.DataColumn("STATECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATECD)
            Me.columnUPCDESCRIPTION = New Global.System.Data.DataColumn("UPCDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCDESCRIPTION)
            Me.columnUNITOFMEASURECD = New Global.System.Data.DataColumn("UNITOFMEASURECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNITOFMEASURECD)
            Me.columnUPCPACKAGESIZEUNITS = New Global.System.Data.DataColumn("UPCPACKAGESIZEUNITS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCPACKAGESIZEUNITS)
            Me.columnQUANTITY = New Global.System.Data.DataColumn("QUANTITY", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQUANTITY)
            Me.columnALLOWABLE = New Global.System.Data.DataColumn("ALLOWABLE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALLOWABLE)
            Me.columnSTARTDATE = New Global.System.Data.DataColumn("STARTDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTARTDATE)
            Me.columnENDDATE = New Global.System.Data.DataColumn("ENDDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENDDATE)
            Me.columnPLUIND = New Global.System.Data.DataColumn("PLUIND", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPLUIND)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnDISTRIBUTIONITEMID = New Global.System.Data.DataColumn("DISTRIBUTIONITEMID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMID)
            Me.columnFOODCATEGORYCD = New Global.System.Data.DataColumn("FOODCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODCATEGORYCD)
            Me.columnFOODSUBCATEGORYCD = New Global.System.Data.DataColumn("FOODSUBCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODSUBCATEGORYCD)
            Me.columnBENEFITUNIT = New Global.System.Data.DataColumn("BENEFITUNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBENEFITUNIT)
            Me.columnITEMPRICE = New Global.System.Data.DataColumn("ITEMPRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnITEMPRICE)
            Me.columnPRICETYPE = New Global.System.Data.DataColumn("PRICETYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRICETYPE)
            Me.columnCARDACCEPTORIDENTIFICATIONCODE = New Global.System.Data.DataColumn("CARDACCEPTORIDENTIFICATIONCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARDACCEPTORIDENTIFICATIONCODE)
            Me.columnPURCHASEINDICATOR = New Global.System.Data.DataColumn("PURCHASEINDICATOR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPURCHASEINDICATOR)
            Me.columnUPCPLUDATALENGTH = New Global.System.Data.DataColumn("UPCPLUDATALENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCPLUDATALENGTH)
            ' REBATEITEM holds a String. The GetUPC overloads move it to and from the UPC's
            ' IsRebateItem member using whatever implicit conversion Option Strict Off allows.
            Me.columnREBATEITEM = New Global.System.Data.DataColumn("REBATEITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREBATEITEM)
            Me.columnSHORTPRODUCTDESCRIPTION = New Global.System.Data.DataColumn("SHORTPRODUCTDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHORTPRODUCTDESCRIPTION)
            Me.columnPRODUCTSTATUS = New Global.System.Data.DataColumn("PRODUCTSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRODUCTSTATUS)
            Me.columnPRESCRIPTIONREQUIRED = New Global.System.Data.DataColumn("PRESCRIPTIONREQUIRED", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRESCRIPTIONREQUIRED)
            Me.columnMANUALAUTHORIZATIONFLAG = New Global.System.Data.DataColumn("MANUALAUTHORIZATIONFLAG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMANUALAUTHORIZATIONFLAG)
            Me.columnIncludeInInventoryAudit = New Global.System.Data.DataColumn("IncludeInInventoryAudit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeInInventoryAudit)
            Me.columnMARCalcMethod = New Global.System.Data.DataColumn("MARCalcMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMARCalcMethod)
            Me.columnAPLTYPES = New Global.System.Data.DataColumn("APLTYPES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPLTYPES)
            Me.columnAPLTypeText = New Global.System.Data.DataColumn("APLTypeText", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPLTypeText)
            ' UPCCD plus STATECD form the primary key (last argument True), which
            ' FindByUPCCDSTATECD searches. Adding a second row with the same pair throws
            ' ConstraintException while constraints are enforced. For example, ("123", "AB") and
            ' ("123", "CD") may coexist, but two ("123", "AB") rows may not.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUPCCD, Me.columnSTATECD}, True))
            Me.columnUPCCD.AllowDBNull = False
            ' MaxLength is checked when a value is set. A 21-character UPCCD throws
            ' ArgumentException rather than being truncated, and the same holds for the limits
            ' below, e.g. a 3-character STATECD or a 25-character SHORTPRODUCTDESCRIPTION.
            Me.columnUPCCD.MaxLength = 20
            Me.columnSTATECD.AllowDBNull = False
            Me.columnSTATECD.MaxLength = 2
            Me.columnUPCDESCRIPTION.AllowDBNull = False
            Me.columnUPCDESCRIPTION.MaxLength = 50
            Me.columnUNITOFMEASURECD.AllowDBNull = False
            Me.columnUNITOFMEASURECD.MaxLength = 6
            ' The required decimal, Boolean and date columns have no default value either, so a
            ' row from NewdtUPCRow must have each of them assigned before it can be added.
            Me.columnUPCPACKAGESIZEUNITS.AllowDBNull = False
            Me.columnQUANTITY.AllowDBNull = False
            Me.columnALLOWABLE.AllowDBNull = False
            Me.columnSTARTDATE.AllowDBNull = False
            Me.columnENDDATE.AllowDBNull = False
            ' From here on every column allows DBNull, and only lengths are limited. UPCCD through
            ' ENDDATE are the only required columns, and REBATEITEM, APLTYPES and APLTypeText are
            ' strings with no length limit at all.
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
            Me.columnFOODCATEGORYCD.MaxLength = 2
            Me.columnFOODSUBCATEGORYCD.MaxLength = 3
            Me.columnBENEFITUNIT.MaxLength = 50
            Me.columnPRICETYPE.MaxLength = 2
            Me.columnCARDACCEPTORIDENTIFICATIONCODE.MaxLength = 15
            Me.columnUPCPLUDATALENGTH.MaxLength = 2
            Me.columnSHORTPRODUCTDESCRIPTION.MaxLength = 24
            Me.columnPRODUCTSTATUS.MaxLength = 1
            Me.columnMARCalcMethod.MaxLength = 1
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewdtUPCRow() As dtUPCRow
            ' The new row is detached and holds DBNull in every column until values are set. It
            ' belongs to this table, so it can be passed to AdddtUPCRow once its required columns
            ' are filled.
            Return CType(Me.NewRow, dtUPCRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Makes the table create dtUPCRow instances, which Item and the CType casts in this
            ' class depend on.
            Return New dtUPCRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base typed-table machinery which row class this table produces, matching
            ' what NewRowFromBuilder creates.
            Return GetType(dtUPCRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event fires first. The typed event is raised only when a handler is
            ' attached, carrying the same row and action.
            MyBase.OnRowChanged(e)
            If (Not (Me.dtUPCRowChangedEvent) Is Nothing) Then
                RaiseEvent dtUPCRowChanged(Me, New dtUPCRowChangeEvent(CType(e.Row, dtUPCRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtUPCRowChangingEvent) Is Nothing) Then
                RaiseEvent dtUPCRowChanging(Me, New dtUPCRowChangeEvent(CType(e.Row, dtUPCRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time the Deleted event fires, the row's current values can no longer be read,
            ' so handlers of dtUPCRowDeleted must ask for the Original version. The Deleting event
            ' still sees the current values.
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtUPCRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtUPCRowDeleted(Me, New dtUPCRowChangeEvent(CType(e.Row, dtUPCRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtUPCRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtUPCRowDeleting(Me, New dtUPCRowChangeEvent(CType(e.Row, dtUPCRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemovedtUPCRow(ByVal row As dtUPCRow)
            ' Rows.Remove takes the row out entirely; unlike Delete, it leaves no Deleted row for
            ' a later update to act on.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Builds the schema type for the table alone, yet the schema it registers in xs is the
            ' whole dataset's, written from a throwaway dsUPCs that holds this table.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsUPCs = New dsUPCs()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The table type allows zero or more elements from the XML Schema namespace, then
            ' exactly one diffgram element (MaxOccurs defaults to 1). Lax processing validates
            ' only elements whose schema is known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded occurrence count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' Fixed attributes tie the type to this dataset's namespace and to the dtUPCDataTable
            ' type name.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtUPCDataTable"
            type.Attributes.Add(attribute2)
            ' The sequence is attached once both wildcards are in it. The same wrapper type object
            ' is returned whether or not xs gains a schema below.
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same duplicate check as GetTypedDataSetSchema: an identical schema already in xs
            ' returns without adding.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when xs holds no identical schema. What is added is the full dataset schema,
            ' the same one GetTypedDataSetSchema would add, so either provider's later call finds
            ' it and skips adding another copy.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class dtUPCRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Set once in the constructor from the row's Table. A DataRow stays tied to the table that
        ''' built it, so this reference cannot point at another table later.
        ''' </summary>
        Private tabledtUPC As dtUPCDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Every typed accessor below reads its column through this cached table reference.
            Me.tabledtUPC = CType(Me.Table, dtUPCDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UPCCD() As String
            Get
                ' Required columns have no DBNull handling. On a new row before a value is set,
                ' the column holds DBNull and the cast throws InvalidCastException.
                Return CType(Me(Me.tabledtUPC.UPCCDColumn), String)
            End Get
            Set(ByVal value As String)
                ' The value goes through the DataRow indexer, so the column's MaxLength and the
                ' row events apply. On an attached row, a change that makes the key pair repeat
                ' another row's pair throws ConstraintException while constraints are enforced.
                Me(Me.tabledtUPC.UPCCDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property STATECD() As String
            Get
                Return CType(Me(Me.tabledtUPC.STATECDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.STATECDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UPCDESCRIPTION() As String
            Get
                Return CType(Me(Me.tabledtUPC.UPCDESCRIPTIONColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.UPCDESCRIPTIONColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UNITOFMEASURECD() As String
            Get
                Return CType(Me(Me.tabledtUPC.UNITOFMEASURECDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.UNITOFMEASURECDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UPCPACKAGESIZEUNITS() As Decimal
            Get
                Return CType(Me(Me.tabledtUPC.UPCPACKAGESIZEUNITSColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtUPC.UPCPACKAGESIZEUNITSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property QUANTITY() As Decimal
            Get
                Return CType(Me(Me.tabledtUPC.QUANTITYColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtUPC.QUANTITYColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ALLOWABLE() As Boolean
            Get
                Return CType(Me(Me.tabledtUPC.ALLOWABLEColumn), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtUPC.ALLOWABLEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property STARTDATE() As Date
            Get
                Return CType(Me(Me.tabledtUPC.STARTDATEColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtUPC.STARTDATEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ENDDATE() As Date
            Get
                Return CType(Me(Me.tabledtUPC.ENDDATEColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtUPC.ENDDATEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PLUIND() As Boolean
            Get
                ' DBNull is reported as StrongTypingException here, so call IsPLUINDNull first
                ' when the column may be empty.
                Try
                    Return CType(Me(Me.tabledtUPC.PLUINDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PLUIND' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtUPC.PLUINDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CREATEUSERID() As String
            Get
                ' DBNull reads as String.Empty, so a null and an empty value cannot be told apart
                ' through this property.
                If Me.IsCREATEUSERIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.CREATEUSERIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.CREATEUSERIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CREATEDTTM() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtUPC.CREATEDTTMColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtUPC.CREATEDTTMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MODIFYUSERID() As String
            Get
                If Me.IsMODIFYUSERIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.MODIFYUSERIDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.MODIFYUSERIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MODIFYDTTM() As Date
            Get
                Try
                    Return CType(Me(Me.tabledtUPC.MODIFYDTTMColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tabledtUPC.MODIFYDTTMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DISTRIBUTIONITEMID() As Decimal
            Get
                If Me.IsDISTRIBUTIONITEMIDNull Then
                    ' DBNull reads as 0, the same as a stored zero.
                    Return CType(0, Decimal)
                Else
                    Return CType(Me(Me.tabledtUPC.DISTRIBUTIONITEMIDColumn), Decimal)
                End If
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtUPC.DISTRIBUTIONITEMIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FOODCATEGORYCD() As String
            Get
                If Me.IsFOODCATEGORYCDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.FOODCATEGORYCDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.FOODCATEGORYCDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FOODSUBCATEGORYCD() As String
            Get
                If Me.IsFOODSUBCATEGORYCDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.FOODSUBCATEGORYCDColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.FOODSUBCATEGORYCDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BENEFITUNIT() As String
            Get
                If Me.IsBENEFITUNITNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.BENEFITUNITColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.BENEFITUNITColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ITEMPRICE() As Decimal
            Get
                If Me.IsITEMPRICENull Then
                    ' As with DISTRIBUTIONITEMID, a null price reads as 0. Only IsITEMPRICENull
                    ' tells a missing price apart from a stored price of zero.
                    Return CType(0, Decimal)
                Else
                    Return CType(Me(Me.tabledtUPC.ITEMPRICEColumn), Decimal)
                End If
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtUPC.ITEMPRICEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PRICETYPE() As String
            Get
                If Me.IsPRICETYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.PRICETYPEColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.PRICETYPEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CARDACCEPTORIDENTIFICATIONCODE() As String
            Get
                If Me.IsCARDACCEPTORIDENTIFICATIONCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.CARDACCEPTORIDENTIFICATIONCODEColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.CARDACCEPTORIDENTIFICATIONCODEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PURCHASEINDICATOR() As Decimal
            Get
                If Me.IsPURCHASEINDICATORNull Then
                    Return CType(0, Decimal)
                Else
                    Return CType(Me(Me.tabledtUPC.PURCHASEINDICATORColumn), Decimal)
                End If
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tabledtUPC.PURCHASEINDICATORColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UPCPLUDATALENGTH() As String
            Get
                If Me.IsUPCPLUDATALENGTHNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.UPCPLUDATALENGTHColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.UPCPLUDATALENGTHColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property REBATEITEM() As String
            Get
                ' This string column is the one GetUPC guards before reading. DBNull throws here,
                ' so test IsREBATEITEMNull first.
                Try
                    Return CType(Me(Me.tabledtUPC.REBATEITEMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REBATEITEM' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.REBATEITEMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SHORTPRODUCTDESCRIPTION() As String
            Get
                If Me.IsSHORTPRODUCTDESCRIPTIONNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.SHORTPRODUCTDESCRIPTIONColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.SHORTPRODUCTDESCRIPTIONColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PRODUCTSTATUS() As String
            Get
                If Me.IsPRODUCTSTATUSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.PRODUCTSTATUSColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.PRODUCTSTATUSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PRESCRIPTIONREQUIRED() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabledtUPC.PRESCRIPTIONREQUIREDColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRESCRIPTIONREQUIRED' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtUPC.PRESCRIPTIONREQUIREDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MANUALAUTHORIZATIONFLAG() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabledtUPC.MANUALAUTHORIZATIONFLAGColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MANUALAUTHORIZATIONFLAG' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtUPC.MANUALAUTHORIZATIONFLAGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IncludeInInventoryAudit() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabledtUPC.IncludeInInventoryAuditColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncludeInInventoryAudit' in table 'dtUPC' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabledtUPC.IncludeInInventoryAuditColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property MARCalcMethod() As String
            Get
                If Me.IsMARCalcMethodNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.MARCalcMethodColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.MARCalcMethodColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property APLTYPES() As String
            Get
                If Me.IsAPLTYPESNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.APLTYPESColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.APLTYPESColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property APLTypeText() As String
            Get
                If Me.IsAPLTypeTextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabledtUPC.APLTypeTextColumn), String)
                End If
            End Get
            Set(ByVal value As String)
                Me(Me.tabledtUPC.APLTypeTextColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPLUINDNull() As Boolean
            ' Tests the row's default version, so it reports True on a new row until PLUIND is
            ' assigned and throws DeletedRowInaccessibleException on a Deleted row.
            Return Me.IsNull(Me.tabledtUPC.PLUINDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPLUINDNull()
            ' The typed setters take typed values and cannot store DBNull; these Set...Null
            ' methods are the way to clear a column.
            Me(Me.tabledtUPC.PLUINDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.CREATEUSERIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tabledtUPC.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.CREATEDTTMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tabledtUPC.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.MODIFYUSERIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tabledtUPC.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.MODIFYDTTMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tabledtUPC.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDISTRIBUTIONITEMIDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.DISTRIBUTIONITEMIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDISTRIBUTIONITEMIDNull()
            Me(Me.tabledtUPC.DISTRIBUTIONITEMIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFOODCATEGORYCDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.FOODCATEGORYCDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFOODCATEGORYCDNull()
            Me(Me.tabledtUPC.FOODCATEGORYCDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFOODSUBCATEGORYCDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.FOODSUBCATEGORYCDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFOODSUBCATEGORYCDNull()
            Me(Me.tabledtUPC.FOODSUBCATEGORYCDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBENEFITUNITNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.BENEFITUNITColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBENEFITUNITNull()
            Me(Me.tabledtUPC.BENEFITUNITColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsITEMPRICENull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.ITEMPRICEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetITEMPRICENull()
            Me(Me.tabledtUPC.ITEMPRICEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPRICETYPENull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.PRICETYPEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPRICETYPENull()
            Me(Me.tabledtUPC.PRICETYPEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCARDACCEPTORIDENTIFICATIONCODENull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.CARDACCEPTORIDENTIFICATIONCODEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCARDACCEPTORIDENTIFICATIONCODENull()
            Me(Me.tabledtUPC.CARDACCEPTORIDENTIFICATIONCODEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPURCHASEINDICATORNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.PURCHASEINDICATORColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPURCHASEINDICATORNull()
            Me(Me.tabledtUPC.PURCHASEINDICATORColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUPCPLUDATALENGTHNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.UPCPLUDATALENGTHColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUPCPLUDATALENGTHNull()
            Me(Me.tabledtUPC.UPCPLUDATALENGTHColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsREBATEITEMNull() As Boolean
            ' GetUPC makes the same test through the untyped indexer R("REBATEITEM"), which finds
            ' the column by name instead of through this cached field.
            Return Me.IsNull(Me.tabledtUPC.REBATEITEMColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetREBATEITEMNull()
            Me(Me.tabledtUPC.REBATEITEMColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSHORTPRODUCTDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.SHORTPRODUCTDESCRIPTIONColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSHORTPRODUCTDESCRIPTIONNull()
            Me(Me.tabledtUPC.SHORTPRODUCTDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPRODUCTSTATUSNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.PRODUCTSTATUSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPRODUCTSTATUSNull()
            Me(Me.tabledtUPC.PRODUCTSTATUSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPRESCRIPTIONREQUIREDNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.PRESCRIPTIONREQUIREDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPRESCRIPTIONREQUIREDNull()
            Me(Me.tabledtUPC.PRESCRIPTIONREQUIREDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMANUALAUTHORIZATIONFLAGNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.MANUALAUTHORIZATIONFLAGColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMANUALAUTHORIZATIONFLAGNull()
            Me(Me.tabledtUPC.MANUALAUTHORIZATIONFLAGColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIncludeInInventoryAuditNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.IncludeInInventoryAuditColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIncludeInInventoryAuditNull()
            Me(Me.tabledtUPC.IncludeInInventoryAuditColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMARCalcMethodNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.MARCalcMethodColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMARCalcMethodNull()
            Me(Me.tabledtUPC.MARCalcMethodColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAPLTYPESNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.APLTYPESColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAPLTYPESNull()
            Me(Me.tabledtUPC.APLTYPESColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAPLTypeTextNull() As Boolean
            Return Me.IsNull(Me.tabledtUPC.APLTypeTextColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAPLTypeTextNull()
            Me(Me.tabledtUPC.APLTypeTextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class dtUPCRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Captured once in the constructor and exposed read-only. The table's OnRow overrides
        ''' create a new instance for each event they raise.
        ''' </summary>
        Private eventRow As dtUPCRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As dtUPCRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            ' Only references are stored, so Row is the same instance the table holds, and a
            ' handler's changes through it change the table's row.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As dtUPCRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' The action of the base event that was wrapped, such as Add, Change, Delete or
                ' Commit, so one handler can tell apart the kinds of change it is told about.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
