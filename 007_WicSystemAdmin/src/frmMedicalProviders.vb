' Shows the current staff member's agency's medical providers in a grid and lets staff add, edit
' and delete them. On load the provider list comes back from the participant service as XML, is
' translated into mMedicalProviders, sorted by name and bound to the grid, so grid row numbers are
' indexes into that collection. Add and Edit open frmMedicalProvider and give it the shared
' collection. On OK the dialog's provider is appended, or replaces the item at the grid's current
' row, and the grid is redrawn or rebound. Delete first asks the service whether the provider is
' in use, then confirms, deletes it on the service and removes it locally. The Edit and Delete
' buttons are enabled only while the collection holds at least one provider.
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Participant


Public Class frmMedicalProviders
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"
    Private Const WindowTitle As String = "Maintain Medical Providers"
    Private Const TableMappingName As String = "MedicalProviders"
    Private Const AgencyIDMappingColumn As String = "AgencyID"
    Private Const AgencyIDHeaderText As String = "AgencyID"
    Private Const ClinicIDMappingColumn As String = "MedicalProviderID"
    Private Const ClinicIDHeaderText As String = "ID"
    Private Const ClinicIDColumnWidth As Int32 = 50
    Private Const ClinicNameMappingColumn As String = "MedicalProviderName"
    Private Const ClinicNameHeaderText As String = "Provider Name"
    Private Const ClinicNameColumnWidth As Int32 = 340
    Private Const ClinicStatusMappingColumn As String = "IsActive"
    Private Const ClinicStatusHeaderText As String = "Active"
    Private Const ClinicStatusColumnWidth As Int32 = 60
#End Region

