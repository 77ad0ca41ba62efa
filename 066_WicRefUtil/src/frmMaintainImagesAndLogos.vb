' Shows a grid of vendor images and logos that the user can list, view, add, edit, delete and
' activate or deactivate, depending on their permission for that feature. The constructor must set
' the form mode before loading data, because binding the grid raises DataBindingComplete, and that
' handler reads the mode to lock the Active check boxes and enable the buttons. Add, Edit and
' Details open a separate dialog and pass it the current values. After the user confirms, each
' change is saved through the vendor service agent first, and the result is then written into the
' bound VendorLogo table. AcceptChanges is called after each save so the local table holds no
' pending changes. The last folder used in a dialog is kept on this form and handed to the next
' dialog.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Data
Imports System.Runtime.InteropServices
Imports System.Text
Imports DRALENIA.BPDS.Rule
Imports Wic.Common
Imports Wic.Security
Imports Wic.Shared.Security
Imports Wic.ServiceAgents
Imports Wic.Windows.Common

#End Region

Public Class frmMaintainImagesAndLogos

#Region " Private Classes "
#Region " Constants "

    ''' <summary>
    ''' Table and column names shared by the data-binding code and the grid setup, so a renamed
    ''' column only needs to change here.
    ''' </summary>
    Private Class Constants
        Public Const VendorLogoTable As String = "VendorLogo"

        Public Const IsNoDelete As String = "IsNoDelete"
        Public Const HasChanged As String = "HasChanged"

        ''' <summary>
        ''' Column names of the VendorLogo table as returned by the service agent; CONTENTS is only
        ''' read from the detail query in UpdateRow and ViewRow.
        ''' </summary>
        Public Const ImageData As String = "CONTENTS"
        Public Const ImageHash As String = "SHA512HASH"
        Public Const IsActive As String = "ISACTIVE"

        Public Const LogoID As String = "LOGOID"
        Public Const LogoDescription As String = "DESCRIPTION"

        ''' <summary>
        ''' Names of grid columns that are not table columns; the grid handlers compare them against
        ''' upper-cased column names, so they must stay upper case.
        ''' </summary>
        Public Const DeleteEditColumn As String = "DELETEBUTTON"
        Public Const IsActiveEditColumn As String = "EDITISACTIVE"
    End Class

#End Region
#End Region

#Region " Private Constants "

    ''' <summary>
    ''' Pixel widths that are subtracted from the grid width when the description column is sized; a
    ''' delete width of 0 is raised to the column's minimum width when applied.
    ''' </summary>
    Private Const IsActiveColumnWidth As Integer = 50
    Private Const DeleteColumnWidth As Integer = 0

#End Region

