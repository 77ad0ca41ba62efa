' Shows the active inventory of one location in a grid and opens dialogs that receive or adjust
' stock, edit receivables and run inventory reports. On load the form sets up help and its icon,
' then InitializeInterface loads the dataset through mInventoryManager, wraps it in an Inventory
' object and binds the grid to it. The caller must set LocationID, and should set ClinicID and
' ClinicName, before the form loads, because the load step and every report dialog read them.
' mInventory is the shared state: the adjust and edit dialogs hand back a new Inventory on OK,
' which replaces it before the grid is rebound.
Option Explicit On 

Imports WIC.Common.General
Imports WIC.Common.ResourceManager
Imports WIC.Shared.Security
Imports WIC.Shared.Common.General
Imports WIC.Security
Imports WIC.DirectDistribution

Public Class frmInventory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Construction and Destruction"


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Windows Form Designer generated code "


#End Region

#Region "Constants"

    Private Const InitialWindowTitle As String = "Manage Inventory"
    Private Const MessageBoxCaption As String = "Manage Inventory"

#End Region

#Region "Enumerations"




#End Region

#Region "Types"

#End Region

#Region " Module-level Variables "

    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Stays Nothing until InitializeInterface succeeds, so if loading failed, the menu handlers
    ''' that read it raise an exception that their own HandleException calls report.
    ''' </summary>
    Private mInventory As WIC.DirectDistribution.Inventory
    ''' <summary>
    ''' Read only once, during load; changing LocationID afterwards does not reload the grid.
    ''' </summary>
    Private mLocationID As Integer
    ''' <summary>
    ''' Created with the form and used both to load the active inventory and to save adjustments.
    ''' </summary>
    Private mInventoryManager As New InventoryManager
    ''' <summary>
    ''' ClinicID and ClinicName are not used by this form itself; they are only forwarded to each
    ''' report dialog.
    ''' </summary>
    Private mClinicID As String
    Private mClinicName As String

#End Region

#Region "Properties"


    ''' <summary>
    ''' Must be assigned before the form is shown, since frmInventory_Load passes it to
    ''' LoadActiveInventory.
    ''' </summary>
    Public Property LocationID() As Integer
        Get
            Return mLocationID
        End Get
        Set(ByVal Value As Integer)
            mLocationID = Value
        End Set
    End Property


    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal Value As String)
            mClinicID = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

#End Region

#Region "Delegates"

#End Region

#Region "Events"

#End Region

#Region "Event Arguments"

#End Region

