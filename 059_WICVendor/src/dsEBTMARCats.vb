''' <summary>
''' Categories that still need an initial MAR (maximum allowable reimbursement) value, one row for
''' each peer group and category: how many products of the category were activated in the
''' window (Cnt), and the MAR value entered for them (CurrentMar, null until set).
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTMARCats")> _
Public Class dsEBTMARCats
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Typed handle to the one table; New sets it directly, while the deserialization constructor
    ''' and Clone rebuild tables through the base class, so InitVars must look it up again by name.
    ''' </summary>
    Private tableMARCats As MARCatsDataTable

    ''' <summary>
    ''' Registering the table in Tables is what makes it part of the DataSet's XML, serialization
    ''' and Clone output; the field alone would not be.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsEBTMARCats"
        Me.tableMARCats = New MARCatsDataTable()
        MyBase.Tables.Add(Me.tableMARCats)
    End Sub

    ''' <summary>
    ''' The base constructor restores the tables from the serialized data, so only the typed field
    ''' is bound again here.
    ''' </summary>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        Me.InitVars()
    End Sub

    Public ReadOnly Property MARCats() As MARCatsDataTable
        Get
            Return Me.tableMARCats
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this type, whose typed field starts
    ''' unset; InitVars points it at the copied table.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEBTMARCats = CType(MyBase.Clone, dsEBTMARCats)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' If no table named MARCats exists, Tables returns Nothing, the column binding is skipped, and
    ''' MARCats then returns Nothing.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableMARCats = CType(MyBase.Tables("MARCats"), MARCatsDataTable)
        If (Not (Me.tableMARCats) Is Nothing) Then
            Me.tableMARCats.InitVars()
        End If
    End Sub

    <Global.System.Serializable()> _
    Partial Public Class MARCatsDataTable
        Inherits Global.System.Data.TypedTableBase(Of MARCatsRow)

        ''' <summary>
        ''' Cached columns let the row properties index by column object instead of by name; the
        ''' order of the Columns.Add calls gives ordinals 0 to 4.
        ''' </summary>
        Private columnPeerGroup As Global.System.Data.DataColumn
        Private columnCat As Global.System.Data.DataColumn
        Private columnCatDesc As Global.System.Data.DataColumn
        Private columnCnt As Global.System.Data.DataColumn
        Private columnCurrentMar As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MARCats"
            ' No column sets AllowDBNull to False, so any of the five can hold DBNull; only
            ' CurrentMar has a null test and setter.
            Me.columnPeerGroup = New Global.System.Data.DataColumn("PeerGroup", GetType(String))
            Me.columnCat = New Global.System.Data.DataColumn("Cat", GetType(String))
            Me.columnCatDesc = New Global.System.Data.DataColumn("CatDesc", GetType(String))
            Me.columnCnt = New Global.System.Data.DataColumn("Cnt", GetType(Integer))
            Me.columnCurrentMar = New Global.System.Data.DataColumn("CurrentMar", GetType(Decimal))
            MyBase.Columns.Add(Me.columnPeerGroup)
            MyBase.Columns.Add(Me.columnCat)
            MyBase.Columns.Add(Me.columnCatDesc)
            MyBase.Columns.Add(Me.columnCnt)
            MyBase.Columns.Add(Me.columnCurrentMar)
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Binds by name after deserialization or cloning; a missing column leaves its field
        ''' Nothing, and the matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnPeerGroup = MyBase.Columns("PeerGroup")
            Me.columnCat = MyBase.Columns("Cat")
            Me.columnCatDesc = MyBase.Columns("CatDesc")
            Me.columnCnt = MyBase.Columns("Cnt")
            Me.columnCurrentMar = MyBase.Columns("CurrentMar")
        End Sub

        Public ReadOnly Property PeerGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroup
            End Get
        End Property

        Public ReadOnly Property CatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCat
            End Get
        End Property

        Public ReadOnly Property CatDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatDesc
            End Get
        End Property

        Public ReadOnly Property CntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCnt
            End Get
        End Property

        Public ReadOnly Property CurrentMarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentMar
            End Get
        End Property

        ''' <summary>
        ''' Index runs from 0 to Rows.Count - 1; anything else throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MARCatsRow
            Get
                Return CType(Me.Rows(index), MARCatsRow)
            End Get
        End Property

        ''' <summary>
        ''' The row comes back detached, built by NewRowFromBuilder as a MARCatsRow; it joins the
        ''' table only through AddMARCatsRow.
        ''' </summary>
        Public Function NewMARCatsRow() As MARCatsRow
            Return CType(Me.NewRow, MARCatsRow)
        End Function

        Public Sub AddMARCatsRow(ByVal row As MARCatsRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MARCatsDataTable = CType(MyBase.Clone, MARCatsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this, so copies are MARCatsDataTable rather than plain
        ''' DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MARCatsDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MARCatsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MARCatsRow)
        End Function

    End Class

    Partial Public Class MARCatsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Set once from the owning table, so every property reads and writes that table's cached
        ''' columns.
        ''' </summary>
        Private tableMARCats As MARCatsDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMARCats = CType(Me.Table, MARCatsDataTable)
        End Sub

        ''' <summary>
        ''' The string getters cast the stored value, so a DBNull cell throws InvalidCastException
        ''' rather than returning Nothing or an empty string.
        ''' </summary>
        Public Property PeerGroup() As String
            Get
                Return CType(Me(Me.tableMARCats.PeerGroupColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMARCats.PeerGroupColumn) = value
            End Set
        End Property

        Public Property Cat() As String
            Get
                Return CType(Me(Me.tableMARCats.CatColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMARCats.CatColumn) = value
            End Set
        End Property

        Public Property CatDesc() As String
            Get
                Return CType(Me(Me.tableMARCats.CatDescColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMARCats.CatDescColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Cnt has no null test, so reading it on a row where it was never set throws.
        ''' </summary>
        Public Property Cnt() As Integer
            Get
                Return CType(Me(Me.tableMARCats.CntColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMARCats.CntColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Read CurrentMar only after IsCurrentMarNull returns False; for example, a new row that
        ''' still has no MAR value throws here, but after CurrentMar = 2.5D it returns 2.5.
        ''' </summary>
        Public Property CurrentMar() As Decimal
            Get
                Return CType(Me(Me.tableMARCats.CurrentMarColumn), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableMARCats.CurrentMarColumn) = value
            End Set
        End Property

        Public Function IsCurrentMarNull() As Boolean
            Return Me.IsNull(Me.tableMARCats.CurrentMarColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull makes IsCurrentMarNull return True again and the getter throw.
        ''' </summary>
        Public Sub SetCurrentMarNull()
            Me(Me.tableMARCats.CurrentMarColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

End Class
