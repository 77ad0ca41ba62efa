' Shows a read-only grid of owners/partners fetched as XML from the vendor services, and lets
' staff with maintenance-admin vendor-authorization permission add, edit or delete them. Loading
' runs Initialize, which sets the caption and icon, calls ViewData to deserialize, sort and bind
' the list, and then builds the grid's column style. Add and edit open an owner info dialog and,
' when it returns OK, call ViewData again to reload everything from the service. Delete calls the
' service, then removes the entry locally and rebinds. The shared mOwners collection is the grid's
' data source, and the grid's current row number is used as the index into it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Diagnostics
Imports DRALENIA.BPDS.DataAccess
Imports System.IO
Imports WIC.Windows.Common
Imports WIC.Windows

Public Class frmOwners
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " ** Variables ** "
    ''' <summary>
    ''' The collection bound to dgOwners. ViewData replaces this reference with a freshly
    ''' deserialized instance on every reload, so code must reread the field rather than keep an
    ''' earlier reference.
    ''' </summary>
    Private mOwners As WIC.Vendor.Owners = New WIC.Vendor.Owners

    'Form constants
    Private Const FormTitle As String = "Maintain Owners/Partners"

    ''' <summary>
    ''' Used as the table style's MappingName. A Windows Forms DataGrid applies a table style only
    ''' when this matches the list name of its data source.
    ''' </summary>
    Private Const TableName As String = "Owners"

    ''' <summary>
    ''' Each column has a heading, a mapping name that names the bound property, and a width in
    ''' pixels.
    ''' </summary>
    Private Const NameColumnHeading As String = "Name"
    Private Const NameMappingName As String = "Name"
    Private Const NameColumnWidth As Integer = 200

    Private Const VendorIDColumnHeading As String = "Vendor ID"
    Private Const VendorIDMappingName As String = "VendorID"
    Private Const VendorIDColumnWidth As Integer = 60

    Private Const VendorNameColumnHeading As String = "Vendor Name"
    Private Const VendorNameMappingName As String = "VendorName"
    Private Const VendorNameColumnWidth As Integer = 200

    Private Const AddressColumnHeading As String = "Address"
    Private Const AddressMappingName As String = "Address"
    Private Const AddressColumnWidth As Integer = 180

    Private Const CityColumnHeading As String = "City"
    Private Const CityMappingName As String = "City"
    Private Const CityColumnWidth As Integer = 120

    Private Const StateColumnHeading As String = "State"
    Private Const StateMappingName As String = "StateCode"
    Private Const StateColumnWidth As Integer = 35

    Private Const ZipColumnHeading As String = "ZIP"
    ''' <summary>
    ''' The ZIP, telephone and SSN columns bind to formatted properties of each owner rather than to
    ''' raw values.
    ''' </summary>
    Private Const ZipMappingName As String = "FormattedZIP"
    Private Const ZipColumnWidth As Integer = 70

    Private Const TelephoneColumnHeading As String = "Telephone"
    Private Const TelephoneMappingName As String = "FormattedTelephone"
    Private Const TelephoneColumnWidth As Integer = 80

    Private Const SSNColumnHeading As String = "SSN"
    Private Const SSNMappingName As String = "FormattedSSN"
    Private Const SSNColumnWidth As Integer = 80
#End Region

#Region " ** Windows Event Handlers ** "

    ''' <summary>
    ''' Shows a wait cursor during loading, points the help provider at the Reference Utility help
    ''' file under the application's base directory, and then initializes the form.
    ''' </summary>
    Private Sub frmManageOwners_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Set the cursor to a wait cursor
        Me.Cursor = Cursors.WaitCursor

        'Point to root Reference Utility help file and set 
        'context for this screen 
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
            WIC.Common.HelpIntegration.GetHelpPath( _
        WIC.Common.HelpIntegration.MainExecutableEnum.RefUtil, _
        WIC.Common.HelpIntegration.MainExecutableModeEnum.Main)

        ' The keyword is read as a topic identifier because the navigator on the next line is
        ' TopicId.
        HelpProvider1.SetHelpKeyword(Me, "400800")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        ' Any failure in Initialize, including the service call inside ViewData, is reported
        ' through HandleException with the form caption. Finally restores the cursor whether or
        ' not loading succeeded.
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Restore the cursor after this method runs
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Checks permission first. The dialog then opens in Add mode with an empty dataset, and on OK
    ''' the whole list is reloaded so the new owner appears in sorted position.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim dlg As WIC.Windows.Vendor.frmOwnerInfo

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintenanceAdmin, WIC.Security.FeatureTypeEnum.VendorAuthorization) = True Then
            dlg = New WIC.Windows.Vendor.frmOwnerInfo()

            'Set the cursor to a wait cursor
            Me.Cursor = Cursors.WaitCursor
            Try
                dlg.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.QFMapping_GIF)
                dlg.ProgramMode = FormModeTypeEnum.Add
                dlg.ExecutableName = "RefUtil"

                dlg.AddressesAndContacts = New WIC.Utilities.dsAddressesAndContacts()
                ' Seeds the Contacts table with one new, empty row before the dialog opens.
                ' ContactCrossRefID is 0 here, whereas edit passes the selected owner's ID.
                dlg.AddressesAndContacts.Contacts.AddContactsRow(dlg.AddressesAndContacts.Contacts.NewContactsRow())
                dlg.ContactCrossRefID = 0

                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ViewData()
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            ' Dispose and the cursor reset sit after the Try block, so they also run when an
            ' exception was caught and reported.
            dlg.Dispose()
            'Restore the cursor after this method runs
            Me.Cursor = Cursors.Default
        Else
            ' Fills the permission message placeholders with the action "add" and the object
            ' "Owner".
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.AccessNoAgencyPrivilege), "add", "Owner"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim dlg As WIC.Windows.Vendor.frmOwnerInfo
        Dim intRows As Integer

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintenanceAdmin, WIC.Security.FeatureTypeEnum.VendorAuthorization) = True Then
            dlg = New WIC.Windows.Vendor.frmOwnerInfo()

            'Set the cursor to a wait cursor
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The current cell's row number is read once. It is then used to index mOwners for
                ' the owner and vendor fields, and again to reselect the row after reloading.
                intRows = Me.dgOwners.CurrentCell.RowNumber

                dlg.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.QFMapping_GIF)
                dlg.ProgramMode = FormModeTypeEnum.Edit
                dlg.ExecutableName = "RefUtil"

                dlg.ContactCrossRefID = Me.mOwners(intRows).OwnerId

                ' Fetches the owner's contact data as XML by cross-reference ID and deserializes
                ' it into the dataset the dialog edits.
                dlg.AddressesAndContacts = _
                    CType(WIC.Common.Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().GetVendorContactDataByCrossRefID(dlg.ContactCrossRefID), GetType(WIC.Utilities.dsAddressesAndContacts)), WIC.Utilities.dsAddressesAndContacts)

                ' Assign the Vendor ID
                dlg.VendorID = Me.mOwners(intRows).VendorId
                dlg.VendorName = Me.mOwners(intRows).VendorName

                ' On OK, ViewData rebuilds the sorted list, and then the same row index is
                ' selected and scrolled into view.
                If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ViewData()
                    dgOwners.SelectRow(intRows)
                    dgOwners.ScrollToRow(intRows)
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            dlg.Dispose()

            'Restore the cursor after this method runs
            Me.Cursor = Cursors.Default
        Else
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.AccessNoAgencyPrivilege), "edit", "owner"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected owner after the user confirms, then updates the local list and the
    ''' button states.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim Ans As MsgBoxResult

        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintenanceAdmin, WIC.Security.FeatureTypeEnum.VendorAuthorization) = True Then
            'Set the cursor to a wait cursor
            Me.Cursor = Cursors.WaitCursor
            'Display warning and prompt the user for a respone
            Try
                ' The confirmation template's {0} and {1} are filled with plain string
                ' replacement. DefaultButton2 makes No the default, so pressing Enter does not
                ' delete.
                Ans = MsgBox(WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.PromptConfirmDelete). _
                    Replace("{0}", "delete").Replace("{1}", "Vendor Owners/Partners"), _
                    MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)

                'When OK
                If Ans = MsgBoxResult.Yes Then
                    ' The service deletion runs first. If it throws, the removal and rebinding
                    ' below are skipped, and the grid still shows the owner.
                    WIC.ServiceAgents.ServiceInstance.VendorServices().DeleteOwner(Me.mOwners(Me.dgOwners.CurrentCell.RowNumber).OwnerId)

                    Me.mOwners.RemoveAt(Me.dgOwners.CurrentCell.RowNumber)
                    ' Clearing the data source and giving the grid a new BindingContext before
                    ' rebinding discards the grid's position state for the old list contents, so
                    ' it rereads the shortened collection.
                    Me.dgOwners.DataSource = Nothing
                    Me.dgOwners.BindingContext = New BindingContext()
                    Me.dgOwners.DataSource = Me.mOwners
                    Me.dgOwners.Select(0)
                    ' Edit and delete stay enabled only while rows remain. For example, deleting
                    ' the only owner leaves Count at 0 and disables both buttons.
                    If Me.mOwners.Count = 0 Then
                        Me.btnEdit.Enabled = False
                        Me.btnDelete.Enabled = False
                    Else
                        Me.btnEdit.Enabled = True
                        Me.btnDelete.Enabled = True
                    End If
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
            'Restore the cursor after this method runs
            Me.Cursor = Cursors.Default
        Else
            MsgBox(String.Format(WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.AccessNoAgencyPrivilege), "delete", "Owner"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub


#End Region

#Region " ** Friend Methods ** "
#End Region

#Region " ** Private Methods ** "
    ''' <summary>
    ''' ViewData runs before SetDataGridTableStyle, so the grid is already bound when the style is
    ''' added.
    ''' </summary>
    Private Sub Initialize()
        'Set form title
        Me.Text = FormTitle
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.QFMapping_GIF)

        'Load data to grid
        ViewData()

        'Set grid style
        SetDataGridTableStyle()
    End Sub

    ''' <summary>
    ''' Builds the single table style. Each column is added through the GuiUtils helper with a
    ''' mapping name, heading, width, format string, alignment and a False flag.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        'Create a column style object for the OwnerName
        'business object collection
        Dim objTableStyle As New System.Windows.Forms.DataGridTableStyle
        objTableStyle.MappingName = TableName

        'Turn off the row headers
        objTableStyle.RowHeadersVisible = True

        objTableStyle.ReadOnly = True

        ' This later setting overrides the earlier True, so row headers end up hidden.
        objTableStyle.RowHeadersVisible = False

        'Set properties for grid columns
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              "OwnerName", NameColumnHeading, NameColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              VendorIDMappingName, VendorIDColumnHeading, VendorIDColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              VendorNameMappingName, VendorNameColumnHeading, VendorNameColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              AddressMappingName, AddressColumnHeading, AddressColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              CityMappingName, CityColumnHeading, CityColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              StateMappingName, StateColumnHeading, StateColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        ' The ZIP column is the only one given a format pattern, "nnnnn-nnnn". Every other column
        ' passes an empty format.
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              ZipMappingName, ZipColumnHeading, ZipColumnWidth, "nnnnn-nnnn", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              TelephoneMappingName, TelephoneColumnHeading, TelephoneColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(objTableStyle, _
                                              SSNMappingName, SSNColumnHeading, SSNColumnWidth, "", _
                                              HorizontalAlignment.Left, False)

        'Allow grid sorting
        objTableStyle.AllowSorting = True

        'Set user cannot modify data in the grid
        objTableStyle.ReadOnly = True
        'Set the grid style
        dgOwners.TableStyles.Add(objTableStyle)

        'Don't allow the data grid to navigate to child
        'collections
        Me.dgOwners.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Fetches the owners XML, deserializes it into a new collection that replaces mOwners, sorts
    ''' it ascending by OwnerName, binds it, selects the first row, and enables the edit and delete
    ''' buttons only when the list is non-empty. Errors are rethrown so the calling handler reports
    ''' them.
    ''' </summary>
    Private Sub ViewData()
        Dim strData As String

        Try
            strData = ""

            mOwners.Clear()
            strData = WIC.ServiceAgents.ServiceInstance.VendorServices().GetOwners()

            ' The target type comes from the existing instance's GetType. This relies on mOwners
            ' being non-Nothing, which its initializer at declaration provides.
            mOwners = CType(WIC.Common.Utilities.FromXMLToObject(strData, Me.mOwners.GetType), WIC.Vendor.Owners)
            Me.mOwners.Sort("OwnerName", SortDirection.Ascending)

            Me.dgOwners.DataSource = Me.mOwners

            dgOwners.Refresh()
            ' Selects the first row so that edit and delete have a current row to act on.
            Me.dgOwners.Select(0)

            If Me.mOwners.Count = 0 Then
                Me.btnEdit.Enabled = False
                Me.btnDelete.Enabled = False
            Else
                Me.btnEdit.Enabled = True
                Me.btnDelete.Enabled = True
            End If
        Catch ex As Exception
            'Throw to the calling procedure
            Throw ex
        End Try
    End Sub
#End Region

End Class
