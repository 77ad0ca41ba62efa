' Lets the user view and edit the invoice lines of one inventory audit in a grid, where each line
' names its product either by UPC code or by food distribution item, depending on the audit's
' UseUPC flag. The constructor picks the mode and fills the product list. Load builds the grid
' columns from the dgvCols fields and fills rows from the service agent; each row keeps its loaded
' object in a hidden column. Next validates the entry controls and copies them into a new or
' matching row, and that row is marked dirty when any value differs. Clicking a row copies it back
' into the controls. OK sends only the dirty rows to the service agent, and deleted rows are kept
' hidden so the save can send them too.
#Region " Imports "

Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS.Rule
Imports System.Reflection
Imports System.Math

#End Region


Public Class frmInvAud_Invoices

#Region "Class Constants"

    ''' <summary>
    ''' Column names for the grid. SetUpGrid adds one column per public field. A name starting with
    ''' "__" gives a hidden column, and the header is the name with underscores turned into spaces.
    ''' </summary>
    Private Class dgvCols
        ''' <summary>
        ''' Has no initializer. The constructor sets it to "UPC" or "Distribution_Item" before Load
        ''' builds the columns. Because it is Shared, every open form of this class sees the value
        ''' set by the most recently constructed one.
        ''' </summary>
        Public Shared Product As String
        ''' <summary>
        ''' Positive for rows loaded from the service. Rows added on this form get negative values
        ''' from mNewIDNum instead.
        ''' </summary>
        Public Shared [InvAuditInvoiceID] As String = "__InvAuditInvoiceID"
        ''' <summary>
        ''' Negated when a row is deleted. This is how a deleted, still-hidden row carries the
        ''' deletion to SaveGridtoClass.
        ''' </summary>
        Public Shared [InvAuditID] As String = "__InvAuditID"
        Public Shared [DistributionItemID] As String = "__DistributionItemID"
        Public Shared [Wholesaler] As String = "Wholesaler/Distributor_Name"
        Public Shared [DateReceived] As String = "Date_Received"
        Public Shared [UPCDescription] As String = "Description"
        Public Shared [QtyReceived] As String = "Quantity"
        Public Shared [UnitPrice] As String = "Unit_Price"
        Public Shared [TotalPrice] As String = "Total_Price"
        Public Shared [Comments] As String = "Comments"
        ''' <summary>
        ''' Holds a Boolean for each row. Only rows where it is True are sent by SaveGridtoClass.
        ''' </summary>
        Public Shared [Dirty] As String = "__Dirty"
        ''' <summary>
        ''' Holds the InvAuditInvoice loaded for the row. It is Nothing for rows added on this form.
        ''' </summary>
        Public Shared [ThisClass] As String = "__Class"
    End Class

#End Region


#Region " Member Variables "

    ''' <summary>
    ''' Keyed by distribution item ID. It filters which loaded invoices are shown and gives
    ''' descriptions and combo items in distribution-item mode.
    ''' </summary>
    Private mdicFDIs As New Dictionary(Of Long, WIC.FoodInstruments.FoodDistributionItem)
    ''' <summary>
    ''' Keyed by UPC code string. The combo's text and the grid's Product cell are used as keys, so
    ''' both must hold exact codes.
    ''' </summary>
    Private mdicUPC As New Dictionary(Of String, WIC.FoodInstruments.UPC)
    Private mInvAuditID As Integer
    ''' <summary>
    ''' Source of temporary IDs for new rows, counting down. The first new row gets -1 and the next
    ''' -2, so they never match a positive stored ID and Val(txtID.Text) is nonzero when a row is
    ''' re-edited.
    ''' </summary>
    Private mNewIDNum As Integer = -1
    ''' <summary>
    ''' When True, Load shows the hidden ID text boxes and the Dirty and DistributionItemID columns.
    ''' Nothing in this class sets it.
    ''' </summary>
    Private mDebugMode As Boolean = False
    Dim mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' True when the audit's UseUPC is exactly "Y". It decides the combo item type, the Product
    ''' column content and how the distribution item is found when saving.
    ''' </summary>
    Dim ByUPC As Boolean = False
    Private mFormMode As FormModeTypeEnum
    Friend HelpProvider1 As New HelpProvider
    Private mCurrentCellValue As String = String.Empty
    ''' <summary>
    ''' Set at the start of btnOK_Click and reset if the save fails. FormClosing reads it both to
    ''' skip the save prompt and to learn whether a save it started succeeded.
    ''' </summary>
    Private mSaveClicked As Boolean = False
    ''' <summary>
    ''' Set only when a change reaches the grid (Next or a row deletion). Values typed into the
    ''' controls alone do not trigger the closing prompt.
    ''' </summary>
    Private mChangesOccurred As Boolean = False

#End Region


