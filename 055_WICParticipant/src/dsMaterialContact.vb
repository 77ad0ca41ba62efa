'''<summary>
'''Typed data set of the materials handed to participants: one MATERIALCONTACT row per participant, material
'''date and material (filled by uspMaterialContact_Select, saved by uspMaterialContactItemsSave from its XML, whose
'''row pattern is /dsMaterialContact/MATERIALCONTACT).
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsMaterialContact")> _
Public Class dsMaterialContact
    Inherits Global.System.Data.DataSet

    Private tableMATERIALCONTACT As MATERIALCONTACTDataTable

    ''' <summary>
    ''' Sets an XML namespace on the set, so XML written from it with GetXml or WriteXml qualifies
    ''' its elements with that namespace. EnforceConstraints is on, but this table defines no key,
    ''' so only column rules such as null and length limits are checked.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsMaterialContact"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsMaterialContact.xsd"
        Me.EnforceConstraints = True
        Me.tableMATERIALCONTACT = New MATERIALCONTACTDataTable()
        MyBase.Tables.Add(Me.tableMATERIALCONTACT)
        Me.EndInit()
    End Sub

    Public ReadOnly Property MATERIALCONTACT() As MATERIALCONTACTDataTable
        Get
            Return Me.tableMATERIALCONTACT
        End Get
    End Property

    ''' <summary>
    ''' DataSet.Clone copies schema without rows. The field is then re-read by table name so the
    ''' MATERIALCONTACT property points at the clone's own table.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsMaterialContact = CType(MyBase.Clone(), dsMaterialContact)
        cln.tableMATERIALCONTACT = CType(cln.Tables("MATERIALCONTACT"), MATERIALCONTACTDataTable)
        Return cln
    End Function

    '''<summary>
    '''The MATERIALCONTACT table.
    '''</summary>
    <Global.System.Serializable()> _
    Public Class MATERIALCONTACTDataTable
        Inherits Global.System.Data.TypedTableBase(Of MATERIALCONTACTRow)

        ''' <summary>
        ''' Cached column references used by the row properties. InitVars re-binds them after a
        ''' table clone.
        ''' </summary>
        Private columnSTATEWICID As Global.System.Data.DataColumn
        Private columnMATERIALDATE As Global.System.Data.DataColumn
        Private columnOLDMATERIALDATE As Global.System.Data.DataColumn
        Private columnMATERIALID As Global.System.Data.DataColumn
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        Private columnMODIFYDTTM As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "MATERIALCONTACT"
            Me.BeginInit()
            ' STATEWICID is limited to 8 characters, so assigning a 9-character value raises
            ' ArgumentException. The -1 passed for the Date and Integer columns leaves their
            ' MaxLength unset.
            Me.columnSTATEWICID = Me.AddColumn("STATEWICID", GetType(String), 8)
            Me.columnMATERIALDATE = Me.AddColumn("MATERIALDATE", GetType(Date), -1)
            Me.columnOLDMATERIALDATE = Me.AddColumn("OLDMATERIALDATE", GetType(Date), -1)
            Me.columnMATERIALID = Me.AddColumn("MATERIALID", GetType(Integer), -1)
            ' The CREATEUSERID and MODIFYUSERID columns are each capped at 20 characters, while
            ' the audit date columns have no length setting.
            Me.columnCREATEUSERID = Me.AddColumn("CREATEUSERID", GetType(String), 20)
            Me.columnCREATEDTTM = Me.AddColumn("CREATEDTTM", GetType(Date), -1)
            Me.columnMODIFYUSERID = Me.AddColumn("MODIFYUSERID", GetType(String), 20)
            Me.columnMODIFYDTTM = Me.AddColumn("MODIFYDTTM", GetType(Date), -1)
            ' STATEWICID, MATERIALDATE and MATERIALID must be set before a row can be added. The
            ' table has no unique constraint, so duplicate participant, date and material
            ' combinations are accepted.
            Me.columnSTATEWICID.AllowDBNull = False
            Me.columnMATERIALDATE.AllowDBNull = False
            Me.columnMATERIALID.AllowDBNull = False
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Creates an element-mapped column and adds it to the table in call order, which fixes the
        ''' column ordinal positions. MaxLength is applied only when it is positive. For example,
        ''' ("STATEWICID", String, 8) gives MaxLength 8, while ("MATERIALDATE", Date, -1) keeps the
        ''' default, unlimited value.
        ''' </summary>
        Private Function AddColumn(ByVal name As String, ByVal type As Global.System.Type, ByVal maxLength As Integer) As Global.System.Data.DataColumn
            Dim column As New Global.System.Data.DataColumn(name, type, Nothing, Global.System.Data.MappingType.Element)
            If maxLength > 0 Then column.MaxLength = maxLength
            MyBase.Columns.Add(column)
            Return column
        End Function

        ''' <summary>
        ''' Looks the columns up by name again. Clone needs this because the cloned table holds new
        ''' DataColumn instances.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSTATEWICID = MyBase.Columns("STATEWICID")
            Me.columnMATERIALDATE = MyBase.Columns("MATERIALDATE")
            Me.columnOLDMATERIALDATE = MyBase.Columns("OLDMATERIALDATE")
            Me.columnMATERIALID = MyBase.Columns("MATERIALID")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub

        Public ReadOnly Property STATEWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATEWICID
            End Get
        End Property

        Public ReadOnly Property MATERIALDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMATERIALDATE
            End Get
        End Property

        Public ReadOnly Property OLDMATERIALDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOLDMATERIALDATE
            End Get
        End Property

        Public ReadOnly Property MATERIALIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMATERIALID
            End Get
        End Property

        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property

        Public ReadOnly Property CREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property

        Public ReadOnly Property MODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property

        Public ReadOnly Property MODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at a position in Rows. An out-of-range index throws.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As MATERIALCONTACTRow
            Get
                Return CType(Me.Rows(index), MATERIALCONTACTRow)
            End Get
        End Property

        ''' <summary>
        ''' Returns a typed but detached row. Its required columns must be filled before
        ''' AddMATERIALCONTACTRow, or the add fails the AllowDBNull check.
        ''' </summary>
        Public Function NewMATERIALCONTACTRow() As MATERIALCONTACTRow
            Return CType(Me.NewRow(), MATERIALCONTACTRow)
        End Function

        Public Sub AddMATERIALCONTACTRow(ByVal row As MATERIALCONTACTRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted. Such
        ''' a row therefore does not appear in GetChanges or in XML written with DiffGram, so
        ''' nothing records its removal.
        ''' </summary>
        Public Sub RemoveMATERIALCONTACTRow(ByVal row As MATERIALCONTACTRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Copies structure only, then runs InitVars so the clone's column properties refer to its
        ''' own columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MATERIALCONTACTDataTable = CType(MyBase.Clone(), MATERIALCONTACTDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets DataTable cloning produce a MATERIALCONTACTDataTable instead of a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MATERIALCONTACTDataTable()
        End Function

        ''' <summary>
        ''' Every row created for this table, whether through NewRow, Fill or ReadXml, is built here
        ''' as a MATERIALCONTACTRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MATERIALCONTACTRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MATERIALCONTACTRow)
        End Function
    End Class

    '''<summary>
    '''One material handed to a participant on a date.
    '''</summary>
    Public Class MATERIALCONTACTRow
        Inherits Global.System.Data.DataRow

        Private tableMATERIALCONTACT As MATERIALCONTACTDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning typed table so the properties can reach its columns without name
            ' lookups.
            Me.tableMATERIALCONTACT = CType(Me.Table, MATERIALCONTACTDataTable)
        End Sub

        Public Property STATEWICID() As String
            Get
                Return CType(Me(Me.tableMATERIALCONTACT.STATEWICIDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIALCONTACT.STATEWICIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' MATERIALDATE has no DBNull guard because the column is required. On a new row that has
        ''' not been set yet, the Date cast throws a plain InvalidCastException instead of
        ''' StrongTypingException.
        ''' </summary>
        Public Property MATERIALDATE() As Date
            Get
                Return CType(Me(Me.tableMATERIALCONTACT.MATERIALDATEColumn), Date)
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMATERIALCONTACT.MATERIALDATEColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' OLDMATERIALDATE is nullable, so reading it while it holds DBNull throws
        ''' StrongTypingException. Check IsOLDMATERIALDATENull first.
        ''' </summary>
        Public Property OLDMATERIALDATE() As Date
            Get
                Try
                    Return CType(Me(Me.tableMATERIALCONTACT.OLDMATERIALDATEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLDMATERIALDATE' in table 'MATERIALCONTACT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMATERIALCONTACT.OLDMATERIALDATEColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other required columns, this getter casts directly, so an unset value on a
        ''' detached row fails with InvalidCastException.
        ''' </summary>
        Public Property MATERIALID() As Integer
            Get
                Return CType(Me(Me.tableMATERIALCONTACT.MATERIALIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableMATERIALCONTACT.MATERIALIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The audit columns CREATEUSERID, CREATEDTTM, MODIFYUSERID and MODIFYDTTM are all
        ''' nullable. Each getter turns a DBNull cast failure into StrongTypingException naming the
        ''' column.
        ''' </summary>
        Public Property CREATEUSERID() As String
            Get
                Try
                    Return CType(Me(Me.tableMATERIALCONTACT.CREATEUSERIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'MATERIALCONTACT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIALCONTACT.CREATEUSERIDColumn) = value
            End Set
        End Property

        Public Property CREATEDTTM() As Date
            Get
                Try
                    Return CType(Me(Me.tableMATERIALCONTACT.CREATEDTTMColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'MATERIALCONTACT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMATERIALCONTACT.CREATEDTTMColumn) = value
            End Set
        End Property

        Public Property MODIFYUSERID() As String
            Get
                Try
                    Return CType(Me(Me.tableMATERIALCONTACT.MODIFYUSERIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'MATERIALCONTACT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableMATERIALCONTACT.MODIFYUSERIDColumn) = value
            End Set
        End Property

        Public Property MODIFYDTTM() As Date
            Get
                Try
                    Return CType(Me(Me.tableMATERIALCONTACT.MODIFYDTTMColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'MATERIALCONTACT' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableMATERIALCONTACT.MODIFYDTTMColumn) = value
            End Set
        End Property

        Public Function IsOLDMATERIALDATENull() As Boolean
            Return Me.IsNull(Me.tableMATERIALCONTACT.OLDMATERIALDATEColumn)
        End Function

        ''' <summary>
        ''' Stores DBNull in OLDMATERIALDATE, which is the only way to clear it, because the Date
        ''' setter cannot accept Nothing as a null.
        ''' </summary>
        Public Sub SetOLDMATERIALDATENull()
            Me(Me.tableMATERIALCONTACT.OLDMATERIALDATEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

End Class