#Region "Member Variables"

    ''' <summary>
    ''' Collection bound to the grid and handed to every dialog; Add appends to it without sorting,
    ''' so a new provider shows at the end of the list.
    ''' </summary>
    Private mMedicalProviders As New MedicalProviders
    ''' <summary>
    ''' Single instance reused by Edit and DoubleClick: each fills it from the service's XML for the
    ''' selected provider before passing it to the dialog.
    ''' </summary>
    Private mMedicalProvider As New MedicalProvider
    Private mResourceManager As New ResourceManager

    ''' <summary>
    ''' Row that Edit and Delete act on. It is set from the grid's current row by MouseUp, DoubleClick,
    ''' Edit and Delete, and reset to 0 after a delete. It starts at 0, which matches the first row
    ''' selected on load.
    ''' </summary>
    Private RowIndex As Integer

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds one table style whose MappingName must match the bound source for these columns to be
    ''' used; otherwise the grid shows its default columns.
    ''' </summary>
    Private Sub AddColumnsToGrid()

        Dim tableStyle As New System.Windows.Forms.DataGridTableStyle

        tableStyle.RowHeadersVisible = False
        tableStyle.MappingName = TableMappingName

        ' Width 0 keeps the AgencyID column in the style without showing it.
        GuiUtils.AddColumnToTableStyle(tableStyle, AgencyIDMappingColumn, AgencyIDHeaderText, 0, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicIDMappingColumn, ClinicIDHeaderText, ClinicIDColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ClinicNameMappingColumn, ClinicNameHeaderText, ClinicNameColumnWidth, "", HorizontalAlignment.Left, False)
        GuiUtils.AddCheckboxColumnToTableStyle(tableStyle, ClinicStatusMappingColumn, ClinicStatusHeaderText, ClinicStatusColumnWidth, True)

        dgMedicalProviders.TableStyles.Add(tableStyle)
        ' Turning off navigation stops the grid from offering links into child lists, so it stays
        ' a flat list.
        dgMedicalProviders.AllowNavigation = False

    End Sub


    Private Sub frmMedicalProviders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim medicalProviderTranslator As New Translator
        Dim XMLString As String

        ' The wait cursor is put back in Finally, whether loading succeeds or an exception is
        ' handled.
        MyBase.Cursor = Cursors.WaitCursor


        ' The help file path is the application's base directory plus the relative path from
        ' HelpIntegration; pressing F1 on the form opens the topic whose ID is set below.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & _
            HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICInterface, HelpIntegration.MainExecutableModeEnum.Default)
        'Help Files help open at the appropriate topic
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        'Set the help topic to the help ID number
        HelpProvider1.SetHelpKeyword(Me, "100900")


        Try
            ' load the form icon
            Me.Icon = mResourceManager.GetIcon(4192D)

            Me.Text = WindowTitle
            AddColumnsToGrid()

            XMLString = ServiceInstance.ParticipantServices().GetMedicalProviders(ApplicationManager.CurrentStaffMember.Location.AgencyId(), False)

            medicalProviderTranslator.fromXML(XMLString, mMedicalProviders)

            ' Sorting happens before binding so that row N in the grid is item N in the
            ' collection, which Edit and Delete rely on.
            mMedicalProviders.Sort(ClinicNameMappingColumn, SortDirection.Ascending)

            ' With no providers the grid is never bound, so DataSource stays Nothing; MouseUp and
            ' DoubleClick test for that before reading the current row.
            If mMedicalProviders.Count > 0 Then

                dgMedicalProviders.Refresh()
                ' A fresh BindingContext drops any earlier currency position, so the grid starts
                ' at row 0 for this source.
                dgMedicalProviders.BindingContext = New BindingContext
                dgMedicalProviders.DataSource = mMedicalProviders
                dgMedicalProviders.Refresh()
                dgMedicalProviders.Select(0)
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            medicalProviderTranslator = Nothing
            MyBase.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Dim results As String
        Dim medicalProviderTranslator As Translator


        ' Edit needs READWRITE; unlike Add, an ADMIN level alone is not accepted here.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.READWRITE, FeatureTypeEnum.MAINTAIN_MEDICAL_PROVIDER) Then

            Dim medicalProvider As New frmMedicalProvider
            MyBase.Cursor = Cursors.Default

            Try

                ' The row is read at click time, and the provider is fetched again by its ID, so
                ' the dialog gets the full record from the service and not the grid's copy.
                RowIndex = dgMedicalProviders.CurrentCell.RowNumber
                medicalProviderTranslator = New Translator
                results = ServiceInstance.ParticipantServices().GetMedicalProvider(mMedicalProviders.Item(RowIndex).MedicalProviderId)
                medicalProviderTranslator.fromXML(results, mMedicalProvider)

                medicalProvider.MedicalProvider = mMedicalProvider
                medicalProvider.MedicalProviders = mMedicalProviders
                medicalProvider.FormMode = FormModeTypeEnum.EDIT

                If medicalProvider.ShowDialog() = DialogResult.OK Then

                    ' The edited provider replaces the item at the grid's current row.
                    mMedicalProviders.Item(dgMedicalProviders.CurrentCell.RowNumber) = medicalProvider.MedicalProvider

                    ' Reassigning the same source and refreshing redraws the replaced row in
                    ' place.
                    dgMedicalProviders.DataSource = mMedicalProviders

                    dgMedicalProviders.Refresh()
                    If mMedicalProviders.Count > 0 Then
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If

                End If


            Catch ex As Exception

                HandleException(ex, Me.Text)

            Finally

                MyBase.Cursor = Cursors.Default
                ' Forms shown with ShowDialog are not disposed when they close, so the dialog is
                ' disposed here on every path.
                medicalProvider.Dispose()

            End Try

        Else
            MsgBox("You do not have sufficient permission to edit Medical Provider. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If


    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' Or evaluates both permission checks; either level is enough to add.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.READWRITE, FeatureTypeEnum.MAINTAIN_MEDICAL_PROVIDER) Or _
        ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ADMIN, FeatureTypeEnum.MAINTAIN_MEDICAL_PROVIDER) Then
            Dim medicalProviders As New frmMedicalProvider
            Dim medicalProviderTranslator As New Translator
            MyBase.Cursor = Cursors.WaitCursor
            Try

                medicalProviders.FormMode = FormModeTypeEnum.ADD
                medicalProviders.MedicalProviders = mMedicalProviders

                If medicalProviders.ShowDialog() = DialogResult.OK Then

                    mMedicalProviders.Add(medicalProviders.MedicalProvider)

                    ' Clearing DataSource and giving a new BindingContext makes the grid rebuild
                    ' its rows for the new count before row 0 is selected.
                    dgMedicalProviders.DataSource = Nothing
                    dgMedicalProviders.BindingContext = New BindingContext
                    dgMedicalProviders.DataSource = mMedicalProviders
                    dgMedicalProviders.Select(0)
                    dgMedicalProviders.Refresh()


                    If mMedicalProviders.Count > 0 Then
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    Else
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    End If
                End If


            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                medicalProviderTranslator = Nothing
                medicalProviders.Dispose()
                MyBase.Cursor = Cursors.Default
            End Try

        Else

            MsgBox("You do not have sufficient permission to add Medical Provider. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' On a form shown with ShowDialog, setting DialogResult closes it and returns Cancel to
        ' the caller.
        DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim IsUsedFlag As Boolean
        Dim IsUsed As String
        Dim MedicalProviderID As Integer
        Dim results As String

        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.READWRITE, FeatureTypeEnum.MAINTAIN_MEDICAL_PROVIDER) Then

            Try

                Dim medicalProvidersTranslator As New Translator
                IsUsedFlag = False

                RowIndex = dgMedicalProviders.CurrentCell.RowNumber
                MedicalProviderID = mMedicalProviders.Item(RowIndex).MedicalProviderId
                ' The in-use answer is turned into text and compared with "False"; any other text,
                ' including "True", takes the in-use branch.
                IsUsed = CStr(ServiceInstance.ParticipantServices().IsMedicalProviderInUse(MedicalProviderID))

                If IsUsed = "False" Then
                    ' DefaultButton2 makes No the default, so pressing Enter does not delete.
                    If MsgBox("Are you sure you want to delete the selected medical provider?", _
                                               MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                                               Me.Text) = MsgBoxResult.Yes Then

                        ' The service delete runs before the local removal; if it throws, the
                        ' handler runs and the list and grid are left unchanged.
                        results = ServiceInstance.ParticipantServices().DeleteMedicalProvider(CStr(MedicalProviderID))

                        ' After removal the grid is rebound and RowIndex reset: deleting row 4 of
                        ' 5 would otherwise leave RowIndex 4 pointing past the last index, 3.
                        mMedicalProviders.RemoveAt(RowIndex)
                        dgMedicalProviders.DataSource = Nothing
                        dgMedicalProviders.BindingContext = New BindingContext
                        dgMedicalProviders.DataSource = mMedicalProviders
                        RowIndex = 0

                        If mMedicalProviders.Count > 0 Then
                            btnEdit.Enabled = True
                            btnDelete.Enabled = True
                        Else
                            btnEdit.Enabled = False
                            btnDelete.Enabled = False
                        End If

                    End If
                Else

                    ' RowIndex still names the row whose ID was checked, so the message shows that
                    ' provider's name.
                    MsgBox(mMedicalProviders.Item(RowIndex).MedicalProviderName + " cannot be deleted because the medical provider record is in use.", MsgBoxStyle.Information, Me.Text)

                End If

            Catch ex As Exception

                HandleException(ex, Me.Text)

            End Try

        Else
            MsgBox("You do not have sufficient permission to delete Medical Provider. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Keeps RowIndex in step with the clicked row and highlights the whole row; skipped while the
    ''' grid has no data source.
    ''' </summary>
    Private Sub dgMedicalProviders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMedicalProviders.MouseUp

        If dgMedicalProviders.DataSource IsNot Nothing Then
            RowIndex = dgMedicalProviders.CurrentCell.RowNumber
            dgMedicalProviders.Select(RowIndex)

        End If
    End Sub



    ''' <summary>
    ''' Same flow as Edit, except that without permission or data it does nothing and shows no
    ''' message.
    ''' </summary>
    Private Sub dgMedicalProviders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMedicalProviders.DoubleClick

        Dim results As String
        Dim medicalProviderTranslator As Translator
        ' Starts as Nothing so Finally disposes the dialog only when one was created.
        Dim medicalProvider As frmMedicalProvider = Nothing

        MyBase.Cursor = Cursors.Default

        Try

            If dgMedicalProviders.DataSource IsNot Nothing AndAlso _
            ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.READWRITE, FeatureTypeEnum.MAINTAIN_MEDICAL_PROVIDER) Then

                medicalProvider = New frmMedicalProvider()

                RowIndex = dgMedicalProviders.CurrentCell.RowNumber
                medicalProviderTranslator = New Translator
                results = ServiceInstance.ParticipantServices().GetMedicalProvider(mMedicalProviders.Item(RowIndex).MedicalProviderId)
                medicalProviderTranslator.fromXML(results, mMedicalProvider)

                medicalProvider.MedicalProvider = mMedicalProvider
                medicalProvider.MedicalProviders = mMedicalProviders
                medicalProvider.FormMode = FormModeTypeEnum.EDIT

                If medicalProvider.ShowDialog() = DialogResult.OK Then
                    ' The edited provider replaces the item at the grid's current row, as in Edit.
                    mMedicalProviders.Item(dgMedicalProviders.CurrentCell.RowNumber) = medicalProvider.MedicalProvider

                    dgMedicalProviders.DataSource = mMedicalProviders
                    dgMedicalProviders.Refresh()

                End If
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            MyBase.Cursor = Cursors.Default
            If medicalProvider IsNot Nothing Then medicalProvider.Dispose()

        End Try


    End Sub

End Class
