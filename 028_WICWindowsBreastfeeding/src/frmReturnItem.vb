' A dialog that records the return of one issued inventory item. The caller must set
' InventoryIssuedListItem before the form loads, because Load fills the read-only labels from it.
' Choosing reason value 1 enables the free-text reason, and checking the manufacturer box enables
' the manufacturer date. OK, or Enter, runs Verify, and the entered values are written to the item
' and sent to the inventory service agent only if no rule fails; every error along the way goes to
' HandleException.
Imports WIC.Inventory
Imports DRALENIA.BPDS

Partial Public Class frmReturnItem

#Region "Declarations"
    Private Const FormTitle As String = "Confirm Returned Item"
    ''' <summary>
    ''' Compared with the character code of a pressed key, so Enter, which produces character 13,
    ''' triggers OK.
    ''' </summary>
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Both the source of the displayed labels and the target that btnOk_Click writes to; if it is
    ''' Nothing, Initialize fails during Load.
    ''' </summary>
    Private mInventoryIssuedListItem As InventoryIssuedListItem
    ''' <summary>
    ''' Reused by every Verify call and cleared at its start, so failures from an earlier OK press
    ''' do not pile up.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager

#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Properties"
    Public Property InventoryIssuedListItem() As InventoryIssuedListItem
        Get
            Return mInventoryIssuedListItem
        End Get
        Set(ByVal Value As InventoryIssuedListItem)
            mInventoryIssuedListItem = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub Initialize()
        Me.Text = FormTitle
        lblDateIssuedVal.ForeColor = System.Drawing.SystemColors.Highlight
        lblDescriptionVal.ForeColor = System.Drawing.SystemColors.Highlight
        lblIdVal.ForeColor = System.Drawing.SystemColors.Highlight
        uccReturnedDate.Value = System.DateTime.Today
        Me.lblDateIssuedVal.Text = Me.InventoryIssuedListItem.IssuedDate
        Me.lblDescriptionVal.Text = Me.InventoryIssuedListItem.ProductName
        Me.lblIdVal.Text = Me.InventoryIssuedListItem.SerialNumber
        uccReturnedDate.Value = Date.Today
        ' Both dependent inputs start disabled; the reason combo and the manufacturer checkbox
        ' handlers enable them.
        rtbReasonReturned.Enabled = False
        uccDateRtnToMfr.Enabled = False
        LoadReturnReason()
    End Sub

    Private Sub LoadReturnReason()
        ' Binding the list and resetting the index both raise SelectedIndexChanged, so the handler
        ' is detached until the combo is settled.
        RemoveHandler Me.cboReturnReason.SelectedIndexChanged, AddressOf cboReturnReason_SelectedIndexChanged

        Dim oDictionaryListItems As New LocalCache.DictionaryListItems
        oDictionaryListItems = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ReasonReturned, False, False)
        With Me.cboReturnReason
            .BindingContext = New BindingContext()
            .DataSource = oDictionaryListItems
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With

        ' No reason is preselected, so Verify reports a missing reason unless the user picks one.
        Me.cboReturnReason.SelectedIndex = -1

        AddHandler Me.cboReturnReason.SelectedIndexChanged, AddressOf cboReturnReason_SelectedIndexChanged

    End Sub

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        If uccReturnedDate.Value Is System.DBNull.Value Then
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(Rule.LevelTypeEnum.HardError, _
                            mResourceManager.GetString(10235D), _
                            "", CType(uccReturnedDate.Tag, String)))

        End If

        If cboReturnReason.SelectedIndex = -1 Then
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(Rule.LevelTypeEnum.HardError, _
                            mResourceManager.GetString(10236D), _
                            "", CType(cboReturnReason.Tag, String)))
        End If

        ' Reason value 1 needs explanatory text; text of only spaces counts as empty once trimmed.
        If cboReturnReason.SelectedValue = 1 And CType(rtbReasonReturned.Text.Trim.Length = 0, Boolean) Then
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(Rule.LevelTypeEnum.HardError, _
                            mResourceManager.GetString(10237D), _
                            "", CType(rtbReasonReturned.Tag, String)))
        End If

        ' The manufacturer date is required only when the item is also going back to the
        ' manufacturer.
        If chkRetnItmToMfr.Checked And _
                         uccDateRtnToMfr.Value Is System.DBNull.Value Then
            mBrokenRules.Add(New DRALENIA.BPDS.Rule(Rule.LevelTypeEnum.HardError, _
                            "An entry is required for date returned", _
                            "", CType(uccDateRtnToMfr.Tag, String)))
        End If

        ' All rules are checked before throwing, so one exception carries every problem to the
        ' caller's handler at once.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

#Region "Events"
    Private Sub frmReturnItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Initialize()
        Catch oErrorException As Exception
            HandleException(oErrorException, Me.Text)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Verify throws before any property of the item is assigned, so a failed check leaves
            ' the item unchanged.
            Verify()

            InventoryIssuedListItem.ReturnedDate = CType(uccReturnedDate.Value, Date)

            InventoryIssuedListItem.ReturnReasonCode = Me.cboReturnReason.SelectedValue
            InventoryIssuedListItem.Notes = Me.rtbReasonReturned.Text

            ' When unchecked, the manufacturer date property is not assigned and keeps whatever
            ' value it already had.
            If chkRetnItmToMfr.Checked Then
                InventoryIssuedListItem.DateReturnedToManufacturer = CType(uccDateRtnToMfr.Value, Date)
            End If

            ' The checkbox state is passed along with the item, so the service learns whether a
            ' manufacturer return was made.
            ServiceAgents.Instance.InventoryServicesAgent.ReturnItem(InventoryIssuedListItem, chkRetnItmToMfr.Checked)
            Me.DialogResult = DialogResult.OK

        Catch oErrorException As Exception
            HandleException(oErrorException, Me.Text)
        Finally
            ' Runs whether the save succeeds or fails, so the wait cursor never stays on after an
            ' error.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub chkRetnItmToMfr_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRetnItmToMfr.CheckedChanged
        Try
            If Me.chkRetnItmToMfr.Checked Then
                uccDateRtnToMfr.Enabled = True
            Else
                uccDateRtnToMfr.Enabled = False
            End If
        Catch oErrorException As Exception
            HandleException(oErrorException, Me.Text)
        End Try
    End Sub

    Private Sub cboReturnReason_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReturnReason.SelectedIndexChanged
        Try
            ' Only the reason whose value is 1 allows typing a reason; any other choice, including
            ' no selection, disables the box again.
            If Me.cboReturnReason.SelectedValue = "1" Then
                Me.rtbReasonReturned.Enabled = True
            Else
                Me.rtbReasonReturned.Enabled = False
            End If

        Catch oErrorException As Exception
            HandleException(oErrorException, Me.Text)
        End Try
    End Sub

    Private Sub frmReturnItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Asc(e.KeyChar) = CType(frmReturnItem.EnterKey, Double) Then
            ' Reuses the OK handler, so Enter goes through the same verification and save path as
            ' a click.
            btnOk_Click(sender, e)
        End If
    End Sub

#End Region


End Class
