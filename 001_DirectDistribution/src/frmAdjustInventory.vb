' Collects the UPC, date, quantity and either a price or an adjustment type for one inventory
' batch, then hands them to the Inventory object. The caller sets Inventory, DialogMode and, for
' edits, the Selected values before showing the form, and Load shapes the controls by mode. Search
' opens frmUpcPluSearch to fill the UPC and description. On OK, Verify throws a verification
' exception listing every broken rule, which skips SaveChanges. Otherwise SaveChanges copies the
' entries into the Selected fields and calls the Inventory method for the mode, and only then is
' the result set to OK.
Imports WIC.DirectDistribution

''' <summary>
''' Receives, adjusts or edits one inventory batch, as DialogMode says. The changes are staged in
''' Inventory, which the caller takes back and saves after an OK result.
''' </summary>
Public Class frmAdjustInventory

#Region "Declarations"
    ''' <summary>
    ''' Must be set before the form is shown: Adjust mode reads it during Load, and every mode uses
    ''' it on search and on OK.
    ''' </summary>
    Private mInventory As Inventory
    Private mDialogMode As Inventory.DialogMode
    ''' <summary>
    ''' SelectedKeyIndex and SelectedBatchId are only passed through to EditReceivable in edit mode;
    ''' the form neither reads nor changes them otherwise.
    ''' </summary>
    Private mSelectedKeyIndex As Integer
    Private mSelectedBatchId As Integer
    Private mSelectedUPCCode As String = String.Empty
    Private mSelectedDescription As String = String.Empty
    ''' <summary>
    ''' Set by the caller for edit mode and overwritten from the quantity box on OK, so after OK it
    ''' holds the entered quantity in every mode.
    ''' </summary>
    Private mSelectedTotalQuantity As Double
    Private mSelectedPrice As Double
    ''' <summary>
    ''' Defaults to today, so the date picker starts on the current day unless the caller sets
    ''' another date.
    ''' </summary>
    Private mSelectedDateRecieved As Date = System.DateTime.Today
    ''' <summary>
    ''' Reused on every OK attempt; Verify clears it first so rules from an earlier attempt do not
    ''' carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager
#End Region

#Region "Public Properties"
    Public Property Inventory() As Inventory
        Get
            Return mInventory
        End Get
        Set(ByVal Value As Inventory)
            mInventory = Value
        End Set
    End Property

    ''' <summary>
    ''' Receive adds a new batch, Adjust takes a quantity out of the oldest batches of a UPC and
    ''' Edit (eEditByBatchReceivables) changes the batch given by the Selected values.
    ''' </summary>
    Public Property DialogMode() As Inventory.DialogMode
        Get
            Return mDialogMode
        End Get
        Set(ByVal Value As Inventory.DialogMode)
            mDialogMode = Value
        End Set
    End Property

    Public Property SelectedKeyIndex() As Integer
        Get
            Return mSelectedKeyIndex
        End Get
        Set(ByVal Value As Integer)
            mSelectedKeyIndex = Value
        End Set
    End Property

    Public Property SelectedBatchId() As Integer
        Get
            Return mSelectedBatchId
        End Get
        Set(ByVal Value As Integer)
            mSelectedBatchId = Value
        End Set
    End Property

    Public Property SelectedUPCCode() As String
        Get
            Return mSelectedUPCCode
        End Get
        Set(ByVal Value As String)
            mSelectedUPCCode = Value
        End Set
    End Property

    Public Property SelectedDescription() As String
        Get
            Return mSelectedDescription
        End Get
        Set(ByVal Value As String)
            mSelectedDescription = Value
        End Set
    End Property

    Public Property SelectedTotalQuantity() As Double
        Get
            Return mSelectedTotalQuantity
        End Get
        Set(ByVal Value As Double)
            mSelectedTotalQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' The total price of the batch, not the price of one unit.
    ''' </summary>
    Public Property SelectedPrice() As Double
        Get
            Return mSelectedPrice
        End Get
        Set(ByVal Value As Double)
            mSelectedPrice = Value
        End Set
    End Property

    Public Property SelectedDateRecieved() As Date
        Get
            Return mSelectedDateRecieved
        End Get
        Set(ByVal Value As Date)
            mSelectedDateRecieved = Value
        End Set
    End Property
#End Region

