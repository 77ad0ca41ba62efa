' Shows a serial number and participation date in two labels and prepares a read-only grid layout
' with eight fixed columns. A caller sets SerialNumber and ParticipationDate before showing the
' form. The Load handler then copies both values into the labels and builds the grid's table style
' through AddColumnsToDataGrid. That style affects only a bound list whose name matches its
' mapping name. Clicking Close disposes the form.
Imports WIC.Windows.Common

Public Class frmEBTItems

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Constants"
    ' grid column names
    Private Const FPIMappingColumn As String = "Description"
    ''' <summary>
    ''' Each grid column is described by three constants: a mapping name, header text and a width.
    ''' They are passed together to GuiUtils.AddColumnToTableStyle, and every width here is 38.
    ''' </summary>
    Private Const FPIHeaderColumn As String = "Food Perscription Item"
    Private Const FPIColumnWidth As Integer = 38
    Private Const QtyMappingColumn As String = "Quantity"
    Private Const QtyHeaderColumn As String = "Rx Qty"
    Private Const QtyColumnWidth As Integer = 38
    Private Const RXUOMMappingColumn As String = "RXUOM"
    Private Const RXUOMHeaderColumn As String = "Rx UOM"
    Private Const RXUOMIColumnWidth As Integer = 38
    Private Const StatusMappingColumn As String = "Status"
    Private Const StatusHeaderColumn As String = "Status"
    Private Const StatusColumnWidth As Integer = 38
    Private Const CatMappingColumn As String = "Cat"
    Private Const CatHeaderColumn As String = "Food Category/Subcategory"
    Private Const CatColumnWidth As Integer = 38
    Private Const AuthUnitsMappingColumn As String = "AuthUnits"
    Private Const AuthUnitsHeaderColumn As String = "Auth Units"
    Private Const AuthUnitsColumnWidth As Integer = 38
    Private Const UOMMappingColumn As String = "UOM"
    Private Const UOMHeaderColumn As String = "UOM"
    Private Const UOMIColumnWidth As Integer = 38
    ''' <summary>
    ''' The mapping name keeps the spelling Redemed, so the bound data column must carry that same
    ''' name for the Tot Rdmd column to show values.
    ''' </summary>
    Private Const TRMappingColumn As String = "Redemed"
    Private Const TRHeaderColumn As String = "Tot Rdmd"
    Private Const TRColumnWidth As Integer = 38

#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Backing fields for the two values shown in the header labels; they stay Nothing until a
    ''' caller sets the properties.
    ''' </summary>
    Private mSerialNumber As String
    Private mParticipationDate As String

#End Region

#Region "Properties"
    ''' <summary>
    ''' Must be set before the form loads, because Load copies it into lblSerialNumber once and
    ''' later changes are not shown.
    ''' </summary>
    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As String)
            mSerialNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' Same rule as SerialNumber: read only once, by Load, into lblParticipationDate.
    ''' </summary>
    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
        End Set
    End Property

#End Region

#Region "Methods"

#Region "Grid"

    ''' <summary>
    ''' Builds one DataGridTableStyle with eight left-aligned columns and registers it on dgItems.
    ''' It is called once, from Load. A second call would add another style with the same mapping
    ''' name, which the table styles collection rejects with an exception.
    ''' </summary>
    Private Sub AddColumnsToDataGrid()
        'creates table style obj to be added(and columns below)to data grid
        Dim tsItems As New DataGridTableStyle
        tsItems.RowHeadersVisible = False
        ' The grid applies this style only to a bound list named FIDetailListItems; a list with
        ' any other name is shown with default columns.
        tsItems.MappingName = "FIDetailListItems"
        GuiUtils.AddColumnToTableStyle( _
            tsItems, FPIMappingColumn, FPIHeaderColumn, FPIColumnWidth, "", _
            HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, QtyMappingColumn, QtyHeaderColumn, _
            QtyColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, RXUOMMappingColumn, RXUOMHeaderColumn, _
            RXUOMIColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, StatusMappingColumn, StatusHeaderColumn, _
            StatusColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, CatMappingColumn, CatHeaderColumn, _
            CatColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, AuthUnitsMappingColumn, AuthUnitsHeaderColumn, _
            AuthUnitsColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, UOMMappingColumn, UOMHeaderColumn, _
            UOMIColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, TRMappingColumn, TRHeaderColumn, _
            TRColumnWidth, "", HorizontalAlignment.Left, False)
        'add column structure to grid control
        dgItems.TableStyles.Add(tsItems)
        'initalizes grid settings, to allow sorting and to set navigation to false
        'now all subsequent calls of set data source cause the grid to automatically
        'add columns from datatable settings
        dgItems.AllowSorting = True
        ' Turns off the grid's navigation links to related child tables, so only the item rows are
        ' reachable.
        dgItems.AllowNavigation = False
        ' Clearing the local does not discard the style, because dgItems.TableStyles still holds
        ' it.
        tsItems = Nothing
    End Sub

#End Region

#End Region

#Region "Event Handlers"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form also closes its window; the same instance cannot be shown again
        ' afterwards.
        Me.Dispose()
    End Sub

    Private Sub frmEBTItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor covers the whole load and is reset at the end, whether the try block
        ' succeeds or its exception is handled.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim resources As New WIC.Common.ResourceManager
        Try
            ' GetIcon receives the GenericIcon enum member converted to Decimal.
            Me.Icon = resources.GetIcon(CType(WIC.Common.ResourceManager.eResources.GenericIcon, Decimal))
            'load controls
            Me.lblSerialNumber.Text = SerialNumber
            ' A property left unset is Nothing, which the label shows as empty text.
            Me.lblParticipationDate.Text = ParticipationDate
            Me.AddColumnsToDataGrid()
        Catch ex As Exception
            ' A failure in icon lookup, label filling or grid setup skips the remaining steps of
            ' the try block and is passed to HandleException with the form caption.
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Class
