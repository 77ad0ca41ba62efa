' Shows and edits one voucher batch for a vendor. The caller sets the mode ("Add", "Edit" or
' "View") and, except in Add, the batch ID before showing the form. On load, InitializeInterface
' reads the batch and its vouchers from the vendor service into the labels, inputs and grid, and
' LoadVendors then fills the vendor combo. In Add mode the first OK saves a new batch and switches
' the form to Edit, which unlocks voucher editing. The status code moves through O (open), C
' (closed) and P (posted) via the Close and Post buttons. Each save rebuilds the batch record from
' the label text.
Imports WIC.Windows
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports System.Security.Principal.WindowsIdentity
Imports WIC.LocalCache
Imports WIC.Reporting

Public Class frmVRBatchDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Private Member Variables "
    ''' <summary>
    ''' Holds "Add", "Edit" or "View", and every handler branches on it. btnOk_Click changes it from
    ''' "Add" to "Edit" once the new batch has been saved.
    ''' </summary>
    Private mAddEditViewMode As String
    ''' <summary>
    ''' Batch key kept as a string. It is passed as is to SearchForVoucherBatchVouchers and
    ''' GetVendorBillingStatementData, and converted with CInt for the other service calls, so it
    ''' must hold an integer in every mode except an unsaved Add.
    ''' </summary>
    Private mVoucherBatchID As String
    ''' <summary>
    ''' Stays Nothing in Add mode until the first OK. InitializeInterface loads it in other modes,
    ''' and the save calls overwrite it with the service's reply.
    ''' </summary>
    Private mVoucherBatch As WIC.Vendor.VoucherBatch
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Vendor list that backs cboVendor. The three LostFocus handlers also search it to keep the
    ''' vendor ID, stamp number and combo in step.
    ''' </summary>
    Private mVendorComboItems As New VendorComboItems
    ''' <summary>
    ''' Vouchers of the current batch. Search clears and refills this single instance, so the grid
    ''' binding, the button enabling and the row lookups by grid row number all read the same list.
    ''' </summary>
    Private mVoucherBatchVouchers As New VoucherBatchVouchers
    Private mResourceManager As New ResourceManager
    Private miVendorIdMaxLength As Integer = 0
#End Region
#Region " Public properties "
    Public WriteOnly Property AddEditViewMode() As String
        Set(ByVal value As String)
            mAddEditViewMode = value
        End Set
    End Property
    Public WriteOnly Property VoucherBatchID() As String

        Set(ByVal value As String)
            mVoucherBatchID = value
        End Set
    End Property
#End Region
#Region " Private methods "
    ''' <summary>
    ''' Fills the form from the mode and, when the batch already exists, from the service. It is
    ''' called again after voucher dialogs and deletes to refresh the header and grid.
    ''' </summary>
    Private Sub InitializeInterface()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim strXML As String 'The string that contains the XML document

            txtVendorId.Pattern = WIC.LocalCache.BusinessRules.GetVendorIDPattern
            txtStampNumber.Pattern = WIC.LocalCache.BusinessRules.GetStampNumberPattern

            ' A new batch has nothing stored yet, so the labels show an open batch dated today
            ' with zero totals.
            If mAddEditViewMode = "Add" Then
                lblStatus.Text = "OPEN"
                lblOpened.Text = Today
                lblPosted.Text = ""
                lblClosed.Text = ""
                lblNumberofVouchers.Text = "0"
                lblTotalPresentment.Text = "$0.00"
                lblTotalPayment.Text = "$0.00"
            Else
                ' Because the caption is extended only while it is exactly five characters long,
                ' repeated calls do not append the ID twice. After an Add save, btnOk_Click
                ' already sets the caption to "Batch " plus the ID.
                If Me.Text.Length = 5 Then  'The text length = "Batch" only if a batch id has not been added yet for edit view mode (ex. "Batch 1")
                    Me.Text = Me.Text & " " & mVoucherBatchID
                End If

                ' Vendor and stamp number are fixed once a batch exists.
                txtStampNumber.Enabled = False
                txtVendorId.Enabled = False
                cboVendor.Enabled = False

                'Load Batch Master for VoucherBatch
                mVoucherBatch = New WIC.Vendor.VoucherBatch()
                strXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVoucherBatch(CInt(mVoucherBatchID))
                ' fromXML fills the existing mVoucherBatch object from the service's XML reply.
                translator.fromXML(strXML, mVoucherBatch)
                txtStampNumber.Text = mVoucherBatch.StampNumber
                txtVendorId.Text = mVoucherBatch.VendorID
                ' Any status code other than O or C is shown as POSTED. The save handlers map the
                ' label text back to the code the same way.
                If mVoucherBatch.StatusCd = "O" Then
                    lblStatus.Text = "OPEN"
                ElseIf mVoucherBatch.StatusCd = "C" Then
                    lblStatus.Text = "CLOSED"
                Else
                    lblStatus.Text = "POSTED"
                End If
                lblOpened.Text = mVoucherBatch.DateOpened.ToShortDateString
                ' An unset close or post date is stored as DateTime.MinValue, as btnOk_Click does
                ' for a new batch. Any later value is treated as a real date and shown; MinValue
                ' leaves the label blank.
                If CDate(mVoucherBatch.DateClosed) > CDate(System.DateTime.MinValue) Then 'Date Closed has been set
                    lblClosed.Text = mVoucherBatch.DateClosed.ToShortDateString
                Else
                    lblClosed.Text = ""
                End If
                If CDate(mVoucherBatch.DatePosted) > CDate(System.DateTime.MinValue) Then 'Date Posted has been set
                    lblPosted.Text = mVoucherBatch.DatePosted.ToShortDateString
                Else
                    lblPosted.Text = ""
                End If
                lblNumberofVouchers.Text = CStr(mVoucherBatch.NumberVouchers)
                ' Labels use the "$##,##0.00" format, so 1234.5 shows as "$1,234.50". The save
                ' handlers read these label texts back with CDec, which makes the labels the
                ' form's working copy of the batch totals.
                lblTotalPresentment.Text = Format(mVoucherBatch.TotalPresentmentAmt, "$##,##0.00")
                lblTotalPayment.Text = Format(mVoucherBatch.TotalPaidAmt, "$##,##0.00")

                cboCheckDate.Text = CStr(mVoucherBatch.CheckDate)
                txtCheckNumber.Text = mVoucherBatch.CheckNumber
                uneAmtPaid.Value = mVoucherBatch.CheckAmt

                ' The grid is reset and reloaded before the Edit block below, because that block
                ' enables Edit and Delete from the count that Search leaves in
                ' mVoucherBatchVouchers.
                ClearSearchResults()
                AddSearchColumnsToDataGrid()
                Search()

                If mAddEditViewMode = "Edit" Then
                    ' Open batches accept voucher changes and can be closed. Closed batches take
                    ' the check number and amount and can be printed or posted. Posted batches
                    ' allow none of these. The Edit and Delete buttons also need at least one
                    ' voucher to act on.
                    Select Case mVoucherBatch.StatusCd
                        Case "O" 'OPEN status
                            btnAdd.Enabled = True
                            If mVoucherBatchVouchers.Count > 0 Then
                                btnEdit.Enabled = True
                                btnDelete.Enabled = True
                            Else
                                btnEdit.Enabled = False
                                btnDelete.Enabled = False
                            End If
                            btnPrintStatement.Enabled = False
                            btnPost.Enabled = False
                            btnClose.Enabled = True
                            txtCheckNumber.Enabled = False
                            uneAmtPaid.Enabled = False
                        Case "C" 'CLOSED status
                            btnAdd.Enabled = False
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                            btnPrintStatement.Enabled = True
                            btnPost.Enabled = True
                            btnClose.Enabled = False
                            txtCheckNumber.Enabled = True
                            uneAmtPaid.Enabled = True
                        Case "P" 'POSTED status
                            btnAdd.Enabled = False
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                            btnPrintStatement.Enabled = False
                            btnPost.Enabled = False
                            btnClose.Enabled = False
                            txtCheckNumber.Enabled = False
                            uneAmtPaid.Enabled = False
                    End Select
                End If

                ' View mode locks the check inputs and OK, and leaves only printing available.
                If mAddEditViewMode = "View" Then
                    cboCheckDate.Enabled = False
                    txtCheckNumber.Enabled = False
                    uneAmtPaid.Enabled = False
                    btnPrintStatement.Enabled = True
                    btnOk.Enabled = False
                End If
            End If

            ' In Edit mode the grid is reset and reloaded once more after the status block.
            If mAddEditViewMode = "Edit" Then
                ClearSearchResults()
                AddSearchColumnsToDataGrid()
                Search()
            End If
        Catch ex As Exception
            ' Errors are reported through the base form's HandleException and are not rethrown, so
            ' a failed load leaves the form open with whatever was filled so far.
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Binds the vendor combo to all vendors plus one blank entry. In modes other than Add it
    ''' selects the batch's vendor, so it must run after InitializeInterface has loaded
    ''' mVoucherBatch. The Load handler keeps that order.
    ''' </summary>
    Private Sub LoadVendors()
        Dim objVendorComboItem As New VendorComboItem
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String

        Try
            strXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorsForComboBox()
            translator.fromXML(strXML, mVendorComboItems)
            translator = Nothing
            ' The blank item gives the combo an empty choice. cboVendor_LostFocus turns that
            ' choice into empty vendor ID and stamp number boxes.
            objVendorComboItem.VendorId = ""
            objVendorComboItem.TradeName = ""
            objVendorComboItem.StampNumber = ""
            mVendorComboItems.Insert(0, objVendorComboItem)
            mVendorComboItems.Sort("TradeName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboVendor
                ' A fresh BindingContext gives the combo its own position on the list, so its
                ' selection is not tied to any other control bound to the same collection.
                .BindingContext = New BindingContext
                .ValueMember = "VendorId"
                .DisplayMember = "TradeName"
                .DataSource = mVendorComboItems
                If mAddEditViewMode = "Add" Then
                    ' A SelectedIndex of -1 shows no selection in Add mode, rather than whichever
                    ' item sorts first.
                    .SelectedIndex = -1 'In combo drop down, display blank value
                Else
                    .SelectedValue = mVoucherBatch.VendorID
                End If
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds the grid and drops its table styles, so AddSearchColumnsToDataGrid can add a single
    ''' style without duplicates.
    ''' </summary>
    Private Sub ClearSearchResults()
        dgVouchers.BindingContext = New BindingContext
        dgVouchers.DataSource = Nothing
        dgVouchers.Refresh()
        dgVouchers.TableStyles.Clear()
    End Sub

    ''' <summary>
    ''' Defines the five voucher columns. The mapping name has to match the name of the bound list,
    ''' the VoucherBatchVouchers collection, for the DataGrid to use this style.
    ''' </summary>
    Private Sub AddSearchColumnsToDataGrid()
        Dim objGridTableStyle As DataGridTableStyle

        objGridTableStyle = New DataGridTableStyle
        objGridTableStyle.RowHeadersVisible = False
        objGridTableStyle.MappingName = "VoucherBatchVouchers"

        GuiUtils.AddColumnToTableStyle(objGridTableStyle, "SerialNo", "Voucher No", 120, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objGridTableStyle, "StateWicID", "State WIC ID", 120, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objGridTableStyle, "Participant", "Participant", 150, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        ' The two amount columns use the same currency format as the total labels and are
        ' right-aligned.
        GuiUtils.AddColumnToTableStyle(objGridTableStyle, "PresentmentAmt", "Presentment Amt|", 130, "$##,##0.00", System.Windows.Forms.HorizontalAlignment.Right, False)
        GuiUtils.AddColumnToTableStyle(objGridTableStyle, "PaidAmt", "Amt to Pay|", 130, "$##,##0.00", System.Windows.Forms.HorizontalAlignment.Right, False)

        dgVouchers.TableStyles.Add(objGridTableStyle)

        dgVouchers.AllowSorting = True
        dgVouchers.AllowNavigation = False
        dgVouchers.Refresh()
        objGridTableStyle = Nothing
    End Sub

    ''' <summary>
    ''' Reloads the batch's vouchers from the service into mVoucherBatchVouchers and rebinds the
    ''' grid.
    ''' </summary>
    Private Sub Search()
        Dim strResultsXML As String
        Dim translator As DRALENIA.BPDS.DataAccess.Translator

        Try
            translator = New DRALENIA.BPDS.DataAccess.Translator

            ' The list is cleared first, so fromXML replaces the previous results instead of
            ' adding to them.
            mVoucherBatchVouchers.Clear()

            strResultsXML = WIC.ServiceAgents.ServiceInstance.VendorServices.SearchForVoucherBatchVouchers(mVoucherBatchID)

            translator.fromXML(strResultsXML, mVoucherBatchVouchers)
            translator = Nothing

            ' With no vouchers, the grid is not rebound here. Callers that need an empty grid call
            ' ClearSearchResults first, as InitializeInterface does.
            If mVoucherBatchVouchers.Count > 0 Then
                dgVouchers.BindingContext = New BindingContext
                dgVouchers.DataSource = Nothing
                dgVouchers.Refresh()

                dgVouchers.DataSource = mVoucherBatchVouchers
                dgVouchers.Refresh()
                'Select only if the row number is greater than zero. Else an exception will be thrown
                'Ex. when there are no rows displayed in the grid and delete icon is clicked, this prevents an exception to be thrown for selecting a row number of -1.
                If dgVouchers.VisibleRowCount > 0 Then dgVouchers.Select(0)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the batch totals from the vouchers now in memory, shows them, and sends only the
    ''' ID and totals to UpdateVoucherBatchTotals. For example, vouchers of 10.00 presented / 8.00
    ''' paid and 5.50 / 5.50 give 2 vouchers, "$15.50" and "$13.50". The reply is read into a local
    ''' object that is released in Finally, so mVoucherBatch is not changed here.
    ''' </summary>
    Private Sub UpdateVoucherBatchTotals()
        Dim objVoucherBatchVoucher As New VoucherBatchVoucher
        Dim objVoucherBatch As WIC.Vendor.VoucherBatch
        Dim iNumberVouchers As Integer = 0
        Dim dTotalPresentmentAmt As Decimal = 0
        Dim dTotalPaidAmt As Decimal = 0
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String = String.Empty
        Dim strReturnXML As String

        objVoucherBatch = New WIC.Vendor.VoucherBatch

        ' The wait cursor is reset in Finally, so an error in the loop or the service call still
        ' restores the pointer.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Loop through all Voucher Batch Vouchers and keep a running total of the number of vouchers, total presentment amount and total paid amount
            For Each objVoucherBatchVoucher In mVoucherBatchVouchers
                iNumberVouchers = iNumberVouchers + 1
                dTotalPresentmentAmt += objVoucherBatchVoucher.PresentmentAmt
                dTotalPaidAmt += objVoucherBatchVoucher.PaidAmt
            Next
            lblNumberofVouchers.Text = CStr(iNumberVouchers)
            lblTotalPresentment.Text = Format(dTotalPresentmentAmt, "$##,##0.00")
            lblTotalPayment.Text = Format(dTotalPaidAmt, "$##,##0.00")

            objVoucherBatch.VoucherBatchID = CInt(mVoucherBatchID)
            objVoucherBatch.NumberVouchers = CInt(iNumberVouchers)
            objVoucherBatch.TotalPresentmentAmt = dTotalPresentmentAmt
            objVoucherBatch.TotalPaidAmt = dTotalPaidAmt

            translator.toXML(objVoucherBatch, strXML)
            strReturnXML = WIC.ServiceAgents.ServiceInstance.VendorServices.UpdateVoucherBatchTotals(strXML)
            translator.fromXML(strReturnXML, objVoucherBatch)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            objVoucherBatch = Nothing
            objVoucherBatchVoucher = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Function MinOf(ByVal Val1 As Integer, ByVal Val2 As Integer) As Integer
        'Return the minimum value of the given two integers
        If Val1 <= Val2 Then
            Return Val1
        Else
            Return Val2
        End If
    End Function
#End Region
#Region " Event Handlers "
    ''' <summary>
    ''' InitializeInterface runs before LoadVendors because the combo's selection needs the loaded
    ''' batch.
    ''' </summary>
    Private Sub frmVRBatchDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()
            LoadVendors()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rejects any key that WIC.Common.Utilities.IsNumericCharacter does not accept, by marking the
    ''' key press as handled, so the check number box only receives accepted characters.
    ''' </summary>
    Private Sub CheckNumberKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCheckNumber.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When leaving the stamp number box, looks the entered value up through the business-rule
    ''' filter list and takes the first vendor whose stamp number is in that list. That vendor's ID
    ''' goes into the vendor ID box and the combo. If nothing matches, a warning is shown and focus
    ''' returns with the text selected. An empty box is skipped, so a blank stamp number passes
    ''' without a check.
    ''' </summary>
    Private Sub txtStampNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStampNumber.LostFocus
        Dim objVendorComboItem As WIC.Vendor.VendorComboItem
        Dim lstStampNumbers As List(Of String) = Nothing
        Dim blnFound As Boolean = False

        Try
            If txtStampNumber.Text.Trim <> "" Then
                lstStampNumbers = BusinessRules.GetStampNumberFilterList(txtStampNumber.Text.Trim)
                For Each objVendorComboItem In mVendorComboItems
                    If lstStampNumbers.Contains(objVendorComboItem.StampNumber) Then
                        txtVendorId.Text = objVendorComboItem.VendorId
                        cboVendor.SelectedValue = objVendorComboItem.VendorId
                        txtVendorId.Text = objVendorComboItem.VendorId
                        blnFound = True
                        Exit For
                    End If

                Next
                If blnFound = False Then
                    MsgBox("Invalid stamp number.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Batch Details")
                    txtStampNumber.Focus()
                    txtStampNumber.SelectAll()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The filter list is emptied and released only when it was created and has entries.
            If Not (lstStampNumbers Is Nothing) AndAlso lstStampNumbers.Count > 0 Then
                lstStampNumbers.Clear()
                lstStampNumbers = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the stamp number handler, but starting from the vendor ID. The first vendor
    ''' whose ID is in the filter list fills the stamp number and the combo, and the box is
    ''' rewritten with that vendor's stored ID.
    ''' </summary>
    Private Sub txtVendorId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendorId.LostFocus
        Dim objVendorComboItem As WIC.Vendor.VendorComboItem
        Dim lstVendorIDs As List(Of String) = Nothing
        Dim blnFound As Boolean = False

        Try
            If txtVendorId.Text.Trim <> "" Then
                lstVendorIDs = BusinessRules.GetVendorIDFilterList(txtVendorId.Text.Trim)
                For Each objVendorComboItem In mVendorComboItems
                    If lstVendorIDs.Contains(objVendorComboItem.VendorId) Then
                        txtStampNumber.Text = objVendorComboItem.StampNumber
                        cboVendor.SelectedValue = objVendorComboItem.VendorId
                        txtVendorId.Text = objVendorComboItem.VendorId
                        blnFound = True
                        Exit For
                    End If
                Next
                If blnFound = False Then
                    MsgBox("Invalid vendor ID.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Batch Details")
                    txtVendorId.Focus()
                    txtVendorId.SelectAll()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not (lstVendorIDs Is Nothing) AndAlso lstVendorIDs.Count > 0 Then
                lstVendorIDs.Clear()
                lstVendorIDs = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen vendor's ID and stamp number into the text boxes. The match compares
    ''' SelectedValue with each VendorId. Picking the blank first entry matches the blank item and
    ''' clears both boxes, while no selection (-1) leaves them unchanged.
    ''' </summary>
    Private Sub cboVendor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVendor.LostFocus
        Dim objVendorComboItem As WIC.Vendor.VendorComboItem
        Try
            If (cboVendor.SelectedIndex <> -1) Then
                For Each objVendorComboItem In mVendorComboItems
                    If cboVendor.SelectedValue = objVendorComboItem.VendorId Then
                        txtVendorId.Text = objVendorComboItem.VendorId
                        txtStampNumber.Text = objVendorComboItem.StampNumber
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the voucher dialog to add a voucher to this batch. The button is enabled only once the
    ''' batch exists, so mVoucherBatch is set here. On OK the header and grid are reloaded from the
    ''' service.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmVRVoucherDetails As New frmVRVoucherDetails

        frmVRVoucherDetails.AddEditViewMode = "Add"
        frmVRVoucherDetails.VoucherBatchID = mVoucherBatch.VoucherBatchID
        frmVRVoucherDetails.VendorID = txtVendorId.Text

        If frmVRVoucherDetails.ShowDialog = Windows.Forms.DialogResult.OK Then
            InitializeInterface()
        End If
        frmVRVoucherDetails.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the voucher dialog for the selected grid row. The row number is used directly as an
    ''' index into mVoucherBatchVouchers, so the grid rows and the list have to be in the same
    ''' order. On OK the form reloads and then recomputes and stores the totals from the refreshed
    ''' list.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frmVRVoucherDetails As New frmVRVoucherDetails
        Dim objbatchvouchers As VoucherBatchVoucher

        frmVRVoucherDetails.AddEditViewMode = "Edit"
        frmVRVoucherDetails.VoucherBatchID = mVoucherBatchID
        frmVRVoucherDetails.VendorID = txtVendorId.Text

        objbatchvouchers = mVoucherBatchVouchers.Item(dgVouchers.CurrentCell.RowNumber)
        frmVRVoucherDetails.VoucherNumber = objbatchvouchers.SerialNo
        frmVRVoucherDetails.VoucherReconciliationID = objbatchvouchers.VoucherReconciliationId

        If (frmVRVoucherDetails.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            InitializeInterface()
            UpdateVoucherBatchTotals()
        End If
        frmVRVoucherDetails.Dispose()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim objResult As MsgBoxResult
        Dim objVoucherBatchVoucher As VoucherBatchVoucher

        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        objResult = MsgBox("You are about to delete the selected voucher from the list. Do you wish to continue?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Batch Details")

        'If the user clicked the yes button
        If objResult = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Like Edit, the grid's current row number picks the voucher in
                ' mVoucherBatchVouchers.
                objVoucherBatchVoucher = mVoucherBatchVouchers.Item(dgVouchers.CurrentCell.RowNumber)

                WIC.ServiceAgents.ServiceInstance.VendorServices.DeleteVoucherFromBatch(objVoucherBatchVoucher.VoucherBatchID, objVoucherBatchVoucher.VoucherReconciliationId)

                Search() 'Required to show the updated list of Voucher Batch Vouchers

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                'To reduce the VoucherBatch table values based on the total amounts in VoucherBatchVoucher table
                InitializeInterface()
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates that a vendor is given, then creates (Add) or updates (Edit) the batch record from
    ''' the form and saves it through SaveVoucherBatch. The reply is read back into mVoucherBatch,
    ''' which supplies the new batch ID after an Add.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim trans As DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String

        Me.Cursor = Cursors.WaitCursor

        ' The wait cursor is set before this check, so the early exit has to reset it itself.
        If txtVendorId.Text.Length = 0 Then
            MsgBox("A Vendor must be entered.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Batch Details")
            txtVendorId.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            If mAddEditViewMode = "Add" Then
                mVoucherBatch = New WIC.Vendor.VoucherBatch()

                With mVoucherBatch
                    .VendorID = txtVendorId.Text.Trim
                    .StampNumber = txtStampNumber.Text.Trim
                    ' A new batch starts open with zero totals. MinValue marks the close and post
                    ' dates as unset, which InitializeInterface later shows as blank labels.
                    .StatusCd = "O"
                    .DateOpened = Now
                    .DatePosted = System.DateTime.MinValue
                    .DateClosed = System.DateTime.MinValue
                    .NumberVouchers = 0
                    .TotalPresentmentAmt = 0
                    .TotalPaidAmt = 0
                End With
            ElseIf mAddEditViewMode = "Edit" Then
                With mVoucherBatch
                    ' In Edit mode the status code, dates and totals are rebuilt from the label
                    ' text. The check date, number and amount are copied only when they parse, so
                    ' invalid entries keep the values already on the record.
                    If lblStatus.Text = "OPEN" Then
                        .StatusCd = "O"
                    ElseIf lblStatus.Text = "CLOSED" Then
                        .StatusCd = "C"
                    Else
                        .StatusCd = "P"
                    End If
                    If IsDate(lblClosed.Text) Then
                        .DateClosed = CDate(lblClosed.Text)
                    End If
                    If IsDate(lblPosted.Text) Then
                        .DatePosted = CDate(lblPosted.Text)
                    End If
                    .NumberVouchers = CInt(lblNumberofVouchers.Text)
                    .TotalPresentmentAmt = CDec(lblTotalPresentment.Text)
                    .TotalPaidAmt = CDec(lblTotalPayment.Text)

                    If IsDate(cboCheckDate.Text) Then
                        .CheckDate = CDate(cboCheckDate.Text)
                    End If

                    If IsNumeric(txtCheckNumber.Text) Then
                        .CheckNumber = txtCheckNumber.Text
                    End If

                    If IsNumeric(uneAmtPaid.Value) Then
                        .CheckAmt = CDec(uneAmtPaid.Value)
                    End If
                End With
            End If

            If mAddEditViewMode <> "View" Then
                trans = New DRALENIA.BPDS.DataAccess.Translator()
                strXML = String.Empty
                trans.toXML(mVoucherBatch, strXML)
                ' The reply overwrites mVoucherBatch, so the ID and other values assigned by the
                ' service are picked up by the code below.
                trans.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SaveVoucherBatch(strXML), mVoucherBatch)
                trans = Nothing
            End If

            ' After an Add the form stays open as an Edit form for the new batch. The caption now
            ' carries the ID, vendor fields are locked, and Add and Close become available. In
            ' Edit the form closes with OK. View mode skips the save and also closes with OK.
            If mAddEditViewMode = "Add" Then
                mVoucherBatchID = CStr(mVoucherBatch.VoucherBatchID)

                Me.Text = "Batch " & mVoucherBatchID

                btnAdd.Enabled = True
                btnClose.Enabled = True
                txtStampNumber.Enabled = False
                txtVendorId.Enabled = False
                cboVendor.Enabled = False

                mAddEditViewMode = "Edit"
            Else
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Checks all posting rules first and shows every failure in one message. For example, an open
    ''' batch with a check date of tomorrow gives both the "must be closed" and the date message.
    ''' Then, in Edit mode, it saves the batch and calls PostVoucherBatch.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim errMsg As String = ""
        Dim trans As DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String

        Me.Cursor = Cursors.WaitCursor

        If lblStatus.Text <> "CLOSED" Then
            errMsg &= "The batch must be closed before you can Post the batch." & vbCrLf
        End If

        If Not IsDate(cboCheckDate.Value) Then
            errMsg &= "Invalid date entered." & vbCrLf
        ElseIf cboCheckDate.Value > Today Then
            errMsg &= "Date of Benefit must be equal to or less than today." & vbCrLf
        End If
        ' A check number is required only when an amount greater than zero has been paid. A zero
        ' amount passes with any check number.
        If IsNumeric(uneAmtPaid.Value) AndAlso CDec(uneAmtPaid.Value) > 0 Then
            If Not IsNumeric(txtCheckNumber.Text) Then
                errMsg &= "Benefit Number must be greater than zero." & vbCrLf
            ElseIf CInt(txtCheckNumber.Text) <= 0 Then
                errMsg &= "Benefit Number must be greater than zero." & vbCrLf
            End If
        End If

        If Not IsNumeric(uneAmtPaid.Value) Then
            errMsg &= "Amount Paid must be entered." & vbCrLf
        ElseIf CDec(uneAmtPaid.Value) <> CDec(lblTotalPayment.Text) Then
            errMsg &= "The Amount Paid must equal the Total Payment in order to post the batch." & vbCrLf
        End If

        If errMsg.Length > 0 Then
            Me.Cursor = Cursors.Default
            MsgBox(errMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Post Batch")
            Exit Sub
        End If

        Try
            'In Edit Mode, save the voucher batch record before posting the batch
            If mAddEditViewMode = "Edit" Then
                With mVoucherBatch
                    If lblStatus.Text = "OPEN" Then
                        .StatusCd = "O"
                    ElseIf lblStatus.Text = "CLOSED" Then
                        .StatusCd = "C"
                    Else
                        .StatusCd = "P"
                    End If
                    If IsDate(lblClosed.Text) Then
                        .DateClosed = CDate(lblClosed.Text)
                    End If
                    If IsDate(lblPosted.Text) Then
                        .DatePosted = CDate(lblPosted.Text)
                    End If
                    .NumberVouchers = CInt(lblNumberofVouchers.Text)
                    .TotalPresentmentAmt = CDec(lblTotalPresentment.Text)
                    .TotalPaidAmt = CDec(lblTotalPayment.Text)

                    If IsDate(cboCheckDate.Text) Then
                        .CheckDate = CDate(cboCheckDate.Text)
                    End If

                    If IsNumeric(txtCheckNumber.Text) Then
                        .CheckNumber = txtCheckNumber.Text
                    End If

                    If IsNumeric(uneAmtPaid.Value) Then
                        .CheckAmt = CDec(uneAmtPaid.Value)
                    End If
                End With

                trans = New DRALENIA.BPDS.DataAccess.Translator()
                strXML = String.Empty
                trans.toXML(mVoucherBatch, strXML)
                trans.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SaveVoucherBatch(strXML), mVoucherBatch)
                trans = Nothing
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleException(ex, Me.Text)
            ' If the save fails, posting is not attempted and the form stays open.
            Exit Sub
        End Try

        Try
            WIC.ServiceAgents.ServiceInstance.VendorServices.PostVoucherBatch(CInt(mVoucherBatchID))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

        ' The form closes once the post call has returned or its error has been reported.
        Me.Close()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the print dialog first, then loads the billing statement rows for this vendor and
    ''' batch. If there are rows, it sends them to the report viewer with four named parameters
    ''' (heading, report name, empty subheading, user name). Otherwise it shows a message from the
    ''' resource manager.
    ''' </summary>
    Private Sub btnPrintStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintStatement.Click
        Dim objPrintSettings As New WIC.Windows.Reporting.PrintSettings

        Dim lstVendorBillingStatementItems As New WIC.Vendor.VendorBillingStmtListItems
        Dim strXML As String
        Dim objReportParameter As WIC.Reporting.ReportParameter
        Dim objReportParameters() As WIC.Reporting.ReportParameter
        Dim objtranslator As New DRALENIA.BPDS.DataAccess.Translator
        objReportParameter = New WIC.Reporting.ReportParameter
        objPrintSettings.ShowPrintDialog()
        Try

            strXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorBillingStatementData(txtVendorId.Text, mVoucherBatchID)
            objtranslator.fromXML(strXML, lstVendorBillingStatementItems)
            If Not lstVendorBillingStatementItems Is Nothing AndAlso lstVendorBillingStatementItems.Count > 0 Then
                ' Array.CreateInstance with the element type of ReportParameter builds a four-slot
                ' array, and each slot is filled by index below.
                objReportParameters = Array.CreateInstance(objReportParameter.GetType(), 4)
                objReportParameters(0) = New WIC.Reporting.ReportParameter
                objReportParameters(0).Name = "RPTHEADING"
                objReportParameters(0).Value = BusinessRules.GetReportHeading
                objReportParameters(1) = New WIC.Reporting.ReportParameter
                objReportParameters(1).Name = "RptName"
                objReportParameters(1).Value = "Vendor Billing Statement"
                objReportParameters(2) = New WIC.Reporting.ReportParameter
                objReportParameters(2).Name = "RPTSUBHEADING"
                objReportParameters(2).Value = ""
                objReportParameters(3) = New WIC.Reporting.ReportParameter
                objReportParameters(3).Name = "UserName"
                ' The user name parameter is taken from the identity of the current staff member,
                ' read as an IPrincipal.
                objReportParameters(3).Value = CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name


                WIC.Windows.Reporting.ReportManager.SendReportToViewer(New WIC.Windows.Vendor.VendorBillingStatementDefinition(lstVendorBillingStatementItems, objReportParameters), WIC.Shared.Settings.PrinterType.Laser, 1, _
                                                 WIC.Reporting.PaperOrientation.Portrait, False)
            Else
                MsgBox(mResourceManager.GetString(10204), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lstVendorBillingStatementItems = Nothing
            objReportParameter = Nothing
            objReportParameters = Nothing
            objtranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Opens the voucher dialog for the double-clicked row. A closed batch always opens it
    ''' read-only, and otherwise the dialog uses this form's mode. Before an Add has been saved,
    ''' mVoucherBatch is Nothing, so a double-click does nothing.
    ''' </summary>
    Private Sub dgVouchers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgVouchers.DoubleClick
        Dim frmVRVoucherDetails As New frmVRVoucherDetails
        Dim objbatchvouchers As VoucherBatchVoucher
        Try
            If lblStatus.Text = "CLOSED" Then
                frmVRVoucherDetails.AddEditViewMode = "View"
            Else
                frmVRVoucherDetails.AddEditViewMode = mAddEditViewMode
            End If
            If Not mVoucherBatch Is Nothing Then
                frmVRVoucherDetails.VoucherBatchID = mVoucherBatch.VoucherBatchID
                frmVRVoucherDetails.VendorID = txtVendorId.Text

                objbatchvouchers = mVoucherBatchVouchers.Item(dgVouchers.CurrentCell.RowNumber)
                frmVRVoucherDetails.VoucherNumber = objbatchvouchers.SerialNo
                frmVRVoucherDetails.VoucherReconciliationID = objbatchvouchers.VoucherReconciliationId

                If frmVRVoucherDetails.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    InitializeInterface()
                    UpdateVoucherBatchTotals()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' The dialog is disposed in Finally, so it is released even when the row lookup or the
            ' dialog fails.
            frmVRVoucherDetails.Dispose()
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Dispose()
    End Sub

    ''' <summary>
    ''' Requires at least one voucher, saves the batch in Edit mode, asks for confirmation, then
    ''' calls CloseVoucherBatch and closes the form. Because the save runs before the question, the
    ''' form's values are stored even if the user then answers No.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim trans As DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String
        Dim errMsg As String = ""
        Dim objResult As MsgBoxResult

        ' The count comes from the last Search, so vouchers added since the form was refreshed are
        ' not counted.
        If mVoucherBatchVouchers.Count = 0 Then
            errMsg &= "At least one voucher must be added to the batch." & vbCrLf
        End If

        If errMsg.Length > 0 Then
            Me.Cursor = Cursors.Default
            MsgBox(errMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Close Batch")
            Exit Sub
        End If

        Try
            'In Edit Mode, save the voucher batch record before closing the batch
            If mAddEditViewMode = "Edit" Then
                With mVoucherBatch
                    If lblStatus.Text = "OPEN" Then
                        .StatusCd = "O"
                    ElseIf lblStatus.Text = "CLOSED" Then
                        .StatusCd = "C"
                    Else
                        .StatusCd = "P"
                    End If
                    If IsDate(lblClosed.Text) Then
                        .DateClosed = CDate(lblClosed.Text)
                    End If
                    If IsDate(lblPosted.Text) Then
                        .DatePosted = CDate(lblPosted.Text)
                    End If
                    .NumberVouchers = CInt(lblNumberofVouchers.Text)
                    .TotalPresentmentAmt = CDec(lblTotalPresentment.Text)
                    .TotalPaidAmt = CDec(lblTotalPayment.Text)
                End With
                trans = New DRALENIA.BPDS.DataAccess.Translator()
                strXML = String.Empty
                trans.toXML(mVoucherBatch, strXML)
                trans.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SaveVoucherBatch(strXML), mVoucherBatch)
                trans = Nothing
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleException(ex, Me.Text)
            Exit Sub
        End Try

        objResult = MsgBox("Once this action is performed you will no longer be able to make any changes to the batch. Do you want to proceed?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Close Batch")

        'If the user clicked the yes button
        If objResult = MsgBoxResult.Yes Then
            Try
                ' CloseVoucherBatch is the call that changes the batch's status. The save above
                ' sends the status the label already shows.
                WIC.ServiceAgents.ServiceInstance.VendorServices.CloseVoucherBatch(CInt(mVoucherBatchID))
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Selects the current row after a click, so the row the user picked is highlighted and is the
    ''' one Edit, Delete and double-click act on.
    ''' </summary>
    Private Sub dgVouchers_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgVouchers.MouseUp
        Try
            'Select only if the row number is greater than zero. Else an exception will be thrown
            'Ex. when there are no rows displayed in the grid and edit icon is clicked, this prevents an exception to be thrown for selecting a row number of -1.
            If dgVouchers.VisibleRowCount > 0 Then dgVouchers.Select(dgVouchers.CurrentCell.RowNumber)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
