Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOUNTYCD1 = New Global.System.Data.DataColumn("COUNTYCD1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOUNTYCD1)
            Me.columnOBLIGATIONAMT1 = New Global.System.Data.DataColumn("OBLIGATIONAMT1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT1)
            Me.columnUCnt1 = New Global.System.Data.DataColumn("UCnt1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUCnt1)
            Me.columnUDiff1 = New Global.System.Data.DataColumn("UDiff1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUDiff1)
            Me.columnUAmt1 = New Global.System.Data.DataColumn("UAmt1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUAmt1)
            Me.columnOCnt1 = New Global.System.Data.DataColumn("OCnt1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCnt1)
            Me.columnODiff1 = New Global.System.Data.DataColumn("ODiff1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODiff1)
            Me.columnOAmt1 = New Global.System.Data.DataColumn("OAmt1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAmt1)
            Me.columnFCnt1 = New Global.System.Data.DataColumn("FCnt1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCnt1)
            Me.columnFAmt1 = New Global.System.Data.DataColumn("FAmt1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAmt1)
            Me.columnSTAMPNUMBERCNT3 = New Global.System.Data.DataColumn("STAMPNUMBERCNT3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBERCNT3)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow() As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
            Return CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChanged(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChanging(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeletedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeleted(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeletingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeleting(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFruitsVegetablesCheckRedemptionAnalysis = New dsFruitsVegetablesCheckRedemptionAnalysis()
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
            attribute2.FixedValue = "FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
        
        Private columnOBLIGATIONAMT2 As Global.System.Data.DataColumn
        
        Private columnUCnt2 As Global.System.Data.DataColumn
        
        Private columnUDiff2 As Global.System.Data.DataColumn
        
        Private columnUAmt2 As Global.System.Data.DataColumn
        
        Private columnOCnt2 As Global.System.Data.DataColumn
        
        Private columnODiff2 As Global.System.Data.DataColumn
        
        Private columnOAmt2 As Global.System.Data.DataColumn
        
        Private columnFCnt2 As Global.System.Data.DataColumn
        
        Private columnFAmt2 As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBERCNT4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FruitsVegetablesCheckRedemptionAnalysisVendorState"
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
        Public ReadOnly Property OBLIGATIONAMT2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UCnt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUCnt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UDiff2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUDiff2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UAmt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUAmt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCnt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCnt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ODiff2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnODiff2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OAmt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAmt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FCnt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCnt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAmt2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAmt2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERCNT4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBERCNT4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
            Get
                Return CType(Me.Rows(index),FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
            End Get
        End Property
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChanging As FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChanged As FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeleting As FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeleted As FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFruitsVegetablesCheckRedemptionAnalysisVendorStateRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFruitsVegetablesCheckRedemptionAnalysisVendorStateRow(ByVal OBLIGATIONAMT2 As Decimal, ByVal UCnt2 As Integer, ByVal UDiff2 As Decimal, ByVal UAmt2 As Decimal, ByVal OCnt2 As Integer, ByVal ODiff2 As Decimal, ByVal OAmt2 As Decimal, ByVal FCnt2 As Integer, ByVal FAmt2 As Decimal, ByVal STAMPNUMBERCNT4 As Integer) As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
            Dim rowFruitsVegetablesCheckRedemptionAnalysisVendorStateRow As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow = CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
            Dim columnValuesArray() As Object = New Object() {OBLIGATIONAMT2, UCnt2, UDiff2, UAmt2, OCnt2, ODiff2, OAmt2, FCnt2, FAmt2, STAMPNUMBERCNT4}
            rowFruitsVegetablesCheckRedemptionAnalysisVendorStateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
            Return rowFruitsVegetablesCheckRedemptionAnalysisVendorStateRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable = CType(MyBase.Clone,FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnOBLIGATIONAMT2 = MyBase.Columns("OBLIGATIONAMT2")
            Me.columnUCnt2 = MyBase.Columns("UCnt2")
            Me.columnUDiff2 = MyBase.Columns("UDiff2")
            Me.columnUAmt2 = MyBase.Columns("UAmt2")
            Me.columnOCnt2 = MyBase.Columns("OCnt2")
            Me.columnODiff2 = MyBase.Columns("ODiff2")
            Me.columnOAmt2 = MyBase.Columns("OAmt2")
            Me.columnFCnt2 = MyBase.Columns("FCnt2")
            Me.columnFAmt2 = MyBase.Columns("FAmt2")
            Me.columnSTAMPNUMBERCNT4 = MyBase.Columns("STAMPNUMBERCNT4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnOBLIGATIONAMT2 = New Global.System.Data.DataColumn("OBLIGATIONAMT2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT2)
            Me.columnUCnt2 = New Global.System.Data.DataColumn("UCnt2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUCnt2)
            Me.columnUDiff2 = New Global.System.Data.DataColumn("UDiff2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUDiff2)
            Me.columnUAmt2 = New Global.System.Data.DataColumn("UAmt2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUAmt2)
            Me.columnOCnt2 = New Global.System.Data.DataColumn("OCnt2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCnt2)
            Me.columnODiff2 = New Global.System.Data.DataColumn("ODiff2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODiff2)
            Me.columnOAmt2 = New Global.System.Data.DataColumn("OAmt2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAmt2)
            Me.columnFCnt2 = New Global.System.Data.DataColumn("FCnt2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCnt2)
            Me.columnFAmt2 = New Global.System.Data.DataColumn("FAmt2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAmt2)
            Me.columnSTAMPNUMBERCNT4 = New Global.System.Data.DataColumn("STAMPNUMBERCNT4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBERCNT4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFruitsVegetablesCheckRedemptionAnalysisVendorStateRow() As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
            Return CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorStateRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChanged(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChanging(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeletedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeleted(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeletingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorStateRowDeleting(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFruitsVegetablesCheckRedemptionAnalysisVendorStateRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
