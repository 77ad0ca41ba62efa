' A plain stand-in for the ADO recordset, written for this project's runs and tests: a disconnected recordset kept in
' memory, with the members the code calls late bound (RecordSetTranslator.ToRecordset, ExcelReportGenerator, the Excel
' stand-in's CopyFromRecordset): fields appended before Open, rows added with AddNew, read forward with MoveFirst,
' MoveNext, BOF and EOF. RecordsetClass carries the ProgId "ADODB.Recordset", so CreateObject("ADODB.Recordset")
' makes one.

<System.Runtime.InteropServices.ProgId("ADODB.Recordset")>
Public Class RecordsetClass

    Friend ReadOnly Rows As New List(Of Object())
    Friend Position As Integer = -1
    Private ReadOnly mFields As Fields

    Public Sub New()
        mFields = New Fields(Me)
    End Sub

    Public Property CursorLocation As Integer

    Public ReadOnly Property Fields As Fields
        Get
            Return mFields
        End Get
    End Property

    Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As Object = Nothing, Optional ByVal LockType As Object = Nothing, Optional ByVal Options As Object = Nothing)
        Position = If(Rows.Count > 0, 0, -1)
    End Sub

    ''' <summary>Adds an empty row (its fields' values set afterwards) and makes it the current one.</summary>
    Public Sub AddNew(Optional ByVal FieldList As Object = Nothing, Optional ByVal Values As Object = Nothing)
        Rows.Add(New Object(mFields.Count - 1) {})
        Position = Rows.Count - 1
    End Sub

    Public ReadOnly Property BOF As Boolean
        Get
            Return Rows.Count = 0 OrElse Position < 0
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return Rows.Count = 0 OrElse Position >= Rows.Count
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            Return Rows.Count
        End Get
    End Property

    Public Sub MoveFirst()
        Position = 0
    End Sub

    Public Sub MoveNext()
        Position += 1
    End Sub

End Class

''' <summary>The recordset's fields, by position or name.</summary>
<System.Reflection.DefaultMember("Item")>
Public Class Fields

    Private ReadOnly mOwner As RecordsetClass
    Private ReadOnly mNames As New List(Of String)

    Friend Sub New(ByVal owner As RecordsetClass)
        mOwner = owner
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return mNames.Count
        End Get
    End Property

    Public Sub Append(ByVal Name As String, ByVal Type As Object, Optional ByVal DefinedSize As Object = Nothing, Optional ByVal Attrib As Object = Nothing, Optional ByVal FieldValue As Object = Nothing)
        mNames.Add(Name)
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Dim i As Integer = If(TypeOf Index Is String, mNames.IndexOf(CStr(Index)), CInt(Index))
            If i < 0 OrElse i >= mNames.Count Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return New Field(mOwner, i, mNames(i))
        End Get
    End Property

End Class

''' <summary>One field of the current row.</summary>
Public Class Field

    Private ReadOnly mOwner As RecordsetClass
    Private ReadOnly mIndex As Integer

    Friend Sub New(ByVal owner As RecordsetClass, ByVal index As Integer, ByVal name As String)
        mOwner = owner
        mIndex = index
        Me.Name = name
    End Sub

    Public ReadOnly Property Name As String

    Public Property Value As Object
        Get
            If mOwner.BOF OrElse mOwner.EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return mOwner.Rows(mOwner.Position)(mIndex)
        End Get
        Set(ByVal value As Object)
            If mOwner.BOF OrElse mOwner.EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mOwner.Rows(mOwner.Position)(mIndex) = value
        End Set
    End Property

End Class
