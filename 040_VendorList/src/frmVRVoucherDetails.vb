Imports WIC.Common
Imports WIC.Vendor
Imports WIC.LocalCache

''' <summary>
''' One voucher of a voucher batch: its food distribution items with the quantities issued and
''' allowed, the presented and paid amounts, the redemption date and the rejection reasons. "Add"
''' finds a new voucher by its number, "Edit" changes a reconciled voucher and "View" only shows
''' it. OK saves the voucher through the vendor service and closes the dialog with OK.
''' </summary>
Public Class frmVRVoucherDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Member Variables "
    Private mAddEditViewMode As String
    Private mVoucherBatchID As Integer
    Private mVendorID As String
    Private mVoucherNumber As String
    Private mVoucherReconciliationID As Integer
    Private mVoucherReconciliation As VoucherReconciliation
    Private mVoucherDetailItems As New VoucherDetailItems
    Private mResourceManager As New ResourceManager
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Public properties "
    ''' <summary>
    ''' "Add", "Edit" or "View"; read during Load, so it must be set before the form is shown.
    ''' </summary>
    Public WriteOnly Property AddEditViewMode() As String
        Set(ByVal value As String)
            mAddEditViewMode = value
        End Set
    End Property

    ''' <summary>The batch the voucher belongs to.</summary>
    Public WriteOnly Property VoucherBatchID() As Integer
        Set(ByVal value As Integer)
            mVoucherBatchID = value
        End Set
    End Property

    ''' <summary>The vendor of the batch, shown on the form.</summary>
    Public WriteOnly Property VendorID() As String
        Set(ByVal value As String)
            mVendorID = value
        End Set
    End Property

    ''' <summary>The voucher's serial number; set for "Edit" and "View".</summary>
    Public WriteOnly Property VoucherNumber() As String
        Set(ByVal value As String)
            mVoucherNumber = value
        End Set
    End Property

    ''' <summary>The reconciliation of the voucher; set for "Edit" and "View".</summary>
    Public WriteOnly Property VoucherReconciliationID() As Integer
        Set(ByVal value As Integer)
            mVoucherReconciliationID = value
        End Set
    End Property
#End Region

#Region " Private methods "

    ''' <summary>
    ''' Lists the voucher rejection reasons, fills in a stored voucher and sets which controls can
    ''' be changed in the mode.
    ''' </summary>
    Private Sub InitializeInterface()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        lblVendorIdValue.Text = mVendorID

        For Each reason As DictionaryListItem In Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcVoucherRejectionReason, False, False)
            clbRejectionReasons.Items.Add(reason)
        Next
        clbRejectionReasons.DisplayMember = "Description"

        If mAddEditViewMode = "Add" Then
            mVoucherReconciliation = New VoucherReconciliation
            dtpRedeemedDate.Value = Today
        Else
            Me.Text = Me.Text & " " & mVoucherNumber
            txtVoucherNumber.Text = mVoucherNumber
            txtVoucherNumber.Enabled = False
            btnFind.Enabled = False

            mVoucherReconciliation = New VoucherReconciliation
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetVoucherReconciliation(mVoucherReconciliationID), mVoucherReconciliation)

            txtPresentmentAmt.Text = Format(mVoucherReconciliation.PresentmentAmt, "0.00")
            txtPaidAmt.Text = Format(mVoucherReconciliation.PaidAmt, "0.00")
            ' A redemption date that was never set stays at today's date.
            If mVoucherReconciliation.RedeemedDate > Date.MinValue Then
                dtpRedeemedDate.Value = mVoucherReconciliation.RedeemedDate
            End If
            chkRejectVoucher.Checked = (mVoucherReconciliation.RejectVoucher = "Y")

            Dim rejections As New VoucherReconciliationRejections
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetVoucherReconciliationRejections(CStr(mVoucherReconciliationID)), rejections)
            For Each rejection As VoucherReconciliationRejection In rejections
                For i As Integer = 0 To clbRejectionReasons.Items.Count - 1
                    If CType(clbRejectionReasons.Items(i), DictionaryListItem).ExternalID = rejection.RejectionCode Then
                        clbRejectionReasons.SetItemChecked(i, True)
                    End If
                Next
            Next

            LoadVoucherDetailItems()
        End If

        If mAddEditViewMode = "View" Then
            txtPresentmentAmt.ReadOnly = True
            txtPaidAmt.ReadOnly = True
            dtpRedeemedDate.Enabled = False
            chkRejectVoucher.Enabled = False
            clbRejectionReasons.Enabled = False
            btnEditItem.Enabled = False
            btnOk.Visible = False
            btnCancel.Text = "Close"
        End If
    End Sub

    ''' <summary>
    ''' Reads the voucher's food distribution items for the number in the voucher number box and
    ''' shows them.
    ''' </summary>
    Private Sub LoadVoucherDetailItems()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        mVoucherDetailItems = New VoucherDetailItems
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SearchForVoucherDetail(txtVoucherNumber.Text.Trim, mVoucherBatchID), mVoucherDetailItems)
        BindItems()
    End Sub

    Private Sub BindItems()
        dgvItems.Rows.Clear()
        For Each item As VoucherDetailItem In mVoucherDetailItems
            dgvItems.Rows.Add(item.Description, item.ItemQuantity, Format(item.MaxAmount, "0.00"), item.AllowQuantity, Format(item.AllowAmount, "0.00"))
        Next
        btnEditItem.Enabled = (mAddEditViewMode <> "View" AndAlso mVoucherDetailItems.Count > 0)
    End Sub

    ''' <summary>
    ''' Checks the entries; returns False after telling the user what is missing.
    ''' </summary>
    Private Function EntriesAreValid() As Boolean
        If mVoucherDetailItems.Count = 0 Then
            MsgBox("A voucher number with food distribution items must be entered.", MsgBoxStyle.Exclamation, Me.Text)
            txtVoucherNumber.Focus()
            Return False
        End If
        If Not IsNumeric(txtPresentmentAmt.Text) Then
            MsgBox(mResourceManager.GetString(10032).Replace("{Control Label}", "Presentment Amount"), MsgBoxStyle.Exclamation, Me.Text)
            txtPresentmentAmt.Focus()
            Return False
        End If
        If Not IsNumeric(txtPaidAmt.Text) Then
            MsgBox(mResourceManager.GetString(10032).Replace("{Control Label}", "Paid Amount"), MsgBoxStyle.Exclamation, Me.Text)
            txtPaidAmt.Focus()
            Return False
        End If
        Return True
    End Function