#Region "Class New"

    ''' <summary>
    ''' Must run before Load, because SetUpGrid depends on dgvCols.Product and ByUPC set here.
    ''' Exceptions are reported through HandleException rather than thrown, so the form can still be
    ''' shown partly set up.
    ''' </summary>
    Public Sub New(ByVal invAudit As InvAudit, ByVal dicFDIs As Dictionary(Of Long, WIC.FoodInstruments.FoodDistributionItem), ByVal dicUPC As Dictionary(Of String, WIC.FoodInstruments.UPC), ByVal vendorinfo As VendorInfo)

        Me.Cursor = Cursors.WaitCursor

        Try

            InitializeComponent()

            mInvAuditID = invAudit.InvAuditID
            mdicFDIs = dicFDIs
            mdicUPC = dicUPC
            ' The comparison is exact. Any other value, including lowercase "y", selects
            ' distribution-item mode.
            ByUPC = invAudit.UseUPC = "Y"

            cboProduct.Items.Clear()

            ' In UPC mode the combo holds UPC code strings; otherwise it holds
            ' FoodDistributionItem objects. SelectedItem therefore has a different type per mode,
            ' and the copy methods branch on ByUPC to match.
            If ByUPC Then

                lblUPC.Text = "UPC"
                cboProduct.Size = New Size(176, 21)
                Label8.Visible = True
                lblUPCDescValue.Visible = True
                dgvCols.Product = "UPC"

                For Each upcItem As UPC In mdicUPC.Values
                    cboProduct.Items.Add(upcItem.UpcCd)
                Next

            Else

                lblUPC.Text = "Distribution Item"
                cboProduct.Size = New Size(598, 21)
                Label8.Visible = False
                lblUPCDescValue.Visible = False
                dgvCols.Product = "Distribution_Item"

                For Each fdi As FoodDistributionItem In dicFDIs.Values
                    cboProduct.Items.Add(fdi)
                Next

            End If


            Me.Text = "Invoice(s)"

            lblVendorText.Text = vendorinfo.Vendor.TradeName
            lblStampNumberText.Text = vendorinfo.Vendor.StampNumber
            lblVendorIDText.Text = vendorinfo.Vendor.VendorId

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region


#Region " Properties "

    ''' <summary>
    ''' Read in Load, so it has to be set after construction and before the form is shown. ReadOnly
    ''' disables every edit control and the grid.
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

#End Region

#Region "frmInvAuditInvoices_FormClosing"

    ''' <summary>
    ''' When no save has been done and changes exist, asks whether to save. Yes runs the OK handler;
    ''' if that handler's save fails, mSaveClicked is back to False and the close is cancelled so
    ''' the edits stay on screen. No closes without saving.
    ''' </summary>
    Private Sub frmInvAud_Invoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Try

            If Not mSaveClicked Then

                If mChangesOccurred Then

                    Dim result As DialogResult = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text)

                    If result = System.Windows.Forms.DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        ' btnOK_Click catches its own exceptions, so a failure shows here only as
                        ' mSaveClicked being False again.
                        btnOK_Click(Nothing, Nothing)
                        If mSaveClicked Then
                            mChangesOccurred = False
                        Else
                            e.Cancel = True
                        End If
                    End If

                End If

                Me.Cursor = Cursors.Default

            End If

        Catch ex As Exception

            ' Any error cancels the close so unsaved work is not lost.
            e.Cancel = True
            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

#End Region
#Region " Form Level Events "

    ''' <summary>
    ''' Order matters here. The grid columns must exist before the debug lines look them up by name,
    ''' and ClearForm puts the audit ID into txtInvAuditId before rows are loaded.
    ''' </summary>
    Private Sub frmInvAuditInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            ' The help file is found relative to the application base directory, and the topic is
            ' chosen by ID through HelpNavigator.TopicId.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "30400")

            Me.Icon = mResourceManager.GetIcon(4168)

            If Me.FormMode = FormModeTypeEnum.ReadOnly Then
                'set up for View Mode
                btnNext.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
                grpInvoiceItems.Enabled = False
                btnClear.Enabled = False
                txtComments.Enabled = False
                uccDateReceived.Enabled = False
                dgv.Enabled = False
                txtWholesaler.Enabled = False
                grpInvoice.Enabled = False


            Else
                'set up for Edit Mode
                btnOK.Visible = True
                btnCancel.Text = "Cancel"
                btnNext.Enabled = True
                grpInvoiceItems.Enabled = True
                btnClear.Enabled = True
                txtComments.Enabled = True
                uccDateReceived.Enabled = True
                dgv.Enabled = True
                txtWholesaler.Enabled = True
                grpInvoice.Enabled = True

            End If

            ' Set up DataGridView.
            SetUpGrid()

            'debug mode, show Dirty column, etc.
            txtID.Visible = mDebugMode
            txtInvAuditId.Visible = mDebugMode
            ' Runs after SetUpGrid because dgv.Columns(name) would fail before the columns exist.
            dgv.Columns(dgvCols.Dirty).Visible = mDebugMode
            dgv.Columns(dgvCols.DistributionItemID).Visible = mDebugMode

            ClearForm()

            'Populate grid with data from database 
            DisplayClassInGrid()

            'disable all future dates
            uccDateReceived.CalendarInfo.MaxDate = Today

            lblUPCDescValue.Text = ""

            'prevents row from being selected, which would cause the CellClick event to fire
            'prevents rows from population the form controls upon first click
            'otherwise, it forces the user to click again
            dgv.CurrentCell = Nothing

            txtWholesaler.Focus()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region


#Region "Button Events"

    ''' <summary>
    ''' Sets mSaveClicked first so the Close at the end does not bring up the save prompt in
    ''' FormClosing. When IsFormBlank2 is True, no row is dirty, SaveGridtoClass makes no service
    ''' call and the dialog still returns OK.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            mSaveClicked = True

            If Not IsFormBlank2() Then
                ' With True, verification complains only when a wholesaler is typed and the grid
                ' has no rows.
                VerifyFormEntries(True)
                ' With True, CopyFromFormToGrid copies nothing. Values still sitting in the entry
                ' controls are saved only if Next already moved them into the grid.
                CopyFromFormToGrid(True)
            End If

            SaveGridtoClass()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()

        Catch ex As Exception

            ' Marks the save as not done, so a close started from FormClosing is cancelled and the
            ' dialog stays open.
            mSaveClicked = False
            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' VerifyFormEntries throws on any missing field, which skips the copy and the rest;
    ''' HandleException then shows the messages. ClearItem keeps the wholesaler and date so further
    ''' lines of the same invoice can be entered quickly.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            VerifyFormEntries(False)

            CopyFromFormToGrid(False)

            ClearItem()

            cboProduct.Focus()

            btnClear.Enabled = True

            mChangesOccurred = True

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Close still runs FormClosing, which can ask to save if Next or a deletion changed the grid.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

#End Region


#Region "TextBox - Quantity Events & Events"

    Private Sub uneQtyReceived_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Cursor = Cursors.WaitCursor

        Try

            uneQtyReceived.SelectAll()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Recalculates the total label when focus leaves the price field.
    ''' </summary>
    Private Sub uceUnitPrice_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uceUnitPrice.Validating

        Try

            PopulatelblTotalPrice()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Val reads only the leading number of the quantity text, and empty text gives 0. For example,
    ''' price 2.5 and quantity "4" give "$10.00", and 1234.5 shows as "$1,234.50".
    ''' </summary>
    Private Sub PopulatelblTotalPrice()
        lblTotalPrice.Text = Format(Convert.ToDouble(uceUnitPrice.Value) * Val(uneQtyReceived.Text), "$#,##0.00")
    End Sub

    Private Sub uneQtyReceived_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uneQtyReceived.KeyPress
        Call InputValidator.ValidateDouble_KeyPress(sender, e, 0, 9999)
    End Sub

    ''' <summary>
    ''' Accepts either a whole number or a product of whole numbers written with "*". For example,
    ''' "3*4" becomes "12". A factor that is not an integer, or a result above 9999, cancels the
    ''' focus change and raises the message read from resource 10043 with the quantity label filled
    ''' in.
    ''' </summary>
    Private Sub uneQtyReceived_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uneQtyReceived.Validating

        Dim retVal As Integer = 1

        Dim msg As String = (mResourceManager.GetString(10043)).Replace("{Control Label}", lblQuantity.Text)

        Try

            Dim sString As String = uneQtyReceived.Text
            ' Starts at 1 so the loop can multiply the factors together.
            retVal = 1

            If sString.Contains("*") Then
                Try
                    Dim st() As String = sString.Split("*"c)
                    Dim retValTemp As Integer = 0
                    For Each thisnum As String In st
                        If Not Integer.TryParse(thisnum, retValTemp) Then
                            e.Cancel = True
                            RaiseBusinessException(LevelTypeEnum.Fatal, msg, "", "")
                        End If
                        retVal = retVal * retValTemp
                    Next
                Catch ex2 As Exception
                    e.Cancel = True
                    RaiseBusinessException(LevelTypeEnum.Fatal, msg, "", "")
                End Try
            Else
                If Not Integer.TryParse(sString, retVal) Then
                    e.Cancel = True
                    RaiseBusinessException(LevelTypeEnum.Fatal, msg, "", "")
                End If
            End If

            ' Catches products that are too large, such as "100*100" = 10000, as well as large
            ' plain numbers.
            If retVal > 9999 Then
                e.Cancel = True
                RaiseBusinessException(LevelTypeEnum.Fatal, msg, "", "")
            End If

            ' Replaces the expression with its result, so the grid, IsFormBlank and the total see
            ' a plain number.
            uneQtyReceived.Text = retVal.ToString

            PopulatelblTotalPrice()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region

