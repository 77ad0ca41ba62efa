' Records a receipt against one order item and sends it to the inventory service. The caller sets
' OrderItem and ProductDescription before showing the form, because the Load handler runs
' Initialize and then LoadDisposition, and both read them. Initialize fetches the packaging and
' the quantity already received, and that quantity drives the balance label and the checks in
' btnOK_Click. On OK the form validates its input, sets the item's status from the chosen
' disposition and, when this receipt completes the item, inspects the rest of the order to pick
' the order status code.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.LocalCache.Dictionary
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Inventory

Namespace WIC.Windows.Inventory
''' <summary>
''' Code-behind class for the Mark Item Received Form
''' </summary>
Public Class frmMarkItemRecieved
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mOrderItem As OrderItem
    Private mProductDescription As String
    ''' <summary>
    ''' Set to True only in btnOK_Click, when the order is given ClosedOrderCode.
    ''' </summary>
    Private mIsZeroBalance As Boolean
    ''' <summary>
    ''' Quantity already received for this item before this receipt, loaded by Initialize and used
    ''' by the balance and over-receipt calculations.
    ''' </summary>
    Private mPriorQtyReceived As Integer
    Private mResourceManager As New ResourceManager

    Private Const Title As String = "Mark Item Received"
    ''' <summary>
    ''' Compared with the character code of the key pressed, so the Enter key (code 13) acts like
    ''' the OK button.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Sent as the order status when this item is not yet complete or another item on the order is
    ''' still outstanding.
    ''' </summary>
    Private Const PartialReceiptCode As String = "04"
    ''' <summary>
    ''' Sent as the order status when this receipt completes the item and no other item on the order
    ''' is still outstanding.
    ''' </summary>
    Private Const ClosedOrderCode As String = "05"

#Region " Public Properties "

    Public Property ProductDescription() As String
        Get
            Return mProductDescription
        End Get
        Set(ByVal Value As String)
            mProductDescription = Value
        End Set
    End Property

    Public Property OrderItem() As OrderItem
        Get
            Return mOrderItem
        End Get
        Set(ByVal Value As OrderItem)
            mOrderItem = Value
        End Set
    End Property

    Public Property IsZeroBalance() As String
        Get
            Return mIsZeroBalance
        End Get
        Set(ByVal Value As String)
            mIsZeroBalance = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    Public Sub Initialize()
        Dim dataTranslator As New Translator

        Try

            'get the OrderPackagingItem for the OrderRequest.
            Dim packagingItem As New OrderPackagingItem
            ' The packaging record is looked up by product and packaging, and the XML returned by
            ' the service is translated into packagingItem.
            dataTranslator.fromXML(InventoryServices().GetOrderPackaging(mOrderItem.ProductId, mOrderItem.Packaging), packagingItem)
            ' The label combines the dictionary description with the pack quantity, so a
            ' description "X" with quantity 12 shows as "X (12)".
            packagingItem.Description = GetListItemDescription(DictionaryCategoryEnum.NutritionServicesPackaging, packagingItem.Packaging, False) & " (" & packagingItem.Quantity.ToString & ")"

            lblProductValue.Text = mProductDescription
            lblPackageValue.Text = packagingItem.Description
            lblQtyOrderedValue.Text = mOrderItem.Quantity
            dataTranslator.fromXML(InventoryServices().GetPriorQuantityReceived(mOrderItem.OrderRequestId, mOrderItem.OrderItemId), mPriorQtyReceived)
            lblPriorQtyReceivedValue.Text = mPriorQtyReceived.ToString
            ' Balance before this receipt: ordered 10 with 4 received before shows 6.
            lblBalRemainingValue.Text = mOrderItem.Quantity - mPriorQtyReceived
            chkFoodFunds.Checked = mOrderItem.FoodFundsUsed
        Catch ex As Exception
            Throw ex
        Finally
            dataTranslator = Nothing
        End Try
    End Sub

    Public Sub LoadDisposition()
        Dim listItems As DictionaryListItems
        Dim filterList As New Filters
        Dim dataTranslator As New Translator

        Try
            'get the item ID's and descriptions for Disposition 
            listItems = GetList(DictionaryCategoryEnum.NutritionServicesOrderItemStatus, False, False)
            listItems.Sort("Description", SortDirection.Ascending)

            With Me.cboDisposition
                ' A new BindingContext gives the combo its own position on the list, so its
                ' selection is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = listItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                'Selecting OrderItemStatusTypeEnum.OnOrder as the default Status for the Order Item
                'displayed in the ComboBox
                .SelectedValue = OrderItemStatusTypeEnum.OnOrder.ToString

            End With
        Catch ex As Exception
            Throw ex
        Finally
            listItems = Nothing
            filterList = Nothing
            dataTranslator = Nothing
        End Try
    End Sub

    Private Sub Verify()
        Dim ruleList As New Rules
        Dim resManager As New ResourceManager

        Try
            ' Each check adds a rule instead of stopping, so all failing fields are reported
            ' together.
            ClearHalo()

            'verify date received.
            If uccDateReceived.Value Is DBNull.Value Then
                ruleList.Add(Rule.LevelTypeEnum.Error, resManager.GetString(10032D).Replace("{Control Label}", Me.lblDateReceived.Text), , CStr(uccDateReceived.Tag))
            End If

            ' Val returns 0 for blank or non-numeric text, so those values fail here along with an
            ' explicit zero.
            If Val(Me.umeQtyReceived.Value) = 0 Then
                ruleList.Add(Rule.LevelTypeEnum.Error, resManager.GetString(10032D).Replace("{Control Label}", Me.lblQtyReceived.Text), , CStr(Me.umeQtyReceived.Tag))
            End If
            If (Me.cboDisposition.Text.Equals(String.Empty)) Then
                ruleList.Add(Rule.LevelTypeEnum.Error, resManager.GetString(10122D).Replace("{Control Label}", Me.lblDisposition.Text), , CStr(Me.cboDisposition.Tag))
            End If
        Catch ex As Exception
            ' An unexpected error during the checks is reported as one more rule rather than
            ' escaping on its own.
            ruleList.Add(Rule.LevelTypeEnum.Error, ex.Message)
        Finally
            resManager = Nothing
            ' The exception is raised in Finally, so the caller sees either one
            ' FormVerificationException listing every rule or a normal return.
            If ruleList.Count > 0 Then
                Throw New FormVerificationException(ruleList)
            End If
        End Try
    End Sub

#End Region

#Region " Event Procedures "

    Private Sub frmMarkItemRecieved_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICFoodInstruments, HelpIntegration.MainExecutableModeEnum.Windows)
        Try
            Me.mResourceManager = New ResourceManager
            Me.Icon = Me.mResourceManager.GetIcon(4139D)

            Me.Text = Title

            ' Initialize runs before LoadDisposition, and any failure in either is shown by
            ' HandleException instead of stopping the form from loading.
            Initialize()
            LoadDisposition()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dataTranslator As New Translator
        ' Despite its prefix, this is a local flag that is True when this receipt brings the item
        ' to or past its ordered quantity.
        Dim mIsLastItem As Boolean = False
        Dim currentOrder As New OrderRequest
        Dim isOtherItemsOnOrder As Boolean = False
        Dim orderStatusCode As String
        Try
            ' If Verify throws, the Catch shows the rules and nothing is saved.
            Verify()
            ' Over-receipt example: ordered 10, 4 received before and 8 now gives 12, so the user
            ' must confirm. Answering No leaves without saving, and Finally still restores the
            ' cursor.
            If mPriorQtyReceived + Val(Me.umeQtyReceived.Value) > mOrderItem.Quantity Then

                If MsgBox(Me.mResourceManager.GetString(10496D), MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    mIsLastItem = True
                End If

            ElseIf mPriorQtyReceived + Val(Me.umeQtyReceived.Value) = mOrderItem.Quantity Then
                mIsLastItem = True
            Else
                mIsLastItem = False
            End If


            Dim orderItemReceivedXML As String = ""
            Dim orderItemXML As String = ""
            Dim orderItemReceivedObj As New OrderItemReceived

            With orderItemReceivedObj
                .OrderRequestId = mOrderItem.OrderRequestId
                .OrderItemId = mOrderItem.OrderItemId
                .ReceivedDate = Me.uccDateReceived.Value
                .Quantity = Me.umeQtyReceived.Value
            End With

            ' These values are written to the in-memory OrderItem before the service call, so they
            ' stay on it even if that call fails.
            With mOrderItem
                .FoodFundsUsed = chkFoodFunds.Checked
                .StatusCode = cboDisposition.SelectedValue
                .StatusDate = Today.Date
            End With

            dataTranslator.toXML(orderItemReceivedObj, orderItemReceivedXML)
            dataTranslator.toXML(mOrderItem, orderItemXML)

            dataTranslator = New Translator

            ' The whole order is read again so that the status of its other items can be checked.
            dataTranslator.fromXML(InventoryServices().GetOrder(mOrderItem.OrderRequestId), currentOrder)

            If mIsLastItem = True Then
                For Each otherItem As OrderItem In currentOrder.OrderItems
                    If otherItem.OrderItemId <> mOrderItem.OrderItemId Then
                        ' The empty cases fall through to setting the flag, so any other item with
                        ' status OnOrder, BackOrder or SpecialOrder keeps the order open, while
                        ' any other status is skipped.
                        Select Case otherItem.StatusCode
                            Case CStr(OrderItemStatusTypeEnum.OnOrder)
                            Case CStr(OrderItemStatusTypeEnum.BackOrder)
                            Case CStr(OrderItemStatusTypeEnum.BackOrder)
                            Case CStr(OrderItemStatusTypeEnum.SpecialOrder)
                            Case Else
                                Continue For
                        End Select
                        isOtherItemsOnOrder = True
                        Exit For
                    End If
                Next

                If isOtherItemsOnOrder Then
                    orderStatusCode = PartialReceiptCode
                Else
                    orderStatusCode = ClosedOrderCode
                    mIsZeroBalance = True
                End If
            Else
                orderStatusCode = PartialReceiptCode
            End If

            ' The received record, the updated item and the order status code are sent together in
            ' one call. DialogResult is set only after this call returns without an exception.
            InventoryServices().MarkItemReceived(orderItemReceivedXML, orderItemXML, orderStatusCode)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form without calling the service, so nothing from this form is saved.
        Me.Dispose()
    End Sub

    Private Sub umeQtyReceived_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeQtyReceived.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Recomputes the balance on every change. Ordered 10, prior 4 and 3 now shows 3, while
            ' 8 now shows -2.
            lblBalRemainingValue.Text = mOrderItem.Quantity - (mPriorQtyReceived + Val(Me.umeQtyReceived.Value))

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmMarkItemRecieved_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            ' Runs the same validation and save path as clicking OK.
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

End Class
End Namespace
