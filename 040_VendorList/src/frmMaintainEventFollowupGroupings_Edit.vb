' Implements a modal dialog for choosing which events and follow-ups belong to one sub-tab, using
' two list boxes for available and chosen entries. Initialize loads both lists from the vendor
' service agent, keeps working copies in TempAvailableData and TempSelectedData, and then blocks
' in ShowDialog. Add and Remove move rows between the two copies and rebind both lists through
' BindGridView. OK deletes every saved entry for the tab and then saves each row in the selected
' list. Mode can be set before Initialize; its setter and the Load handler both apply it through
' AccessControl.
Imports WIC.Business
Imports DRALENIA.BPDS
Imports WIC.Windows.Common

Public Class frmMaintainEventFollowupGroupings_Edit

    Public Sub New(ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        Me.Icon = icon

    End Sub

#Region "Declarations "

    ''' <summary>
    ''' Read only through the Mode property; AccessControl and the OK, Add and Remove handlers
    ''' branch on it.
    ''' </summary>
    Private mMode As FormModeTypeEnum
    ''' <summary>
    ''' Working copies that Add and Remove edit; the rows they hold become the list contents after
    ''' each BindGridView call.
    ''' </summary>
    Dim TempAvailableData As DataTable = New DataTable
    Dim TempSelectedData As DataTable = New DataTable
    ''' <summary>
    ''' Never shown; its Text holds the tab id set by Initialize, and OK treats an empty Text as "no
    ''' tab loaded" and does nothing.
    ''' </summary>
    Dim hdnField As New Label
#End Region

#Region "Properties"


    Public Property Mode() As FormModeTypeEnum
        Get
            Mode = mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            ' Stores the value first, because AccessControl reads mMode rather than the argument.
            mMode = Value
            AccessControl()
        End Set
    End Property


#End Region

#Region "Public Methods "

    Public Sub Initialize(ByVal TabId As Integer, ByVal Name As String)

        Me.Text = "Edit Event/Followup Groupings - " + Name.ToString

        ' The integer is stored as text and read back with CInt by the service calls and by OK.
        hdnField.Text = TabId
        'Load the Available List

        Dim Ds As New DataSet
        ' The bound list shows this table, while the edits go to the copy made next, so the list
        ' only follows the copy after the first BindGridView call.
        Ds = WIC.ServiceAgents.Instance.VendorServicesAgent.GetAllEventsFollowups(CInt(hdnField.Text))
        lstAvailable.DataSource = Ds.Tables(0)
        TempAvailableData = Ds.Tables(0).Copy


        'Load the Selected List


        Dim Ds1 As New DataSet
        Ds1 = WIC.ServiceAgents.Instance.VendorServicesAgent.GetSubTabEventsFollowups(CInt(hdnField.Text))
        lstSelected.DataSource = Ds1.Tables(0)
        TempSelectedData = Ds1.Tables(0).Copy

        ' Column names match the "Externalid" and "Description" lookups in the handlers, since
        ' DataRow column lookups ignore case.
        lstAvailable.ValueMember = "EXTERNALID"
        lstAvailable.DisplayMember = "DESCRIPTION"
        lstSelected.ValueMember = "EXTERNALID"
        lstSelected.DisplayMember = "DESCRIPTION"

        ' These checks only enable the buttons; when a list is empty its button keeps its designer
        ' state.
        If lstSelected.Items.Count > 0 Then
            btnRemove.Enabled = True
        End If

        If lstAvailable.Items.Count > 0 Then
            btnAdd.Enabled = True
        End If

        ' Blocks until the dialog closes, so the caller gets control back only after OK or Close.
        Me.ShowDialog()

    End Sub


#End Region

#Region " Private methods"

#Region "BindGridView"
    Private Sub BindGridView()

        ' Clearing DataSource first makes each list rebind to the working table even when that
        ' table is already its source; the display and value members are then set again.
        lstAvailable.DataSource = Nothing
        lstSelected.DataSource = Nothing
        lstAvailable.DataSource = TempAvailableData
        lstSelected.DataSource = TempSelectedData

        lstAvailable.ValueMember = "EXTERNALID"
        lstAvailable.DisplayMember = "DESCRIPTION"
        lstSelected.ValueMember = "EXTERNALID"
        lstSelected.DisplayMember = "DESCRIPTION"

        ' Button state follows item counts here, while the list Click handlers base it on the
        ' current selection.
        If lstAvailable.Items.Count > 0 Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = False
        End If

        If lstSelected.Items.Count > 0 Then
            btnRemove.Enabled = True
        Else
            btnRemove.Enabled = False
        End If
    End Sub
#End Region

#Region " Private Methods"
    ''' <summary>
    ''' Rules collected by Validation and passed in the FormVerificationException it throws.
    ''' </summary>
    Private BrokenRules As New Rules
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Supplies the format string that Add and Remove fill with "manage" and "event and follow-up
    ''' groupings" in DeleteOnly mode.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager

#End Region

#Region "Validation "
    Private Sub Validation()
        Dim mResourceManagerAlert As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        BrokenRules.Clear()
        ' Rules and halo are reset first so that each call reports only the current check.
        ClearHalo()

        Try

            If lstSelected.Items.Count > 0 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, "At least one Event/Follow-up must be selected", "", "lstSelected")
            End If

        Catch ex As Exception
            ' An unexpected error is recorded as a rule, so the Finally block reports it the same
            ' way as a failed check.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            mResourceManagerAlert = Nothing
            ' Throwing from Finally sends every collected rule to the caller in one
            ' FormVerificationException.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(BrokenRules)
            Else
                BrokenRules = Nothing
            End If
        End Try
    End Sub
