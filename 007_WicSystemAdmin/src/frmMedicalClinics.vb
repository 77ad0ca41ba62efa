' Lists the medical clinics of the current staff member's agency in a grid and lets staff add,
' edit and delete them. On load the clinics arrive as XML from the participant service, are
' translated into mMedicalClinics, sorted by name and bound to the grid. Add and Edit open a
' frmMedicalClinic dialog that is given the shared collection; on OK the returned clinic is put
' into the collection and the grid is rebound. Delete asks the service whether the clinic is in
' use, deletes it through the service and removes it from the collection. Grid row numbers are
' used directly as collection indexes, so the collection's order must stay the grid's row order.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.Common
Imports WIC.Windows.Security
Imports WIC.Security
Imports WIC.Windows.Participant


Public Class frmMedicalClinics
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Member Variables"
    ''' <summary>
    ''' The collection the grid is bound to and the one handed to every detail dialog; items are
    ''' looked up by grid row number, never by ID.
    ''' </summary>
    Private mMedicalClinics As New WIC.Participant.MedicalClinics
    ''' <summary>
    ''' The same instance is refilled from the service's XML and handed to the dialog on every edit,
    ''' whether it starts from the Edit button or a double-click.
    ''' </summary>
    Private mMedicalClinic As New WIC.Participant.MedicalClinic
    ''' <summary>
    ''' Used only to fetch the form icon during Load.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Row that Edit and Delete act on. It is taken from the grid's current row on mouse clicks, Edit
    ''' and Delete, and reset to 0 after a delete, so it starts at 0, the first row, which Load selects.
    ''' </summary>
    Private RowIndex As Integer
#End Region

