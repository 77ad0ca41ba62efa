Option Strict Off
Option Explicit On

Partial Public Class dsBASEFOODCATEGORYLIMITS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BASEFOODCATEGORYLIMITSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BASEFOODCATEGORYLIMITSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByWICSTATUSMultiplesBREASTFEEDINGAMOUNTBASEFOODCATEGORYIDAGECATEGORYIDAgeWic(ByVal WICSTATUS As String, ByVal Multiples As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal BASEFOODCATEGORYID As String, ByVal AGECATEGORYID As String, ByVal AgeWic As String) As BASEFOODCATEGORYLIMITSRow
            Return CType(Me.Rows.Find(New Object() {WICSTATUS, Multiples, BREASTFEEDINGAMOUNT, BASEFOODCATEGORYID, AGECATEGORYID, AgeWic}),BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BASEFOODCATEGORYLIMITSDataTable = CType(MyBase.Clone,BASEFOODCATEGORYLIMITSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BASEFOODCATEGORYLIMITSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnBASEFOODCATEGORYID = MyBase.Columns("BASEFOODCATEGORYID")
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
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnC2Key = MyBase.Columns("C2Key")
            Me.columnIsActive = MyBase.Columns("IsActive")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnAGECATEGORYID = New Global.System.Data.DataColumn("AGECATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGECATEGORYID)
            Me.columnBASEFOODCATEGORYID = New Global.System.Data.DataColumn("BASEFOODCATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASEFOODCATEGORYID)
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
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnC2Key = New Global.System.Data.DataColumn("C2Key", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC2Key)
            Me.columnIsActive = New Global.System.Data.DataColumn("IsActive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnWICSTATUS, Me.columnMultiples, Me.columnBREASTFEEDINGAMOUNT, Me.columnBASEFOODCATEGORYID, Me.columnAGECATEGORYID, Me.columnAgeWic}, true))
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnBASEFOODCATEGORYID.AllowDBNull = false
            Me.columnBASEFOODCATEGORYID.MaxLength = 1
            Me.columnBREASTFEEDINGAMOUNT.AllowDBNull = false
            Me.columnBREASTFEEDINGAMOUNT.MaxLength = 1
            Me.columnMultiples.AllowDBNull = false
            Me.columnAgeWic.AllowDBNull = false
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
            Me.columnIsActive.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBASEFOODCATEGORYLIMITSRow() As BASEFOODCATEGORYLIMITSRow
            Return CType(Me.NewRow,BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BASEFOODCATEGORYLIMITSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowChanged(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowChanging(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowDeleted(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowDeleting(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBASEFOODCATEGORYLIMITSRow(ByVal row As BASEFOODCATEGORYLIMITSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBASEFOODCATEGORYLIMITS = New dsBASEFOODCATEGORYLIMITS()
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
            attribute2.FixedValue = "BASEFOODCATEGORYLIMITSDataTable"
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
    Partial Public Class DistributionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of DistributionsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Distributions"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DistributionsRow
            Get
                Return CType(Me.Rows(index),DistributionsRow)
            End Get
        End Property
        
        Public Event DistributionsRowChanging As DistributionsRowChangeEventHandler
        
        Public Event DistributionsRowChanged As DistributionsRowChangeEventHandler
        
        Public Event DistributionsRowDeleting As DistributionsRowChangeEventHandler
        
        Public Event DistributionsRowDeleted As DistributionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDistributionsRow(ByVal row As DistributionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDistributionsRow(ByVal ID As String, ByVal Description As String) As DistributionsRow
            Dim rowDistributionsRow As DistributionsRow = CType(Me.NewRow,DistributionsRow)
            Dim columnValuesArray() As Object = New Object() {ID, Description}
            rowDistributionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDistributionsRow)
            Return rowDistributionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As String) As DistributionsRow
            Return CType(Me.Rows.Find(New Object() {ID}),DistributionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DistributionsDataTable = CType(MyBase.Clone,DistributionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DistributionsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescription = MyBase.Columns("Description")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDistributionsRow() As DistributionsRow
            Return CType(Me.NewRow,DistributionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DistributionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DistributionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DistributionsRowChanged(Me, New DistributionsRowChangeEvent(CType(e.Row,DistributionsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DistributionsRowChanging(Me, New DistributionsRowChangeEvent(CType(e.Row,DistributionsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DistributionsRowDeleted(Me, New DistributionsRowChangeEvent(CType(e.Row,DistributionsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DistributionsRowDeleting(Me, New DistributionsRowChangeEvent(CType(e.Row,DistributionsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDistributionsRow(ByVal row As DistributionsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
