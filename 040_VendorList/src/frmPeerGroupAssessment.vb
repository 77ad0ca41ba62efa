' Lists peer groups fetched from the vendor web service in a sorted, single-column grid and opens
' dialogs to add, edit, set assessment options for, reassess or import them. The form's Load event
' builds the grid style first and then binds the data. mPeerGroups backs the grid, and mRowIndex
' and mPeerGroup track the selected row; the selection handler and every reload keep them in step.
' Every button action checks Write permission on VendorPeerGroupPricing first and shows a message
' when it is missing. The list reloads only after the add or edit dialog returns OK.
Imports WIC.Windows.Common.GUIUtils
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor
Imports WIC.Vendor
Imports WIC.Shared.Security
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common.ResourceManager
Imports WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum
Imports WIC.Security

Public Class frmPeerGroupAssessment
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Constants"
    ''' <summary>
    ''' The grid applies this style only when this name matches the list name of the bound data
    ''' source; here it equals the collection type PeerGroups.
    ''' </summary>
    Private Const TableMappingName As String = "PeerGroups"
    ''' <summary>
    ''' The grid shows this property, and LoadPeerGroups also sorts by it.
    ''' </summary>
    Private Const PeerGroupColumnName As String = "Description"
    Private Const PeerGroupColumnHeading As String = "Description"
    ''' <summary>
    ''' Column width in pixels, wide enough for the one visible column.
    ''' </summary>
    Private Const PeerGroupColumnWidth As Integer = 310
#End Region

#Region "Private Variables"
    Private mPeerGroups As PeerGroups
    Private mPeerGroup As PeerGroup
    ''' <summary>
    ''' Holds a row position, not a group identity, so a reload reselects the same index. It starts
    ''' at 0, so the first load selects the first row.
    ''' </summary>
    Private mRowIndex As Integer
#End Region