#Region "Methods"

    ''' <summary>
    ''' The order of steps matters: the dataset is loaded and wrapped first, then the table style is
    ''' registered, then the grid is bound.
    ''' </summary>
    Private Sub InitializeInterface()

        Try
            Text = InitialWindowTitle

            Dim ds As WIC.DirectDistribution.dsInventory
            Dim appMgr As ApplicationManager

            ' The location is copied onto the Inventory object because the report handlers later
            ' take it from mInventory.LocationID rather than from mLocationID.
            ds = mInventoryManager.LoadActiveInventory(mLocationID)
            mInventory = New Inventory(ds)
            mInventory.LocationID = mLocationID

            'Load the inventory into the datagrid table style
            dgInventory.TableStyles.Add(mInventory.InventoryByBatchTableStyle)

            'Set the data source from a method in the mInventory object to create a datatable
            'with columns in the order desired.
            dgInventory.DataSource = mInventory.CVBInventoryByBatch

            'Now add the permissions code.
            appMgr = New ApplicationManager()

            ' miActivites is enabled only when the current staff member holds Create access on the
            ' Direct Distribution inventory feature.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.DirectDistributionInventory) = True Then
                Me.miActivites.Enabled = True
            Else
                Me.miActivites.Enabled = False
            End If


        Catch ex As Exception
            ' Any failure goes back to frmInventory_Load, which reports it through HandleException
            ' and restores the cursor.
            Throw ex
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Hands the current Inventory and the chosen mode to the dialog. On OK it takes back the
    ''' dialog's Inventory, saves its dataset and rebinds the grid. On Cancel or close, nothing is
    ''' saved and mInventory stays as it was. Save errors propagate to the calling menu handler.
    ''' </summary>
    Public Sub AdjustInventory(ByVal dialogMode As Inventory.DialogMode)
        Dim adjustDialog As New frmAdjustInventory
        Dim result As System.Windows.Forms.DialogResult

        adjustDialog.Inventory = mInventory
        adjustDialog.DialogMode = dialogMode
        result = adjustDialog.ShowDialog()

        If result = DialogResult.OK Then
            mInventory = adjustDialog.Inventory

            'Save the inventory adjustments
            mInventory.Dataset = CType(mInventoryManager.SaveInventory(mInventory.Dataset), WIC.DirectDistribution.dsInventory)
            dgInventory.DataSource = mInventory.CVBInventoryByBatch
        End If

    End Sub

    ''' <summary>
    ''' Offers only the batches that GetEditableBatches returns. On OK the dialog's Inventory
    ''' replaces mInventory and the grid is rebound; this method makes no SaveInventory call.
    ''' </summary>
    Public Sub EditReceivable()
        Dim editDialog As New frmEditReceivable
        Dim result As System.Windows.Forms.DialogResult

        editDialog.ReceivableDS = mInventory.GetEditableBatches
        editDialog.Inventory = mInventory

        ' AndAlso keeps Rows from being read when the result is Nothing. A table with zero rows
        ' skips the dialog and shows the message instead.
        If Not editDialog.ReceivableDS Is Nothing AndAlso editDialog.ReceivableDS.Rows.Count > 0 Then
            'Show the edit receivable screen
            result = editDialog.ShowDialog

            If result = DialogResult.OK Then
                mInventory = editDialog.Inventory
                dgInventory.DataSource = mInventory.CVBInventoryByBatch
            End If
        Else
            MsgBox("No editable receivables found!", MsgBoxStyle.OkOnly, "Edit Receivables")
        End If

    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' The wait cursor is shown while help, the icon and the inventory load. Any error is shown
    ''' with the current window Text as its caption.
    ''' </summary>
    Private Sub frmInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            mResourceManager = New WIC.Common.ResourceManager

            'Setup HelpProvider
            hpDirectDistribution.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\DirectD.chm"
            hpDirectDistribution.SetHelpNavigator(Me, HelpNavigator.TopicId)
            hpDirectDistribution.SetHelpKeyword(Me, "800200")        'Direct Distribution Home Page

            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)

            InitializeInterface()

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            ' Finally puts the cursor back even when loading fails.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Close is wrapped like every other handler, so an error raised while closing is
            ' reported rather than left unhandled.
            Me.Close()

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each activity handler follows one pattern: show the wait cursor, delegate to a method with a
    ''' fixed mode, report errors under MessageBoxCaption, and restore the cursor in Finally.
    ''' </summary>
    Private Sub miReceiveInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miReceiveInventory.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Receive and Adjust share AdjustInventory; only the DialogMode value differs, and the
            ' dialog acts on it.
            AdjustInventory(Inventory.DialogMode.Receive)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAdjustInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAdjustInventory.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            AdjustInventory(Inventory.DialogMode.Adjust)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miEditReceivable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditReceivable.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            EditReceivable()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each report handler builds a fresh frmInventoryReports with the location taken from
    ''' mInventory, one ReportType value, and the clinic fields. Only the ReportType differs between
    ''' the four handlers.
    ''' </summary>
    Private Sub miCurrentInventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCurrentInventory.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frmReports As New frmInventoryReports

            frmReports.LocationID = mInventory.LocationID
            frmReports.ReportType = Inventory.ReportType.CurrentInventory
            frmReports.ClinicID = Me.mClinicID               'THIS PARAMETER ALWAYS NEEDS TO BE SET
            frmReports.ClinicName = Me.mClinicName           'THIS PARAMETER ALWAYS NEEDS TO BE SET

            ' The dialog result is not acted on; nothing in this form changes after the report
            ' closes.
            If frmReports.ShowDialog = DialogResult.OK Then
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miInventoryBalances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInventoryBalances.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frmReports As New frmInventoryReports

            frmReports.LocationID = mInventory.LocationID
            ' Same setup as the current inventory report, with ReportType set to Balances.
            frmReports.ReportType = Inventory.ReportType.Balances
            frmReports.ClinicID = Me.mClinicID               'THIS PARAMETER ALWAYS NEEDS TO BE SET
            frmReports.ClinicName = Me.mClinicName           'THIS PARAMETER ALWAYS NEEDS TO BE SET

            If frmReports.ShowDialog = DialogResult.OK Then
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miInventoryAdjustments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInventoryAdjustments.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frmReports As New frmInventoryReports

            frmReports.LocationID = mInventory.LocationID
            ' Same setup again, with ReportType set to Adjustments.
            frmReports.ReportType = Inventory.ReportType.Adjustments
            frmReports.ClinicID = Me.mClinicID               'THIS PARAMETER ALWAYS NEEDS TO BE SET
            frmReports.ClinicName = Me.mClinicName           'THIS PARAMETER ALWAYS NEEDS TO BE SET

            If frmReports.ShowDialog = DialogResult.OK Then
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miPriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPriceList.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frmReports As New frmInventoryReports

            frmReports.LocationID = mInventory.LocationID
            ' Same setup again, with ReportType set to Prices.
            frmReports.ReportType = Inventory.ReportType.Prices
            frmReports.ClinicID = Me.mClinicID               'THIS PARAMETER ALWAYS NEEDS TO BE SET
            frmReports.ClinicName = Me.mClinicName           'THIS PARAMETER ALWAYS NEEDS TO BE SET

            If frmReports.ShowDialog = DialogResult.OK Then
            End If

        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