#Region " Class Member Declarations "

    ''' <summary>
    ''' Holds the service agent's result; the VendorLogo table inside it is what the grid is bound
    ''' to.
    ''' </summary>
    Private mDataSource As DataSet
    Private mDeletedRows As DataTable

    ''' <summary>
    ''' Decides which actions are allowed: Edit allows everything, Add allows adding only, and
    ''' ReadOnly allows viewing only.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum

    Private mModifyByUserId As String
    ''' <summary>
    ''' Filled from each dialog after OK and passed to the next dialog, so the folder choice carries
    ''' over while the form is open.
    ''' </summary>
    Private mSelectedDirectory As String

#End Region

#Region " Private Properties "

    Private ReadOnly Property CurrentStaffMember() As IStaffMember
        Get
            Return ApplicationManager.CurrentStaffMember
        End Get
    End Property

    ''' <summary>
    ''' The setter makes sure the VendorLogo table has Boolean HasChanged and IsNoDelete columns
    ''' that default to False, adding them if the service result lacks them, so rows created later
    ''' with NewRow start with False. A value without that table is stored unchanged.
    ''' </summary>
    Public Property DataSource() As DataSet
        Get
            Return Me.mDataSource
        End Get
        Set(ByVal value As DataSet)
            If value IsNot Nothing AndAlso _
               value.Tables.Contains(Constants.VendorLogoTable) Then

                Dim oTable As DataTable = value.Tables(Constants.VendorLogoTable)

                If Not oTable.Columns.Contains(Constants.HasChanged) Then
                    Dim oColumn As New DataColumn(Constants.HasChanged, GetType(Boolean))
                    oColumn.DefaultValue = False
                    oTable.Columns.Add(oColumn)
                Else
                    oTable.Columns(Constants.HasChanged).DefaultValue = False
                End If

                If Not oTable.Columns.Contains(Constants.IsNoDelete) Then
                    Dim oColumn As New DataColumn(Constants.IsNoDelete, GetType(Boolean))
                    oColumn.DefaultValue = False
                    oTable.Columns.Add(oColumn)
                Else
                    oTable.Columns(Constants.IsNoDelete).DefaultValue = False
                End If

            End If
            Me.mDataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use as an empty copy of the VendorLogo table's schema with Clone, so it has
    ''' the same columns but no rows.
    ''' </summary>
    Private ReadOnly Property DeletedRows() As DataTable
        Get
            If Me.mDeletedRows Is Nothing Then
                Me.mDeletedRows = VendorLogoTable.Clone()
            End If
            Return Me.mDeletedRows
        End Get
    End Property

    Private Property FormMode() As FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal value As FormModeTypeEnum)
            Me.mFormMode = value
        End Set
    End Property

    ''' <summary>
    ''' Read from the current staff member's identity on first use and cached for the life of the
    ''' form; it is sent as the modifying user on every save.
    ''' </summary>
    Private ReadOnly Property ModifyByUserId() As String
        Get
            If Me.mModifyByUserId Is Nothing Then
                Me.mModifyByUserId = CurrentStaffMember.Identity.Name
            End If
            Return Me.mModifyByUserId
        End Get
    End Property

    Private Property SelectedDirectory() As String
        Get
            Return Me.mSelectedDirectory
        End Get
        Set(ByVal Value As String)
            Me.mSelectedDirectory = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when no data is loaded or the VendorLogo table is absent, so callers that
    ''' index into it depend on LoadData having succeeded.
    ''' </summary>
    Private ReadOnly Property VendorLogoTable() As DataTable
        Get
            If Me.mDataSource IsNot Nothing AndAlso _
                Me.mDataSource.Tables.Contains(Constants.VendorLogoTable) Then
                Return Me.mDataSource.Tables(Constants.VendorLogoTable)
            Else
                Return Nothing
            End If
        End Get

    End Property

#End Region

#Region " Public Methods and Functions "

    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(FormIcon?.Clone, System.Drawing.Icon)
        Me.Text = FormTitle

        ' SetFormMode runs before LoadData because binding the grid inside LoadData fires
        ' DataBindingComplete, which needs the mode already set.
        SetFormMode()

        LoadData()

    End Sub

#End Region

