' Walks the user through each item of a passed-in redemption collection, one page per item, asking
' how much of its redeemed quantity was returned and how much was opened. PresentItem fills the
' page. Next checks that the two counts add up to the item's quantity, writes them into the item
' and moves on. Back steps to the previous item and reloads what was stored for it. ItemIndex is
' the cursor every handler moves or reads; the form closes with OK after Next passes the last
' item, or with Cancel.
Option Explicit On

Imports WIC.FoodInstruments
Imports WIC.Common

Public Class frmEBTFoodAdjWiz_ReturnRedeemedItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' The wizard stores each item's counts in this collection's items: the returned count goes in
    ''' FoodInstrumentItemRedeemedId and the opened count in
    ''' FoodInstrumentItemRedeemed_AggregatedId.
    ''' </summary>
    Private ServiceSiteRedemptions As ServiceSiteRedemptionItems
    ''' <summary>
    ''' Zero-based position of the item on screen; Next raises it and Back lowers it.
    ''' </summary>
    Private ItemIndex As Integer = 0

#Region " Constructor "

    Public Sub New(ByRef ServiceSiteRedemptionItems As ServiceSiteRedemptionItems)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ServiceSiteRedemptions = ServiceSiteRedemptionItems

    End Sub

#End Region

    ''' <summary>
    ''' Shows the current item's description and quantity. With Back true it restores the counts
    ''' stored for the item, showing 0 for any stored value not above zero; otherwise both counts
    ''' start at 0.
    ''' </summary>
    Private Sub PresentItem(ByVal Back As Boolean)
        lblNameHolder.Text = ServiceSiteRedemptions(ItemIndex).FoodItemDescription
        lblQtyHolder.Text = ServiceSiteRedemptions(ItemIndex).Quantity.ToString

        If Back Then
            If ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemedId > 0 Then
                nudReturned.Value = ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemedId
            Else
                nudReturned.Value = 0
            End If
            If ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemed_AggregatedId > 0 Then
                nudOpened.Value = ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemed_AggregatedId
            Else
                nudOpened.Value = 0
            End If
        Else
            nudReturned.Value = 0
            nudOpened.Value = 0
        End If
    End Sub

    Private Sub frmEBTFoodAdjWiz_ReturnRedeemedItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is set only in App mode, while the navigator and keyword are set in
        ' any mode.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.App Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWINDOWS_CLIENT, HelpIntegration.MainExecutableModeEnum.Participant)
        End If
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "500900")

        btnBack.Visible = False

        ' When there is a single item, the first page already shows Finish.
        If ItemIndex + 1 = ServiceSiteRedemptions.Count Then
            btnNextFinish.Text = "&Finish"
        End If

        PresentItem(False)
    End Sub

    Private Sub btnNextFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextFinish.Click

        If ItemIndex + 1 > ServiceSiteRedemptions.Count Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

        ' Both counts must total the redeemed quantity. For Quantity 3, 2 returned and 1 opened
        ' passes, while 2 and 0 shows the message and stays on the item.
        If nudReturned.Value + nudOpened.Value <> ServiceSiteRedemptions(ItemIndex).Quantity Then
            MsgBox("The quantities entered do not total the quantity redeemed. Please verify entries.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Each count is written when above zero, or when a count was written before, so a count
        ' changed to zero after Back replaces it; an item never given a count keeps its -1.
        If nudReturned.Value > 0 OrElse ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemedId > 0 Then
            ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemedId = nudReturned.Value
        End If
        If nudOpened.Value > 0 OrElse ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemed_AggregatedId > 0 Then
            ServiceSiteRedemptions(ItemIndex).FoodInstrumentItemRedeemed_AggregatedId = nudOpened.Value
        End If

        ItemIndex += 1
        btnBack.Visible = True

        ' After moving on, Finish shows on the last item and stepping past it closes with OK. For
        ' 3 items, Next from index 2 makes ItemIndex 3 and closes.
        If ItemIndex + 1 = ServiceSiteRedemptions.Count Then
            btnNextFinish.Text = "&Finish"
            PresentItem(False)
        ElseIf ItemIndex + 1 > ServiceSiteRedemptions.Count Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            btnNextFinish.Text = "&Next >"
            PresentItem(False)
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ItemIndex -= 1
        ' An earlier item is never the last, so the button text goes back to Next.
        If ItemIndex = 0 Then btnBack.Visible = False
        btnNextFinish.Text = "&Next >"
        PresentItem(True)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub nudOpened_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudOpened.KeyPress
        ' Code to allow only numeric values to be input into the textbox.
        If Not (IsNumeric(e.KeyChar)) Then
            ' Setting Handled drops the key; a non-digit key gets through only when
            ' IsNumericCharacter accepts its character code.
            e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        End If
    End Sub

    Private Sub nudReturned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudReturned.KeyPress
        ' Code to allow only numeric values to be input into the textbox.
        If Not (IsNumeric(e.KeyChar)) Then
            e.Handled = Not (WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        End If
    End Sub

End Class
