Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorRow)
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorRowDeleting As FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorRowDeleted As FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFruitsVegetablesCheckRedemptionAnalysisVendorRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFruitsVegetablesCheckRedemptionAnalysisVendorRow( _
                    ByVal COUNTYCD As String,  _
                    ByVal NAME As String,  _
                    ByVal VENDORID As String,  _
                    ByVal STAMPNUMBER As String,  _
                    ByVal TRADENAME As String,  _
                    ByVal PHYSICALADDRESS1 As String,  _
                    ByVal PHYSICALCITY As String,  _
                    ByVal PHYSICALSTATECD As String,  _
                    ByVal PHYSICALZIPCODE As String,  _
                    ByVal OBLIGATIONAMT As Decimal,  _
                    ByVal UCnt As Integer,  _
                    ByVal UDiff As Decimal,  _
                    ByVal UAmt As Decimal,  _
                    ByVal OCnt As Integer,  _
                    ByVal ODiff As Decimal,  _
                    ByVal OAmt As Decimal,  _
                    ByVal FCnt As Integer,  _
                    ByVal FAmt As Decimal) As FruitsVegetablesCheckRedemptionAnalysisVendorRow
            Dim rowFruitsVegetablesCheckRedemptionAnalysisVendorRow As FruitsVegetablesCheckRedemptionAnalysisVendorRow = CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorRow)
            Dim columnValuesArray() As Object = New Object() {COUNTYCD, NAME, VENDORID, STAMPNUMBER, TRADENAME, PHYSICALADDRESS1, PHYSICALCITY, PHYSICALSTATECD, PHYSICALZIPCODE, OBLIGATIONAMT, UCnt, UDiff, UAmt, OCnt, ODiff, OAmt, FCnt, FAmt}
            rowFruitsVegetablesCheckRedemptionAnalysisVendorRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFruitsVegetablesCheckRedemptionAnalysisVendorRow)
            Return rowFruitsVegetablesCheckRedemptionAnalysisVendorRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FruitsVegetablesCheckRedemptionAnalysisVendorDataTable = CType(MyBase.Clone,FruitsVegetablesCheckRedemptionAnalysisVendorDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOUNTYCD = MyBase.Columns("COUNTYCD")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnVENDORID = MyBase.Columns("VENDORID")
            Me.columnSTAMPNUMBER = MyBase.Columns("STAMPNUMBER")
            Me.columnTRADENAME = MyBase.Columns("TRADENAME")
            Me.columnPHYSICALADDRESS1 = MyBase.Columns("PHYSICALADDRESS1")
            Me.columnPHYSICALCITY = MyBase.Columns("PHYSICALCITY")
            Me.columnPHYSICALSTATECD = MyBase.Columns("PHYSICALSTATECD")
            Me.columnPHYSICALZIPCODE = MyBase.Columns("PHYSICALZIPCODE")
            Me.columnOBLIGATIONAMT = MyBase.Columns("OBLIGATIONAMT")
            Me.columnUCnt = MyBase.Columns("UCnt")
            Me.columnUDiff = MyBase.Columns("UDiff")
            Me.columnUAmt = MyBase.Columns("UAmt")
            Me.columnOCnt = MyBase.Columns("OCnt")
            Me.columnODiff = MyBase.Columns("ODiff")
            Me.columnOAmt = MyBase.Columns("OAmt")
            Me.columnFCnt = MyBase.Columns("FCnt")
            Me.columnFAmt = MyBase.Columns("FAmt")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOUNTYCD = New Global.System.Data.DataColumn("COUNTYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOUNTYCD)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnVENDORID = New Global.System.Data.DataColumn("VENDORID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENDORID)
            Me.columnSTAMPNUMBER = New Global.System.Data.DataColumn("STAMPNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBER)
            Me.columnTRADENAME = New Global.System.Data.DataColumn("TRADENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRADENAME)
            Me.columnPHYSICALADDRESS1 = New Global.System.Data.DataColumn("PHYSICALADDRESS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALADDRESS1)
            Me.columnPHYSICALCITY = New Global.System.Data.DataColumn("PHYSICALCITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALCITY)
            Me.columnPHYSICALSTATECD = New Global.System.Data.DataColumn("PHYSICALSTATECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALSTATECD)
            Me.columnPHYSICALZIPCODE = New Global.System.Data.DataColumn("PHYSICALZIPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHYSICALZIPCODE)
            Me.columnOBLIGATIONAMT = New Global.System.Data.DataColumn("OBLIGATIONAMT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT)
            Me.columnUCnt = New Global.System.Data.DataColumn("UCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUCnt)
            Me.columnUDiff = New Global.System.Data.DataColumn("UDiff", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUDiff)
            Me.columnUAmt = New Global.System.Data.DataColumn("UAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUAmt)
            Me.columnOCnt = New Global.System.Data.DataColumn("OCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCnt)
            Me.columnODiff = New Global.System.Data.DataColumn("ODiff", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODiff)
            Me.columnOAmt = New Global.System.Data.DataColumn("OAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAmt)
            Me.columnFCnt = New Global.System.Data.DataColumn("FCnt", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCnt)
            Me.columnFAmt = New Global.System.Data.DataColumn("FAmt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAmt)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFruitsVegetablesCheckRedemptionAnalysisVendorRow() As FruitsVegetablesCheckRedemptionAnalysisVendorRow
            Return CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FruitsVegetablesCheckRedemptionAnalysisVendorRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorRowChangedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorRowChanged(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorRowChangingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorRowChanging(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorRowDeletedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorRowDeleted(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisVendorRowDeletingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisVendorRowDeleting(Me, New FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisVendorRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFruitsVegetablesCheckRedemptionAnalysisVendorRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsFruitsVegetablesCheckRedemptionAnalysis = New dsFruitsVegetablesCheckRedemptionAnalysis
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
            attribute2.FixedValue = "FruitsVegetablesCheckRedemptionAnalysisVendorDataTable"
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
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
        
        Private columnCOUNTYCD1 As Global.System.Data.DataColumn
        
        Private columnOBLIGATIONAMT1 As Global.System.Data.DataColumn
        
        Private columnUCnt1 As Global.System.Data.DataColumn
        
        Private columnUDiff1 As Global.System.Data.DataColumn
        
        Private columnUAmt1 As Global.System.Data.DataColumn
        
        Private columnOCnt1 As Global.System.Data.DataColumn
        
        Private columnODiff1 As Global.System.Data.DataColumn
        
        Private columnOAmt1 As Global.System.Data.DataColumn
        
        Private columnFCnt1 As Global.System.Data.DataColumn
        
        Private columnFAmt1 As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBERCNT3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FruitsVegetablesCheckRedemptionAnalysisVendorCounty"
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
        Public ReadOnly Property COUNTYCD1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOUNTYCD1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OBLIGATIONAMT1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UCnt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUCnt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UDiff1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUDiff1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UAmt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUAmt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCnt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCnt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ODiff1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnODiff1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OAmt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAmt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FCnt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCnt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAmt1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAmt1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERCNT3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBERCNT3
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
            Get
                Return CType(Me.Rows(index),FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
            End Get
        End Property
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChanging As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChanged As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeleting As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowDeleted As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow( _
                    ByVal COUNTYCD1 As String,  _
                    ByVal OBLIGATIONAMT1 As Decimal,  _
                    ByVal UCnt1 As Integer,  _
                    ByVal UDiff1 As Decimal,  _
                    ByVal UAmt1 As Decimal,  _
                    ByVal OCnt1 As Integer,  _
                    ByVal ODiff1 As Decimal,  _
                    ByVal OAmt1 As Decimal,  _
                    ByVal FCnt1 As Integer,  _
                    ByVal FAmt1 As Decimal,  _
                    ByVal STAMPNUMBERCNT3 As Integer) As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
            Dim rowFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow = CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
            Dim columnValuesArray() As Object = New Object() {COUNTYCD1, OBLIGATIONAMT1, UCnt1, UDiff1, UAmt1, OCnt1, ODiff1, OAmt1, FCnt1, FAmt1, STAMPNUMBERCNT3}
            rowFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow)
            Return rowFruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable = CType(MyBase.Clone,FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOUNTYCD1 = MyBase.Columns("COUNTYCD1")
            Me.columnOBLIGATIONAMT1 = MyBase.Columns("OBLIGATIONAMT1")
            Me.columnUCnt1 = MyBase.Columns("UCnt1")
            Me.columnUDiff1 = MyBase.Columns("UDiff1")
            Me.columnUAmt1 = MyBase.Columns("UAmt1")
            Me.columnOCnt1 = MyBase.Columns("OCnt1")
            Me.columnODiff1 = MyBase.Columns("ODiff1")
            Me.columnOAmt1 = MyBase.Columns("OAmt1")
            Me.columnFCnt1 = MyBase.Columns("FCnt1")
            Me.columnFAmt1 = MyBase.Columns("FAmt1")
            Me.columnSTAMPNUMBERCNT3 = MyBase.Columns("STAMPNUMBERCNT3")
        End Sub
        
    End Class
    
End Class
