''' <summary>
''' Describes one grid column: its name, value type, kind of cell, visibility, width, editability,
''' format, alignment, freezing, sort mode, combo items and header. The shared Setup method reads a
''' set of these descriptions and builds the matching columns of a DataGridView.
''' </summary>
Public Class DgvColDescription
    ''' <summary>
    ''' Default leaves the alignment chosen from the value type, and each other member fixes the
    ''' header and body alignment separately. NotSet, Center, Right and MiddleRight are aliases that
    ''' share a value with those members.
    ''' </summary>
    Public Enum Alignment
        [Default]
        HdrLeftBdyLeft
        HdrLeftBdyRight
        HdrCenterBdyCenter
        HdrCenterBdyRight
        HdrRightBdyCenter
        HdrRightBdyRight
        NotSet = [Default]
        Center = HdrCenterBdyCenter
        Right = HdrRightBdyRight
        MiddleRight = HdrRightBdyRight
    End Enum
    ''' <summary>
    ''' TextBox, TextBoxColumn, Bound and Unbound all equal Regular. Setup gives every Regular
    ''' column a plain column with a text box cell template.
    ''' </summary>
    Public Enum ColumnType
        Regular
        Checkbox
        ComboBox
        TextBox = Regular
        TextBoxColumn = Regular
        Bound = Regular
        Unbound = Regular
    End Enum
    ''' <summary>
    ''' ReadonlyWhite and ReadonlyGray both make the column read-only, and only ReadonlyGray also
    ''' greys the cells. None is an alias of Editable, while ReadOnly and No are aliases of
    ''' ReadonlyGray.
    ''' </summary>
    Public Enum Editability
        Editable
        ReadonlyWhite
        ReadonlyGray
        None = Editable
        [ReadOnly] = ReadonlyGray
        No = ReadonlyGray
    End Enum
    ''' <summary>
    ''' The constructor turns this into a Boolean with CBool, so Invisible must stay 0 and Visible
    ''' must stay non-zero.
    ''' </summary>
    Public Enum Show
        Invisible
        Visible
        Yes = Visible
        No = Invisible
        Hidden = Invisible
        Never = Invisible
    End Enum
#Region "Members"
    Private mName As String
    Private mValueType As System.TypeCode
    Private mColType As dgvColDescription.ColumnType
    Private mVisible As Boolean
    ''' <summary>
    ''' These are the combo box choices. Setup enumerates them for ComboBox columns, so a ComboBox
    ''' description needs ComboItems; enumerating Nothing throws.
    ''' </summary>
    Private mItems() As Object
    Private mWidth As Integer
    Private mFrozen As Boolean
    Private mAlign As Alignment
    Private mRead_Only As Editability
    Private mFormatString As String
    Private mSortMode As System.Windows.Forms.DataGridViewColumnSortMode
    ''' <summary>
    ''' Holds the raw header text, which is the Name when no header text was given; the HeaderText
    ''' property tidies it when read.
    ''' </summary>
    Private mHeaderText As String
    Private mIndex As Integer = -1
#End Region
#Region "Properties"
    ''' <summary>Index of the grid column that Setup last built from this description; -1 before.</summary>
    Public ReadOnly Property Index As Integer
        Get
            Return mIndex
        End Get
    End Property
    Public ReadOnly Property Name As String
        Get
            Return mName
        End Get
    End Property
    Public ReadOnly Property ValueType As System.Type
        Get
            Return GetTypeFromTypeCode(Me.mValueType)
        End Get
    End Property
    Public ReadOnly Property ColType As WIC.Windows.Common.DgvColDescription.ColumnType
        Get
            Return mColType
        End Get
    End Property
    Public ReadOnly Property Visible As Boolean
        Get
            Return mVisible
        End Get
    End Property
    Public ReadOnly Property HeaderText() As String
        Get
            ' Turns underscores into spaces and trims the ends, so "Unit_Price_ " becomes "Unit
            ' Price".
            Return mHeaderText.Replace("_", " ").Trim
        End Get
    End Property
    ''' <summary>
    ''' Returns the array passed as ComboItems, typed as Object, or Nothing when none was given.
    ''' </summary>
    Public ReadOnly Property Items As Object
        Get
            Return mItems
        End Get
    End Property
    Public ReadOnly Property Width As Integer
        Get
            Return mWidth
        End Get
    End Property
    Public ReadOnly Property Frozen As Boolean
        Get
            Return mFrozen
        End Get
    End Property
    Public ReadOnly Property Align As WIC.Windows.Common.DgvColDescription.Alignment
        Get
            Return mAlign
        End Get
    End Property
    Public ReadOnly Property Read_Only As WIC.Windows.Common.DgvColDescription.Editability
        Get
            Return mRead_Only
        End Get
    End Property
    Public ReadOnly Property FormatString As String
        Get
            Return mFormatString
        End Get
    End Property
    Public ReadOnly Property SortMode As System.Windows.Forms.DataGridViewColumnSortMode
        Get
            Return mSortMode
        End Get
    End Property
#End Region
#Region "Constructor"
    Public Sub New(ByVal Name As String, _
                   Optional ByVal valueType As System.TypeCode = TypeCode.String, _
                   Optional ByVal colType As dgvColDescription.ColumnType = dgvColDescription.ColumnType.Regular, _
                   Optional ByVal visible As dgvColDescription.Show = WIC.Windows.Common.DgvColDescription.Show.Visible, _
                   Optional ByVal width As Integer = 1, _
                   Optional ByVal Read_Only As dgvColDescription.Editability = dgvColDescription.Editability.Editable, _
                   Optional ByVal formatString As String = "", _
                   Optional ByVal align As WIC.Windows.Common.DgvColDescription.Alignment = WIC.Windows.Common.DgvColDescription.Alignment.Default, _
                   Optional ByVal frozen As Boolean = False, _
                   Optional ByVal sortMode As System.Windows.Forms.DataGridViewColumnSortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, _
                   Optional ByVal ComboItems() As Object = Nothing, _
                   Optional ByVal HeaderText As String = "")
        mName = Name
        mValueType = valueType
        mColType = colType
        ' Invisible (0) becomes False and Visible (1) becomes True.
        mVisible = CBool(visible)
        mItems = ComboItems
        mFrozen = frozen
        mWidth = width
        mAlign = align
        mRead_Only = Read_Only
        mFormatString = formatString
        mSortMode = sortMode
        ' In VB, Nothing compares equal to "", so passing Nothing also falls back to the column
        ' name.
        mHeaderText = If(HeaderText = "", mName, HeaderText)
    End Sub
#End Region
#Region "Functions"
    Public Overrides Function ToString() As String
        Return mName
    End Function
    Public Function GetColAlignment() As System.Windows.Forms.DataGridViewContentAlignment
        ' Checkbox columns are always centered, whatever their value type. All integer codes
        ' right-align, as do the floating-point and decimal codes.
        If Me.ColType = dgvColDescription.ColumnType.Checkbox Then Return System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Select Case mValueType
            Case TypeCode.String
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.UInt32, TypeCode.UInt64, _
                 TypeCode.Int64, TypeCode.UInt16, TypeCode.SByte, _
                 TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
            Case Else
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        End Select
    End Function
    ''' <summary>
    ''' Numeric headers are centred while their bodies are right-aligned by GetColAlignment.
    ''' Checkbox columns are centred in both. Char, Boolean, DateTime and other codes are
    ''' left-aligned.
    ''' </summary>
    Public Function GetHeaderColAlignment() As System.Windows.Forms.DataGridViewContentAlignment
        If Me.ColType = dgvColDescription.ColumnType.Checkbox Then Return System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Select Case mValueType
            Case TypeCode.String
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.UInt32, TypeCode.UInt64, _
                 TypeCode.Int64, TypeCode.UInt16, TypeCode.SByte, _
                 TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            Case Else
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        End Select
    End Function
    ''' <summary>
    ''' Builds the name "System." plus the code's name, so TypeCode.Int32 resolves to System.Int32.
    ''' Type.GetType returns Nothing for a name it cannot resolve rather than throwing, so
    ''' TypeCode.Empty yields Nothing instead of reaching the Catch.
    ''' </summary>
    Public Function GetTypeFromTypeCode(ByVal T As System.TypeCode) As System.Type
        Try
            Return System.Type.GetType("System." & T.ToString)
        Catch ex As Exception
            Throw New Exception("Unable to parse type " & T.ToString)
        End Try
    End Function
    ''' <summary>
    ''' cols is a type whose public fields each hold a DgvColDescription, and every such field
    ''' becomes one column. The grid's existing columns are cleared first, so calling Setup again
    ''' rebuilds the grid from scratch. StandardEditableGridProps and StandardGridProps apply two
    ''' presets of grid settings, and AutoSizeHdrs fits every column to its content.
    ''' </summary>
    Public Shared Sub Setup(ByVal dgv As System.Windows.Forms.DataGridView, ByVal cols As Type, _
                            ByVal StandardEditableGridProps As Boolean, ByVal AutoSizeHdrs As Boolean, Optional ByVal StandardGridProps As Boolean = False)
        Dim f As System.Reflection.FieldInfo()
        Dim d As DgvColDescription
        Dim c As System.Windows.Forms.DataGridViewColumn
        Dim hasdgvFRMcolumns As Boolean
        f = cols.GetFields
        dgv.Columns.Clear()
        hasdgvFRMcolumns = False
        For i As Integer = 0 To f.Length - 1
            ' A fresh instance of cols is created for each field, so cols needs a public
            ' parameterless constructor. DirectCast throws if a public field holds anything other
            ' than a DgvColDescription.
            d = DirectCast(f(i).GetValue(Activator.CreateInstance(cols)), DgvColDescription)
            Select Case d.ColType
                Case WIC.Windows.Common.DgvColDescription.ColumnType.ComboBox
                    Dim c0 As New System.Windows.Forms.DataGridViewComboBoxColumn
                    c0.CellTemplate = New System.Windows.Forms.DataGridViewComboBoxCell
                    c0.Name = d.Name
                    ' A ComboBox description without ComboItems reaches here with Nothing, and the
                    ' loop then throws.
                    For Each o As Object In d.Items
                        c0.Items.Add(o)
                    Next
                    c = c0
                Case WIC.Windows.Common.DgvColDescription.ColumnType.Checkbox
                    Dim c1 As New System.Windows.Forms.DataGridViewCheckBoxColumn
                    c1.CellTemplate = New System.Windows.Forms.DataGridViewCheckBoxCell
                    c1.Name = d.Name
                    c = c1
                Case Else
                    ' Regular columns get a text box cell template; the column class itself has
                    ' none.
                    c = New System.Windows.Forms.DataGridViewColumn
                    c.CellTemplate = New System.Windows.Forms.DataGridViewTextBoxCell
            End Select
            ' A width below the column's minimum (the "fit to content" 1) is taken as the minimum (Mono refuses it).
            c.Width = Math.Max(d.Width, c.MinimumWidth)
            c.Frozen = d.Frozen
            c.Name = d.Name
            ' Wrapping is switched on only when the column's Name carries the <CRLF> marker. For
            ' example, "Qty<CRLF>Ordered" then shows as two header lines once the next line swaps
            ' the marker for a line break.
            If c.Name.Contains("<CRLF>") Then c.HeaderCell.Style.WrapMode = System.Windows.Forms.DataGridViewTriState.True
            c.HeaderText = d.HeaderText.Trim.Replace("<CRLF>", Chr(13) & Chr(10))
            c.ValueType = d.ValueType
            c.Visible = d.Visible
            ' These two alignments come from the value type and are overridden below unless Align
            ' is Default.
            c.DefaultCellStyle.Alignment = d.GetColAlignment()
            c.HeaderCell.Style.Alignment = d.GetHeaderColAlignment
            c.SortMode = d.SortMode
            If d.FormatString <> "" Then c.DefaultCellStyle.Format = d.FormatString
            ' Both read-only levels lock the column, and only ReadonlyGray also paints the cell
            ' background Gainsboro.
            If d.Read_Only <> WIC.Windows.Common.DgvColDescription.Editability.Editable Then
                c.ReadOnly = True
                If d.Read_Only = WIC.Windows.Common.DgvColDescription.Editability.ReadonlyGray Then c.DefaultCellStyle.BackColor = Color.Gainsboro
            End If
            ' All six explicit alignment members are handled here, so the Case Else is reached
            ' only by a value outside the named members, such as CType(99, Alignment).
            Select Case d.Align
                Case WIC.Windows.Common.DgvColDescription.Alignment.Default
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrCenterBdyCenter
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrCenterBdyRight
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrLeftBdyLeft
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrLeftBdyRight
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrRightBdyCenter
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
                Case WIC.Windows.Common.DgvColDescription.Alignment.HdrRightBdyRight
                    c.HeaderCell.Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                    c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                Case Else
                    Throw New Exception("Need to set up alignment in dgvColDescription")
            End Select

            ' The column only gets its grid index once it has been added.
            dgv.Columns.Add(c)
            ' The index is stored on the object the field holds. For a Shared field that is the
            ' object callers later read; for an instance field it belongs to the throwaway
            ' instance created above.
            d.mIndex = c.Index
            ' A width of 1, which is the constructor default, means "fit to content": the grid
            ' sizes the column to its cells and header, so this must come after Columns.Add
            ' (Mono's GetPreferredWidth gives the minimum width, 5).
            If (d.Width = 1 OrElse AutoSizeHdrs) Then dgv.AutoResizeColumn(c.Index, System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells)
            ' This stops users from dragging a visible column narrower than 25 pixels, or than its
            ' current width if that is smaller. A column 80 wide gets a minimum of 25, and one 12
            ' wide gets a minimum of 12.
            If c.Visible Then c.MinimumWidth = Math.Min(25, c.Width)
            ' StandardGridProps overrides each description's own SortMode and makes every column
            ' sortable by header click.
            If StandardGridProps Then c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Next
        ' These four settings are applied whichever presets are chosen.
        dgv.StandardTab = True
        dgv.RowHeadersVisible = False
        dgv.AllowUserToResizeRows = False
        dgv.AllowUserToOrderColumns = False
        ' The editable preset sets a 25-pixel header row and single-cell selection, and stops
        ' users from adding rows.
        If StandardEditableGridProps Then
            dgv.ColumnHeadersHeight = 25
            dgv.AllowUserToAddRows = False
            dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
            dgv.MultiSelect = False
            dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        End If
        ' The read-only preset runs after the editable one, so when both are true the grid ends up
        ' read-only with full-row selection.
        If StandardGridProps Then
            dgv.ReadOnly = True
            dgv.AllowUserToAddRows = False
            dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        End If
        ' An AutoSize header row takes the height of its headings, two lines where one wraps, as the .NET Framework
        ' sizes it. Mono keeps the height set (25 above), and draws a heading's lines only in 4 pixels more than the
        ' text height its AutoResizeColumnHeadersHeight gives.
        If dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize Then
            ' h keeps the height set so far, for example 25 from the editable preset. If the
            ' auto-sized height is 34, the result is 38; if it is 17, h wins and the height stays
            ' 25.
            Dim h As Integer = dgv.ColumnHeadersHeight
            dgv.AutoResizeColumnHeadersHeight()
            dgv.ColumnHeadersHeight = Math.Max(h, dgv.ColumnHeadersHeight + 4)
        End If
    End Sub
#End Region
End Class
