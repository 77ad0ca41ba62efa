' Shows the zones of a chosen corporate parent and lets the user add, edit and delete them. On
' load the corporate parents arrive as XML from the vendor service, are deserialized into a
' collection and bound to the combo box; selecting the first entry raises SelectedIndexChanged,
' which fetches that parent's zones and rebuilds the grid. Add, edit and delete each check the
' current staff member's permission, then refuse to act while the parent's zones are in use by
' price surveys, and on success rebuild the grid the same way and set mDataGridUpdated. Edit and
' Delete are enabled or disabled from the grid's row count or its selected rows.
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Vendor.Zone
Imports DRALENIA.BPDS.Windows
Imports System.Windows.Forms.DialogResult
Imports WIC.Common.Utilities


Public Class frmCorpParentZone
    ''' <summary>
    ''' Starts False and is set to True after each add, edit or delete that refreshes the grid.
    ''' </summary>
    Private mDataGridUpdated As Boolean = False

    Private Sub frmCorpParentZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim colCorpParents As New WIC.Vendor.CorporateParents
            Dim xmlCorpParent As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateParents
            ' The new instance only supplies the target type for deserialization; the variable is
            ' replaced by the deserialized collection.
            colCorpParents = WIC.Common.Utilities.FromXMLToObject(xmlCorpParent, colCorpParents.GetType)

            ' DisplayMember and ValueMember are set before DataSource, so the combo shows Name and
            ' SelectedValue yields CorporateParentId, which every zone call passes to the service.
            cboCorpParents.DisplayMember = "Name"
            cboCorpParents.ValueMember = "CorporateParentId"
            cboCorpParents.DataSource = colCorpParents
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VendorApplicationIcon)
            gvZones.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            gvZones.ReadOnly = True
            ' Add stays disabled while the form is set up and is enabled only after a parent has
            ' been selected below; if any earlier step throws, it remains disabled.
            btnAdd.Enabled = False
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "19100")
            ' Setting index 0 raises SelectedIndexChanged, which loads the first parent's zones.
            ' An empty parent list makes this assignment throw, and the exception goes to
            ' HandleException.
            cboCorpParents.SelectedIndex = 0
            btnAdd.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' Adding requires ADD access on the corporate parent zone feature; without it only a
            ' message is shown.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ADDACCESSLEVEL, WIC.Security.FeatureTypeEnum.CORPORATEPARENTZONE) Then
                ' The in-use check runs before the dialog opens, so no zone can be maintained for
                ' this parent while a price survey is in progress.
                If WIC.ServiceAgents.Instance.VendorServicesAgent.IsCorporateParentZonesInUse(CType(cboCorpParents.SelectedValue, Integer)) Then
                    MsgBox("You cannot maintain corporate parent zones while price surveys are in progress.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                Dim frmMaintainZone As New frmMaintainZone
                ' A zone id of 0 is passed here, whereas Edit passes the id of the grid's current
                ' row.
                frmMaintainZone.SelectedZoneId = 0
                frmMaintainZone.CorporateParentId = cboCorpParents.SelectedValue
                frmMaintainZone.CorporateParentName = cboCorpParents.Text
                ' The grid is rebuilt only when the dialog returns OK; any other result leaves the
                ' grid as it was.
                If frmMaintainZone.ShowDialog = DialogResult.OK Then
                    ' Clearing the columns and unbinding before re-adding stops the columns from
                    ' being duplicated on each refresh.
                    gvZones.Columns.Clear()
                    gvZones.DataSource = Nothing
                    Dim dsZones As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent.GetZones(cboCorpParents.SelectedValue)

                    ' Column order matters: ZoneId is index 0, Description index 1 and Active
                    ' index 2, and Edit and Delete read the current row's cells by these indexes.
                    gvZones.Columns.Add(SetDGViewTextColumn("ZoneId", 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                    gvZones.Columns.Add(SetDGViewTextColumn("Description", 150, True, 50, "Zone Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                    gvZones.Columns.Add(SetDGViewCheckBoxColumn("Active", 15, True, 50, "Active"))

                    gvZones.DataSource = dsZones.Tables(0)

                    ' The ZoneId column stays in the grid so its value can be read, but it is
                    ' hidden from the user.
                    gvZones.Columns(0).Visible = False
                    gvZones.RowHeadersVisible = False
                    gvZones.ReadOnly = True
                    ' With no zones there is no row to act on, so Edit and Delete are disabled;
                    ' any row re-enables both.
                    If dsZones.Tables(0).Rows.Count = 0 Then
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    Else
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    End If
                    mDataGridUpdated = True
                End If
                ' ShowDialog does not dispose the form, so it is disposed here whatever result it
                ' returned.
                frmMaintainZone.Dispose()
            Else
                MsgBox("You do not have sufficient permission to add Corporate Parent Zones. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            Dim intZoneId As Integer
            ' Editing requires MODIFY access on the corporate parent zone feature.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MODIFYACCESSLEVEL, WIC.Security.FeatureTypeEnum.CORPORATEPARENTZONE) Then

                If WIC.ServiceAgents.Instance.VendorServicesAgent.IsCorporateParentZonesInUse(CType(cboCorpParents.SelectedValue, Integer)) Then
                    MsgBox("You cannot maintain corporate parent zones while price surveys are in progress.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                ' The id comes from hidden column 0 of the current row; if the grid has no current
                ' row, this line throws and the exception goes to HandleException.
                intZoneId = gvZones.CurrentRow.Cells(0).Value
                Dim frmMaintainZone As New frmMaintainZone

                frmMaintainZone.SelectedZoneId = intZoneId
                frmMaintainZone.CorporateParentId = cboCorpParents.SelectedValue
                frmMaintainZone.CorporateParentName = cboCorpParents.Text
                frmMaintainZone.Text = "Edit Zone"
                frmMaintainZone.SelectedZoneName = gvZones.CurrentRow.Cells(1).Value
                ' The Active cell holds a Y or N flag: "Y" gives True and any other value, such as
                ' "N", gives False.
                frmMaintainZone.Active = IIf(gvZones.CurrentRow.Cells(2).Value = "Y", True, False)
                ' On OK the grid is rebuilt with the same columns and button rules as after an
                ' add.
                If frmMaintainZone.ShowDialog = DialogResult.OK Then

                    gvZones.Columns.Clear()
                    gvZones.DataSource = Nothing
                    Dim dsZones As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent.GetZones(cboCorpParents.SelectedValue)

                    gvZones.Columns.Add(SetDGViewTextColumn("ZoneId", 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                    gvZones.Columns.Add(SetDGViewTextColumn("Description", 150, True, 50, "Zone Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                    gvZones.Columns.Add(SetDGViewCheckBoxColumn("Active", 15, True, 50, "Active"))

                    gvZones.DataSource = dsZones.Tables(0)

                    gvZones.Columns(0).Visible = False
                    gvZones.RowHeadersVisible = False
                    gvZones.ReadOnly = True
                    If dsZones.Tables(0).Rows.Count = 0 Then
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    Else
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    End If
                    mDataGridUpdated = True
                End If
                frmMaintainZone.Dispose()
            Else
                MsgBox("You do not have sufficient permission to edit Corporate Parent Zones. Please contact your supervisor.", MsgBoxStyle.Exclamation, "Manage Online Application Parameters")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever a different parent is chosen, including the selection made on load, and
    ''' rebuilds the grid from that parent's zones.
    ''' </summary>
    Private Sub cboCorpParents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCorpParents.SelectedIndexChanged
        Try
            gvZones.Columns.Clear()
            gvZones.DataSource = Nothing
            Dim dsZones As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent.GetZones(cboCorpParents.SelectedValue)

            gvZones.Columns.Add(SetDGViewTextColumn("ZoneId", 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            gvZones.Columns.Add(SetDGViewTextColumn("Description", 150, True, 50, "Zone Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
            gvZones.Columns.Add(SetDGViewCheckBoxColumn("Active", 15, True, 50, "Active"))

            gvZones.DataSource = dsZones.Tables(0)

            gvZones.Columns(0).Visible = False
            gvZones.RowHeadersVisible = False
            gvZones.ReadOnly = True
            If dsZones.Tables(0).Rows.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Else
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            End If
            ' Add is enabled once any parent is selected; this handler never disables it.
            If cboCorpParents.SelectedIndex <> -1 Then
                btnAdd.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' When a value cannot be shown in the Active column, the cell is set to "N". Cancelling the
    ''' event suppresses the grid's default error handling for every column.
    ''' </summary>
    Private Sub dgvZones_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try
            If (e.ColumnIndex = gvZones.Columns.Item("Active").Index) Then
                gvZones.Rows(e.RowIndex).Cells("Active").Value = "N"
            End If
            e.Cancel = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    
    ''' <summary>
    ''' Closes the form; any exception raised during closing is reported through HandleException.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' The resource manager supplies the confirmation text for string 10617, formatted with
            ' "delete" and "Zone".
            Dim objMain As New WIC.Common.ResourceManager
            ' Deleting is checked against MODIFY access, the same level that Edit uses.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MODIFYACCESSLEVEL, WIC.Security.FeatureTypeEnum.CORPORATEPARENTZONE) Then

                If WIC.ServiceAgents.Instance.VendorServicesAgent.IsCorporateParentZonesInUse(CType(cboCorpParents.SelectedValue, Integer)) Then
                    MsgBox("You cannot maintain corporate parent zones while price surveys are in progress.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                ' Only a Yes answer deletes; any other answer leaves the zone and grid unchanged.
                Select Case AskQuestion(String.Format(objMain.GetString(10617D), "delete", "Zone"), Me.Text)
                    Case DialogResult.Yes
                        'Call function to delete the selected Zone
                        WIC.ServiceAgents.Instance.VendorServicesAgent.DeleteZone(gvZones.CurrentRow.Cells(0).Value)

                        gvZones.Columns.Clear()
                        gvZones.DataSource = Nothing
                        Dim dsZones As DataSet = WIC.ServiceAgents.Instance.VendorServicesAgent.GetZones(cboCorpParents.SelectedValue)

                        gvZones.Columns.Add(SetDGViewTextColumn("ZoneId", 0, False, 0, "", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                        gvZones.Columns.Add(SetDGViewTextColumn("Description", 150, True, 50, "Zone Name", DataGridViewContentAlignment.NotSet, DataGridViewContentAlignment.NotSet))
                        gvZones.Columns.Add(SetDGViewCheckBoxColumn("Active", 15, True, 50, "Active"))

                        gvZones.DataSource = dsZones.Tables(0)

                        gvZones.Columns(0).Visible = False
                        gvZones.RowHeadersVisible = False
                        gvZones.ReadOnly = True
                        ' Unlike Add and Edit, this refresh only disables the buttons when no
                        ' zones remain; otherwise they keep their current state.
                        If dsZones.Tables(0).Rows.Count = 0 Then
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                        End If
                        mDataGridUpdated = True
                End Select
            Else
                MsgBox("You do not have sufficient permission to delete Corporate Parent Zones. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            ' A failure whose message contains "deleted" after its first character is reported as
            ' a zone in use; any other failure goes to HandleException.
            If ex.Message.ToString.IndexOf("deleted") > 0 Then
                MsgBox("The selected zone is in use and cannot be deleted.", MsgBoxStyle.Information, Me.Text)
            Else
                HandleException(ex, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Counts selected cells rather than selected rows; because the grid uses full-row selection,
    ''' either count shows whether a row is selected.
    ''' </summary>
    Private Sub gvZones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If gvZones.SelectedCells.Count > 0 Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Edit and Delete when at least one row is selected and disables both otherwise.
    ''' </summary>
    Private Sub gvZones_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If gvZones.SelectedRows.Count > 0 Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same rule as the mouse-down handler, using the selection as it stands after the
    ''' button is released.
    ''' </summary>
    Private Sub gvZones_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If gvZones.SelectedRows.Count > 0 Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' After each click on the grid, Edit and Delete are enabled only if a row is selected, so
    ''' clicking empty space with no selection disables them.
    ''' </summary>
    Private Sub gvZones_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvZones.MouseClick
        Try
            If gvZones.SelectedRows.Count > 0 Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
