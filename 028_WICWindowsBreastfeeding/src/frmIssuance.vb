' Lets staff build a list of breastfeeding items to issue to one person, then saves the whole list
' in one service call. The caller sets FullName, Mode, StateWicId and the other properties before
' showing the form. Load puts the name in the title and, in NOWIC mode, asks for a counselor
' first. Add, Edit and Delete open item dialogs and change the shared in-memory list, after which
' RefreshDataGrid rebinds the grid and sets the buttons. OK validates, collects a signature when
' any item is tracked, stamps the issue date on every item and sends the list to the inventory
' service; any items it returns are reported as not issued for lack of stock.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Enumerations

Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Windows.Common
Imports WIC.Shared.Security.ApplicationManager
Imports WIC.ServiceAgents.Instance
Imports WIC.Inventory
Imports WIC.Security
Imports Infragistics.Win.UltraWinSchedule

Public Class frmIssuance
#Region " Windows Form Designer generated code "

#End Region

#Region " Constants "

    Private Const FormTitle As String = "Issue Breastfeeding Items to [Name]"
    Private Const ItemColumn As String = "ProductName"
    Private Const ItemColumnHeaderText As String = "Item"
    Private Const ItemColumnWidth As Integer = 450

    Private Const QuantityColumn As String = "Quantity"
    Private Const QuantityColumnHeaderText As String = "Quantity"
    Private Const QuantityColumnWidth As Integer = 80

    Private Const IDColumn As String = "SerialNumber"
    Private Const IDColumnHeaderText As String = "ID"
    Private Const IDColumnWidth As Integer = 80

    ''' <summary>
    ''' Written into the ID column for items that are not tracked, so they show no serial number.
    ''' </summary>
    Private Const NotApplicable As String = "N/A"

    Private Const BreastFeedingPumps As String = "P"

    ''' <summary>
    ''' Compared with the Asc code of the typed character; Enter produces carriage return, code 13.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Fields "

    Dim mFullName As String
    Dim mMode As IssuanceTypeEnum
    Dim mStateWicId As String
    Dim mBFCounselorId As String
    ''' <summary>
    ''' Stays zero until a signature is captured; OK treats a positive value as signed and passes it
    ''' to the save.
    ''' </summary>
    Dim mInventoryIssuedESignId As Integer
    ''' <summary>
    ''' Working list bound to the grid and changed by the item dialogs; OK replaces it with whatever
    ''' the save returns.
    ''' </summary>
    Dim mInventoryIssuedListItems As New InventoryIssuedListItems
    Dim mResourceManager As New ResourceManager
    Dim mUtils As WIC.Common.Utilities

    ''' <summary>
    ''' Shared by Verify and OK, so Verify empties it before each check.
    ''' </summary>
    Dim mBrokenRules As New Rules
    Private mNonWicWomanId As Integer

#End Region

