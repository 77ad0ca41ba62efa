''' <summary>
''' A dialog that shows a food basket item's description and average price and lets the user enter
''' an override price for it. The caller must set FoodBasketItem before the form loads, because Load
''' copies that item's fields into the controls. OK runs Verify, then builds a PeerGroupFoodItem
''' from the item's peer group and distribution ids and the entered amount. It sends that item as
''' XML to the vendor service and writes the returned override price back into the same
''' FoodBasketItem. Cancel disposes the form and leaves the item untouched.
''' </summary>
Public Class frmPeerGroupEditPrice
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Const EditTitle As String = "Price Edit"
    Private mFoodBasketItem As WIC.Vendor.FoodBasketItem
    Public Property FoodBasketItem() As WIC.Vendor.FoodBasketItem
        Get
            Return mFoodBasketItem
        End Get
        Set(ByVal Value As WIC.Vendor.FoodBasketItem)
            mFoodBasketItem = Value
        End Set
    End Property

    ''' <summary>
    ''' The throw sits in Finally, so an unexpected exception also becomes a halo rule and surfaces
    ''' as a FormVerificationException, which stops btnOK_Click before anything is saved.
    ''' </summary>
    Private Sub Verify()

        Dim rules As New DRALENIA.BPDS.Rules
        Dim mResourceManager As New WIC.Common.ResourceManager

        Try
            ClearHalo()

            'Override Price
            Dim tempText As String
            tempText = umeOverrideAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            ' A blank field passes; any entry whose text parses to zero or less through Val, such
            ' as 0.00, is rejected as not positive.
            If Replace(tempText, ".", "").Trim.Length > 0 Then
                If Val(tempText.Trim) <= 0 Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, mResourceManager.GetString(10349D), "", "OverrideAmount")
                End If
            End If

        Catch ex As Exception
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try

    End Sub
#Region "Edit Properties"
    Private Sub frmPeerGroupEditPrice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Try
            Me.Text = EditTitle

            With mFoodBasketItem
                lblFoodItemDescriptionValue.Text = .Description
                ' Shows "$ " followed by the default string form of the price, with no currency
                ' formatting.
                lblAveragePriceValue.Text = "$ " & .AveragePrice
                umeOverrideAmount.Value = .OverridePrice
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
#End Region
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()

            '** set PeerGroupFoodItem
            Dim peerGroupFoodItem As New WIC.Vendor.PeerGroupFoodItem
            With peerGroupFoodItem
                .PeerGroupId = mFoodBasketItem.PeerGroupId
                .DistributionItemId = mFoodBasketItem.DistributionId
                ' Blank or zero input leaves OverridePrice unassigned on the new item, so the
                ' type's default is what gets sent.
                If Val(umeOverrideAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim) <> 0 Then
                    .OverridePrice = CDec(Val(umeOverrideAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim))
                End If

            End With

            '** save PeerGroupFoodItem
            Dim t As New DRALENIA.BPDS.DataAccess.Translator
            Dim vendorXml As String = ""

            Dim vendors As New WIC.Vendor.PeerGroupFoodItems
            vendors.Add(peerGroupFoodItem)
            t.toXML(peerGroupFoodItem, vendorXml)
            ' The reply is read into the same collection that already holds the sent item, and
            ' item 0 is taken as the saved override price.
            t.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SavePeerGroupFoodItem(True, vendorXml), vendors)
            mFoodBasketItem.OverridePrice = vendors.Item(0).OverridePrice

            t = Nothing
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