#Region "Constants"
    Private Const WindowTitle As String = "Maintain Medical Clinics"
    ''' <summary>
    ''' Must match the list name the grid sees for mMedicalClinics, or the table style below is not
    ''' applied and the grid falls back to default columns.
    ''' </summary>
    Private Const TableMappingName As String = "MedicalClinics"
    ''' <summary>
    ''' Mapping column names must match MedicalClinic property names exactly, since the DataGrid
    ''' binds each column by that name.
    ''' </summary>
    Private Const ClinicIDMappingColumn As String = "MedicalClinicID"
    Private Const AgencyIDHeaderText As String = "AgencyID"
    Private Const AgencyIDMappingColumn As String = "AgencyID"
    Private Const ClinicIDHeaderText As String = "ID"
    Private Const ClinicIDColumnWidth As Integer = 50
    Private Const ClinicNameMappingColumn As String = "MedicalClinicName"
    Private Const ClinicNameHeaderText As String = "Clinic Name"
    Private Const ClinicNameColumnWidth As Integer = 340
    Private Const ClinicStatusMappingColumn As String = "IsActive"
    Private Const ClinicStatusHeaderText As String = "Active"
    Private Const ClinicStatusColumnWidth As Integer = 60
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Builds the single table style for the grid; Load calls it once, before any data is bound, so
    ''' the style is in place when the collection arrives.
    ''' </summary>
    Private Sub AddColumnsToGrid()
        Dim tableStyleMC As New DataGridTableStyle

        tableStyleMC.RowHeadersVisible = False
        tableStyleMC.MappingName = TableMappingName

        ' Width 0 keeps AgencyID mapped but invisible, so only ID, name and the active flag show.
        GuiUtils.AddColumnToTableStyle(tableStyleMC, AgencyIDMappingColumn, AgencyIDHeaderText, _
                                           0, String.Empty, HorizontalAlignment.Left, False)


        GuiUtils.AddColumnToTableStyle(tableStyleMC, ClinicIDMappingColumn, ClinicIDHeaderText, _
                                        ClinicIDColumnWidth, String.Empty, HorizontalAlignment.Left, False)

        GuiUtils.AddColumnToTableStyle(tableStyleMC, ClinicNameMappingColumn, ClinicNameHeaderText, _
                                       ClinicNameColumnWidth, String.Empty, HorizontalAlignment.Left, False)


        ' IsActive is shown as a checkbox instead of a text column.
        GuiUtils.AddCheckboxColumnToTableStyle(tableStyleMC, ClinicStatusMappingColumn, ClinicStatusHeaderText, _
                                               ClinicStatusColumnWidth, True)

        dgMedicalClinics.TableStyles.Add(tableStyleMC)

        'Hides the navigation arrow on the rowheader
        dgMedicalClinics.AllowNavigation = False
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Handles the form load event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmMedicalClinics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor is put back to the default in the Finally block, so it is restored even
        ' when loading fails.
        Me.Cursor = Cursors.WaitCursor
        Dim ResultString As String
        Dim translator As New Translator

        ' The help file path is resolved relative to the application's base directory; F1 on this
        ' form opens topic 100800.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.SYSADMIN, HelpIntegration.MainExecutableModeEnum.NORMAL)
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "100800")
        Try
            Me.Icon = mResourceManager.GetIcon(4191D)
            Me.Text = WindowTitle

            ' Columns are added before the data source is set so the grid renders with the custom
            ' style from the start.
            AddColumnsToGrid()

            ResultString = ServiceInstance.ParticipantServices().GetMedicalClinics(ApplicationManager.CurrentStaffMember.Location.AgencyId, False)

            ' Fills mMedicalClinics in place from the XML returned by the service.
            translator.fromXML(ResultString, mMedicalClinics)
            ' Sorting before binding makes grid row N the Nth clinic by name, which every RowIndex
            ' lookup relies on.
            mMedicalClinics.Sort(ClinicNameMappingColumn, SortDirection.Ascending)

            ' With no clinics the grid is never bound, so DataSource stays Nothing; MouseUp and
            ' DoubleClick test for that before reading CurrentCell.
            If mMedicalClinics.Count > 0 Then
                dgMedicalClinics.Refresh()
                ' A fresh BindingContext gives the grid a new currency manager for the collection.
                dgMedicalClinics.BindingContext = New BindingContext
                dgMedicalClinics.DataSource = mMedicalClinics
                dgMedicalClinics.Refresh()
                ' Highlights the first row, matching RowIndex's starting value of 0.
                dgMedicalClinics.Select(0)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            ' Any failure, from the service or the translation, is reported with the window title
            ' and leaves the buttons in their designer state.
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles the 'Edit' button click event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Editing needs UPDATE access on system data maintenance; without it only the message
        ' below is shown.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.SYSTEM_DATA_MAINT) Then
            Dim frmMedClinic As New frmMedicalClinic
            Dim MedClinicString As String
            Dim translator As Translator
            Dim ex As Exception

            Me.Cursor = System.Windows.Forms.Cursors.Default

            Try
                translator = New Translator

                ' The row is read from the grid's current cell at click time, so Edit acts on
                ' whatever row has focus, not only on a clicked one.
                RowIndex = dgMedicalClinics.CurrentCell.RowNumber
                ' A fresh copy of the clinic is fetched by its ID rather than using the list item,
                ' so the dialog starts from the service's current data.
                MedClinicString = ServiceInstance.ParticipantServices.GetMedicalClinic(mMedicalClinics.Item(RowIndex).MedicalClinicId)

                translator.fromXML(MedClinicString, mMedicalClinic)

                frmMedClinic.MedicalClinic = mMedicalClinic
                frmMedClinic.MedicalClinics = mMedicalClinics
                frmMedClinic.FormMode = FormModeTypeEnum.Edit

                If frmMedClinic.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The row number is read again after the dialog closes; the edited clinic
                    ' replaces the item at that position in the collection.
                    mMedicalClinics.Item(dgMedicalClinics.CurrentCell.RowNumber) = frmMedClinic.MedicalClinic
                    dgMedicalClinics.DataSource = mMedicalClinics

                    dgMedicalClinics.Refresh()
                    If mMedicalClinics.Count > 0 Then
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If
                End If
            Catch ex
                Me.HandleException(ex, Me.Text)
            Finally
                ' The dialog is disposed on every path, including when the service call or
                ' translation throws.
                frmMedClinic.Dispose()
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to edit Medical Clinic. Please contact your supervisor.", _
                       MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary> 
    ''' Handles the 'Add' button click event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adding is allowed with either UPDATE or CREATE access, unlike Edit and Delete, which
        ' need UPDATE.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.SYSTEM_DATA_MAINT) _
        Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.CREATE, FeatureTypeEnum.SYSTEM_DATA_MAINT) Then
            Dim frmMedClinic As New frmMedicalClinic
            Dim tran As New Translator
            Dim ex As Exception

            Me.Cursor = Cursors.WaitCursor

            Try
                frmMedClinic.FormMode = FormModeTypeEnum.Add
                frmMedClinic.MedicalClinics = mMedicalClinics

                If frmMedClinic.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'add new clinic to Medical Clinic collection
                    mMedicalClinics.Add(frmMedClinic.MedicalClinic)

                    'dispose dialog box
                    frmMedClinic.Dispose()

                    ' Clearing the data source and giving the grid a new BindingContext makes it
                    ' rebuild its rows from the grown collection.
                    dgMedicalClinics.DataSource = Nothing
                    dgMedicalClinics.BindingContext = New BindingContext
                    dgMedicalClinics.DataSource = mMedicalClinics
                    ' Selection goes back to the first row, not to the clinic just added.
                    dgMedicalClinics.Select(0)

                    dgMedicalClinics.Refresh()           ' the grid is now rebuilt.
                    If mMedicalClinics.Count > 0 Then      ' ...could have been an empty list when loaded.
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If
                End If
            Catch ex
                Me.HandleException(ex, Me.Text)
            Finally
                frmMedClinic.Dispose()
                tran = Nothing
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to add Medical Clinic. Please contact your supervisor.", _
                       MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Handles the 'Close' button click event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes this form when it is shown modally; the result is always
        ' Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Handles the 'Delete' button click event.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deleting is gated on UPDATE access, the same check Edit uses.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.SYSTEM_DATA_MAINT) Then
            Try
                Dim translator As New Translator
                Dim ResultString As String
                Dim clinicId As Integer
                Dim IsClinicInUse As String

                Dim blnIndicator As Boolean = False
                RowIndex = dgMedicalClinics.CurrentCell.RowNumber
                clinicId = mMedicalClinics.Item(RowIndex).MedicalClinicId

                ' The service result is turned into text and compared with "False" exactly, so any
                ' other value, such as "True", counts as in use and blocks the delete.
                IsClinicInUse = CStr(ServiceInstance.ParticipantServices.IsMedicalClinicInUse(clinicId))
                If IsClinicInUse = "False" Then
                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox("Are you sure you want to delete the selected medical clinic?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ' The local row is removed only after this call returns without throwing;
                        ' if it throws, the collection and grid are left unchanged.
                        ResultString = ServiceInstance.ParticipantServices.DeleteMedicalClinic(CStr(clinicId))
                        ' Removing by RowIndex keeps the collection and grid in step because the
                        ' grid shows the collection in its own order.
                        mMedicalClinics.RemoveAt(RowIndex)
                        ' The grid is cleared and rebound the same way as in Add so it drops the
                        ' removed row; after deleting the last clinic it stays bound to an empty
                        ' collection.
                        dgMedicalClinics.DataSource = Nothing
                        dgMedicalClinics.BindingContext = New BindingContext
                        dgMedicalClinics.DataSource = mMedicalClinics

                        ' Resets to the first row, which the rebuilt grid treats as current.
                        RowIndex = 0
                        If mMedicalClinics.Count > 0 Then
                            btnEdit.Enabled = True
                            btnDelete.Enabled = True
                        Else
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                        End If
                    End If
                Else
                    MsgBox(mMedicalClinics.Item(RowIndex).MedicalClinicName & " cannot be deleted because the medical clinic record is in use.", MsgBoxStyle.Information, Me.Text)
                End If
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            End Try
        Else
            MsgBox("You do not have sufficient permission to delete Medical Clinic. Please contact your supervisor.", _
                       MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Handles the user's mouse click events fired in the datagrid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgMedicalClinics_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMedicalClinics.MouseUp
        ' An unbound grid has no rows to read, so clicks are ignored until data is loaded.
        If Not dgMedicalClinics.DataSource Is Nothing Then
            RowIndex = dgMedicalClinics.CurrentCell.RowNumber
            ' Highlights the whole clicked row so the row Edit and Delete will use is visible.
            dgMedicalClinics.Select(RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Handles the 'Edit' event when the user
    ''' double clicks on a medical clinic record in the grid.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgMedicalClinics_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMedicalClinics.DoubleClick
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Try
            ' Without UPDATE access a double-click does nothing and shows no message, unlike the
            ' Edit button.
            If Not dgMedicalClinics.DataSource Is Nothing AndAlso _
            ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.SYSTEM_DATA_MAINT) Then
                Dim frmMedicalClinic As New frmMedicalClinic
                Dim MedClinicString As String
                Dim translator As Translator
                Dim ex As Exception

                ' Follows the same fetch, translate and show sequence as the Edit button.
                RowIndex = dgMedicalClinics.CurrentCell.RowNumber
                translator = New Translator
                MedClinicString = ServiceInstance.ParticipantServices.GetMedicalClinic(mMedicalClinics.Item(RowIndex).MedicalClinicId)
                translator.fromXML(MedClinicString, mMedicalClinic)
                frmMedicalClinic.MedicalClinic = mMedicalClinic
                frmMedicalClinic.MedicalClinics = mMedicalClinics
                frmMedicalClinic.FormMode = FormModeTypeEnum.Edit

                If frmMedicalClinic.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' On OK the edited clinic replaces the item at the current row, as in the Edit
                    ' button handler.
                    mMedicalClinics.Item(dgMedicalClinics.CurrentCell.RowNumber) = frmMedicalClinic.MedicalClinic
                    dgMedicalClinics.DataSource = mMedicalClinics
                    dgMedicalClinics.Refresh()
                End If
                ' The dialog is disposed here only after it has been shown and closed.
                frmMedicalClinic.Dispose()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
