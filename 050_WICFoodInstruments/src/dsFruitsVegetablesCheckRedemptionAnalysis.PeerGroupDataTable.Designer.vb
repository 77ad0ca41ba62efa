Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet

    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorStateRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable"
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
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)

        Private columnPEERGROUP As Global.System.Data.DataColumn

        Private columnSTAMPNUMBERCNT As Global.System.Data.DataColumn

        Private columnUCnt3 As Global.System.Data.DataColumn

        Private columnUDiff3 As Global.System.Data.DataColumn

        Private columnUAmt3 As Global.System.Data.DataColumn

        Private columnFCnt3 As Global.System.Data.DataColumn

        Private columnFAmt3 As Global.System.Data.DataColumn

        Private columnOCnt3 As Global.System.Data.DataColumn

        Private columnODiff3 As Global.System.Data.DataColumn

        Private columnOAmt3 As Global.System.Data.DataColumn

        Private columnOBLIGATIONAMT3 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "FruitsVegetablesCheckRedemptionAnalysisPeerGroup"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property PEERGROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPEERGROUP
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property STAMPNUMBERCNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBERCNT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UCnt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUCnt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UDiff3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUDiff3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property UAmt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUAmt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FCnt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCnt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property FAmt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAmt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OCnt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCnt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ODiff3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnODiff3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OAmt3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAmt3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property OBLIGATIONAMT3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
            Get
                Return CType(Me.Rows(index), FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
            End Get
        End Property

        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChanging As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEventHandler

        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChanged As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEventHandler

        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowDeleting As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEventHandler

        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowDeleted As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow(ByVal PEERGROUP As String, ByVal STAMPNUMBERCNT As Integer, ByVal UCnt3 As Integer, ByVal UDiff3 As Decimal, ByVal UAmt3 As Decimal, ByVal FCnt3 As Integer, ByVal FAmt3 As Decimal, ByVal OCnt3 As Integer, ByVal ODiff3 As Decimal, ByVal OAmt3 As Decimal, ByVal OBLIGATIONAMT3 As Decimal) As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
            Dim rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow = CType(Me.NewRow, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
            Dim columnValuesArray() As Object = New Object() {PEERGROUP, STAMPNUMBERCNT, UCnt3, UDiff3, UAmt3, FCnt3, FAmt3, OCnt3, ODiff3, OAmt3, OBLIGATIONAMT3}
            rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
            Return rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable = CType(MyBase.Clone, FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnPEERGROUP = MyBase.Columns("PEERGROUP")
            Me.columnSTAMPNUMBERCNT = MyBase.Columns("STAMPNUMBERCNT")
            Me.columnUCnt3 = MyBase.Columns("UCnt3")
            Me.columnUDiff3 = MyBase.Columns("UDiff3")
            Me.columnUAmt3 = MyBase.Columns("UAmt3")
            Me.columnFCnt3 = MyBase.Columns("FCnt3")
            Me.columnFAmt3 = MyBase.Columns("FAmt3")
            Me.columnOCnt3 = MyBase.Columns("OCnt3")
            Me.columnODiff3 = MyBase.Columns("ODiff3")
            Me.columnOAmt3 = MyBase.Columns("OAmt3")
            Me.columnOBLIGATIONAMT3 = MyBase.Columns("OBLIGATIONAMT3")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnPEERGROUP = New Global.System.Data.DataColumn("PEERGROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPEERGROUP)
            Me.columnSTAMPNUMBERCNT = New Global.System.Data.DataColumn("STAMPNUMBERCNT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBERCNT)
            Me.columnUCnt3 = New Global.System.Data.DataColumn("UCnt3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUCnt3)
            Me.columnUDiff3 = New Global.System.Data.DataColumn("UDiff3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUDiff3)
            Me.columnUAmt3 = New Global.System.Data.DataColumn("UAmt3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUAmt3)
            Me.columnFCnt3 = New Global.System.Data.DataColumn("FCnt3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCnt3)
            Me.columnFAmt3 = New Global.System.Data.DataColumn("FAmt3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAmt3)
            Me.columnOCnt3 = New Global.System.Data.DataColumn("OCnt3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCnt3)
            Me.columnODiff3 = New Global.System.Data.DataColumn("ODiff3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODiff3)
            Me.columnOAmt3 = New Global.System.Data.DataColumn("OAmt3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAmt3)
            Me.columnOBLIGATIONAMT3 = New Global.System.Data.DataColumn("OBLIGATIONAMT3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT3)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
            Return CType(Me.NewRow, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChanged(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent(CType(e.Row, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChanging(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent(CType(e.Row, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowDeleted(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent(CType(e.Row, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowDeleting(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent(CType(e.Row, FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveFruitsVegetablesCheckRedemptionAnalysisPeerGroupRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable"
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
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)

        Private columnSTAMPNUMBERCNT1 As Global.System.Data.DataColumn

        Private columnOBLIGATIONAMT4 As Global.System.Data.DataColumn

        Private columnUCnt4 As Global.System.Data.DataColumn

        Private columnUDiff4 As Global.System.Data.DataColumn

        Private columnUAmt4 As Global.System.Data.DataColumn

        Private columnFCnt4 As Global.System.Data.DataColumn

        Private columnFAmt4 As Global.System.Data.DataColumn

        Private columnOCnt4 As Global.System.Data.DataColumn

        Private columnODiff4 As Global.System.Data.DataColumn

        Private columnOAmt4 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "FruitsVegetablesCheckRedemptionAnalysisPeerGroupState"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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
            Me.InitVars()
        End Sub

    End Class

End Class