#Region "User Defined Functions"
    Private Sub InitializeInterface()
        ' Any mode other than Receive or Adjust is handled as an edit, which disables the UPC
        ' search so the batch keeps its UPC.
        Select Case mDialogMode
            Case Inventory.DialogMode.Receive
                Me.Text = "Receive Inventory"
                lblDate.Text = "Date Received:"
            Case Inventory.DialogMode.Adjust
                Me.Text = "Adjust Inventory"
                lblDate.Text = "Adjustment Date:"
                ' Adjustments take stock out, so only the removal types are offered.
                Dim dv As New DataView(mInventory.Dataset.TransactionTypes)
                ' Each removal type id is wrapped in quotes in the IN list, so TransactionTypeID
                ' is compared against text literals.
                dv.RowFilter = "TransactionTypeID IN ('" & mInventory.AsSpoilage & "', '" & mInventory.AsDamaged & "', '" & mInventory.AsLost & "', '" & _
                    mInventory.AsStolen & "', '" & mInventory.AsDemo & "', '" & mInventory.AsTransferOut & "')"
                dv.Sort = "TransactionTypeID asc"
                cboAdjustmentType.DisplayMember = "TransactionType"
                cboAdjustmentType.ValueMember = "TransactionTypeID"
                cboAdjustmentType.DataSource = dv
            Case Else
                Me.Text = "Edit Receivable"
                lblDate.Text = "Date Received:"
                btnSearch.Enabled = False
        End Select

        ' The adjustment type is asked only when adjusting, the price only when receiving or
        ' editing.
        lblAdjustmentType.Visible = (mDialogMode = Inventory.DialogMode.Adjust)
        cboAdjustmentType.Visible = (mDialogMode = Inventory.DialogMode.Adjust)
        lblPrice.Visible = (mDialogMode <> Inventory.DialogMode.Adjust)
        txtPrice.Visible = (mDialogMode <> Inventory.DialogMode.Adjust)

        txtUPC.Text = mSelectedUPCCode
        lblDescriptionValue.Text = mSelectedDescription
        dtpDate.Value = mSelectedDateRecieved
        ' Only an edit preloads quantity and price; receiving and adjusting start with those boxes
        ' empty. The price shows two decimals, e.g. 12.5 appears as "12.50".
        If mDialogMode <> Inventory.DialogMode.Receive AndAlso mDialogMode <> Inventory.DialogMode.Adjust Then
            txtQuantity.Text = CStr(mSelectedTotalQuantity)
            txtPrice.Text = Format(mSelectedPrice, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Receive searches the UPCs that may be stocked, Adjust the UPCs in this location's inventory.
    ''' </summary>
    Private Sub SearchUPC()
        ' The search form gets the same Inventory and location, so its list is drawn from this
        ' location's data.
        Dim frmSearch As New frmUpcPluSearch
        frmSearch.Inventory = mInventory
        frmSearch.LocationID = mInventory.LocationID
        If mDialogMode = Inventory.DialogMode.Receive Then
            frmSearch.DialogMode = Inventory.DialogMode.AddCVBUPC
        Else
            frmSearch.DialogMode = Inventory.DialogMode.CVBInventoryAdjustment
        End If
        ' A cancelled search leaves the current UPC and description unchanged.
        If frmSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
            mSelectedUPCCode = frmSearch.SelectedUPCCode
            mSelectedDescription = frmSearch.SelectedDescription
            txtUPC.Text = mSelectedUPCCode
            lblDescriptionValue.Text = mSelectedDescription
        End If
    End Sub

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' The rule checks the field set by the search or the caller, not txtUPC.Text, so typing
        ' into the box alone does not satisfy it.
        If mSelectedUPCCode Is Nothing OrElse mSelectedUPCCode.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A UPC / PLU code is required.", "", txtUPC.Tag)
        End If
        ' IsNumeric is tested first so CDbl only sees numeric text; "0" or "-3" then fail the
        ' second test.
        If Not IsNumeric(txtQuantity.Text) OrElse CDbl(txtQuantity.Text) <= 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The quantity must be a number greater than zero.", "", txtQuantity.Tag)
        End If
        If mDialogMode = Inventory.DialogMode.Adjust Then
            ' The stock check runs only when no rule has failed yet, which also means the quantity
            ' text is numeric before CDbl; asking to remove 5 when the location holds 3 adds this
            ' error.
            If cboAdjustmentType.SelectedValue Is Nothing Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "An adjustment type is required.", "", cboAdjustmentType.Tag)
            ElseIf mBrokenRules.Count = 0 AndAlso CDbl(txtQuantity.Text) > mInventory.GetAvailableUPCQuantityByLocation(mSelectedUPCCode, mInventory.LocationID) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The quantity is more than this location has in inventory.", "", txtQuantity.Tag)
            End If
        ElseIf Not IsNumeric(txtPrice.Text) OrElse CDbl(txtPrice.Text) < 0 Then
            ' Receive and edit modes require a price; zero is accepted.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The price must be a number of zero or more.", "", txtPrice.Tag)
        End If

        ' All failures are gathered before the throw, so the user sees every broken rule at once;
        ' the exception stops btnOK_Click before SaveChanges.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    Private Sub SaveChanges()
        mSelectedTotalQuantity = CDbl(txtQuantity.Text)
        ' Only the date part is kept, dropping any time of day the picker holds.
        mSelectedDateRecieved = dtpDate.Value.Date

        Select Case mDialogMode
            Case Inventory.DialogMode.Receive
                mSelectedPrice = CDbl(txtPrice.Text)
                mInventory.ReceiveInventory(mSelectedUPCCode, mSelectedDateRecieved, mSelectedTotalQuantity, mSelectedPrice)
            Case Inventory.DialogMode.Adjust
                ' Adjust takes no typed price; the value returned by AdjustInventory becomes the
                ' SelectedPrice the caller reads.
                mSelectedPrice = mInventory.AdjustInventory(mSelectedUPCCode, CStr(cboAdjustmentType.SelectedValue), mSelectedDateRecieved, mSelectedTotalQuantity)
            Case Else
                mSelectedPrice = CDbl(txtPrice.Text)
                ' The key index and batch id from the caller tell Inventory which existing batch
                ' to change.
                mInventory.EditReceivable(mSelectedKeyIndex, mSelectedBatchId, mSelectedUPCCode, mSelectedDateRecieved, mSelectedTotalQuantity, mSelectedPrice)
        End Select
    End Sub
#End Region

#Region " Form Event Procedures "
    Private Sub frmAdjustInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)

            InitializeInterface()

        Catch ex As Exception
            ' A load error is reported but the form stays open.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            SearchUPC()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()
            SaveChanges()
            ' Setting DialogResult closes the modal dialog; it is reached only when Verify and
            ' SaveChanges both succeed, so any failure leaves the form open for correction.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