#Region "Private Subs and Functions"
    ''' <summary>
    ''' Adds one left-aligned Description column to a new table style. The Load event calls this
    ''' before LoadPeerGroups so the style exists when data is bound.
    ''' </summary>
    Private Sub LoadGridLayout()
        Dim tableStyle As DataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Try
            ' Hide row headers and set mapping name
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = TableMappingName

            ' Call the sub to build the grids table style
            AddColumnToTableStyle(tableStyle, PeerGroupColumnName, PeerGroupColumnHeading, PeerGroupColumnWidth, "", HorizontalAlignment.Left, False)

            ' Add styles to grid
            dgdPeerGroupPricing.TableStyles.Add(tableStyle)
            ' Lets the user reorder rows by clicking the column header.
            dgdPeerGroupPricing.AllowSorting = True
            ' Stops the grid from offering links into child relations of the bound rows.
            dgdPeerGroupPricing.AllowNavigation = False

            tableStyle = Nothing

        Catch ex As Exception
            ' Passes errors to the caller, which reports them through HandleException.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new collection on each call, fills it from the service's XML, sorts it by
    ''' Description, binds it, and then restores the selection at mRowIndex. Add and edit call it
    ''' again after a dialog returns OK.
    ''' </summary>
    Private Sub LoadPeerGroups()
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Try
            translator = New DRALENIA.BPDS.DataAccess.Translator()
            mPeerGroups = New PeerGroups
            'Load the peer groups via a webservice call to the app server
            translator.fromXML(ServiceInstance.VendorServices.GetPeerGroups, CType(mPeerGroups, DRALENIA.BPDS.BusinessObjectCollection))

            ' With no rows, nothing is bound or selected, and editing is turned off.
            If mPeerGroups.Count > 0 Then
                mPeerGroups.Sort(PeerGroupColumnName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                dgdPeerGroupPricing.DataSource = mPeerGroups

                ' Highlights the row and reads the group at the same index, so mPeerGroup and the
                ' Edit button match what the user sees.
                dgdPeerGroupPricing.Select(mRowIndex)
                mPeerGroup = mPeerGroups.Item(mRowIndex)

                ' A group with code 0 can't be edited, so Edit is disabled for it.
                If mPeerGroup.PeerGroupCode = 0 Then
                    btnEdit.Enabled = False
                Else
                    btnEdit.Enabled = True
                End If
            Else
                ' Clears the selection so no stale group from an earlier load stays current.
                mPeerGroup = Nothing
                btnEdit.Enabled = False
            End If

            dgdPeerGroupPricing.Refresh()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected group. Code 0 is skipped here as well as by the
    ''' disabled button, because a double-click can reach this path.
    ''' </summary>
    Private Sub ShowPeerGroupDialog()
        'if mPeerGroup is "0" then it means this is the zero-th entry for the supplemental list.
        If mPeerGroup.PeerGroupCode <> 0 Then
            Dim peerGroupItem As frmPeerGroup = New frmPeerGroup
            peerGroupItem.Icon = Icon
            peerGroupItem.PeerGroup = mPeerGroup
            Try
                ' Reloads only on OK, so a cancelled edit leaves the grid and selection as they
                ' were.
                If peerGroupItem.ShowDialog = DialogResult.OK Then
                    LoadPeerGroups()
                End If
            Finally
                ' Disposes the modal dialog even if showing it or reloading throws.
                peerGroupItem.Dispose()
            End Try
        End If
    End Sub
#End Region

    Private Sub frmPeerGroupAssessment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is looked up one folder above the application base directory and opened at
        ' topic ID 23200.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "23200")
        Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.PeerGroupAssessmentIcon)
        'set the cursor to hourglass
        Cursor = Cursors.WaitCursor
        Try
            'Load the grid column layout
            LoadGridLayout()
            'Load the peer groups
            LoadPeerGroups()

            dgdPeerGroupPricing.Focus()

        Catch ex As Exception
            ' Errors from layout or loading are reported with the form caption as the title, and
            ' the form stays open.
            HandleException(ex, Text)
        Finally
            'set the cursor to default value
            Cursor = Cursors.Default
        End Try
    End Sub

#Region "Button Handlers"
    ''' <summary>
    ''' Setting DialogResult closes the form when it is shown modally.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Close the form
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Check the permissions of the user(Admin)
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorPeerGroupPricing) Then
            Dim peerGroupItem As frmPeerGroup = Nothing
            'set the cursor to hourglass
            Cursor = Cursors.WaitCursor
            Try
                ' The dialog gets no PeerGroup, unlike the edit path, so it starts with a new
                ' group.
                peerGroupItem = New frmPeerGroup
                peerGroupItem.Icon = Icon

                If peerGroupItem.ShowDialog = DialogResult.OK Then
                    LoadPeerGroups()
                End If

            Catch ex As Exception
                HandleException(ex, Text)
            Finally
                ' The check is needed because the constructor can throw before peerGroupItem is
                ' assigned.
                If peerGroupItem IsNot Nothing Then peerGroupItem.Dispose()
                'set the cursor to default value
                Cursor = Cursors.Default
            End Try
        Else
            'No permissions for the user
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.MissingFeaturePermission), "add", "Peer Group"), MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    ''' <summary>
    ''' Only the permission check happens here; ShowPeerGroupDialog holds the code-0 check.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        'Check the permissions of the user(Admin)
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorPeerGroupPricing) Then
            'set the cursor to hourglass
            Cursor = Cursors.WaitCursor
            Try
                ShowPeerGroupDialog()
            Catch ex As Exception
                HandleException(ex, Text)
            Finally
                'set the cursor to default value
                Cursor = Cursors.Default
            End Try
        Else
            'No permissions for the user
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.MissingFeaturePermission), "edit", "Peer Group"), MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub btnAssessmentOption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAssessmentOption.Click
        'Check the permissions of the user(Admin)
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorPeerGroupPricing) Then
            Try
                Dim assessmentOptions As WIC.Windows.Vendor.frmPeerGroupAssessmentOptions = New frmPeerGroupAssessmentOptions()
                ' Passes the code and description of the current selection. The grid is not
                ' reloaded afterwards.
                assessmentOptions.PeerGroup = mPeerGroup.PeerGroupCode
                assessmentOptions.PeerGroupName = mPeerGroup.Description
                assessmentOptions.ShowDialog()
                ' Dispose runs only if ShowDialog returns normally.
                assessmentOptions.Dispose()
            Catch ex As Exception
                HandleException(ex, Text)
            End Try
        Else
            'No permissions for the user
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.MissingFeaturePermission), "edit", "Peer Group Assessment Option"), MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub btnReassessGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassessGroups.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorPeerGroupPricing) Then

            Try
                ' This dialog works on all groups and gets no selection from this form. The list
                ' is not reloaded after it closes.
                Dim peerGroupReassessment As WIC.Windows.Vendor.frmPeerGroupReassessment = New frmPeerGroupReassessment
                peerGroupReassessment.ShowDialog()
                peerGroupReassessment.Dispose()
            Catch ex As Exception
                HandleException(ex, Text)
            End Try
        Else
            'No permissions for the user
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.MissingFeaturePermission), "reassess", "Peer Groups"), MsgBoxStyle.Exclamation, Text)
        End If
    End Sub

    Private Sub btnImportGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportGroups.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.VendorPeerGroupPricing) Then
            Try

                ' The import dialog runs on its own and the grid is not refreshed afterwards, so
                ' imported groups appear only once the list is loaded again.
                Dim peerGroupImport As WIC.Windows.Vendor.frmPeerGroupAssessmentImport = New frmPeerGroupAssessmentImport
                peerGroupImport.ShowDialog()
                peerGroupImport.Dispose()
            Catch ex As Exception
                HandleException(ex, Text)
            End Try
        Else
            'No permissions for the user
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(PermissionErrorMessagesTypeEnum.MissingFeaturePermission), "import", "Peer Groups"), MsgBoxStyle.Exclamation, Text)
        End If
    End Sub
#End Region

#Region "Datagrid Handlers"
    Private Sub dgdPeerGroupPricing_SelectionChanged() Handles dgdPeerGroupPricing.SelectionChanged
        ' Remembers the row so LoadPeerGroups can restore it after a reload.
        mRowIndex = dgdPeerGroupPricing.CurrentCell.RowNumber
        ' Reads the group at the same index as the grid row, on the assumption that row number and
        ' collection position line up.
        mPeerGroup = mPeerGroups.Item(mRowIndex)

        If mPeerGroup.PeerGroupCode = 0 Then
            btnEdit.Enabled = False
        Else
            btnEdit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A double-click on a data cell acts like the Edit button.
    ''' </summary>
    Private Sub dgdPeerGroupPricing_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgdPeerGroupPricing.MouseDown
        'set the cursor to hourglass
        Cursor = Cursors.WaitCursor
        Try
            'Check the number of clicks
            If (e.Clicks = 2) Then
                Dim clickedGrid As System.Windows.Forms.DataGrid = CType(sender, System.Windows.Forms.DataGrid)
                Dim currentCell As System.Windows.Forms.DataGrid.HitTestInfo = clickedGrid.HitTest(New System.Drawing.Point(e.X, e.Y))
                ' The hit-test type excludes headers and empty grid space, and the DataSource
                ' check skips a grid that was never bound.
                If (currentCell.Type = System.Windows.Forms.DataGrid.HitTestType.Cell AndAlso Not (dgdPeerGroupPricing.DataSource Is Nothing)) Then
                    ' Goes through the button handler so the permission check and the code-0 rule
                    ' still apply.
                    btnEdit_Click(btnEdit, EventArgs.Empty)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            'set the cursor to default value
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region
End Class
