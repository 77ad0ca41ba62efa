Option Strict Off
Option Explicit On

Partial Public Class dsFoodItemLimits
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FoodItemLimitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodItemLimitsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxFPIIIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxFPIII
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxQtyOnCheckColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxQtyOnCheck
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncrementQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncrementQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RetailPkgQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRetailPkgQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistributionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistribution
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCKey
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As FoodItemLimitsRow
            Get
                Return CType(Me.Rows(index),FoodItemLimitsRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodItemLimitsRow(ByVal row As FoodItemLimitsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodItemLimitsRow(ByVal FoodItemID As Decimal, ByVal WICSTATUS As String, ByVal AGECATEGORYID As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal Multiples As String, ByVal AgeWic As String, ByVal InitialQty As Decimal, ByVal MinQty As Decimal, ByVal MaxQty As Decimal, ByVal MaxRX As Decimal, ByVal MaxFPIII As Decimal, ByVal MaxQtyOnCheck As Decimal, ByVal IncrementQty As Decimal, ByVal RetailPkgQty As Decimal, ByVal Distribution As String, ByVal IsActive As Boolean, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal CKey As String) As FoodItemLimitsRow
            Dim rowFoodItemLimitsRow As FoodItemLimitsRow = CType(Me.NewRow,FoodItemLimitsRow)
            Dim columnValuesArray() As Object = New Object() {FoodItemID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, AgeWic, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, IsActive, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, CKey}
            rowFoodItemLimitsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodItemLimitsRow)
            Return rowFoodItemLimitsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByFoodItemIDWICSTATUSAGECATEGORYIDBREASTFEEDINGAMOUNTMultiples(ByVal FoodItemID As Decimal, ByVal WICSTATUS As String, ByVal AGECATEGORYID As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal Multiples As String) As FoodItemLimitsRow
            Return CType(Me.Rows.Find(New Object() {FoodItemID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples}),FoodItemLimitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodItemLimitsDataTable = CType(MyBase.Clone,FoodItemLimitsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodItemLimitsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFoodItemID = MyBase.Columns("FoodItemID")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnBREASTFEEDINGAMOUNT = MyBase.Columns("BREASTFEEDINGAMOUNT")
            Me.columnMultiples = MyBase.Columns("Multiples")
            Me.columnAgeWic = MyBase.Columns("AgeWic")
            Me.columnInitialQty = MyBase.Columns("InitialQty")
            Me.columnMinQty = MyBase.Columns("MinQty")
            Me.columnMaxQty = MyBase.Columns("MaxQty")
            Me.columnMaxRX = MyBase.Columns("MaxRX")
            Me.columnMaxFPIII = MyBase.Columns("MaxFPIII")
            Me.columnMaxQtyOnCheck = MyBase.Columns("MaxQtyOnCheck")
            Me.columnIncrementQty = MyBase.Columns("IncrementQty")
            Me.columnRetailPkgQty = MyBase.Columns("RetailPkgQty")
            Me.columnDistribution = MyBase.Columns("Distribution")
            Me.columnIsActive = MyBase.Columns("IsActive")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnCKey = MyBase.Columns("CKey")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFoodItemID = New Global.System.Data.DataColumn("FoodItemID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemID)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnAGECATEGORYID = New Global.System.Data.DataColumn("AGECATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGECATEGORYID)
            Me.columnBREASTFEEDINGAMOUNT = New Global.System.Data.DataColumn("BREASTFEEDINGAMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBREASTFEEDINGAMOUNT)
            Me.columnMultiples = New Global.System.Data.DataColumn("Multiples", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiples)
            Me.columnAgeWic = New Global.System.Data.DataColumn("AgeWic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgeWic)
            Me.columnInitialQty = New Global.System.Data.DataColumn("InitialQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialQty)
            Me.columnMinQty = New Global.System.Data.DataColumn("MinQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinQty)
            Me.columnMaxQty = New Global.System.Data.DataColumn("MaxQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxQty)
            Me.columnMaxRX = New Global.System.Data.DataColumn("MaxRX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxRX)
            Me.columnMaxFPIII = New Global.System.Data.DataColumn("MaxFPIII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxFPIII)
            Me.columnMaxQtyOnCheck = New Global.System.Data.DataColumn("MaxQtyOnCheck", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxQtyOnCheck)
            Me.columnIncrementQty = New Global.System.Data.DataColumn("IncrementQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncrementQty)
            Me.columnRetailPkgQty = New Global.System.Data.DataColumn("RetailPkgQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetailPkgQty)
            Me.columnDistribution = New Global.System.Data.DataColumn("Distribution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistribution)
            Me.columnIsActive = New Global.System.Data.DataColumn("IsActive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsActive)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnCKey = New Global.System.Data.DataColumn("CKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCKey)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnFoodItemID, Me.columnWICSTATUS, Me.columnAGECATEGORYID, Me.columnBREASTFEEDINGAMOUNT, Me.columnMultiples}, true))
            Me.columnFoodItemID.AllowDBNull = false
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnBREASTFEEDINGAMOUNT.AllowDBNull = false
            Me.columnBREASTFEEDINGAMOUNT.MaxLength = 1
            Me.columnMultiples.AllowDBNull = false
            Me.columnInitialQty.AllowDBNull = false
            Me.columnMinQty.AllowDBNull = false
            Me.columnMaxQty.AllowDBNull = false
            Me.columnMaxRX.AllowDBNull = false
            Me.columnMaxFPIII.AllowDBNull = false
            Me.columnMaxQtyOnCheck.AllowDBNull = false
            Me.columnIncrementQty.AllowDBNull = false
            Me.columnRetailPkgQty.AllowDBNull = false
            Me.columnDistribution.MaxLength = 1
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodItemLimitsRow() As FoodItemLimitsRow
            Return CType(Me.NewRow,FoodItemLimitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodItemLimitsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodItemLimitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FoodItemLimitsRowChanged(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FoodItemLimitsRowChanging(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FoodItemLimitsRowDeleted(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FoodItemLimitsRowDeleting(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodItemLimitsRow(ByVal row As FoodItemLimitsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodItemLimits = New dsFoodItemLimits()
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
            attribute2.FixedValue = "FoodItemLimitsDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AgeCategoriesDataTable
        Inherits Global.System.Data.TypedTableBase(Of AgeCategoriesRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnIsActive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AgeCategories"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsActive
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As AgeCategoriesRow
            Get
                Return CType(Me.Rows(index),AgeCategoriesRow)
            End Get
        End Property
        
        Public Event AgeCategoriesRowChanging As AgeCategoriesRowChangeEventHandler
        
        Public Event AgeCategoriesRowChanged As AgeCategoriesRowChangeEventHandler
        
        Public Event AgeCategoriesRowDeleting As AgeCategoriesRowChangeEventHandler
        
        Public Event AgeCategoriesRowDeleted As AgeCategoriesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAgeCategoriesRow(ByVal row As AgeCategoriesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAgeCategoriesRow(ByVal ID As String, ByVal Description As String, ByVal IsActive As Boolean) As AgeCategoriesRow
            Dim rowAgeCategoriesRow As AgeCategoriesRow = CType(Me.NewRow,AgeCategoriesRow)
            Dim columnValuesArray() As Object = New Object() {ID, Description, IsActive}
            rowAgeCategoriesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAgeCategoriesRow)
            Return rowAgeCategoriesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As String) As AgeCategoriesRow
            Return CType(Me.Rows.Find(New Object() {ID}),AgeCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AgeCategoriesDataTable = CType(MyBase.Clone,AgeCategoriesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AgeCategoriesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIsActive = MyBase.Columns("IsActive")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIsActive = New Global.System.Data.DataColumn("IsActive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAgeCategoriesRow() As AgeCategoriesRow
            Return CType(Me.NewRow,AgeCategoriesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AgeCategoriesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AgeCategoriesRow)
        End Function
        
    End Class
    
End Class
