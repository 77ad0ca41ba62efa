Option Strict Off
Option Explicit On

Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class CurrentIssuanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurrentIssuanceRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DirectShipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirectShip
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurrentIssuanceRow
            Get
                Return CType(Me.Rows(index),CurrentIssuanceRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCurrentIssuanceRow(ByVal row As CurrentIssuanceRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCurrentIssuanceRow( _
                    ByVal PK_Category As String,  _
                    ByVal PK_SubCategory As String,  _
                    ByVal Food As String,  _
                    ByVal Issued As String,  _
                    ByVal Remaining As String,  _
                    ByVal Returned As String,  _
                    ByVal UOM As String,  _
                    ByVal NumParticipants As String,  _
                    ByVal DistributionItemId As String,  _
                    ByVal InitialQuantity As String,  _
                    ByVal DirectShip As Boolean) As CurrentIssuanceRow
            Dim rowCurrentIssuanceRow As CurrentIssuanceRow = CType(Me.NewRow,CurrentIssuanceRow)
            Dim columnValuesArray() As Object = New Object() {PK_Category, PK_SubCategory, Food, Issued, Remaining, Returned, UOM, NumParticipants, DistributionItemId, InitialQuantity, DirectShip}
            rowCurrentIssuanceRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCurrentIssuanceRow)
            Return rowCurrentIssuanceRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPK_CategoryPK_SubCategoryDirectShip(ByVal PK_Category As String, ByVal PK_SubCategory As String, ByVal DirectShip As Boolean) As CurrentIssuanceRow
            Return CType(Me.Rows.Find(New Object() {PK_Category, PK_SubCategory, DirectShip}),CurrentIssuanceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CurrentIssuanceDataTable = CType(MyBase.Clone,CurrentIssuanceDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CurrentIssuanceDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPK_Category = MyBase.Columns("PK_Category")
            Me.columnPK_SubCategory = MyBase.Columns("PK_SubCategory")
            Me.columnFood = MyBase.Columns("Food")
            Me.columnIssued = MyBase.Columns("Issued")
            Me.columnRemaining = MyBase.Columns("Remaining")
            Me.columnReturned = MyBase.Columns("Returned")
            Me.columnUOM = MyBase.Columns("UOM")
            Me.columnNumParticipants = MyBase.Columns("NumParticipants")
            Me.columnDistributionItemId = MyBase.Columns("DistributionItemId")
            Me.columnInitialQuantity = MyBase.Columns("InitialQuantity")
            Me.columnDirectShip = MyBase.Columns("DirectShip")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPK_Category = New Global.System.Data.DataColumn("PK_Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPK_Category)
            Me.columnPK_SubCategory = New Global.System.Data.DataColumn("PK_SubCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPK_SubCategory)
            Me.columnFood = New Global.System.Data.DataColumn("Food", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFood)
            Me.columnIssued = New Global.System.Data.DataColumn("Issued", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssued)
            Me.columnRemaining = New Global.System.Data.DataColumn("Remaining", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemaining)
            Me.columnReturned = New Global.System.Data.DataColumn("Returned", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReturned)
            Me.columnUOM = New Global.System.Data.DataColumn("UOM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUOM)
            Me.columnNumParticipants = New Global.System.Data.DataColumn("NumParticipants", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumParticipants)
            Me.columnDistributionItemId = New Global.System.Data.DataColumn("DistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemId)
            Me.columnInitialQuantity = New Global.System.Data.DataColumn("InitialQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialQuantity)
            Me.columnDirectShip = New Global.System.Data.DataColumn("DirectShip", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirectShip)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPK_Category, Me.columnPK_SubCategory, Me.columnDirectShip}, true))
            Me.columnPK_Category.AllowDBNull = false
            Me.columnPK_SubCategory.AllowDBNull = false
            Me.columnDirectShip.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCurrentIssuanceRow() As CurrentIssuanceRow
            Return CType(Me.NewRow,CurrentIssuanceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CurrentIssuanceRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CurrentIssuanceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CurrentIssuanceRowChangedEvent) Is Nothing) Then
                RaiseEvent CurrentIssuanceRowChanged(Me, New CurrentIssuanceRowChangeEvent(CType(e.Row,CurrentIssuanceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CurrentIssuanceRowChangingEvent) Is Nothing) Then
                RaiseEvent CurrentIssuanceRowChanging(Me, New CurrentIssuanceRowChangeEvent(CType(e.Row,CurrentIssuanceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CurrentIssuanceRowDeletedEvent) Is Nothing) Then
                RaiseEvent CurrentIssuanceRowDeleted(Me, New CurrentIssuanceRowChangeEvent(CType(e.Row,CurrentIssuanceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CurrentIssuanceRowDeletingEvent) Is Nothing) Then
                RaiseEvent CurrentIssuanceRowDeleting(Me, New CurrentIssuanceRowChangeEvent(CType(e.Row,CurrentIssuanceRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCurrentIssuanceRow(ByVal row As CurrentIssuanceRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CurrentIssuanceDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FutureRemainingBenefitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FutureRemainingBenefitsRow)
        
        Private columnIssuanceNumber As Global.System.Data.DataColumn
        
        Private columnCatSubcat As Global.System.Data.DataColumn
        
        Private columnAvailQuantity As Global.System.Data.DataColumn
        
        Private columnMA_HoldQuantity As Global.System.Data.DataColumn
        
        Private columnACT_HoldQuantity As Global.System.Data.DataColumn
        
        Private columnPendingInd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FutureRemainingBenefits"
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
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatSubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatSubcat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvailQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA_HoldQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA_HoldQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACT_HoldQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACT_HoldQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PendingIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPendingInd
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FutureRemainingBenefitsRow
            Get
                Return CType(Me.Rows(index),FutureRemainingBenefitsRow)
            End Get
        End Property
        
        Public Event FutureRemainingBenefitsRowChanging As FutureRemainingBenefitsRowChangeEventHandler
        
        Public Event FutureRemainingBenefitsRowChanged As FutureRemainingBenefitsRowChangeEventHandler
        
        Public Event FutureRemainingBenefitsRowDeleting As FutureRemainingBenefitsRowChangeEventHandler
        
        Public Event FutureRemainingBenefitsRowDeleted As FutureRemainingBenefitsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFutureRemainingBenefitsRow(ByVal row As FutureRemainingBenefitsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFutureRemainingBenefitsRow( _
                    ByVal IssuanceNumber As String,  _
                    ByVal CatSubcat As String,  _
                    ByVal AvailQuantity As String,  _
                    ByVal MA_HoldQuantity As String,  _
                    ByVal ACT_HoldQuantity As String,  _
                    ByVal PendingInd As String) As FutureRemainingBenefitsRow
            Dim rowFutureRemainingBenefitsRow As FutureRemainingBenefitsRow = CType(Me.NewRow,FutureRemainingBenefitsRow)
            Dim columnValuesArray() As Object = New Object() {IssuanceNumber, CatSubcat, AvailQuantity, MA_HoldQuantity, ACT_HoldQuantity, PendingInd}
            rowFutureRemainingBenefitsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFutureRemainingBenefitsRow)
            Return rowFutureRemainingBenefitsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FutureRemainingBenefitsDataTable = CType(MyBase.Clone,FutureRemainingBenefitsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FutureRemainingBenefitsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnCatSubcat = MyBase.Columns("CatSubcat")
            Me.columnAvailQuantity = MyBase.Columns("AvailQuantity")
            Me.columnMA_HoldQuantity = MyBase.Columns("MA_HoldQuantity")
            Me.columnACT_HoldQuantity = MyBase.Columns("ACT_HoldQuantity")
            Me.columnPendingInd = MyBase.Columns("PendingInd")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnCatSubcat = New Global.System.Data.DataColumn("CatSubcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatSubcat)
            Me.columnAvailQuantity = New Global.System.Data.DataColumn("AvailQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailQuantity)
            Me.columnMA_HoldQuantity = New Global.System.Data.DataColumn("MA_HoldQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA_HoldQuantity)
            Me.columnACT_HoldQuantity = New Global.System.Data.DataColumn("ACT_HoldQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACT_HoldQuantity)
            Me.columnPendingInd = New Global.System.Data.DataColumn("PendingInd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPendingInd)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFutureRemainingBenefitsRow() As FutureRemainingBenefitsRow
            Return CType(Me.NewRow,FutureRemainingBenefitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FutureRemainingBenefitsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FutureRemainingBenefitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FutureRemainingBenefitsRowChangedEvent) Is Nothing) Then
                RaiseEvent FutureRemainingBenefitsRowChanged(Me, New FutureRemainingBenefitsRowChangeEvent(CType(e.Row,FutureRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FutureRemainingBenefitsRowChangingEvent) Is Nothing) Then
                RaiseEvent FutureRemainingBenefitsRowChanging(Me, New FutureRemainingBenefitsRowChangeEvent(CType(e.Row,FutureRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FutureRemainingBenefitsRowDeletedEvent) Is Nothing) Then
                RaiseEvent FutureRemainingBenefitsRowDeleted(Me, New FutureRemainingBenefitsRowChangeEvent(CType(e.Row,FutureRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FutureRemainingBenefitsRowDeletingEvent) Is Nothing) Then
                RaiseEvent FutureRemainingBenefitsRowDeleting(Me, New FutureRemainingBenefitsRowChangeEvent(CType(e.Row,FutureRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFutureRemainingBenefitsRow(ByVal row As FutureRemainingBenefitsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
