Option Strict Off
Option Explicit On

Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FIID_ItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FIID_ItemsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFIID_ItemsRow(ByVal row As FIID_ItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFIID_ItemsRow(ByVal DetailItemId As String, ByVal FoodInstrumentId As String, ByVal FoodCategoryCd As String, ByVal FoodSubcategoryCd As String, ByVal DistributionItemId As String, ByVal ItemQuantity As String, ByVal TransactionTypeID As String, ByVal CreateUserId As String, ByVal CreateDtTm As String, ByVal ModifyUserId As String, ByVal ModifyDtTm As String, ByVal HouseholdChangeEbtId As String, ByVal FoodInstrumentSetId As String, ByVal EbtIssuanceNbr As String) As FIID_ItemsRow
            Dim rowFIID_ItemsRow As FIID_ItemsRow = CType(Me.NewRow,FIID_ItemsRow)
            Dim columnValuesArray() As Object = New Object() {DetailItemId, FoodInstrumentId, FoodCategoryCd, FoodSubcategoryCd, DistributionItemId, ItemQuantity, TransactionTypeID, CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm, HouseholdChangeEbtId, FoodInstrumentSetId, EbtIssuanceNbr}
            rowFIID_ItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFIID_ItemsRow)
            Return rowFIID_ItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FIID_ItemsDataTable = CType(MyBase.Clone,FIID_ItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FIID_ItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDetailItemId = MyBase.Columns("DetailItemId")
            Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
            Me.columnFoodCategoryCd = MyBase.Columns("FoodCategoryCd")
            Me.columnFoodSubcategoryCd = MyBase.Columns("FoodSubcategoryCd")
            Me.columnDistributionItemId = MyBase.Columns("DistributionItemId")
            Me.columnItemQuantity = MyBase.Columns("ItemQuantity")
            Me.columnTransactionTypeID = MyBase.Columns("TransactionTypeID")
            Me.columnCreateUserId = MyBase.Columns("CreateUserId")
            Me.columnCreateDtTm = MyBase.Columns("CreateDtTm")
            Me.columnModifyUserId = MyBase.Columns("ModifyUserId")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnHouseholdChangeEbtId = MyBase.Columns("HouseholdChangeEbtId")
            Me.columnFoodInstrumentSetId = MyBase.Columns("FoodInstrumentSetId")
            Me.columnEbtIssuanceNbr = MyBase.Columns("EbtIssuanceNbr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDetailItemId = New Global.System.Data.DataColumn("DetailItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetailItemId)
            Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentId)
            Me.columnFoodCategoryCd = New Global.System.Data.DataColumn("FoodCategoryCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodCategoryCd)
            Me.columnFoodSubcategoryCd = New Global.System.Data.DataColumn("FoodSubcategoryCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodSubcategoryCd)
            Me.columnDistributionItemId = New Global.System.Data.DataColumn("DistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemId)
            Me.columnItemQuantity = New Global.System.Data.DataColumn("ItemQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemQuantity)
            Me.columnTransactionTypeID = New Global.System.Data.DataColumn("TransactionTypeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTypeID)
            Me.columnCreateUserId = New Global.System.Data.DataColumn("CreateUserId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserId)
            Me.columnCreateDtTm = New Global.System.Data.DataColumn("CreateDtTm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDtTm)
            Me.columnModifyUserId = New Global.System.Data.DataColumn("ModifyUserId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyUserId)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnHouseholdChangeEbtId = New Global.System.Data.DataColumn("HouseholdChangeEbtId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdChangeEbtId)
            Me.columnFoodInstrumentSetId = New Global.System.Data.DataColumn("FoodInstrumentSetId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentSetId)
            Me.columnEbtIssuanceNbr = New Global.System.Data.DataColumn("EbtIssuanceNbr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEbtIssuanceNbr)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFIID_ItemsRow() As FIID_ItemsRow
            Return CType(Me.NewRow,FIID_ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FIID_ItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FIID_ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FIID_ItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent FIID_ItemsRowChanged(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FIID_ItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent FIID_ItemsRowChanging(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FIID_ItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent FIID_ItemsRowDeleted(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FIID_ItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent FIID_ItemsRowDeleting(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFIID_ItemsRow(ByVal row As FIID_ItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance()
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
            attribute2.FixedValue = "FIID_ItemsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CurrentVoidDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurrentVoidRow)
        
        Private columnPK_VoidCategory As Global.System.Data.DataColumn
        
        Private columnPK_VoidSubCategory As Global.System.Data.DataColumn
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnSubCategory As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnVoidUOM As Global.System.Data.DataColumn
        
        Private columnVoidDistributionItemId As Global.System.Data.DataColumn
        
        Private columnFoodSetId As Global.System.Data.DataColumn
        
        Private columnEbtIssuanceNbr As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CurrentVoid"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PK_VoidCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPK_VoidCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PK_VoidSubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPK_VoidSubCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidUOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidUOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoidDistributionItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoidDistributionItemId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodSetIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodSetId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EbtIssuanceNbrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEbtIssuanceNbr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurrentVoidRow
            Get
                Return CType(Me.Rows(index),CurrentVoidRow)
            End Get
        End Property
        
        Public Event CurrentVoidRowChanging As CurrentVoidRowChangeEventHandler
        
        Public Event CurrentVoidRowChanged As CurrentVoidRowChangeEventHandler
        
        Public Event CurrentVoidRowDeleting As CurrentVoidRowChangeEventHandler
        
        Public Event CurrentVoidRowDeleted As CurrentVoidRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCurrentVoidRow(ByVal row As CurrentVoidRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCurrentVoidRow(ByVal PK_VoidCategory As String, ByVal PK_VoidSubCategory As String, ByVal Category As String, ByVal SubCategory As String, ByVal Quantity As String, ByVal VoidUOM As String, ByVal VoidDistributionItemId As String, ByVal FoodSetId As String, ByVal EbtIssuanceNbr As String, ByVal FoodInstrumentId As String) As CurrentVoidRow
            Dim rowCurrentVoidRow As CurrentVoidRow = CType(Me.NewRow,CurrentVoidRow)
            Dim columnValuesArray() As Object = New Object() {PK_VoidCategory, PK_VoidSubCategory, Category, SubCategory, Quantity, VoidUOM, VoidDistributionItemId, FoodSetId, EbtIssuanceNbr, FoodInstrumentId}
            rowCurrentVoidRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCurrentVoidRow)
            Return rowCurrentVoidRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CurrentVoidDataTable = CType(MyBase.Clone,CurrentVoidDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CurrentVoidDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPK_VoidCategory = MyBase.Columns("PK_VoidCategory")
            Me.columnPK_VoidSubCategory = MyBase.Columns("PK_VoidSubCategory")
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnSubCategory = MyBase.Columns("SubCategory")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnVoidUOM = MyBase.Columns("VoidUOM")
            Me.columnVoidDistributionItemId = MyBase.Columns("VoidDistributionItemId")
            Me.columnFoodSetId = MyBase.Columns("FoodSetId")
            Me.columnEbtIssuanceNbr = MyBase.Columns("EbtIssuanceNbr")
            Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPK_VoidCategory = New Global.System.Data.DataColumn("PK_VoidCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPK_VoidCategory)
            Me.columnPK_VoidSubCategory = New Global.System.Data.DataColumn("PK_VoidSubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPK_VoidSubCategory)
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnSubCategory = New Global.System.Data.DataColumn("SubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubCategory)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnVoidUOM = New Global.System.Data.DataColumn("VoidUOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidUOM)
            Me.columnVoidDistributionItemId = New Global.System.Data.DataColumn("VoidDistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoidDistributionItemId)
            Me.columnFoodSetId = New Global.System.Data.DataColumn("FoodSetId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodSetId)
            Me.columnEbtIssuanceNbr = New Global.System.Data.DataColumn("EbtIssuanceNbr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEbtIssuanceNbr)
            Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentId)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCurrentVoidRow() As CurrentVoidRow
            Return CType(Me.NewRow,CurrentVoidRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CurrentVoidRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CurrentVoidRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CurrentVoidRowChangedEvent) Is Nothing) Then
                RaiseEvent CurrentVoidRowChanged(Me, New CurrentVoidRowChangeEvent(CType(e.Row,CurrentVoidRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CurrentVoidRowChangingEvent) Is Nothing) Then
                RaiseEvent CurrentVoidRowChanging(Me, New CurrentVoidRowChangeEvent(CType(e.Row,CurrentVoidRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CurrentVoidRowDeletedEvent) Is Nothing) Then
                RaiseEvent CurrentVoidRowDeleted(Me, New CurrentVoidRowChangeEvent(CType(e.Row,CurrentVoidRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CurrentVoidRowDeletingEvent) Is Nothing) Then
                RaiseEvent CurrentVoidRowDeleting(Me, New CurrentVoidRowChangeEvent(CType(e.Row,CurrentVoidRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCurrentVoidRow(ByVal row As CurrentVoidRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