#End Region

#Region " Event handlers "

    Private Sub frmVRVoucherDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If txtVoucherNumber.Text.Trim.Length = 0 Then
            MsgBox(mResourceManager.GetString(10032).Replace("{Control Label}", "Voucher Number"), MsgBoxStyle.Exclamation, Me.Text)
            txtVoucherNumber.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            LoadVoucherDetailItems()
            If mVoucherDetailItems.Count = 0 Then
                ' "No records were found that match the search criteria."
                MsgBox(mResourceManager.GetString(10013), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Changes the allowed quantity of the selected item. The allowed amount follows at the item's
    ''' price per unit issued (MaxAmount / ItemQuantity).
    ''' </summary>
    Private Sub btnEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditItem.Click
        If dgvItems.CurrentRow Is Nothing Then Exit Sub

        Dim item As VoucherDetailItem = mVoucherDetailItems.Item(dgvItems.CurrentRow.Index)
        Dim frmItem As New frmVRVoucherItem
        Try
            frmItem.FoodDistributionItemDesc = item.Description
            frmItem.QuantityIssued = item.ItemQuantity
            frmItem.QuantityAllowed = item.AllowQuantity

            If frmItem.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                item.AllowQuantity = frmItem.QuantityAllowed
                If item.ItemQuantity > 0 Then
                    item.AllowAmount = Math.Round(item.MaxAmount * item.AllowQuantity / item.ItemQuantity, 2)
                End If
                BindItems()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            frmItem.Dispose()
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim trans As DRALENIA.BPDS.DataAccess.Translator
        Dim reconciliationXml As String = String.Empty
        Dim itemsXml As String = String.Empty
        Dim rejectionsXml As String = String.Empty

        If Not EntriesAreValid() Then Exit Sub

        ' A redemption date outside the instrument's first and last day to use needs the voucher redemption security code.
        Dim fiSet As WIC.FoodInstruments.FoodInstrumentSet = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSet(txtVoucherNumber.Text.Trim)
        If dtpRedeemedDate.Value.Date < fiSet.FirstUseDate.Date OrElse dtpRedeemedDate.Value.Date > fiSet.LastUseDate.Date Then
            Dim frmAuthorize As New frmVRAuthorize
            Try
                If frmAuthorize.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Finally
                frmAuthorize.Dispose()
            End Try
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rejections As New VoucherReconciliationRejections
            For Each reason As DictionaryListItem In clbRejectionReasons.CheckedItems
                Dim rejection As New VoucherReconciliationRejection
                rejection.VoucherReconciliationID = mVoucherReconciliationID
                rejection.RejectionDate = Today
                rejection.RejectionCode = reason.ExternalID
                rejections.Add(rejection)
            Next

            With mVoucherReconciliation
                .VoucherReconciliationID = mVoucherReconciliationID
                .VoucherBatchID = mVoucherBatchID
                .SerialNo = txtVoucherNumber.Text.Trim
                .PresentmentAmt = CDec(txtPresentmentAmt.Text)
                .PaidAmt = CDec(txtPaidAmt.Text)
                .RedeemedDate = dtpRedeemedDate.Value.Date
                .ReconciledDate = Today
                .RejectVoucher = IIf(chkRejectVoucher.Checked, "Y", "N")
                .HasRejectReasons = IIf(rejections.Count > 0, "Y", "N")
            End With

            trans = New DRALENIA.BPDS.DataAccess.Translator()
            trans.toXML(mVoucherReconciliation, reconciliationXml)
            trans.toXML(mVoucherDetailItems, itemsXml)
            trans.toXML(rejections, rejectionsXml)
            trans.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SaveVoucherDetails(reconciliationXml, itemsXml, rejectionsXml), mVoucherReconciliation)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
