' Asks the user to confirm retiring one inventory item. The caller sets the item through
' InventoryItem before showing the form. Pressing Yes changes that same object's status and status
' date in place and returns DialogResult.OK, so the caller reads the result through its own
' reference and does any saving itself.
Imports WIC.Common
Imports WIC.Inventory


Namespace WIC.Windows.Inventory
Public Class frmConfirmRetireInventory

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Constants"
    Private Const InventoryItemStatusRetired As String = "X"
#End Region


#Region "Member Variables"
    Private mResourceManager As New ResourceManager
    Private mInventoryItem As New InventoryItem
#End Region

#Region "Properties"
    Public Property InventoryItem() As InventoryItem
        Get
            Return mInventoryItem
        End Get
        Set(ByVal Value As InventoryItem)
            mInventoryItem = Value
        End Set
    End Property
#End Region


#Region "Event Handlers"
    Private Sub frmConfirmRetireInventory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4019D)
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            ' The resource manager is only needed for the icon, so it is released after load
            ' whether or not the icon was set.
            mResourceManager = Nothing
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub btnYes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnYes.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            mInventoryItem.Status = InventoryItemStatusRetired
            mInventoryItem.StatusDate = Today()
            ' Setting DialogResult closes a modally shown dialog; this runs only if both
            ' assignments above succeed.
            Me.DialogResult = DialogResult.OK
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region

End Class
End Namespace
