' Shows a serial number and participation date and prepares a grid layout with ten fixed columns
' for vendor-side redemption rows. The flow matches the sibling items form. A caller sets the two
' properties, and Load copies them into labels and calls AddColumnsToDataGrid to register a table
' style on dgItems. The style uses the same mapping name, FIDetailListItems, so it formats only a
' bound list with that name. Close disposes the form.
Imports WIC.Windows.Common

Public Class frmEBTReconciliationItems

#Region "Member Variables"
    ''' <summary>
    ''' Hold the values for the two header labels; both are Nothing until the caller assigns
    ''' SerialNumber and ParticipationDate.
    ''' </summary>
    Private mSerialNumber As String
    Private mParticipationDate As String

#End Region

#Region "Constants"
    ' grid column names
    Private Const VendorMappingColumn As String = "Vendor"
    ''' <summary>
    ''' Each column takes a mapping name, header text and width, all handed to
    ''' GuiUtils.AddColumnToTableStyle. All ten widths are 38.
    ''' </summary>
    Private Const VendorHeaderColumn As String = "Vendor"
    Private Const VendorColumnWidth As Integer = 38
    Private Const MerchantMappingColumn As String = "Merchant"
    Private Const MerchantHeaderColumn As String = "Vendor/Merchant"
    Private Const MerchantColumnWidth As Integer = 38
    Private Const PANMappingColumn As String = "PAN"
    Private Const PANHeaderColumn As String = "PAN#"
    Private Const PANColumnWidth As Integer = 38
    Private Const RdmDateMappingColumn As String = "RdmDate"
    Private Const RdmDateHeaderColumn As String = "Rdmd Date"
    Private Const RdmDateColumnWidth As Integer = 38
    Private Const CatMappingColumn As String = "Cat"
    Private Const CatHeaderColumn As String = "Food Category/Subcategory"
    Private Const CatColumnWidth As Integer = 38
    Private Const StatusMappingColumn As String = "Status"
    Private Const StatusHeaderColumn As String = "Status"
    Private Const StatusColumnWidth As Integer = 38
    ''' <summary>
    ''' Redemed is the mapping name as spelled here; the bound column must use the same name, or the
    ''' Rdmd column stays empty.
    ''' </summary>
    Private Const TRMappingColumn As String = "Redemed"
    Private Const TRHeaderColumn As String = "Rdmd"
    Private Const TRColumnWidth As Integer = 38
    Private Const UOMMappingColumn As String = "UOM"
    Private Const UOMHeaderColumn As String = "UOM"
    Private Const UOMIColumnWidth As Integer = 38
    Private Const PaidMappingColumn As String = "Paid"
    Private Const PaidHeaderColumn As String = "Paid Tot"
    Private Const PaidIColumnWidth As Integer = 38
    Private Const ClmdMappingColumn As String = "Clmd"
    Private Const ClmdHeaderColumn As String = "Claim"
    Private Const ClmdColumnWidth As Integer = 38

#End Region

#Region "Properties"
    ''' <summary>
    ''' Read only once, during Load, so assigning it after the form is shown leaves lblSerialNumber
    ''' unchanged.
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
    ''' Like SerialNumber, copied into lblParticipationDate only when the form loads.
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

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Methods"

#Region "Grid"

    ''' <summary>
    ''' Creates the table style with ten left-aligned columns in the sequence Vendor, Merchant, PAN,
    ''' RdmDate, Cat, Status, Redemed, UOM, Paid, Clmd, and adds it to dgItems. Load calls it once.
    ''' Adding a second style with the same mapping name to dgItems.TableStyles would raise an
    ''' exception.
    ''' </summary>
    Private Sub AddColumnsToDataGrid()
        'creates table style obj to be added(and columns below)to data grid
        Dim tsItems As New DataGridTableStyle
        tsItems.RowHeadersVisible = False
        ' This name ties the style to a bound list called FIDetailListItems; lists under other
        ' names fall back to the grid's default columns.
        tsItems.MappingName = "FIDetailListItems"
        GuiUtils.AddColumnToTableStyle( _
            tsItems, VendorMappingColumn, VendorHeaderColumn, _
            VendorColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, MerchantMappingColumn, MerchantHeaderColumn, _
            MerchantColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, PANMappingColumn, PANHeaderColumn, _
            PANColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, RdmDateMappingColumn, RdmDateHeaderColumn, _
            RdmDateColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, CatMappingColumn, CatHeaderColumn, _
            CatColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, StatusMappingColumn, StatusHeaderColumn, _
            StatusColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, TRMappingColumn, TRHeaderColumn, _
            TRColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, UOMMappingColumn, UOMHeaderColumn, _
            UOMIColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle( _
            tsItems, PaidMappingColumn, PaidHeaderColumn, _
            PaidIColumnWidth, "", HorizontalAlignment.Left, False)
        ' Clmd is the last column registered; its header text is Claim.
        GuiUtils.AddColumnToTableStyle( _
            tsItems, ClmdMappingColumn, ClmdHeaderColumn, ClmdColumnWidth, "", _
            HorizontalAlignment.Left, False)
        'add column structure to grid control
        dgItems.TableStyles.Add(tsItems)
        'initalizes grid settings, to allow sorting and to set navigation to false
        'now all subsequent calls of set data source cause the grid to automatically
        'add columns from datatable settings
        dgItems.AllowSorting = True
        ' With navigation off, the grid shows no links into related child tables.
        dgItems.AllowNavigation = False
        ' Only the local reference is cleared; the grid's TableStyles collection keeps the style
        ' alive.
        tsItems = Nothing
    End Sub

#End Region

#End Region

#Region "Event Handlers"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Dispose closes the window and releases the form, so this instance cannot be reopened.
        Me.Dispose()
    End Sub

    Private Sub frmEBTReconciliationItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor stays until after the try block, then returns to the default whether or
        ' not an exception was handled.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim resources As New WIC.Common.ResourceManager
        Try
            ' The GenericIcon enum member is converted to Decimal before being passed to GetIcon.
            Me.Icon = resources.GetIcon(CType(WIC.Common.ResourceManager.eResources.GenericIcon, Decimal))
            'load controls
            Me.lblSerialNumber.Text = SerialNumber
            ' Unset properties arrive as Nothing, and the label then shows empty text.
            Me.lblParticipationDate.Text = ParticipationDate
            Me.AddColumnsToDataGrid()
        Catch ex As Exception
            ' Any exception from the icon, labels or grid setup stops the remaining steps and goes
            ' to HandleException with the form caption.
            HandleException(ex, Me.Text)
        Finally
            resources = Nothing
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Class