#Region " UnitPrice "

    ''' <summary>
    ''' Selects the whole price on focus so typing replaces it instead of appending.
    ''' </summary>
    Private Sub GotFocus_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceUnitPrice.GotFocus
        Me.Cursor = Cursors.WaitCursor
        Try
            uceUnitPrice.SelectAll()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " DataGridView Events "

    ''' <summary>
    ''' Handling the event, even with an empty body, stops the DataGridView's default error dialog
    ''' when a cell value cannot be converted or formatted.
    ''' </summary>
    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError
    End Sub

    ''' <summary>
    ''' The menu opens only when a row is selected, because the delete handler reads SelectedRows(0)
    ''' directly.
    ''' </summary>
    Private Sub cmnuDgv_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmnuDgv.Opening

        If dgv.Rows.Count = 0 OrElse dgv.SelectedRows Is Nothing OrElse dgv.SelectedRows.Count = 0 Then
            e.Cancel = True
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearForm()
    End Sub

    ''' <summary>
    ''' The grid is already ReadOnly from SetUpGrid. This also blocks any edit that starts while the
    ''' form is in ReadOnly mode.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit

        Try

            If mFormMode = FormModeTypeEnum.ReadOnly Then
                e.Cancel = True
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked row into the entry controls. Because txtID now holds that row's ID, the
    ''' next Next updates this row instead of adding one. Clear stays disabled until Next re-enables
    ''' it.
    ''' </summary>
    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick

        Try
            If dgv.RowCount > 0 AndAlso dgv.SelectedRows.Count > 0 Then
                Me.CopyFromGridToForm()
                btnClear.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A soft delete. The row is hidden, its InvAuditID is negated (57 becomes -57) and it is
    ''' marked dirty, so SaveGridtoClass sends the deletion. Rows added on this form have no loaded
    ''' object and are dropped at save instead.
    ''' </summary>
    Private Sub cmnuDgv_DeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDgv_DeleteRow.Click

        ' Read before the Try. The Opening handler makes sure a row is selected when this menu
        ' item can be clicked.
        Dim dgvr As DataGridViewRow = dgv.SelectedRows.Item(0)

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim msg As String = "Are you sure you want to delete the selected Invoice Item?"

            Dim result As DialogResult = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)

            If result = System.Windows.Forms.DialogResult.Yes Then
                dgvr.Visible = False
                dgvr.Cells(dgvCols.InvAuditID).Value *= -1
                dgvr.Cells(dgvCols.Dirty).Value = True
                mChangesOccurred = True
                ClearForm()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