#Region " Private Methods and Functions "

    Private Sub SetFormMode()

        ' Checks run from the highest access level down, so a user with several levels gets the
        ' most permissive mode.
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.SysAdmin, FeatureTypeEnum.VendorLogo) Then
            ' Full permission.
            Me.FormMode = FormModeTypeEnum.Edit
        ElseIf CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Supervisor, FeatureTypeEnum.VendorLogo) Then
            ' Data entry permission (and a few more).
            Me.FormMode = FormModeTypeEnum.Add
        ElseIf CurrentStaffMember.HasPermission(AccessLevelTypeEnum.User, FeatureTypeEnum.VendorLogo) Then
            ' Must have read-only permission.
            Me.FormMode = FormModeTypeEnum.ReadOnly
        Else
            ' Don't have permission to access this screen in any form.
            Me.RaiseBusinessException(LevelTypeEnum.Message, ResourceManager.GetString(5108D, Me.Text), "", "")
        End If

    End Sub

    ''' <summary>
    ''' Fetches the list without an ID and with False for the second flag, whereas the detail calls
    ''' pass an ID and True and then read the image contents from the result.
    ''' </summary>
    Private Sub LoadData()

        Me.DataSource = Instance.VendorServicesAgent.GetLogo(Nothing, False, False)

        ' Setting the grid's data source triggers DataBindingComplete, where the columns are
        ' arranged and the check boxes locked.
        Me.dgvImages.DataSource = Me.VendorLogoTable

    End Sub

    ''' <summary>
    ''' Add depends only on the mode, while Details, Edit and Delete also need a selected cell; Edit
    ''' and Delete are enabled only in Edit mode.
    ''' </summary>
    Private Sub SetupCommandButtons()
        If (Me.dgvImages.Rows.Count = 0) OrElse (Me.dgvImages.SelectedCells.Count = 0) Then
            Me.btnDetails.Enabled = False
            Me.btnAdd.Enabled = (Me.FormMode <> FormModeTypeEnum.ReadOnly)
            Me.btnEdit.Enabled = False
            Me.btnDelete.Enabled = False
        Else
            Me.btnDetails.Enabled = True
            Me.btnAdd.Enabled = (Me.FormMode <> FormModeTypeEnum.ReadOnly)
            Me.btnEdit.Enabled = (Me.FormMode = FormModeTypeEnum.Edit)
            Me.btnDelete.Enabled = (Me.FormMode = FormModeTypeEnum.Edit)

        End If

    End Sub

    ''' <summary>
    ''' Returns False on a length mismatch without touching native code; otherwise both arrays are
    ''' pinned so the garbage collector cannot move them while memcmp reads Length bytes, and a
    ''' result of 0 means equal. Two empty arrays compare equal because zero bytes are compared.
    ''' </summary>
    Public Function CompareByteArrays(ByVal arr1 As Byte(), ByVal arr2 As Byte()) As Boolean
        Dim Length As Integer = arr1.Length
        If arr2.Length <> Length Then
            Return False
        End If
        Dim handle1 As GCHandle = GCHandle.Alloc(arr1, GCHandleType.Pinned)
        Dim handle2 As GCHandle = GCHandle.Alloc(arr2, GCHandleType.Pinned)
        Dim ret As Boolean = (memcmp(handle1.AddrOfPinnedObject(), handle2.AddrOfPinnedObject(), Length) = 0)
        handle1.Free()
        handle2.Free()
        Return ret
    End Function

    'via: http://www.codeproject.com/KB/recipes/Verifing-And-uploading.aspx
    <DllImport("msvcrt.dll", EntryPoint:="memcmp", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function memcmp(ByVal mem1 As IntPtr, ByVal mem2 As IntPtr, ByVal len As Integer) As Integer
    End Function

    ''' <summary>
    ''' Searches the loaded rows for another logo whose stored hash equals the given one; the row
    ''' with the same ID is skipped so a logo being edited does not match itself. A null or empty
    ''' hash always gives False.
    ''' </summary>
    Private Function IsDuplicate(ByVal LogoId As Integer, ByVal ImageHash As Byte()) As Boolean
        If ImageHash IsNot Nothing AndAlso ImageHash.Length > 0 Then
            For Each row As DataRow In VendorLogoTable.Rows
                If row(Constants.LogoID) <> LogoId Then
                    If Not row(Constants.ImageHash) Is DBNull.Value AndAlso Not row(Constants.ImageHash) Is Nothing AndAlso
                        CompareByteArrays(DirectCast(row(Constants.ImageHash), Byte()), ImageHash) Then
                        Return True
                    End If
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Saves the new logo through the service before touching the local table, then fills the
    ''' detached row with the returned ID and the dialog's values. The row is inserted in
    ''' description order, and AcceptChanges marks it unchanged because the server already has it.
    ''' If the dialog is cancelled, the row is never added to the table.
    ''' </summary>
    Private Sub InsertRow(ByRef oNewRow As System.Data.DataRow)

        Dim oFrm As frmMaintainImagesAndLogosAddNew = Nothing

        Try
            If Me.FormMode = FormModeTypeEnum.ReadOnly Then
                ShowCantPerform("add")
                Exit Sub
            End If

            oFrm = New frmMaintainImagesAndLogosAddNew(Me.Icon, FormModeTypeEnum.Add)
            oFrm.SelectedDirectory = Me.SelectedDirectory

            If oFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim newID As String

                Me.SelectedDirectory = oFrm.SelectedDirectory

                Me.Cursor = Cursors.WaitCursor
                newID = Instance.VendorServicesAgent.SaveLogo(Nothing, oFrm.txtDescription.Text, oFrm.CompressedImage, oFrm.ImageHash, oFrm.chkIsActive.Checked, Me.ModifyByUserId)

                oNewRow.Item(Constants.LogoID) = newID
                oNewRow.Item(Constants.LogoDescription) = oFrm.txtDescription.Text
                oNewRow.Item(Constants.IsActive) = oFrm.chkIsActive.Checked
                oNewRow.Item(Constants.ImageHash) = oFrm.ImageHash


                ' Counts the rows whose description, ignoring case, is less than or equal to the
                ' new one, stopping at the first that is greater; this assumes the table is
                ' already sorted by description. Example: rows Alpha, Delta, Gamma with new "beta"
                ' give BETA >= ALPHA (1), BETA < DELTA, stop, so the index is 1.
                Dim newRowIndex As Integer = 0
                For Each row As DataRow In VendorLogoTable.Rows
                    If UCase(oNewRow(Constants.LogoDescription)) >= UCase(row(Constants.LogoDescription)) Then
                        newRowIndex += 1
                    Else
                        Exit For
                    End If
                Next

                VendorLogoTable.Rows.InsertAt(oNewRow, newRowIndex)
                VendorLogoTable.AcceptChanges()

                ' The grid's columns are set to NotSortable, so the grid row index matches the
                ' table index and the new row can be selected directly.
                Me.dgvImages.Rows(newRowIndex).Cells(Constants.LogoDescription).Selected = True


            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Throw ex
        Finally
            Me.Cursor = Cursors.Default

            ' Clears the caller's reference so the row is not reused after this call.
            oNewRow = Nothing

            If Not oFrm Is Nothing Then
                oFrm.Dispose()
                oFrm = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Only Edit mode may delete. A row whose delete cell is read-only is refused with an error
    ''' message instead of being deleted.
    ''' </summary>
    Private Sub DeleteRow(ByRef oSelectedRow As DataGridViewRow)

        Dim strResourceValue As String
        Dim strResourceDeleteConfirm As String

        Try
            If Me.FormMode = FormModeTypeEnum.ReadOnly OrElse Me.FormMode = FormModeTypeEnum.Add Then
                ShowCantPerform("delete")
                Exit Sub
            End If

            If Not oSelectedRow Is Nothing Then
                If oSelectedRow.Cells(Constants.DeleteEditColumn).ReadOnly = False Then

                    strResourceDeleteConfirm = ResourceManager.GetString(10617D, "delete", "image or logo")

                    If Me.AskQuestion(strResourceDeleteConfirm, Me.Text) = Windows.Forms.DialogResult.Yes Then

                        Me.Cursor = Cursors.WaitCursor

                        Me.Cursor = Cursors.WaitCursor

                        ' Deletes on the server first, so a failure there leaves the grid and
                        ' table unchanged.
                        Instance.VendorServicesAgent.DeleteLogo(CStr(oSelectedRow.Cells(Constants.LogoID).Value))

                        'Can't add or edit when deleting, so don't bother adding row to Deleted table.

                        Me.dgvImages.Rows.Remove(oSelectedRow)
                        ' Removing the bound grid row marks its DataRow as deleted; AcceptChanges
                        ' then removes it from the table entirely.
                        VendorLogoTable.AcceptChanges()

                        ' Buttons are recalculated because the deletion may leave no row or cell
                        ' selected.
                        SetupCommandButtons()

                    End If
                Else
                    strResourceValue = ResourceManager.GetString(10605D, "image")
                    ShowError(strResourceValue, Me.Text)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fills the Edit dialog from the bound row, plus the stored image fetched separately, since
    ''' the list query's rows are not read for contents. After OK, the save result, including the ID
    ''' the service returns, is written back to the row and committed locally.
    ''' </summary>
    Private Sub UpdateRow(ByRef oRow As System.Data.DataRowView)

        Dim oFrm As frmMaintainImagesAndLogosAddNew = Nothing
        Dim oDs As DataSet = Nothing
        Dim newID As String

        Try
            If Me.FormMode = FormModeTypeEnum.ReadOnly OrElse Me.FormMode = FormModeTypeEnum.Add Then
                ShowCantPerform("edit")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            oFrm = New frmMaintainImagesAndLogosAddNew(Me.Icon, FormModeTypeEnum.Edit)
            oFrm.SelectedDirectory = Me.SelectedDirectory
            oFrm.txtDescription.Text = CStr(oRow(Constants.LogoDescription))
            oFrm.chkIsActive.Checked = (Not oRow(Constants.IsActive) Is DBNull.Value AndAlso CBool(oRow(Constants.IsActive)))
            oFrm.LogoID = (CStr(oRow(Constants.LogoID)))
            oDs = Instance.VendorServicesAgent.GetLogo(CStr(oRow(Constants.LogoID)), True, False)
            If oDs IsNot Nothing AndAlso oDs.Tables.Contains(Constants.VendorLogoTable) Then
                ' Takes the first row of the detail result as the logo's stored compressed image,
                ' which the dialog shows as the current image.
                oFrm.OldCompressedImage = CType(oDs.Tables(Constants.VendorLogoTable).Rows(0).Item(Constants.ImageData), Byte())
            End If

            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then

                Me.SelectedDirectory = oFrm.SelectedDirectory

                Me.Cursor = Cursors.WaitCursor
                newID = Instance.VendorServicesAgent.SaveLogo(CStr(oRow(Constants.LogoID)), oFrm.txtDescription.Text, oFrm.CompressedImage, oFrm.ImageHash, oFrm.chkIsActive.Checked, Me.ModifyByUserId)

                oRow(Constants.LogoID) = newID
                oRow(Constants.LogoDescription) = oFrm.txtDescription.Text
                oRow(Constants.IsActive) = oFrm.chkIsActive.Checked
                oRow(Constants.ImageHash) = oFrm.ImageHash

                VendorLogoTable.AcceptChanges()

                ' Drops the dialog's reference to the new image data before the dialog is
                ' disposed.
                oFrm.CompressedImage = Nothing

            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            If oDs IsNot Nothing Then
                oDs.Dispose()
            End If

            If Not oFrm Is Nothing Then
                oFrm.Dispose()
                oFrm = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Same loading as UpdateRow but with a ReadOnly dialog; the dialog result is ignored and
    ''' nothing is saved.
    ''' </summary>
    Private Sub ViewRow(ByRef oRow As System.Data.DataRowView)
        Dim oFrm As frmMaintainImagesAndLogosAddNew = Nothing
        Dim oDs As DataSet = Nothing

        Try
            Me.Cursor = Cursors.WaitCursor

            oFrm = New frmMaintainImagesAndLogosAddNew(Me.Icon, FormModeTypeEnum.ReadOnly)
            oFrm.SelectedDirectory = Me.SelectedDirectory
            oFrm.txtDescription.Text = CStr(oRow(Constants.LogoDescription))
            oFrm.chkIsActive.Checked = (Not oRow(Constants.IsActive) Is DBNull.Value AndAlso CBool(oRow(Constants.IsActive)))
            oDs = Instance.VendorServicesAgent.GetLogo(CStr(oRow(Constants.LogoID)), True, False)
            If oDs IsNot Nothing AndAlso oDs.Tables.Contains(Constants.VendorLogoTable) Then
                oFrm.OldCompressedImage = CType(oDs.Tables(Constants.VendorLogoTable).Rows(0).Item(Constants.ImageData), Byte())
            End If

            oFrm.ShowDialog()

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            If oDs IsNot Nothing Then
                oDs.Dispose()
            End If

            If Not oFrm Is Nothing Then
                oFrm.Dispose()
                oFrm = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Saves only the description and active flag, passing Nothing for the image and hash; a DBNull
    ''' active value is sent as False.
    ''' </summary>
    Private Sub UpdateIsActive(ByRef oRow As System.Data.DataRowView)

        Try
            Me.Cursor = Cursors.WaitCursor

            Instance.VendorServicesAgent.SaveLogo(CStr(oRow(Constants.LogoID)), CStr(oRow(Constants.LogoDescription)), Nothing, Nothing, (Not oRow(Constants.IsActive) Is DBNull.Value AndAlso CBool(oRow(Constants.IsActive))), Me.ModifyByUserId)

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region " Form Event Handlers "

    Private Sub frmMaintainImagesAndLogos_Load( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles Me.Load

        Try
            ' Points context help at the help file under the application folder and opens it by
            ' topic ID.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                  HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicForms, HelpIntegration.MainExecutableModeEnum.Single)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "400100")

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAdd_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles btnAdd.Click

        Try
            Me.InsertRow(VendorLogoTable.NewRow)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles btnCancel.Click

        ' Setting OK before Close tells the caller the form was closed normally, whether or not an
        ' active-flag save happened.
        Try
            If Me.FormMode = FormModeTypeEnum.Edit Then
                ' Kludge to set IsActive for row with focus (since editing a checkbox cell value, click 
                ' is treated as if the user had clicked context menu item)
                ' UpdateIsActive in this case.
                If Me.dgvImages.SelectedRows.Count > 0 Then
                    Me.UpdateIsActive(CType(Me.dgvImages.SelectedRows(0).DataBoundItem, System.Data.DataRowView))
                ElseIf Me.dgvImages.SelectedCells.Count > 0 Then
                    Me.UpdateIsActive(CType(Me.dgvImages.Rows(Me.dgvImages.SelectedCells(0).RowIndex).DataBoundItem, System.Data.DataRowView))
                End If
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgvImages_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImages.CellClick
        Try
            ' Header clicks (row or column index -1) are ignored.
            If TypeOf sender Is DataGridView AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim oColumn As DataGridViewColumn = CType(sender, DataGridView).Columns(e.ColumnIndex)
                Select Case oColumn.Name.ToUpper()
                    Case Constants.IsActiveEditColumn
                        ' In modes other than Edit, each row's check box is locked in
                        ' DataBindingComplete, so clicking it only shows the not-allowed message.
                        If CType(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell).ReadOnly Then
                            Me.ShowCantPerform("edit")
                            Exit Sub
                        End If
                    Case Constants.DeleteEditColumn
                        ' The delete button acts on the grid's current selection rather than on
                        ' e.RowIndex.
                        btnDelete_Click(sender, e)
                End Select
            End If


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Each committed change to the Active check box is saved to the server at once through
    ''' UpdateIsActive.
    ''' </summary>
    Private Sub dgvImages_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImages.CellValueChanged
        Try
            'When column is not created at designer time!
            If TypeOf sender Is DataGridView Then
                Dim oColumn As DataGridViewColumn = CType(sender, DataGridView).Columns(e.ColumnIndex)
                Select Case oColumn.Name.ToUpper()

                    Case Constants.IsActiveEditColumn
                        Me.UpdateIsActive(CType(sender, DataGridView).Rows(e.RowIndex).DataBoundItem)

                End Select
            End If


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub dgvImages_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvImages.DataBindingComplete

        Dim oCheckBox As DataGridViewCheckBoxCell

        Try
            For Each oColumn As DataGridViewColumn In Me.dgvImages.Columns
                Select Case oColumn.Name.ToUpper()
                    ' Only the description, Active and delete columns are set up; every other
                    ' column, including IDs and hashes, is hidden by Case Else.
                    Case Constants.LogoDescription.ToUpper()
                        oColumn.ReadOnly = True
                        oColumn.HeaderText = "Description"
                        oColumn.DisplayIndex = 2
                        ' The description column fills what is left of the grid width, for example
                        ' 400 - 50 - 0 - 1.25 * 17 = 328.75, which rounds to 329.
                        oColumn.Width = CInt(Me.dgvImages.Width - IsActiveColumnWidth - DeleteColumnWidth - 1.25 * System.Windows.Forms.SystemInformation.VerticalScrollBarWidth)
                        oColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                    Case Constants.IsActiveEditColumn.ToUpper()
                        With CType(oColumn, DataGridViewCheckBoxColumn)
                            ' Binds the designer check box column to ISACTIVE so ticking it writes
                            ' straight into the table row.
                            .DataPropertyName = Constants.IsActive
                            .HeaderText = "Active"
                            .DisplayIndex = 3
                            .ReadOnly = False
                            .Width = IsActiveColumnWidth
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With
                    Case Constants.DeleteEditColumn
                        With CType(oColumn, DataGridViewDisableButtonColumn)
                            .HeaderText = ""
                            .Text = "Delete"
                            .UseColumnTextForButtonValue = True
                            .DisplayIndex = 4
                            ' Not below the column's minimum, as Windows Forms takes it (Mono refuses a smaller width).
                            .Width = Math.Max(DeleteColumnWidth, .MinimumWidth)
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                            ' The delete column is configured but kept hidden, so deletion in
                            ' practice goes through the Delete button.
                            .Visible = False
                        End With
                    Case Else
                        oColumn.Visible = False
                End Select
            Next

            ' The column is editable, but each cell is locked again here unless the form is in
            ' Edit mode, because a cell's ReadOnly setting overrides its column's.
            For Each row As DataGridViewRow In Me.dgvImages.Rows
                oCheckBox = CType(row.Cells(Constants.IsActiveEditColumn), DataGridViewCheckBoxCell)
                If Me.FormMode = FormModeTypeEnum.Edit Then
                    oCheckBox.ReadOnly = False
                Else
                    oCheckBox.ReadOnly = True
                End If
            Next

            Me.SetupCommandButtons()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnDelete_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles btnDelete.Click

        Try
            ' A full-row selection is used if there is one; otherwise the row of the first
            ' selected cell is used. Details and Edit follow the same rule.
            If Me.dgvImages.SelectedRows.Count > 0 Then
                Me.DeleteRow(Me.dgvImages.SelectedRows(0))
            ElseIf Me.dgvImages.SelectedCells.Count > 0 Then
                Me.DeleteRow(Me.dgvImages.Rows(Me.dgvImages.SelectedCells(0).RowIndex))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnDetails_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles btnDetails.Click

        Try
            ' Commits any pending check box edit so the row values passed to the dialog are
            ' current.
            Me.dgvImages.CommitEdit()

            If Me.dgvImages.SelectedRows.Count > 0 Then
                Me.ViewRow(CType(Me.dgvImages.SelectedRows(0).DataBoundItem, System.Data.DataRowView))
            ElseIf Me.dgvImages.SelectedCells.Count > 0 Then
                Me.ViewRow(CType(Me.dgvImages.Rows(Me.dgvImages.SelectedCells(0).RowIndex).DataBoundItem, System.Data.DataRowView))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnEdit_Click( _
            ByVal sender As Object, _
            ByVal e As EventArgs) _
        Handles btnEdit.Click

        Try
            Me.dgvImages.CommitEdit()

            If Me.dgvImages.SelectedRows.Count > 0 Then
                Me.UpdateRow(CType(Me.dgvImages.SelectedRows(0).DataBoundItem, System.Data.DataRowView))
            ElseIf Me.dgvImages.SelectedCells.Count > 0 Then
                Me.UpdateRow(CType(Me.dgvImages.Rows(Me.dgvImages.SelectedCells(0).RowIndex).DataBoundItem, System.Data.DataRowView))
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub ShowCantPerform(ByVal Action As String)

        Dim strResourceValue As String

        ' Builds the message from the action verb and the lower-cased caption of the images group
        ' box.
        strResourceValue = ResourceManager.GetString(5109D, Action, Me.grpImages.Text.ToLower)
        ShowError(strResourceValue, Me.Text)

    End Sub

    Private Sub dgvImages_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvImages.SelectionChanged
        Try
            ' Keeps Details, Edit and Delete in step with whether anything is selected.
            Me.SetupCommandButtons()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
