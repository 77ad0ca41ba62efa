' Lets a user find voucher batches by vendor, batch ID and status, then open one in
' frmVRBatchDetails. On load it sets up help, resets the filters and fills the vendor combo from
' XML returned by the vendor service. A search clears the grid, adds a fresh column style, asks
' the service for matching batches and deserializes them into mVoucherBatchViewItems, which the
' grid is bound to. OK or a double-click reads the chosen batch back from that same collection,
' using the grid's current row number as the index.
Imports System
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Utilities

Public Class frmVRLocateBatch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' The batch last picked for opening; set only by EditVoucherBatch.
    ''' </summary>
    Private mVoucherBatchViewItem As VoucherBatchViewItem
    ''' <summary>
    ''' Shared by Search, which refills it, and EditVoucherBatch, which indexes it. It is cleared at
    ''' the start of each search.
    ''' </summary>
    Private mVoucherBatchViewItems As New VoucherBatchViewItems

#Region "Private Procedures"

    ''' <summary>
    ''' A new BindingContext drops the old row position. Removing the table styles lets
    ''' AddSearchColumnsToDataGrid add its style again, because the grid rejects a second style with
    ''' the same MappingName.
    ''' </summary>
    Private Sub ClearSearchResults()
        With dgVoucherBatches
            .BindingContext = New BindingContext
            .DataSource = Nothing
            .Refresh()
            .TableStyles.Clear()
        End With
    End Sub
    Private Sub InitializeInterface()
        Try
            ' No vendor starts out selected, so SelectedValue is Nothing until the user picks one.
            cboVendor.SelectedIndex = -1
            cbOpen.Checked = True
            cbClosed.Checked = False
            cbPosted.Checked = False
            txtBatchId.Text = ""
            ClearSearchResults()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub LoadVendors()
        Dim vendorCollection As New VendorComboItems
        Dim blankVendorItem As New VendorComboItem
        Dim serializedVendors As String
        Dim xmlTranslator As New Translator
        Try
            ' The service returns the vendor list as an XML string, which the Translator turns
            ' into VendorComboItem objects.
            serializedVendors = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorsForComboBox
            xmlTranslator.fromXML(serializedVendors, vendorCollection)
            xmlTranslator = Nothing
            ' Adds a blank entry with an empty VendorId, so the user can clear the vendor choice
            ' after picking one.
            blankVendorItem.TradeName = ""
            blankVendorItem.VendorId = ""
            vendorCollection.Insert(0, blankVendorItem)
            vendorCollection.Sort("TradeName")
            With cboVendor
                .BindingContext = New BindingContext
                .ValueMember = "VendorId"
                .DisplayMember = "TradeName"
                .DataSource = vendorCollection
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub AddSearchColumnsToDataGrid()

        Dim ts1 As New DataGridTableStyle

        ts1.RowHeadersVisible = False
        ' This must equal the list name the grid reports for the bound collection; otherwise the
        ' style is not applied and default columns appear.
        ts1.MappingName = "VoucherBatchViewItems"

        ' Each mapping name must match a VoucherBatchViewItem property. The last argument is the
        ' column width in pixels.
        GuiUtils.AddColumnToTableStyle(ts1, "VoucherBatchID", "Batch ID", 77)
        GuiUtils.AddColumnToTableStyle(ts1, "VendorID", "Vendor ID", 77)
        GuiUtils.AddColumnToTableStyle(ts1, "TradeName", "Vendor", 140)
        GuiUtils.AddColumnToTableStyle(ts1, "Description", "Status", 100)

        GuiUtils.AddColumnToTableStyle(ts1, "DateOpened", "Date Opened", 77)
        GuiUtils.AddColumnToTableStyle(ts1, "DateClosed", "Date Closed", 77)
        GuiUtils.AddColumnToTableStyle(ts1, "DatePosted", "Date Posted", 77)
        dgVoucherBatches.TableStyles.Add(ts1)
        dgVoucherBatches.AllowSorting = True
        dgVoucherBatches.AllowNavigation = False

        dgVoucherBatches.Refresh()
        ts1 = Nothing

    End Sub

    Private Sub EditVoucherBatch()

        Dim frmVRBatchDetailsForm As frmVRBatchDetails

        Try
            ' The DataSource is Nothing after a search with no hits, because ClearSearchResults
            ' unbinds the grid and Search binds it again only when it finds rows.
            If dgVoucherBatches.DataSource Is Nothing = False Then
                mVoucherBatchViewItem = mVoucherBatchViewItems(dgVoucherBatches.CurrentCell.RowNumber)
                frmVRBatchDetailsForm = New frmVRBatchDetails

                ' Open and Closed batches open for editing. Any other status, such as Posted,
                ' opens read-only.
                If mVoucherBatchViewItem.Description = "Open" Or mVoucherBatchViewItem.Description = "Closed" Then
                    frmVRBatchDetailsForm.AddEditViewMode = "Edit"
                Else
                    frmVRBatchDetailsForm.AddEditViewMode = "View"

                End If
                frmVRBatchDetailsForm.VoucherBatchID = mVoucherBatchViewItem.VoucherBatchID


                ' The dialog result is not used, and the grid keeps its old data until the user
                ' searches again.
                If frmVRBatchDetailsForm.ShowDialog() = DialogResult.OK Then
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                frmVRBatchDetailsForm.Dispose()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub

#End Region

    Private Sub frmVRLocateBatch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager1 As New ResourceManager
        Try

            ' The help file is looked up one folder above the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                            "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "38400")

            ' Initialize the form.
            InitializeInterface()
            LoadVendors()
        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            EditVoucherBatch()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnCreateNewBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateNewBatch.Click

        ' A new batch does not appear in the grid until the user searches again.
        Dim frmVRBatchDetailsForm As New frmVRBatchDetails
        frmVRBatchDetailsForm.AddEditViewMode = "Add"
        frmVRBatchDetailsForm.ShowDialog()
        frmVRBatchDetailsForm.Dispose()

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This order matters: the old style must be removed before a new one is added, and the
            ' style must exist before Search binds data.
            ClearSearchResults()
            AddSearchColumnsToDataGrid()
            Search()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Search()
        Dim serializedVoucherBatchViewItems As String
        Dim Status As String
        Dim aVoucherBatchViewItem As VoucherBatchViewItem
        Try
            Dim xmlTranslator As New Translator
            mVoucherBatchViewItems.Clear()
            ' A single status is sent only when exactly one box is checked. None, two or three
            ' checked (for example Open and Posted) send an empty status.
            If cbOpen.Checked And cbClosed.Checked = False And cbPosted.Checked = False Then
                Status = "Open"
            ElseIf cbClosed.Checked And cbOpen.Checked = False And cbPosted.Checked = False Then
                Status = "Closed"
            ElseIf cbPosted.Checked And cbOpen.Checked = False And cbClosed.Checked = False Then
                Status = "Posted"
            Else
                Status = ""
            End If

            ' SelectedValue is Nothing when no vendor was picked, or an empty string when the
            ' blank entry was picked.
            serializedVoucherBatchViewItems = WIC.ServiceAgents.ServiceInstance.VendorServices.SearchForVoucherBatches(cboVendor.SelectedValue, _
                txtBatchId.Text, Status)
            xmlTranslator.fromXML(serializedVoucherBatchViewItems, mVoucherBatchViewItems)
            xmlTranslator = Nothing

            For Each aVoucherBatchViewItem In mVoucherBatchViewItems
                ' Date.MinValue marks a date that is not set, and such dates are left alone. Each
                ' set date is replaced by its MM/dd/yyyy form.
                If aVoucherBatchViewItem.DatePosted <> Date.MinValue Then
                    aVoucherBatchViewItem.DatePosted = Format$(aVoucherBatchViewItem.DatePosted, "MM/dd/yyyy")
                End If
                If aVoucherBatchViewItem.DateOpened <> Date.MinValue Then
                    aVoucherBatchViewItem.DateOpened = Format$(aVoucherBatchViewItem.DateOpened, "MM/dd/yyyy")
                End If
                If aVoucherBatchViewItem.DateClosed <> Date.MinValue Then
                    aVoucherBatchViewItem.DateClosed = Format$(aVoucherBatchViewItem.DateClosed, "MM/dd/yyyy")
                End If

            Next

            If mVoucherBatchViewItems.Count > 0 Then
                ' Setting the DataSource to Nothing first forces the grid to rebind to the
                ' refilled collection. Select(0) then highlights the first row.
                dgVoucherBatches.DataSource = Nothing
                dgVoucherBatches.DataSource = mVoucherBatchViewItems
                dgVoucherBatches.Select(0)
            Else
                MsgBox("No Voucher Batches matching your search criteria could be found.", MsgBoxStyle.Exclamation, "Locate Batch")

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub BatchIdKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBatchId.KeyPress
        Try
            ' Handled = True throws away any key that IsNumericCharacter rejects, so the batch ID
            ' box accepts only those keys.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Does the same as OK, but without the wait cursor.
    ''' </summary>
    Private Sub dgVoucherBatches_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgVoucherBatches.DoubleClick
        EditVoucherBatch()
    End Sub
End Class