#End Region

#Region "ProcessDialogKey"

    ''' <summary>
    ''' Escape clicks the form's CancelButton with AutoValidate switched off, so Validating handlers
    ''' such as the quantity check cannot hold focus and block leaving. The setting is restored
    ''' afterwards, and returning True marks the key as handled.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Dim cancelButton As Button = DirectCast(Me.CancelButton, Button)

        Select Case keyData

            Case Keys.Escape

                Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
                cancelButton.PerformClick()
                Me.AutoValidate = System.Windows.Forms.AutoValidate.Inherit
                Return True

        End Select

        Return MyBase.ProcessDialogKey(keyData)

    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' The reverse of CopyFromFormToGrid; it needs a selected row. Comments come from the cell Tag,
    ''' where line breaks are stored as the two characters "\n", and are turned back into real line
    ''' breaks for the text box.
    ''' </summary>
    Private Sub CopyFromGridToForm()
        ClearHalo()
        Dim dgvr As DataGridViewRow = dgv.SelectedRows(0)

        txtID.Text = dgvr.Cells(dgvCols.InvAuditInvoiceID).Value
        uccDateReceived.Value = dgvr.Cells(dgvCols.DateReceived).Value
        uneQtyReceived.Text = dgvr.Cells(dgvCols.QtyReceived).Value
        If dgvr.Cells(dgvCols.Comments).Tag IsNot Nothing Then
            txtComments.Text = dgvr.Cells(dgvCols.Comments).Tag.Replace("\n", vbCrLf)
        Else
            txtComments.Text = ""
        End If
        txtWholesaler.Text = dgvr.Cells(dgvCols.Wholesaler).Value

        If ByUPC Then
            ' In UPC mode the cell holds the code string, which matches a combo item directly and
            ' fills the description label.
            cboProduct.SelectedItem = dgvr.Cells(dgvCols.Product).Value
            lblUPCDescValue.Text = dgvr.Cells(dgvCols.UPCDescription).Value
        Else
            If Not dgvr.Cells(dgvCols.DistributionItemID).Value Is Nothing Then
                ' Looks up the same FoodDistributionItem instance that the constructor put into
                ' the combo, so SelectedItem can match it. Loaded rows were filtered in
                ' DisplayClassInGrid, so their ID is a key of the dictionary.
                cboProduct.SelectedItem = mdicFDIs.Item(dgvr.Cells(dgvCols.DistributionItemID).Value)
            End If
        End If

        uceUnitPrice.Value = dgvr.Cells(dgvCols.UnitPrice).Value
        txtInvAuditId.Text = dgvr.Cells(dgvCols.InvAuditID).Value
        PopulatelblTotalPrice()
    End Sub

    ''' <summary>
    ''' Does nothing when CalledFromOK is True. Otherwise it adds a row when txtID is empty or 0
    ''' (Val("") is 0), or finds the row whose InvAuditInvoiceID matches txtID, hidden rows
    ''' included. It then writes every control into that row through SetValue.
    ''' </summary>
    Private Sub CopyFromFormToGrid(ByVal CalledFromOK As Boolean)

        If CalledFromOK = False Then

            If Me.IsFormBlank Then
                Exit Sub
            End If

            Dim bDirty As Boolean = False
            Dim row As DataGridViewRow = Nothing

            ' Example: the first new row gets -1 in its ID cell and in txtID, and mNewIDNum
            ' becomes -2 for the next one.
            If Val(txtID.Text) = 0 Then
                dgv.RowCount += 1
                row = dgv.Rows.Item(dgv.RowCount - 1)
                row.Cells(dgvCols.InvAuditInvoiceID).Value = mNewIDNum
                txtID.Text = mNewIDNum

                mNewIDNum -= 1
                bDirty = True
            Else
                For Each row In dgv.Rows
                    If Val(txtID.Text) = row.Cells(dgvCols.InvAuditInvoiceID).Value Then Exit For
                Next
                ' Starts from the row's existing flag, so an unchanged re-save does not clear a
                ' change made earlier.
                bDirty = row.Cells(dgvCols.Dirty).Value
            End If

            With row
                ' Passing a cell's Value property ByRef works because VB copies it into a
                ' temporary and writes it back after the call. bDirty only ever becomes True
                ' across these calls.
                SetValue(txtID.Text, .Cells(dgvCols.InvAuditInvoiceID).Value, bDirty, TypeCode.Object)
                SetValue(uccDateReceived.Value, .Cells(dgvCols.DateReceived).Value, bDirty, TypeCode.DateTime)
                ' Int32 and DateTime store parsed values when they parse, which keeps the column's
                ' sorting and formatting numeric and date based.
                SetValue(uneQtyReceived.Text, .Cells(dgvCols.QtyReceived).Value, bDirty, TypeCode.Int32)
                ' The cell shows comments on one line, while the Tag keeps "\n" markers for line
                ' breaks; SaveGridtoClass saves the Tag. For example, "a", CRLF, "b" gives the
                ' cell "a b" and the Tag "a\nb".
                If Not txtComments.Text.Trim() = "" Then
                    Me.SetValue(txtComments.Text.Trim.Replace(vbCrLf, " "), .Cells(dgvCols.Comments).Value, bDirty)
                    .Cells(dgvCols.Comments).Tag = txtComments.Text.Trim().Replace(vbCrLf, "\n")
                Else
                    ' Blank comments leave the Tag as Nothing, so the saved Comments is Nothing.
                    Me.SetValue(txtComments.Text, .Cells(dgvCols.Comments).Value, bDirty)
                    .Cells(dgvCols.Comments).Tag = Nothing
                End If

                SetValue(txtWholesaler.Text, .Cells(dgvCols.Wholesaler).Value, bDirty)

                ' Without a selection the product cells keep their values. Verification for Next
                ' already requires a product.
                If Not cboProduct.SelectedItem Is Nothing Then

                    If ByUPC Then

                        ' Looks up the UPC by the combo text, which has to be a key of mdicUPC or
                        ' the lookup throws.
                        Dim selectedUpc As UPC = mdicUPC(cboProduct.Text)
                        SetValue(selectedUpc.UpcCd, .Cells(dgvCols.Product).Value, bDirty)
                        SetValue(selectedUpc.DistributionItemID, .Cells(dgvCols.DistributionItemID).Value, bDirty)
                        SetValue(lblUPCDescValue.Text, .Cells(dgvCols.UPCDescription).Value, bDirty)

                    Else

                        SetValue(DirectCast(cboProduct.SelectedItem, FoodDistributionItem).DistributionItemId, .Cells(dgvCols.DistributionItemID).Value, bDirty)

                    End If

                End If


                SetValue(txtInvAuditId.Text, .Cells(dgvCols.InvAuditID).Value, bDirty)
                ' Product is also written directly here. In UPC mode it is compared above; in the
                ' other mode a change in product marks the row dirty only through the
                ' DistributionItemID cell above. In UPC mode
                ' SaveGridtoClass takes the UPC code from this cell.
                .Cells(dgvCols.Product).Value = cboProduct.Text
                SetValue(uceUnitPrice.Value, .Cells(dgvCols.UnitPrice).Value, bDirty)
                ' Stores the formatted label text and is not compared, so a price or quantity
                ' change marks the row dirty only through its own cells.
                .Cells(dgvCols.TotalPrice).Value = lblTotalPrice.Text
                .Cells(dgvCols.Dirty).Value = bDirty


            End With

        End If
    End Sub

    ''' <summary>
    ''' Decides dirtiness first, then assigns. Either side being Nothing while the other is not
    ''' counts as a change, and both Nothing exits without assigning. FoodDistributionItems compare
    ''' by ID. Anything else uses VB's late-bound &lt;&gt;, which converts types before comparing,
    ''' so the string "5" equals the Integer 5. The TypeCode argument only controls how the value is
    ''' stored.
    ''' </summary>
    Private Sub SetValue(ByVal source As Object, ByRef dest As Object, ByRef bDirty As Boolean, Optional ByVal T As TypeCode = TypeCode.Object)

        If source Is Nothing And Not dest Is Nothing Then
            bDirty = True
        ElseIf dest Is Nothing And Not source Is Nothing Then
            bDirty = True
        ElseIf source Is Nothing And dest Is Nothing Then
            Exit Sub
        ElseIf source.GetType.Name = GetType(WIC.FoodInstruments.FoodDistributionItem).Name Then
            If DirectCast(source, FoodDistributionItem).DistributionItemId <> DirectCast(dest, FoodDistributionItem).DistributionItemId Then
                bDirty = True
            End If
        ElseIf source <> dest Then
            bDirty = True
        End If

        ' Int32 and DateTime store the parsed value when parsing works, and the raw source
        ' otherwise; other types store the source unchanged.
        Select Case T
            Case TypeCode.Int32
                Dim intResult As Integer = 0
                If Integer.TryParse(source, intResult) Then
                    dest = intResult
                Else
                    dest = source
                End If
            Case TypeCode.DateTime
                Dim dtResult As Date
                If Date.TryParse(source, dtResult) Then
                    dest = dtResult
                Else
                    dest = source
                End If
            Case Else
                dest = source

        End Select

    End Sub

    ''' <summary>
    ''' Builds the columns by reflection over the Shared fields of dgvCols. GetValue ignores the
    ''' instance passed for Shared fields. dgvCols.Product must already be set, or that column would
    ''' have no name.
    ''' </summary>
    Private Sub SetUpGrid()

        ' Get a list of the fields in the column class.
        Dim theFields As FieldInfo() = GetType(dgvCols).GetFields()

        ' Remove any existing columns.
        dgv.Columns.Clear()

        ' Loop through the fields 
        ' adding a column for each field to the DataGridView.
        For I As Integer = 0 To theFields.Length - 1
            ' Instantiate a column.
            Dim theColumn As New DataGridViewColumn

            ' Name the column.
            theColumn.Name = CType(theFields(I).GetValue(New dgvCols), String)

            ' Hides IDs, the dirty flag and the stored object. Load makes some of them visible
            ' again only in debug mode.
            If theColumn.Name.StartsWith("__") Then theColumn.Visible = False

            ' Set the column's caption.
            theColumn.HeaderText = theColumn.Name.Replace("_", " ").Trim()

            ' Add a text box to the column.
            theColumn.CellTemplate = New DataGridViewTextBoxCell()

            ' Make columns sortable
            theColumn.SortMode = DataGridViewColumnSortMode.Automatic

            ' Add the column to the DataGridView.
            dgv.Columns.Add(theColumn)
        Next

        ' Stop the user from editing table rows.   
        dgv.ReadOnly = True
        ' Hide the row headers.
        dgv.RowHeadersVisible = False
        ' Increase the column headers height to two rows.
        dgv.ColumnHeadersHeight = 50

        ' Stop users from resizing rows.
        dgv.AllowUserToResizeRows = False
        ' Prevent users from adding rows.
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToOrderColumns = False
        ' Full-row selection means a click fills SelectedRows, which CellClick, the context menu
        ' and CopyFromGridToForm all read.
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect


        ' Loop through the columns
        ' Setting column widths and formats.
        For I As Integer = 0 To dgv.Columns.Count - 1
            ' Get the column object.
            Dim theColumn As DataGridViewColumn = dgv.Columns(I)

            ' Stop the column from being resized.
            theColumn.Resizable = DataGridViewTriState.[False]

            ' Each Case finds its column's index by name, so the widths and formats follow the
            ' names whatever position each column has.
            Select Case I
                Case dgv.Columns(dgvCols.UnitPrice).Index


                    ' Format the column's cells.
                    theColumn.DefaultCellStyle.Format = "C" ' money format with the dollar sign.

                    theColumn.ValueType = GetType(System.Decimal)

                    ' Set the column width.
                    theColumn.Width = 80
                    theColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                    ' Right-align the cells' values.
                    theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                Case dgv.Columns(dgvCols.TotalPrice).Index

                    theColumn.DefaultCellStyle.Format = "C" ' money format with the dollar sign.
                    theColumn.ValueType = GetType(System.Double)

                    ' Set the column width.
                    theColumn.Width = 85

                    ' Right-align the cells' values.
                    theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case dgv.Columns(dgvCols.QtyReceived).Index
                    theColumn.Width = 70
                    ' Shows whole quantities with grouping, for example 1234 as "1,234".
                    theColumn.DefaultCellStyle.Format = "#,##0.##"
                    theColumn.ValueType = GetType(System.Decimal)
                    theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    theColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                Case dgv.Columns(dgvCols.DateReceived).Index
                    theColumn.Width = 80
                    theColumn.DefaultCellStyle.Format = "MM/dd/yyyy"
                    theColumn.ValueType = GetType(DateTime)
                    theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                Case dgv.Columns(dgvCols.Product).Index
                    theColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    ' A UPC code is short and right-aligned, while a distribution item description
                    ' needs a wider, left-aligned column.
                    If ByUPC Then
                        theColumn.Width = 97
                        theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Else
                        theColumn.Width = 322
                        theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End If

                Case dgv.Columns(dgvCols.UPCDescription).Index
                    theColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    theColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    theColumn.MinimumWidth = 20
                    ' The description column is shown only in UPC mode, because only that mode
                    ' fills it.
                    If ByUPC Then
                        theColumn.Visible = True
                    Else
                        theColumn.Visible = False
                    End If
                    theColumn.Width = 225
                    theColumn.Resizable = DataGridViewTriState.True

                Case dgv.Columns(dgvCols.Wholesaler).Index
                    theColumn.Width = 240
                    theColumn.MinimumWidth = 20
                    theColumn.Resizable = DataGridViewTriState.True

                Case dgv.Columns(dgvCols.Comments).Index
                    theColumn.Width = 125
                    theColumn.MinimumWidth = 20
                    theColumn.Resizable = DataGridViewTriState.True

                ' Also covers the hidden "__" columns.
                Case Else

                    theColumn.Width = 125
                    theColumn.ValueType = GetType(String)
                    theColumn.MinimumWidth = 20
            End Select

        Next I

    End Sub

