Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable
        Inherits Global.System.Data.TypedTableBase(Of FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERCNT1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBERCNT1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OBLIGATIONAMT4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOBLIGATIONAMT4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UCnt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUCnt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UDiff4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUDiff4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UAmt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnUAmt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FCnt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCnt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAmt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAmt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCnt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCnt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ODiff4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnODiff4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OAmt4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnOAmt4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
            Get
                Return CType(Me.Rows(index),FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
            End Get
        End Property
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChanging As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChanged As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeleting As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEventHandler
        
        Public Event FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeleted As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow(ByVal STAMPNUMBERCNT1 As Integer, ByVal OBLIGATIONAMT4 As Decimal, ByVal UCnt4 As Integer, ByVal UDiff4 As Decimal, ByVal UAmt4 As Decimal, ByVal FCnt4 As Integer, ByVal FAmt4 As Decimal, ByVal OCnt4 As Integer, ByVal ODiff4 As Decimal, ByVal OAmt4 As Decimal) As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
            Dim rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow = CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
            Dim columnValuesArray() As Object = New Object() {STAMPNUMBERCNT1, OBLIGATIONAMT4, UCnt4, UDiff4, UAmt4, FCnt4, FAmt4, OCnt4, ODiff4, OAmt4}
            rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
            Return rowFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable = CType(MyBase.Clone,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTAMPNUMBERCNT1 = MyBase.Columns("STAMPNUMBERCNT1")
            Me.columnOBLIGATIONAMT4 = MyBase.Columns("OBLIGATIONAMT4")
            Me.columnUCnt4 = MyBase.Columns("UCnt4")
            Me.columnUDiff4 = MyBase.Columns("UDiff4")
            Me.columnUAmt4 = MyBase.Columns("UAmt4")
            Me.columnFCnt4 = MyBase.Columns("FCnt4")
            Me.columnFAmt4 = MyBase.Columns("FAmt4")
            Me.columnOCnt4 = MyBase.Columns("OCnt4")
            Me.columnODiff4 = MyBase.Columns("ODiff4")
            Me.columnOAmt4 = MyBase.Columns("OAmt4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTAMPNUMBERCNT1 = New Global.System.Data.DataColumn("STAMPNUMBERCNT1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBERCNT1)
            Me.columnOBLIGATIONAMT4 = New Global.System.Data.DataColumn("OBLIGATIONAMT4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOBLIGATIONAMT4)
            Me.columnUCnt4 = New Global.System.Data.DataColumn("UCnt4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUCnt4)
            Me.columnUDiff4 = New Global.System.Data.DataColumn("UDiff4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUDiff4)
            Me.columnUAmt4 = New Global.System.Data.DataColumn("UAmt4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUAmt4)
            Me.columnFCnt4 = New Global.System.Data.DataColumn("FCnt4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCnt4)
            Me.columnFAmt4 = New Global.System.Data.DataColumn("FAmt4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAmt4)
            Me.columnOCnt4 = New Global.System.Data.DataColumn("OCnt4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCnt4)
            Me.columnODiff4 = New Global.System.Data.DataColumn("ODiff4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnODiff4)
            Me.columnOAmt4 = New Global.System.Data.DataColumn("OAmt4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOAmt4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
            Return CType(Me.NewRow,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChanged(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChanging(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeletedEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeleted(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeletingEvent) Is Nothing) Then
                RaiseEvent FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowDeleting(Me, New FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent(CType(e.Row,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow)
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
            attribute2.FixedValue = "FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorRow
        Inherits Global.System.Data.DataRow
        
        Private tableFruitsVegetablesCheckRedemptionAnalysisVendor As FruitsVegetablesCheckRedemptionAnalysisVendorDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor = CType(Me.Table,FruitsVegetablesCheckRedemptionAnalysisVendorDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COUNTYCD() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.COUNTYCDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COUNTYCD' in table 'FruitsVegetablesCheckRedemptionAnal"& _ 
                            "ysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.COUNTYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAME' in table 'FruitsVegetablesCheckRedemptionAnalysisVe"& _ 
                            "ndor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VENDORID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.VENDORIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VENDORID' in table 'FruitsVegetablesCheckRedemptionAnalysi"& _ 
                            "sVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.VENDORIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.STAMPNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBER' in table 'FruitsVegetablesCheckRedemptionAna"& _ 
                            "lysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.STAMPNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRADENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.TRADENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TRADENAME' in table 'FruitsVegetablesCheckRedemptionAnalys"& _ 
                            "isVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.TRADENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALADDRESS1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALADDRESS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALADDRESS1' in table 'FruitsVegetablesCheckRedempti"& _ 
                            "onAnalysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALADDRESS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALCITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALCITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALCITY' in table 'FruitsVegetablesCheckRedemptionAn"& _ 
                            "alysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALCITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALSTATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALSTATECDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALSTATECD' in table 'FruitsVegetablesCheckRedemptio"& _ 
                            "nAnalysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALSTATECDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHYSICALZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHYSICALZIPCODE' in table 'FruitsVegetablesCheckRedemption"& _ 
                            "AnalysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OBLIGATIONAMTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT' in table 'FruitsVegetablesCheckRedemptionAna"& _ 
                            "lysisVendor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OBLIGATIONAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UCnt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UCntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UCnt' in table 'FruitsVegetablesCheckRedemptionAnalysisVend"& _ 
                            "or' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UCntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UDiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UDiffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UDiff' in table 'FruitsVegetablesCheckRedemptionAnalysisVe"& _ 
                            "ndor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UDiffColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
