Option Strict Off
Option Explicit On

Partial Public Class dsRiskFactorAssociations
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RiskFactorAssociationsDataTable
        Inherits Global.System.Data.TypedTableBase(Of RiskFactorAssociationsRow)
        
        Public Event RiskFactorAssociationsRowDeleted As RiskFactorAssociationsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRiskFactorAssociationsRow(ByVal row As RiskFactorAssociationsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRiskFactorAssociationsRow( _
                    ByVal FoodItemID As Integer,  _
                    ByVal RiskFactorID As String,  _
                    ByVal WICSTATUS As String,  _
                    ByVal AGECATEGORYID As String,  _
                    ByVal BREASTFEEDINGAMOUNT As String,  _
                    ByVal Multiples As String,  _
                    ByVal AgeWic As String,  _
                    ByVal RiskFactorAssociationRule As String,  _
                    ByVal InitialQty As Decimal,  _
                    ByVal MinQty As Decimal,  _
                    ByVal MaxQty As Decimal,  _
                    ByVal MaxRX As Decimal,  _
                    ByVal MaxFPIII As Decimal,  _
                    ByVal MaxQtyOnCheck As Decimal,  _
                    ByVal IncrementQty As Decimal,  _
                    ByVal RetailPkgQty As Decimal,  _
                    ByVal Distribution As String,  _
                    ByVal CKey As String,  _
                    ByVal CREATEUSERID As String,  _
                    ByVal CREATEDTTM As Date,  _
                    ByVal MODIFYUSERID As String,  _
                    ByVal MODIFYDTTM As Date) As RiskFactorAssociationsRow
            Dim rowRiskFactorAssociationsRow As RiskFactorAssociationsRow = CType(Me.NewRow,RiskFactorAssociationsRow)
            Dim columnValuesArray() As Object = New Object() {FoodItemID, RiskFactorID, WICSTATUS, AGECATEGORYID, BREASTFEEDINGAMOUNT, Multiples, AgeWic, RiskFactorAssociationRule, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, CKey, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM}
            rowRiskFactorAssociationsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRiskFactorAssociationsRow)
            Return rowRiskFactorAssociationsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RiskFactorAssociationsDataTable = CType(MyBase.Clone,RiskFactorAssociationsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RiskFactorAssociationsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFoodItemID = MyBase.Columns("FoodItemID")
            Me.columnRiskFactorID = MyBase.Columns("RiskFactorID")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnBREASTFEEDINGAMOUNT = MyBase.Columns("BREASTFEEDINGAMOUNT")
            Me.columnMultiples = MyBase.Columns("Multiples")
            Me.columnAgeWic = MyBase.Columns("AgeWic")
            Me.columnRiskFactorAssociationRule = MyBase.Columns("RiskFactorAssociationRule")
            Me.columnInitialQty = MyBase.Columns("InitialQty")
            Me.columnMinQty = MyBase.Columns("MinQty")
            Me.columnMaxQty = MyBase.Columns("MaxQty")
            Me.columnMaxRX = MyBase.Columns("MaxRX")
            Me.columnMaxFPIII = MyBase.Columns("MaxFPIII")
            Me.columnMaxQtyOnCheck = MyBase.Columns("MaxQtyOnCheck")
            Me.columnIncrementQty = MyBase.Columns("IncrementQty")
            Me.columnRetailPkgQty = MyBase.Columns("RetailPkgQty")
            Me.columnDistribution = MyBase.Columns("Distribution")
            Me.columnCKey = MyBase.Columns("CKey")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFoodItemID = New Global.System.Data.DataColumn("FoodItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemID)
            Me.columnRiskFactorID = New Global.System.Data.DataColumn("RiskFactorID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskFactorID)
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
            Me.columnRiskFactorAssociationRule = New Global.System.Data.DataColumn("RiskFactorAssociationRule", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiskFactorAssociationRule)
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
            Me.columnCKey = New Global.System.Data.DataColumn("CKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCKey)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnFoodItemID.AllowDBNull = false
            Me.columnRiskFactorID.AllowDBNull = false
            Me.columnRiskFactorID.MaxLength = 6
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnBREASTFEEDINGAMOUNT.AllowDBNull = false
            Me.columnBREASTFEEDINGAMOUNT.MaxLength = 1
            Me.columnMultiples.AllowDBNull = false
            Me.columnRiskFactorAssociationRule.AllowDBNull = false
            Me.columnRiskFactorAssociationRule.MaxLength = 25
            Me.columnDistribution.MaxLength = 1
            Me.columnCKey.Caption = "Key"
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRiskFactorAssociationsRow() As RiskFactorAssociationsRow
            Return CType(Me.NewRow,RiskFactorAssociationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RiskFactorAssociationsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RiskFactorAssociationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RiskFactorAssociationsRowChangedEvent) Is Nothing) Then
                RaiseEvent RiskFactorAssociationsRowChanged(Me, New RiskFactorAssociationsRowChangeEvent(CType(e.Row,RiskFactorAssociationsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RiskFactorAssociationsRowChangingEvent) Is Nothing) Then
                RaiseEvent RiskFactorAssociationsRowChanging(Me, New RiskFactorAssociationsRowChangeEvent(CType(e.Row,RiskFactorAssociationsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RiskFactorAssociationsRowDeletedEvent) Is Nothing) Then
                RaiseEvent RiskFactorAssociationsRowDeleted(Me, New RiskFactorAssociationsRowChangeEvent(CType(e.Row,RiskFactorAssociationsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RiskFactorAssociationsRowDeletingEvent) Is Nothing) Then
                RaiseEvent RiskFactorAssociationsRowDeleting(Me, New RiskFactorAssociationsRowChangeEvent(CType(e.Row,RiskFactorAssociationsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRiskFactorAssociationsRow(ByVal row As RiskFactorAssociationsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsRiskFactorAssociations = New dsRiskFactorAssociations()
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
            attribute2.FixedValue = "RiskFactorAssociationsDataTable"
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
    Partial Public Class RiskFactorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of RiskFactorsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RiskFactors"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RiskFactorsRow
            Get
                Return CType(Me.Rows(index),RiskFactorsRow)
            End Get
        End Property
        
        Public Event RiskFactorsRowChanging As RiskFactorsRowChangeEventHandler
        
        Public Event RiskFactorsRowChanged As RiskFactorsRowChangeEventHandler
        
        Public Event RiskFactorsRowDeleting As RiskFactorsRowChangeEventHandler
        
        Public Event RiskFactorsRowDeleted As RiskFactorsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRiskFactorsRow(ByVal row As RiskFactorsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRiskFactorsRow(ByVal ID As String, ByVal Description As String) As RiskFactorsRow
            Dim rowRiskFactorsRow As RiskFactorsRow = CType(Me.NewRow,RiskFactorsRow)
            Dim columnValuesArray() As Object = New Object() {ID, Description}
            rowRiskFactorsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRiskFactorsRow)
            Return rowRiskFactorsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RiskFactorsDataTable = CType(MyBase.Clone,RiskFactorsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RiskFactorsDataTable()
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
            Me.columnID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRiskFactorsRow() As RiskFactorsRow
            Return CType(Me.NewRow,RiskFactorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RiskFactorsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RiskFactorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RiskFactorsRowChangedEvent) Is Nothing) Then
                RaiseEvent RiskFactorsRowChanged(Me, New RiskFactorsRowChangeEvent(CType(e.Row,RiskFactorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RiskFactorsRowChangingEvent) Is Nothing) Then
                RaiseEvent RiskFactorsRowChanging(Me, New RiskFactorsRowChangeEvent(CType(e.Row,RiskFactorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RiskFactorsRowDeletedEvent) Is Nothing) Then
                RaiseEvent RiskFactorsRowDeleted(Me, New RiskFactorsRowChangeEvent(CType(e.Row,RiskFactorsRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
