' Shows a grid of receivable inventory rows and lets the user edit one through frmAdjustInventory.
' The caller must set Inventory and ReceivableDS before the form loads, because the grid's table
' style and data source are taken from them. An edit can start from the Edit button or from the
' grid's Navigate event. Either way, the selected row's values are copied into the adjustment
' dialog. On OK, the inventory dataset is saved through InventoryManager and the new values are
' written back into the grid row.
Imports WIC.DirectDistribution
Imports WIC.DirectDistribution.ParticipantClass

Public Class frmEditReceivable

#Region "Declarations"
    Dim mMessageBoxCaption, mDialogTitleCaption As String

    ' Objects
    Private mInventory As Inventory
    ''' <summary>
    ''' Rows in this table are bound to the grid and are changed in place once a save succeeds.
    ''' </summary>
    Private mReceivableDS As dsInventory.CVBInventoryDataTable
    Dim mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager

    'Business Layer
    Private mInventoryManager As New InventoryManager

#End Region

#Region "Public Properties"
    Public Property Inventory() As Inventory
        Get
            Return (mInventory)
        End Get
        Set(ByVal Value As Inventory)
            mInventory = Value
        End Set
    End Property
    Public Property ReceivableDS() As dsInventory.CVBInventoryDataTable
        Get
            Return (mReceivableDS)
        End Get
        Set(ByVal Value As dsInventory.CVBInventoryDataTable)
            mReceivableDS = Value
        End Set
    End Property


#End Region

#Region "User Defined Functions"


    Private Sub InitializeInterface()
        Try
            Me.Text = "Edit Receivables"

            ' If mInventory is Nothing, this throws, and the Load handler reports the error.
            dgReceivables.TableStyles.Add(mInventory.InventoryByBatchTableStyle())

            dgReceivables.DataSource = mReceivableDS

        Catch ex As Exception
            ' Rethrown so that the Load handler's HandleException reports the failure.
            Throw ex
        End Try
    End Sub

    Private Sub EditSelectedReceivable()
        Try
            Dim lReceivableDR As dsInventory.CVBInventoryRow
            ' Column 8 of the current grid row holds the row's key. If no table row matches,
            ' lReceivableDR is Nothing, the next property access throws, and the Catch below
            ' reports it.
            lReceivableDR = mReceivableDS.FindByKeyIndex(CLng(dgReceivables.Item(dgReceivables.CurrentRowIndex, 8)))
            Dim frm As New frmAdjustInventory
            frm.Inventory = mInventory
            frm.DialogMode = Inventory.DialogMode.eEditByBatchReceivables
            frm.SelectedKeyIndex = CInt(lReceivableDR.KeyIndex)
            frm.SelectedBatchId = CInt(lReceivableDR.BatchID)
            frm.SelectedUPCCode = lReceivableDR.UPCCd
            frm.SelectedDescription = lReceivableDR.UpcDescription
            frm.SelectedTotalQuantity = lReceivableDR.Quantity
            frm.SelectedPrice = lReceivableDR.Price
            frm.SelectedDateRecieved = lReceivableDR.TransactionDate

            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                mInventory = frm.Inventory
                ' The dataset returned by the save replaces the old one. Because the save comes
                ' before the row updates, a save that throws leaves the grid row unchanged.
                mInventory.Dataset = mInventoryManager.SaveInventory(mInventory.Dataset)

                lReceivableDR.Price = frm.SelectedPrice
                lReceivableDR.Quantity = frm.SelectedTotalQuantity
                lReceivableDR.TransactionDate = frm.SelectedDateRecieved
                ' Unit price is recomputed from the dialog's totals; for example, a price of 12
                ' over a quantity of 4 gives 3.
                lReceivableDR.PricePerQuantity = frm.SelectedPrice / frm.SelectedTotalQuantity
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


#End Region

#Region " Form Event Procedures "
    Private Sub frmEditReceivable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try

            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)

            ' The help file is found relative to the application's base directory, in a help
            ' folder one level above it.
            hpDirectDistribution.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            hpDirectDistribution.SetHelpNavigator(Me, HelpNavigator.TopicId)
            hpDirectDistribution.SetHelpKeyword(Me, "800900")

            InitializeInterface()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' CurrentRowIndex is -1 when no row is selected, so no edit is attempted on an empty
            ' grid.
            If dgReceivables.CurrentRowIndex <> -1 Then
                EditSelectedReceivable()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Navigating in the grid opens the same editor as the Edit button, with the same no-selection
    ''' guard.
    ''' </summary>
    Private Sub dgReceivables_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgReceivables.Navigate
        Me.Cursor = Cursors.WaitCursor

        Try
            If dgReceivables.CurrentRowIndex <> -1 Then
                EditSelectedReceivable()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
