' Edits a single food basket item handed in through FoodBasketItem, which must be set before the
' form loads because Load copies its id, quantity, description and flag into the controls. On OK,
' Verify checks the quantity first, then a one-item peer group food item collection is built,
' serialized to XML, saved through the vendor web service and refilled from the response. The
' saved quantity and flag are written back onto the same item object, so the caller sees the
' stored values. Cancel closes the form without saving anything.
Option Strict On
Option Explicit On
#Region " Options "
#End Region
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents

Partial Public Class frmFoodBasketItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' Caption
    Const EditTitle As String = "Edit Food Basket Item"

#Region " Properties "
    ''' <summary>
    ''' Shared by Load and btnOK_Click. If it was never set, the With blocks fail and the error goes
    ''' to HandleException.
    ''' </summary>
    Private mFoodBasketItem As WIC.Vendor.FoodBasketItem
    Public Property FoodBasketItem() As WIC.Vendor.FoodBasketItem
        Get
            Return mFoodBasketItem
        End Get
        Set(ByVal Value As WIC.Vendor.FoodBasketItem)
            mFoodBasketItem = Value
        End Set
    End Property
#End Region

#Region " Methods "
    ''' <summary>
    ''' Collects rule violations and throws them together from Finally, so btnOK_Click's Catch
    ''' reports them and the save never runs. For example, a quantity of "0" passes the blank check,
    ''' but Val returns 0, which adds error 10348.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As New DRALENIA.BPDS.Rules
        Dim oResourceManager As New WIC.Common.ResourceManager()
        Try
            ClearHalo()
            If txtQuantity.Text.Trim.Equals(String.Empty) Then
                ' 10032 Please enter a value for {Control Label}
                oRules.Add(Rule.LevelTypeEnum.rlError, oResourceManager.GetString(10032).Replace("{Control Label}", _
                     "Quantity"), "", "Quantity")
                ' Finally still runs after Exit Sub, so the blank-quantity rule is still thrown.
                Exit Sub
            ElseIf Val(txtQuantity.Text.Trim) = 0 Then
                ' 10348 The value must be greater than zero.
                oRules.Add(Rule.LevelTypeEnum.rlError, oResourceManager.GetString(10348), "", "Quantity")
            End If
        Catch ex As Exception
            ' Unexpected errors become rules too, so they surface through the same verification
            ' exception.
            oRules.Add(Rule.LevelTypeEnum.rlError, ex.Message, "", "")
        Finally
            oResourceManager = Nothing
            If oRules.Count > 0 Then
                Throw New FormVerificationException(oRules)
            End If
        End Try

    End Sub
#End Region

#Region " Events "
    Private Sub frmPeerGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "13400")
        Try
            Me.Text = EditTitle

            With mFoodBasketItem
                lblFoodItemIDValue.Text = .DistributionId.ToString
                txtQuantity.Text = .Quantity.ToString

                lblDescriptionValue.Text = .Description.ToUpper
                chkIncludeInFoodBasket.Checked = .IsInFoodBasket
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without setting DialogResult to OK, so mFoodBasketItem keeps its original values.
        Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()

            ' Set Properties 
            Dim oPeerGroupFoodItem As New WIC.Vendor.PeerGroupFoodItem()
            With oPeerGroupFoodItem
                .PeerGroupId = mFoodBasketItem.PeerGroupId
                .DistributionItemId = mFoodBasketItem.DistributionId
                ' Verify has already rejected blank and zero, so text such as "12" converts to 12.
                .FoodBasketQuantity = CInt(txtQuantity.Text.Trim)
                .IsInFoodBasket = chkIncludeInFoodBasket.Checked
            End With

            ' Now Proceed To WebService Stuff that will 
            Dim oLocalTranslator As New Translator
            ' Create an XML String
            Dim sXMLPeerGroupFoodItems As String = String.Empty
            Dim oResponseFromWebService As String

            Dim oPeerGroupFoodItems As New WIC.Vendor.PeerGroupFoodItems()
            oPeerGroupFoodItems.Add(oPeerGroupFoodItem)
            oLocalTranslator.toXML(oPeerGroupFoodItems, sXMLPeerGroupFoodItems)
            ' Create a Collection ( Peer Group Food Basket Item Object )
            oResponseFromWebService = ServiceInstance.VendorServices.SavePeerGroupFoodItem(False, sXMLPeerGroupFoodItems)
            ' Refills the collection sent to the service with the response, so index 0 now holds
            ' the values as saved.
            oLocalTranslator.fromXML(oResponseFromWebService, CType(oPeerGroupFoodItems, BusinessObjectCollection))

            With mFoodBasketItem
                .Quantity = oPeerGroupFoodItems(0).FoodBasketQuantity
                .IsInFoodBasket = oPeerGroupFoodItems(0).IsInFoodBasket
            End With
            oLocalTranslator = Nothing
            ' A caller using ShowDialog gets OK only after a successful save.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub txtQuantity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress
        ' Marking non-numeric keys as handled keeps them out of the textbox.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))
    End Sub
#End Region
End Class