#End Region

#End Region


    Private Sub EnableDisableButtons(ByVal enable As Boolean, ByVal button As String)

        Dim mresourcemanagerAlert As New WIC.Common.ResourceManager
        Try
            ' The match is exact, so any string other than "Add" or "Remove" changes nothing.
            Select Case button
                Case "Add"
                    If CBool(enable) Then
                        btnAdd.Enabled = True
                        btnAdd.Image = CType(mresourcemanagerAlert.GetImage(97D), System.Drawing.Image)
                    Else
                        btnAdd.Enabled = False
                        btnAdd.Image = CType(mresourcemanagerAlert.GetImage(101D), System.Drawing.Image)
                    End If
                Case "Remove"
                    If CBool(enable) Then
                        btnRemove.Enabled = True
                        btnRemove.Image = CType(mresourcemanagerAlert.GetImage(98D), System.Drawing.Image)
                    Else
                        btnRemove.Enabled = False
                        btnRemove.Image = CType(mresourcemanagerAlert.GetImage(102D), System.Drawing.Image)
                    End If
            End Select
            Exit Sub
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub




#Region "Load Form"

    Private Sub frmArrangeGroupings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Default
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "26100")

        AccessControl()
        Dim resourceManager As New WIC.Common.ResourceManager
        btnAdd.Image = CType(resourceManager.GetImage(97D), System.Drawing.Image)
        btnRemove.Image = CType(resourceManager.GetImage(98D), System.Drawing.Image)
    End Sub

#Region "AccessControl"
    Private Sub AccessControl()
        ' In DeleteOnly the OK button is hidden and Cancel is relabelled "OK" and becomes the
        ' accept button, so the dialog can only be closed; every other mode shows OK and makes it
        ' the accept button.
        Select Case mMode
            Case FormModeTypeEnum.DeleteOnly
                btnOK.Visible = False
                btnCancel.Text = "OK"
                Me.AcceptButton = btnCancel

            Case Else
                btnOK.Visible = True
                btnCancel.Text = "Cancel"
                Me.AcceptButton = btnOK
        End Select
    End Sub
#End Region
#End Region

#Region " OK "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Mode = FormModeTypeEnum.DeleteOnly Then
            Exit Sub
        End If
            Me.Cursor = Cursors.WaitCursor
            Dim description As String
            Dim externalid As Integer
            Try

                ' Saving replaces the whole set: all saved entries for the tab are deleted, then
                ' each row in lstSelected is saved in list order. If a save fails partway, the
                ' deletion has already happened, the error goes to HandleException and the dialog
                ' stays open.
                If hdnField.Text.Trim <> String.Empty Then
                    'delete the subtab selected EventsFollowups
                    WIC.ServiceAgents.ServiceInstance.VendorServices.DeleteSubtabEventsFollowups(CInt(hdnField.Text))

                    'Adding the new set of SubtabEventsFollowups
                    Dim row As DataRowView
                    ' The items are DataRowView objects because the list is bound to a DataTable.
                    For Each row In lstSelected.Items

                        externalid = CInt(row("Externalid"))
                        description = (row("Description").ToString)
                        WIC.ServiceAgents.ServiceInstance.VendorServices.SaveSubtabEventsFollowups(CInt(hdnField.Text), CStr(externalid), description)

                    Next

                    ' Setting DialogResult closes the modal dialog and returns OK to the code that
                    ' called ShowDialog.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

                ' Jumps to Finally, which restores the cursor.
                Exit Try

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
     
    End Sub
