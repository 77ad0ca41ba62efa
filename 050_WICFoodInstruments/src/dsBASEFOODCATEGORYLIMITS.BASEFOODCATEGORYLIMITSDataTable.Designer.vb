Option Strict Off
Option Explicit On

Imports WIC.Common

Partial Public Class dsBASEFOODCATEGORYLIMITS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FoodItemLimitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodItemLimitsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function FindByWICSTATUSBREASTFEEDINGAMOUNTBASEFOODCATEGORYIDAGECATEGORYIDMultiples(ByVal WICSTATUS As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal BASEFOODCATEGORYID As String, ByVal AGECATEGORYID As String, ByVal Multiples As String) As FoodItemLimitsRow
            Return CType(Me.Rows.Find(New Object() {WICSTATUS, BREASTFEEDINGAMOUNT, BASEFOODCATEGORYID, AGECATEGORYID, Multiples}),FoodItemLimitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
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
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnBASEFOODCATEGORYID = MyBase.Columns("BASEFOODCATEGORYID")
            Me.columnBREASTFEEDINGAMOUNT = MyBase.Columns("BREASTFEEDINGAMOUNT")
            Me.columnMultiples = MyBase.Columns("Multiples")
            Me.columnMinQty = MyBase.Columns("MinQty")
            Me.columnMaxQty = MyBase.Columns("MaxQty")
            Me.columnMaxRX = MyBase.Columns("MaxRX")
            Me.columnMaxFPIII = MyBase.Columns("MaxFPIII")
            Me.columnMaxQtyOnCheck = MyBase.Columns("MaxQtyOnCheck")
            Me.columnC2Key = MyBase.Columns("C2Key")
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
            Me.columnC2Key = New Global.System.Data.DataColumn("C2Key", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC2Key)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnWICSTATUS, Me.columnBREASTFEEDINGAMOUNT, Me.columnBASEFOODCATEGORYID, Me.columnAGECATEGORYID, Me.columnMultiples}, true))
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnBASEFOODCATEGORYID.AllowDBNull = false
            Me.columnBASEFOODCATEGORYID.MaxLength = 1
            Me.columnBREASTFEEDINGAMOUNT.AllowDBNull = false
            Me.columnBREASTFEEDINGAMOUNT.MaxLength = 1
            Me.columnMultiples.AllowDBNull = false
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
            If (Not (Me.FoodItemLimitsRowChangedEvent) Is Nothing) Then
                RaiseEvent FoodItemLimitsRowChanged(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FoodItemLimitsRowChangingEvent) Is Nothing) Then
                RaiseEvent FoodItemLimitsRowChanging(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FoodItemLimitsRowDeletedEvent) Is Nothing) Then
                RaiseEvent FoodItemLimitsRowDeleted(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FoodItemLimitsRowDeletingEvent) Is Nothing) Then
                RaiseEvent FoodItemLimitsRowDeleting(Me, New FoodItemLimitsRowChangeEvent(CType(e.Row,FoodItemLimitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodItemLimitsRow(ByVal row As FoodItemLimitsRow)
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
    Partial Public Class BASEFOODCATEGORYLIMITSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BASEFOODCATEGORYLIMITSRow)
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnAGECATEGORYID As Global.System.Data.DataColumn
        
        Private columnBASEFOODCATEGORYID As Global.System.Data.DataColumn
        
        Private columnBREASTFEEDINGAMOUNT As Global.System.Data.DataColumn
        
        Private columnMultiples As Global.System.Data.DataColumn
        
        Private columnAgeWic As Global.System.Data.DataColumn
        
        Private columnInitialQty As Global.System.Data.DataColumn
        
        Private columnMinQty As Global.System.Data.DataColumn
        
        Private columnMaxQty As Global.System.Data.DataColumn
        
        Private columnMaxRX As Global.System.Data.DataColumn
        
        Private columnMaxFPIII As Global.System.Data.DataColumn
        
        Private columnMaxQtyOnCheck As Global.System.Data.DataColumn
        
        Private columnIncrementQty As Global.System.Data.DataColumn
        
        Private columnRetailPkgQty As Global.System.Data.DataColumn
        
        Private columnDistribution As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnC2Key As Global.System.Data.DataColumn
        
        Private columnIsActive As Global.System.Data.DataColumn
        
        Private Sub BASEFOODCATEGORYLIMITSDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            Select Case e.Column.ColumnName
                Case Me.AGECATEGORYIDColumn.ColumnName
                    
            End Select
        End Sub
        
        Public Function GetBOfromClass(ByVal R As BASEFOODCATEGORYLIMITSRow, Optional ByRef cls As BaseFoodCategoryLimit = Nothing) As BaseFoodCategoryLimit
            If cls Is Nothing Then
                cls = New BaseFoodCategoryLimit
            End If
            Select Case R.RowState
                Case DataRowState.Deleted
                    CopyClassDeleted(R, cls)
                Case DataRowState.Added
                    CopyClass(R, cls)
                    SetOriginalKeyToNothing(cls)
                Case DataRowState.Modified
                    CopyClass(R, cls)
                    CopyCurrentKeyToOriginalKey(cls)
            End Select
            Return cls
        End Function
        
        Private Sub CopyClassDeleted(ByVal R As BASEFOODCATEGORYLIMITSRow, ByRef cls As BaseFoodCategoryLimit)
            With cls
                .WICSTATUS = CStr(R("WICSTATUS", DataRowVersion.Original))
                .AGECATEGORYID = CStr(R("AGECATEGORYID", DataRowVersion.Original))
                .BASEFOODCATEGORYID = CStr(R("BASEFOODCATEGORYID", DataRowVersion.Original))
                .BREASTFEEDINGAMOUNT = CStr(R("BREASTFEEDINGAMOUNT", DataRowVersion.Original))
                .Multiples = CStr(R("Multiples", DataRowVersion.Original))
            End With
        End Sub
        
        Private Sub CopyClass(ByVal R As BASEFOODCATEGORYLIMITSRow, ByRef cls As BaseFoodCategoryLimit)
            With R
                cls.WICSTATUS = CStr(.WICSTATUS)
                cls.AGECATEGORYID = CStr(.AGECATEGORYID)
                cls.BASEFOODCATEGORYID = CStr(.BASEFOODCATEGORYID)
                cls.BREASTFEEDINGAMOUNT = CStr(.BREASTFEEDINGAMOUNT)
                cls.Multiples = CStr(.Multiples)
                cls.InitialQty = If(.IsInitialQtyNull, 0D, .InitialQty)
                cls.MinQty = If(.IsMinQtyNull, 0D, .MinQty)
                cls.MaxQty = If(.IsMaxQtyNull, 0D, .MaxQty)
                cls.MaxRX = If(.IsMaxRXNull, 0D, .MaxRX)
                cls.MaxFPIII = If(.IsMaxFPIIINull, 0D, .MaxFPIII)
                cls.MaxQtyOnCheck = If(.IsMaxQtyOnCheckNull, 0D, .MaxQtyOnCheck)
                cls.IncrementQty = If(.IsIncrementQtyNull, 0D, .IncrementQty)
                cls.RetailPkgQty = If(.IsRetailPkgQtyNull, 0D, .RetailPkgQty)
                cls.Distribution = CStr(.Distribution)
                cls.Active = If(.IsActive, "Y", "N")
            End With
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BASEFOODCATEGORYLIMITS"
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
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGECATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGECATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BASEFOODCATEGORYIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBASEFOODCATEGORYID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BREASTFEEDINGAMOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBREASTFEEDINGAMOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiplesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiples
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeWicColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeWic
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InitialQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInitialQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MinQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMinQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaxRXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaxRX
            End Get
        End Property
        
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
        Public ReadOnly Property C2KeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC2Key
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BASEFOODCATEGORYLIMITSRow
            Get
                Return CType(Me.Rows(index),BASEFOODCATEGORYLIMITSRow)
            End Get
        End Property
        
        Public Event BASEFOODCATEGORYLIMITSRowChanging As BASEFOODCATEGORYLIMITSRowChangeEventHandler
        
        Public Event BASEFOODCATEGORYLIMITSRowChanged As BASEFOODCATEGORYLIMITSRowChangeEventHandler
        
        Public Event BASEFOODCATEGORYLIMITSRowDeleting As BASEFOODCATEGORYLIMITSRowChangeEventHandler
        
        Public Event BASEFOODCATEGORYLIMITSRowDeleted As BASEFOODCATEGORYLIMITSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBASEFOODCATEGORYLIMITSRow(ByVal row As BASEFOODCATEGORYLIMITSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBASEFOODCATEGORYLIMITSRow(ByVal WICSTATUS As String, ByVal AGECATEGORYID As String, ByVal BASEFOODCATEGORYID As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal Multiples As String, ByVal AgeWic As String, ByVal InitialQty As Decimal, ByVal MinQty As Decimal, ByVal MaxQty As Decimal, ByVal MaxRX As Decimal, ByVal MaxFPIII As Decimal, ByVal MaxQtyOnCheck As Decimal, ByVal IncrementQty As Decimal, ByVal RetailPkgQty As Decimal, ByVal Distribution As String, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date, ByVal C2Key As String, ByVal IsActive As Boolean) As BASEFOODCATEGORYLIMITSRow
            Dim rowBASEFOODCATEGORYLIMITSRow As BASEFOODCATEGORYLIMITSRow = CType(Me.NewRow,BASEFOODCATEGORYLIMITSRow)
            Dim columnValuesArray() As Object = New Object() {WICSTATUS, AGECATEGORYID, BASEFOODCATEGORYID, BREASTFEEDINGAMOUNT, Multiples, AgeWic, InitialQty, MinQty, MaxQty, MaxRX, MaxFPIII, MaxQtyOnCheck, IncrementQty, RetailPkgQty, Distribution, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, C2Key, IsActive}
            rowBASEFOODCATEGORYLIMITSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBASEFOODCATEGORYLIMITSRow)
            Return rowBASEFOODCATEGORYLIMITSRow
        End Function
        
    End Class
    
End Class
