' Shows a grid of organizations and lets a staff member add, edit or delete them. On load the
' participant service returns every organization as XML, which a Translator turns into an
' Organizations collection; the collection is sorted by name and bound to the grid. Add and Edit
' open a frmOrganization dialog that is given the shared collection. When that dialog returns OK,
' UpdateOrganizations takes the dialog's collection and item, rebinds the grid and selects the
' matching row. Delete first asks the service whether the organization is in use, and only then
' asks the user to confirm and calls the service delete.
Option Strict Off
Option Explicit On
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

Public Class frmOrganizations
	Inherits DRALENIA.BPDS.Windows.Forms.Form
    ''' <summary>
    ''' Bound to the grid. The row number of the grid's current cell is used directly as an index
    ''' into this list, so its order must match what the grid shows.
    ''' </summary>
    Dim mOrganizations As New Organizations
    ''' <summary>
    ''' Holds the organization last fetched for editing or returned by the add or edit dialog.
    ''' </summary>
    Dim mOrganization As New Organization
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Set only by UpdateOrganizations; it decides whether closing reports OK or Cancel.
    ''' </summary>
    Private mHasChanges As Boolean
    Private Const WindowTitle As String = "Organizations"

    ''' <summary>
    ''' The grid applies the table style built in AddColumnsToGrid only when this mapping name
    ''' matches the name of the bound list.
    ''' </summary>
    Private Const TableMappingName As String = "Organizations"
    ''' <summary>
    ''' This is also the sort key used at load, so rows appear in name order.
    ''' </summary>
    Private Const OrgNameMappingColumn As String = "OrganizationName"
    Private Const OrgNameHeaderText As String = "Name"

    Private Const OrgNameColumnWidth As Integer = 360

    Private Const OrgStatusMappingColumn As String = "IsActive"
    Private Const OrgStatusHeaderText As String = "Active"
    Private Const OrgStatusColumnWidth As Integer = 60

    ''' <summary>
    ''' Called once from the load handler, before the list is bound. It builds a single table style
    ''' with a left-aligned name column and an Active checkbox column.
    ''' </summary>
    Private Sub AddColumnsToGrid()
        Dim tsdOrganization As New DataGridTableStyle
        tsdOrganization.RowHeadersVisible = False
        tsdOrganization.MappingName = TableMappingName
        Call GuiUtils.AddColumnToTableStyle(tsdOrganization, OrgNameMappingColumn, OrgNameHeaderText, OrgNameColumnWidth, "", HorizontalAlignment.Left, False)
        Call GuiUtils.AddCheckboxColumnToTableStyle(tsdOrganization, OrgStatusMappingColumn, OrgStatusHeaderText, OrgStatusColumnWidth, True)
        Me.dgOrganizations.TableStyles.Add(tsdOrganization)
        ' This turns off the grid's child-relation navigation links, so only the flat list is
        ' shown.
        Me.dgOrganizations.AllowNavigation = False
    End Sub

    Private Sub frmOrganizations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Get an hourglass
        Me.Cursor = Cursors.WaitCursor
        Dim strReply As String
        Dim objXlator As New DRALENIA.BPDS.DataAccess.Translator

        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICADM, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Me.Icon = mResourceManager.GetIcon(4142)
            Me.Text = WindowTitle

            ' Add the column in the Data Grid
            Call AddColumnsToGrid()

            ' get all Organizations
            strReply = ServiceInstance.ParticipantServices.GetAllOrganizations(False)
            objXlator.fromXML(strReply, mOrganizations)
            ' Sorting happens before binding, so grid row N and mOrganizations(N) refer to the
            ' same organization.
            mOrganizations.Sort(OrgNameMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            ' Assign the organizations to the grid
            If mOrganizations.Count > 0 Then
                Me.dgOrganizations.Refresh()
                ' A new BindingContext gives the grid fresh position tracking for this list.
                Me.dgOrganizations.BindingContext = New System.Windows.Forms.BindingContext
                Me.dgOrganizations.DataSource = mOrganizations
                Me.dgOrganizations.Refresh()
                Me.dgOrganizations.Select(0)
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
            Else
                Me.btnEdit.Enabled = False
                Me.btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objXlator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only staff with change access to organizations can edit. The row under the current cell
    ''' picks the organization, and the dialog is opened in Edit mode.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnEdit.Click
        Dim objContainer As New frmOrganization
        Dim intRowIndex As Integer
        Dim strMessage As String
        Dim objXlator As DRALENIA.BPDS.DataAccess.Translator
        Me.Cursor = Cursors.Default
        Try
            Dim tpCell As DataGridCell = Me.dgOrganizations.CurrentCell()
            intRowIndex = tpCell.RowNumber
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ChangeAccess, FeatureTypeEnum.OrganizationsSecurity) Then
                objXlator = New DRALENIA.BPDS.DataAccess.Translator()
                mOrganization = New Organization
                ' The organization is fetched again from the service by its id rather than taken
                ' from the grid's item, so the dialog edits the service's current copy.
                strMessage = ServiceInstance.ParticipantServices.GetOrganization(mOrganizations(intRowIndex).OrganizationId)
                objXlator.fromXML(strMessage, mOrganization)
                objContainer.Organization = mOrganization
                ' The dialog gets the same collection reference; on OK, whatever collection and
                ' item the dialog exposes replace this form's own.
                objContainer.Organizations = mOrganizations
                objContainer.FormMode = FormModeTypeEnum.Edit
                If objContainer.ShowDialog() = DialogResult.OK Then
                    Call UpdateOrganizations(objContainer.Organizations, objContainer.Organization)
                End If
            Else
                MsgBox(ResourceManager.GetString(MessageStringEnum.InsufficientPermissions, "edit", "Organization"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

	''' <summary>
	''' Requires add access. The dialog gets no Organization beforehand; the one it exposes after OK
	''' is the new item that UpdateOrganizations looks for.
	''' </summary>
	Private Sub btnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAdd.Click
        Dim frmAdd As New frmOrganization
        Dim objXlator As New DRALENIA.BPDS.DataAccess.Translator

        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.AddAccess, FeatureTypeEnum.OrganizationsSecurity) Then
                frmAdd.FormMode = FormModeTypeEnum.Add
                frmAdd.Organizations = mOrganizations
                If frmAdd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Call UpdateOrganizations(frmAdd.Organizations, frmAdd.Organization)
                End If
            Else
                MsgBox(ResourceManager.GetString(MessageStringEnum.InsufficientPermissions, "add", "Organization"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objXlator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Finds Item by OrganizationId with a linear search. For example, with ids 5, 9 and 12 and
    ''' Item id 9, intIndex becomes 1 and row 1 is selected and scrolled into view. If Items is
    ''' Nothing or no id matches, intIndex stays -1 and no row is selected.
    ''' </summary>
    Private Sub UpdateOrganizations(ByVal Items As Organizations, ByVal Item As Organization)
        Dim intIndex As Integer = -1
        If Items IsNot Nothing Then
            For intRowIndex As Integer = 0 To Items.Count - 1
                If Items(intRowIndex).OrganizationId = Item.OrganizationId Then
                    intIndex = intRowIndex
                    Exit For
                End If
            Next
        End If
        mOrganizations = Items
        mOrganization = Item
        ' DataSource is cleared and the BindingContext is replaced around it, so the grid drops
        ' its old binding and rebuilds its rows. This matters even when Items is the same
        ' collection instance the grid already shows.
        dgOrganizations.BindingContext = New BindingContext
        dgOrganizations.DataSource = Nothing
        dgOrganizations.Refresh()
        dgOrganizations.BindingContext = New BindingContext
        Me.dgOrganizations.DataSource = mOrganizations
        dgOrganizations.Refresh()
        If intIndex >= 0 Then
            dgOrganizations.SelectRow(intIndex)
            dgOrganizations.ScrollToRow(intIndex)
        End If

        ' Edit and Delete are usable only when there is at least one row.
        Me.btnEdit.Enabled = mOrganizations IsNot Nothing AndAlso mOrganizations.Count > 0
        Me.btnDelete.Enabled = Me.btnEdit.Enabled

        mHasChanges = True
    End Sub

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it; OK tells the
        ' caller that an add or edit went through.
        Me.DialogResult = If(mHasChanges, DialogResult.OK, DialogResult.Cancel)
    End Sub

	''' <summary>
	''' Delete is guarded by the change-access permission. The service decides whether the
	''' organization is in use, and its reply is translated into a Boolean. Only an organization
	''' that is not in use, and only after the user confirms, is deleted on the service and then
	''' removed from the local list.
	''' </summary>
	Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        Dim intRowIndex As Integer
        Dim lblnIsParticipantOrg As Boolean
        Dim strMessage As String
        Dim intOrgID As Integer
        Dim strXmlReturnMessage As String
        Dim objXlator As DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim tpCell As DataGridCell = Me.dgOrganizations.CurrentCell       'current cell location
            intRowIndex = tpCell.RowNumber                                    'get the current row
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ChangeAccess, FeatureTypeEnum.OrganizationsSecurity) Then
                ' Check if organization is in use
                objXlator = New DRALENIA.BPDS.DataAccess.Translator()
                lblnIsParticipantOrg = False
                intOrgID = mOrganizations.Item(intRowIndex).OrganizationId
                strMessage = ServiceInstance.ParticipantServices.IsOrganizationInUse(intOrgID)
                ' lblnIsParticipantOrg starts as False, and fromXML overwrites it with the
                ' service's answer.
                objXlator.fromXML(strMessage, lblnIsParticipantOrg)
                If lblnIsParticipantOrg = False Then
                    ' DefaultButton2 makes No the default answer. The "{Control Label}"
                    ' placeholder in the template is replaced with the organization's name.
                    If MsgBox(mResourceManager.GetString(MessageStringEnum.DeleteConfirmationTemplate).Replace("{Control Label}", mOrganizations.Item(intRowIndex).OrganizationName), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ' The reply is not inspected. If the call throws, the Catch block handles
                        ' it and the row stays in the list.
                        strXmlReturnMessage = ServiceInstance.ParticipantServices.DeleteOrganization(intOrgID)
                        'if deleted get rid of it from the grid
                        mOrganizations.RemoveAt(intRowIndex)
                        ' The grid is rebound after RemoveAt so that it shows one row fewer. The
                        ' buttons are then re-enabled only if any rows remain.
                        Me.dgOrganizations.DataSource = Nothing
                        Me.dgOrganizations.BindingContext = New BindingContext
                        Me.dgOrganizations.DataSource = mOrganizations
                        intRowIndex = 0
                        If mOrganizations.Count > 0 Then
                            Me.btnEdit.Enabled = True
                            Me.btnDelete.Enabled = True
                        Else
                            Me.btnEdit.Enabled = False
                            Me.btnDelete.Enabled = False
                        End If
                    End If
                Else
                    ' An organization that is in use is left untouched, and the user only sees an
                    ' information message.
                    MsgBox(mResourceManager.GetString(MessageStringEnum.DeleteNotAllowedTemplate).Replace("{Control Label}", mOrganizations.Item(intRowIndex).OrganizationName), MsgBoxStyle.Information, Me.Text)
                End If
            Else
                MsgBox(ResourceManager.GetString(MessageStringEnum.InsufficientPermissions, "delete", "Organization"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
	End Sub

	''' <summary>
	''' A double-click reuses the Edit button's handler, including its permission check and its use
	''' of the current row.
	''' </summary>
	Private Sub dgOrganizations_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgOrganizations.DoubleClick
		Try
			btnEdit.PerformClick()
		Catch exp As Exception
			HandleException(exp, Me.Text)
		End Try
	End Sub

   End Class