#End Region
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If Mode = FormModeTypeEnum.DeleteOnly Then

                Dim message As String = String.Format(mResourceManager.GetString(5109D), "manage", "event and follow-up groupings")
                RaiseBusinessException(Rule.LevelTypeEnum.Error, message, "", "")

            End If
            If lstAvailable.SelectedIndex <> -1 Then
                ' Selected ids are collected first because removing rows during the second loop
                ' changes the list's selection.
                Dim SelectedAvailableData As ArrayList = New ArrayList()
                Dim ItemValue As String
                Dim ItemText As String
                For i As Integer = 0 To lstAvailable.SelectedItems.Count - 1
                    Dim datarowselected As DataRowView = CType(lstAvailable.SelectedItems(i), DataRowView)
                    ItemValue = datarowselected("Externalid").ToString()
                    ItemText = datarowselected("Description").ToString()
                    SelectedAvailableData.Add(ItemValue)
                Next

                ' The loop runs from the last index down, so lower indices stay valid when the
                ' bound table loses rows. For example, with the list [3, 5, 9] and ids 5 and 9
                ' selected, i=2 moves 9, i=1 moves 5 and i=0 keeps 3. The selected table gets 9
                ' and then 5 added at its end.
                For i As Integer = lstAvailable.Items.Count - 1 To 0 Step -1

                    Dim datarow As DataRowView = CType(lstAvailable.Items(i), DataRowView)
                    ItemValue = datarow("Externalid").ToString()
                    ItemText = datarow("Description").ToString()
                    If ((SelectedAvailableData IsNot Nothing) And SelectedAvailableData.Count > 0) Then
                        If SelectedAvailableData.Contains(ItemValue) Then

                            Dim TempRowView() As DataRow
                            Dim newrow As DataRow
                            ' The filter quotes the id text; the row found must have the id in
                            ' column 0, and new rows take the id in column 0 and the description
                            ' in column 1.
                            TempRowView = TempAvailableData.Select("EXTERNALID = '" + ItemValue + "'")
                            If (TempRowView(0).Item(0).ToString() = ItemValue) Then
                                newrow = TempSelectedData.NewRow()
                                newrow(0) = ItemValue
                                newrow(1) = ItemText
                                TempSelectedData.Rows.Add(newrow)
                                TempAvailableData.Rows.Remove(TempRowView(0))
                                ' Clears only the local result array; the moved row has already
                                ' been removed from the available table.
                                Array.Clear(TempRowView, 0, 1)
                            End If

                        End If
                    End If
                Next
            End If
            ' Runs whether or not anything was moved, so the lists and button states are always
            ' refreshed.
            BindGridView()
            Exit Sub
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            If Mode = FormModeTypeEnum.DeleteOnly Then
                Dim message As String = String.Format(mResourceManager.GetString(5109D), "manage", "event and follow-up groupings")
                RaiseBusinessException(Rule.LevelTypeEnum.Error, message, "", "")

            End If
            ' Mirrors btnAdd_Click with the tables reversed: chosen rows go back to the end of
            ' TempAvailableData.
            If lstSelected.SelectedIndex <> -1 Then
                Dim SelectedAvailableData As ArrayList = New ArrayList()
                Dim ItemValue As String
                Dim ItemText As String
                For i As Integer = 0 To lstSelected.SelectedItems.Count - 1
                    Dim datarowselected As DataRowView = CType(lstSelected.SelectedItems(i), DataRowView)
                    ItemValue = datarowselected("Externalid").ToString()
                    ItemText = datarowselected("Description").ToString()
                    SelectedAvailableData.Add(ItemValue)

                Next

                ' Walks backwards for the same reason as in btnAdd_Click, because rows leave
                ' TempSelectedData during the loop.
                For i As Integer = lstSelected.Items.Count - 1 To 0 Step -1

                    Dim datarow As DataRowView = CType(lstSelected.Items(i), DataRowView)
                    ItemValue = datarow("Externalid").ToString()
                    ItemText = datarow("Description").ToString()

                    If ((SelectedAvailableData IsNot Nothing) And SelectedAvailableData.Count > 0) Then
                        If SelectedAvailableData.Contains(ItemValue) Then
                            Dim TempRowView() As DataRow
                            Dim newrow As DataRow
                            TempRowView = TempSelectedData.Select("EXTERNALID = '" + ItemValue + "'")
                            If (TempRowView(0).Item(0).ToString() = ItemValue) Then
                                newrow = TempAvailableData.NewRow()
                                newrow(0) = ItemValue
                                newrow(1) = ItemText
                                TempAvailableData.Rows.Add(newrow)
                                TempSelectedData.Rows.Remove(TempRowView(0))
                                Array.Clear(TempRowView, 0, 1)
                            End If
                        End If
                    End If
                Next
            End If
            BindGridView()
            Exit Sub
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Cancel"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without saving; the working tables are discarded with the form.
        Me.Close()
    End Sub
#End Region

#Region " Enter Key Press "
    Private Sub frmArrangeGroupings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Asc gives the character code, and CDbl turns the constant "13" into the carriage-return
        ' code that Enter produces.
        Select Case Asc(e.KeyChar)
            Case CDbl(EnterKey)
                btnOK_Click(sender, e)
        End Select
    End Sub
#End Region

#Region " Enter Key Down "
    Private Sub lstSelected_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSelected.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The OK handler does not use its arguments, so passing Nothing is harmless.
            btnOK_Click(Nothing, Nothing)
        End If

    End Sub

#End Region

    Private Sub lstAvailable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAvailable.Click
        ' Add is enabled only while at least one available item is selected.
        If lstAvailable.SelectedItems.Count > 0 Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = False
        End If
    End Sub

    Private Sub lstSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelected.Click
        ' Remove follows the same rule, based on the selection in the chosen list.
        If lstSelected.SelectedItems.Count > 0 Then
            btnRemove.Enabled = True
        Else
            btnRemove.Enabled = False
        End If
    End Sub
End Class