#Region " Methods "

    ''' <summary>
    ''' Defaults the issue date to today and disables Edit and Delete while the list is empty. In
    ''' NOWIC mode a counselor must be chosen; cancelling that dialog closes this form from within
    ''' Load.
    ''' </summary>
    Private Sub Initialise()
        uccIssuedDate.Value = Date.Today

        btnEditItem.Enabled = False
        btnDeleteItem.Enabled = False

        If Mode = IssuanceTypeEnum.NOWIC Then
            Dim frmSelectCounselor As New frmSelectCounselor

            If frmSelectCounselor.ShowDialog() = DialogResult.OK Then
                ' The counselor ID is kept as a string for the save call, and the counselor's name
                ' is appended to the title.
                BFCounselorId = CStr(frmSelectCounselor.BFCounselorId)
                Me.Text = Me.Text + " " + frmSelectCounselor.CounselorName
            Else
                Me.Close()
            End If
            frmSelectCounselor.Dispose()
        End If
    End Sub

    Private Sub SetDataGridTableStyle()
        Dim tableStyle As New DataGridTableStyle
        tableStyle.RowHeadersVisible = False
        ' Matches the type name of the bound list, which the DataGrid needs in order to apply this
        ' style to it.
        tableStyle.MappingName = "InventoryIssuedListItems"

        GuiUtils.AddColumnToTableStyle(tableStyle, QuantityColumn, QuantityColumnHeaderText, 80, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ItemColumn, ItemColumnHeaderText, ItemColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, IDColumn, IDColumnHeaderText, IDColumnWidth, "", HorizontalAlignment.Left, False)
        dgIssuanceHistory.TableStyles.Add(tableStyle)

        dgIssuanceHistory.AllowSorting = True
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the list and enables Edit and Delete only when the list has rows,
    ''' selecting the first row so the edit and delete handlers have a current row.
    ''' </summary>
    Private Sub RefreshDataGrid()
        If Not mInventoryIssuedListItems Is Nothing Then
            Dim adminItem As InventoryIssuedListItem
            For Each adminItem In mInventoryIssuedListItems
                ' Untracked items get N/A as their serial number before binding, so the ID column
                ' shows it.
                If Not adminItem.IsTracked Then
                    adminItem.SerialNumber = NotApplicable
                End If
            Next

            ' Clearing the source first makes the grid rebind to the same list object and pick up
            ' added, edited or removed rows.
            dgIssuanceHistory.DataSource = Nothing
            dgIssuanceHistory.DataSource = mInventoryIssuedListItems
            dgIssuanceHistory.Refresh()

            If mInventoryIssuedListItems.Count > 0 Then
                dgIssuanceHistory.Select(0)

                btnEditItem.Enabled = True
                btnDeleteItem.Enabled = True
            Else
                btnEditItem.Enabled = False
                btnDeleteItem.Enabled = False
            End If
        End If
    End Sub

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' An empty calendar holds DBNull, so that is tested before the date comparison; today
        ' passes, any later date fails.
        If uccIssuedDate.Value Is System.DBNull.Value Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10222), "", uccIssuedDate.Tag))
        ElseIf uccIssuedDate.Value > Date.Today Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Broken, "Date must not be greater than today", "", uccIssuedDate.Tag))
        End If

        If mInventoryIssuedListItems.Count = 0 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10223), "", dgIssuanceHistory.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            ' Throwing stops btnOK_Click before any signature or save, and its Catch passes the
            ' exception to HandleException.
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    Private Function HasTrackableItemInList() As Boolean
        'build a series of criteria to filter out the trackable items
        Dim brokenCriteria As New DRALENIA.BPDS.DataAccess.Filters
        ' A single filter, IsTracked equal to True; Contains then answers whether any list item
        ' matches it.
        brokenCriteria.Add(New DRALENIA.BPDS.DataAccess.Filter("IsTracked", DRALENIA.BPDS.DataAccess.OperatorType.Equal, True), DRALENIA.BPDS.DataAccess.ComparerType.And)

        Return Me.mInventoryIssuedListItems.Contains(brokenCriteria)
    End Function

#End Region

#Region " Event Handlers "

    Private Sub frmIssuance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is found relative to the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        HelpProvider1.SetHelpKeyword(Me, "Clinic\Issue_Breastfeeding_Items_SCREEN.htm")

        Try
            ' Replaces the [Name] placeholder so the title carries the participant's full name.
            Me.Text = FormTitle.Replace("[Name]", Me.FullName)
            Initialise()
            SetDataGridTableStyle()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        Me.Cursor = Cursors.WaitCursor


        Try
            ' Adding needs Write access to the issue feature; without it a message is built from
            ' resource 5001 with #MSG# replaced.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.ISSUE_BFITEMS_VALUE) Then
                Dim frmItem As New frmItem
                frmItem.Mode = WIC.Windows.Common.FormModeTypeEnum.Add

                If frmItem.ShowDialog(Me) = DialogResult.OK Then
                    mInventoryIssuedListItems.Add(frmItem.InventoryIssuedListItem)
                    RefreshDataGrid()

                    If mInventoryIssuedListItems.Count > 0 Then
                        btnEditItem.Enabled = True
                        btnDeleteItem.Enabled = True
                    End If

                End If

                frmItem.Dispose()
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5065)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmItem As frmItem

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.ISSUE_BFITEMS_VALUE) Then
                frmItem = New frmItem
                frmItem.Mode = WIC.Windows.Common.FormModeTypeEnum.Edit

                ' The grid row number is used directly as the list index, which holds because the
                ' grid is bound straight to this list.
                If dgIssuanceHistory.CurrentCell.RowNumber >= 0 Then
                    frmItem.InventoryIssuedListItem = mInventoryIssuedListItems(dgIssuanceHistory.CurrentCell.RowNumber)

                    If frmItem.ShowDialog() = DialogResult.OK Then
                        mInventoryIssuedListItems(dgIssuanceHistory.CurrentCell.RowNumber) = frmItem.InventoryIssuedListItem

                        RefreshDataGrid()

                        If mInventoryIssuedListItems.Count > 0 Then
                            btnEditItem.Enabled = True
                            btnDeleteItem.Enabled = True
                        End If
                    End If

                    frmItem.Dispose()

                    ' After an edit the selection returns to the first row, as RefreshDataGrid
                    ' also does.
                    dgIssuanceHistory.Select(0)
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5064)), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteItem.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.ISSUE_BFITEMS_VALUE) Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(5067), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    If dgIssuanceHistory.CurrentCell.RowNumber >= 0 Then
                        mInventoryIssuedListItems.RemoveAt(dgIssuanceHistory.CurrentCell.RowNumber)
                        RefreshDataGrid()
                    End If
                End If
            Else
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5066)), MsgBoxStyle.Exclamation, Me.Text)
            End If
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

            '-- get signature if the list has trackable items, show message if not signed. but user can submit without signature, in that case, is the respective items become untracked and become non wic item
            If HasTrackableItemInList() Then
                ' The signature dialog receives the participant's name and the whole item list.
                Dim frm As New frmCaptureSignature
                frm.ParticipantName = Me.FullName
                frm.Items = Me.mInventoryIssuedListItems
                If frm.ShowDialog = DialogResult.OK Then
                    mInventoryIssuedESignId = frm.ESignatureId
                    frm.Dispose()
                Else
                    frm.Dispose()
                    ' Without a signature the tracked product names are joined into one message,
                    ' e.g. tracked items Pump and Shield give "...items: Pump, Shield, ", which is
                    ' trimmed and finished with a full stop.
                    Dim voidItems As String = "A signature is required for the following items: "
                    Dim item As InventoryIssuedListItem
                    For Each item In mInventoryIssuedListItems
                        If item.IsTracked Then
                            voidItems += item.ProductName + ", "
                        End If
                    Next
                    'remove the trailing comma and space
                    voidItems = voidItems.Substring(0, voidItems.Length - 2)
                    voidItems += ". Please try again or delete these items from the list."
                    MessageBox.Show(voidItems)
                    ' Leaves the form open with its list unchanged; the Finally still resets the
                    ' cursor.
                    Exit Sub
                End If
            End If

            ' Saves when the list has tracked items and a signature ID was captured, or when it
            ' has no tracked items at all.
            If (HasTrackableItemInList() And mInventoryIssuedESignId > 0) Or (Not HasTrackableItemInList()) Then
                Dim item As InventoryIssuedListItem
                'For each inventoryissuedlistitem, set the date
                For Each item In mInventoryIssuedListItems
                    ' Every item gets the single date chosen on the form, which Verify has already
                    ' checked.
                    item.IssuedDate = uccIssuedDate.Value
                Next
                ' The signature ID is passed even when it is zero, which is its value when nothing
                ' needed signing.
                mInventoryIssuedListItems = InventoryServicesAgent.SaveIssuances(mInventoryIssuedListItems, mInventoryIssuedESignId, Mode, StateWicId, BFCounselorId, mNonWicWomanId, FullName, CurrentStaffMember.Location.LocationId)

                'rule update
                If mInventoryIssuedListItems.Count > 0 Then
                    ' Any items the save hands back are treated as not issued because stock was
                    ' too low.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Broken, ("The item(s) cannot be issued because the quantity available is insufficient. Please contact the state office."), "", "")
                End If


                If mBrokenRules.Count > 0 Then
                    ' The grid is rebound to the returned items, so only those left unissued
                    ' remain on screen.
                    RefreshDataGrid()
                    Throw New FormVerificationException(mBrokenRules)
                End If
            End If

            ' Setting the result closes the modal form and reports OK to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '---------------------------------------------------------------------------
    ' Adds handling of Enter key as submit Appointment.
    Private Sub frmIssuance_KeyPress(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter typed on the form runs the same path as clicking OK.
        If (Asc(e.KeyChar) = EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub
#End Region

#Region " Properties "

    Public Property FullName() As String
        Get
            Return mFullName
        End Get
        Set(ByVal value As String)
            mFullName = value
        End Set
    End Property

    ''' <summary>
    ''' Read in Initialise to decide on counselor selection and passed to the save, so it must be
    ''' set before the form loads.
    ''' </summary>
    Public Property Mode() As IssuanceTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal value As IssuanceTypeEnum)
            mMode = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property BFCounselorId() As String
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal value As String)
            mBFCounselorId = value
        End Set
    End Property

    Public Property InventoryIssuedESignId() As Integer
        Get
            Return mInventoryIssuedESignId
        End Get
        Set(ByVal value As Integer)
            mInventoryIssuedESignId = value
        End Set
    End Property

    ''' <summary>
    ''' Only used as an argument to the save call.
    ''' </summary>
    Public Property NonWicWomanId() As Integer
        Get
            Return Me.mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            Me.mNonWicWomanId = value
        End Set
    End Property

#End Region

End Class