#Region "Utility Methods"

    ''' <summary>
    ''' Gathers every failed check into one Rules list and throws a single FormVerificationException
    ''' from Finally, so the user sees all problems at once. With save False it checks the fields
    ''' Next needs: a valid date, a product, nonzero quantity and price, and a wholesaler. With save
    ''' True it only requires at least one grid row, plus a date, when a wholesaler was typed.
    ''' </summary>
    Private Sub VerifyFormEntries(ByVal save As Boolean)

        ClearHalo()

        Dim rulesResults As DRALENIA.BPDS.Rules
        Dim msg As String
        Dim resMgr As New WIC.Common.ResourceManager
        rulesResults = New DRALENIA.BPDS.Rules()
        Try
            If Not save Then

                If IsDBNull(uccDateReceived.Value) OrElse uccDateReceived.Value Is Nothing OrElse Not Date.TryParse(uccDateReceived.Value, Nothing) Then
                    msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblDateReceived.Text)
                    rulesResults.Add(LevelTypeEnum.Fatal, msg, "", uccDateReceived.Tag)
                End If

                If cboProduct.SelectedItem Is Nothing Then
                    msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblUPC.Text)
                    rulesResults.Add(LevelTypeEnum.Fatal, msg, "", cboProduct.Tag)
                End If

                ' Late-bound comparison of text with 0. Empty text cannot convert to a number; the
                ' resulting exception is caught below and reported as a message.
                If uneQtyReceived.Text = 0 Then
                    msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblQuantity.Text)
                    rulesResults.Add(LevelTypeEnum.Fatal, msg, "", uneQtyReceived.Tag)
                End If

                If uceUnitPrice.Value = 0 Then
                    msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblUnitPrice.Text)
                    rulesResults.Add(LevelTypeEnum.Fatal, msg, "", uceUnitPrice.Tag)
                End If

                If txtWholesaler.Text = "" Then
                    msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblWholesaler.Text)
                    rulesResults.Add(LevelTypeEnum.Fatal, msg, "", txtWholesaler.Tag)
                End If

            Else

                ' RowCount includes hidden deleted rows, so a grid whose rows were all deleted
                ' passes this check.
                If Not txtWholesaler.Text.Trim() = "" And dgv.RowCount = 0 Then

                    If IsDBNull(uccDateReceived.Value) OrElse uccDateReceived.Value Is Nothing OrElse Not Date.TryParse(uccDateReceived.Value, Nothing) Then
                        msg = mResourceManager.GetString(10024).Replace("{Control Label}", lblDateReceived.Text)
                        rulesResults.Add(LevelTypeEnum.Fatal, msg, "", uccDateReceived.Tag)
                    End If

                    rulesResults.Add(LevelTypeEnum.Fatal, "At least one Invoice Item is required.", "", dgv.Tag)


                End If

            End If

        Catch fex As Exception

            ' An unexpected error becomes one more Fatal entry instead of escaping unformatted.
            rulesResults.Add(LevelTypeEnum.Fatal, fex.Message, "", "")

        Finally

            resMgr = Nothing
            ' Throwing here means the caller always receives a FormVerificationException, even
            ' when an unexpected error occurred during the checks.
            If rulesResults.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rulesResults)
            End If
            rulesResults = Nothing

        End Try

    End Sub
    ''' <summary>
    ''' Clears only the item fields, keeping the wholesaler and date for the next line of the same
    ''' invoice. Emptying txtID makes the next Next add a new row.
    ''' </summary>
    Private Sub ClearItem()
        txtComments.Text = ""
        txtID.Text = ""
        uceUnitPrice.Value = 0
        lblTotalPrice.Text = "$0.00"
        uneQtyReceived.Text = 0
        cboProduct.SelectedIndex = -1
        txtInvAuditId.Text = mInvAuditID
        dgv.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Resets every entry control, including the wholesaler and date, and drops the grid's current
    ''' cell so no row stays tied to the controls.
    ''' </summary>
    Private Sub ClearForm()
        txtComments.Text = ""
        txtID.Text = ""
        txtWholesaler.Text = ""
        uceUnitPrice.Value = 0
        lblTotalPrice.Text = "$0.00"
        uneQtyReceived.Text = 0
        uccDateReceived.Value = Nothing
        cboProduct.SelectedIndex = -1
        txtInvAuditId.Text = mInvAuditID
        dgv.CurrentCell = Nothing

        txtWholesaler.Focus()

    End Sub

    ''' <summary>
    ''' Used by CopyFromFormToGrid; comments are ignored. Any filled ID, wholesaler, price,
    ''' quantity, date or product makes the form non-blank.
    ''' </summary>
    Private Function IsFormBlank() As Boolean

        If Not txtID.Text = "" Then
            Return False
        End If

        If Not txtWholesaler.Text = "" Then
            Return False
        End If

        If uceUnitPrice.Value <> 0 Then
            Return False
        End If

        If uneQtyReceived.Text <> 0 Then
            Return False
        End If

        ' A date counts as empty when it is DBNull or Nothing.
        If Not (IsDBNull(uccDateReceived.Value) OrElse uccDateReceived.Value = Nothing) Then
            Return False
        End If

        If cboProduct.SelectedIndex <> -1 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Used by OK. Unlike IsFormBlank, it requires an empty grid (hidden rows count) and looks at
    ''' comments, but ignores the date and product.
    ''' </summary>
    Private Function IsFormBlank2() As Boolean

        If dgv.RowCount <> 0 Then
            Return False
        End If

        If Not txtWholesaler.Text = "" Then
            Return False
        End If

        If Not txtComments.Text = "" Then
            Return False
        End If


        If Not txtID.Text = "" Then
            Return False
        End If


        If uceUnitPrice.Value <> 0 Then
            Return False
        End If

        If uneQtyReceived.Text <> 0 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds one InvAuditInvoices list from the dirty rows only. A hidden row whose object was
    ''' loaded is sent with its loaded values and a negative InvAuditID; a hidden row added on this
    ''' form is skipped. A visible row reuses its loaded object or a new one and copies every cell
    ''' into it. Errors from the service call reach btnOK_Click, which then treats the save as
    ''' failed.
    ''' </summary>
    Private Sub SaveGridtoClass()

        Dim data As New InvAuditInvoices

        For Each dgvr As DataGridViewRow In dgv.Rows

            If dgvr.Cells(dgvCols.Dirty).Value = True Then

                Dim item As InvAuditInvoice

                If dgvr.Visible = False Then
                    If dgvr.Cells(dgvCols.ThisClass).Value Is Nothing Then
                        Continue For
                    Else
                        item = CType(dgvr.Cells(dgvCols.ThisClass).Value, InvAuditInvoice)
                        ' The loaded object may still hold the positive ID; only the grid cell was
                        ' negated, so the ID is made negative here.
                        item.InvAuditID = -Abs(item.InvAuditID)
                    End If
                Else

                    If dgvr.Cells(dgvCols.ThisClass).Value Is Nothing Then
                        item = New InvAuditInvoice
                    Else
                        item = CType(dgvr.Cells(dgvCols.ThisClass).Value, InvAuditInvoice)
                    End If

                    ' Takes the Tag, which keeps the "\n" line markers, or Nothing when the
                    ' comments were blank.
                    item.Comments = dgvr.Cells(dgvCols.Comments).Tag
                    item.InvAuditID = CInt(dgvr.Cells(dgvCols.InvAuditID).Value)
                    item.QtyReceived = CInt(dgvr.Cells(dgvCols.QtyReceived).Value)
                    item.UnitPrice = CDec(dgvr.Cells(dgvCols.UnitPrice).Value)
                    item.Wholesaler = CStr(dgvr.Cells(dgvCols.Wholesaler).Value)
                    item.DateReceived = CDate(dgvr.Cells(dgvCols.DateReceived).Value)
                    ' New rows send their temporary negative ID, such as -1.
                    item.InvAuditInvoiceID = CInt(dgvr.Cells(dgvCols.InvAuditInvoiceID).Value)

                    If ByUPC Then
                        ' The distribution item is taken from the UPC dictionary entry, not from
                        ' the row's DistributionItemID cell.
                        item.UPCCode = dgvr.Cells(dgvCols.Product).Value
                        Dim itemUpc As UPC = mdicUPC(item.UPCCode)
                        item.DistributionItemID = CInt(itemUpc.DistributionItemID)
                    Else
                        item.DistributionItemID = CInt(dgvr.Cells(dgvCols.DistributionItemID).Value)
                    End If

                End If

                data.Add(item)
            End If

        Next

        ' One service call sends every change, and none is made when nothing is dirty.
        If data.Count > 0 Then
            Instance.VendorServicesAgent.SaveInventoryAuditInvoices(data)
        End If

        ' Clears the flags after a successful save, so a repeated save would not resend the same
        ' rows.
        For Each dgvr As DataGridViewRow In dgv.Rows
            dgvr.Cells(dgvCols.Dirty).Value = False
        Next


    End Sub


    ''' <summary>
    ''' An audit ID of 0 means there is nothing to load yet. Invoices whose distribution item is not
    ''' in mdicFDIs are not shown in either mode, so they are never edited, deleted or resent.
    ''' </summary>
    Private Sub DisplayClassInGrid()

        If mInvAuditID = 0 Then Exit Sub

        Dim data As New InvAuditInvoices

        'get items
        data = Instance.VendorServicesAgent.GetInventoryAuditInvoices(mInvAuditID)

        If Not data Is Nothing Then

            For Each item As InvAuditInvoice In data

                If Not mdicFDIs.ContainsKey(item.DistributionItemID) Then Continue For

                dgv.RowCount += 1

                Dim dgvr As DataGridViewRow = dgv.Rows.Item(dgv.RowCount - 1)

                ' The cell shows "\n" markers as spaces, while the Tag keeps the raw text for
                ' CopyFromGridToForm and the save.
                dgvr.Cells(dgvCols.Comments).Value = item.Comments.Replace("\n", " ")
                dgvr.Cells(dgvCols.Comments).Tag = item.Comments
                dgvr.Cells(dgvCols.InvAuditID).Value = item.InvAuditID
                dgvr.Cells(dgvCols.QtyReceived).Value = item.QtyReceived
                dgvr.Cells(dgvCols.UnitPrice).Value = item.UnitPrice
                ' Computed here rather than read from the service. For example, unit price 2.5 and
                ' quantity 4 give 10.
                dgvr.Cells(dgvCols.TotalPrice).Value = Convert.ToDouble(item.UnitPrice) * Val(item.QtyReceived)
                dgvr.Cells(dgvCols.Wholesaler).Value = item.Wholesaler
                dgvr.Cells(dgvCols.DateReceived).Value = item.DateReceived
                dgvr.Cells(dgvCols.DistributionItemID).Value = item.DistributionItemID
                dgvr.Cells(dgvCols.InvAuditInvoiceID).Value = item.InvAuditInvoiceID


                If ByUPC Then
                    dgvr.Cells(dgvCols.Product).Value = item.UPCCode
                    ' Unknown codes leave the description empty instead of failing the load.
                    If mdicUPC.ContainsKey(item.UPCCode) Then
                        dgvr.Cells(dgvCols.UPCDescription).Value = mdicUPC(item.UPCCode).UpcDescription
                    End If
                Else
                    dgvr.Cells(dgvCols.Product).Value = mdicFDIs.Item(item.DistributionItemID).Description
                End If

                dgvr.Cells(dgvCols.Dirty).Value = False
                ' Keeps the loaded object so a save updates that same object, and a deleted row
                ' can still be sent.
                dgvr.Cells(dgvCols.ThisClass).Value = item

            Next

        End If


    End Sub

    ''' <summary>
    ''' Only acts in UPC mode. It clears the description first, so no selection or a code missing
    ''' from mdicUPC leaves the label empty.
    ''' </summary>
    Private Sub cboProduct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedIndexChanged

        Try
            If ByUPC Then

                lblUPCDescValue.Text = ""
                Dim desc As String = ""

                If cboProduct.SelectedItem = Nothing Then
                    Exit Sub
                End If

                If mdicUPC.ContainsKey(CStr(cboProduct.SelectedItem)) Then desc = mdicUPC.Item(CStr(cboProduct.SelectedItem)).UpcDescription
                lblUPCDescValue.Text = desc

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' While the grid has focus, Enter saves and closes the form and Escape cancels it.
    ''' </summary>
    Private Sub dgv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv.KeyDown

        Try

            Select Case e.KeyCode

                Case Keys.Enter
                    btnOK_Click(Nothing, Nothing)

                Case Keys.Escape
                    btnCancel_Click(Nothing, Nothing)

            End Select

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same soft delete as the context menu. e.Cancel is True in both branches, so the
    ''' grid never removes the row itself; the hidden row must stay so SaveGridtoClass can send the
    ''' deletion.
    ''' </summary>
    Private Sub dgv_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgv.UserDeletingRow

        If Not e.Row.IsNewRow Then

            Dim msg As String = "Are you sure you want to delete this Invoice Item?"

            Dim result As DialogResult = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text)

            If result = System.Windows.Forms.DialogResult.Yes Then
                Dim dgvr As DataGridViewRow = e.Row
                dgvr.Visible = False
                dgvr.Cells(dgvCols.InvAuditID).Value *= -1
                dgvr.Cells(dgvCols.Dirty).Value = True
                mChangesOccurred = True
                ClearForm()
                e.Cancel = True
            Else
                e.Cancel = True
            End If

        End If

    End Sub

#End Region

#End Region

End Class
