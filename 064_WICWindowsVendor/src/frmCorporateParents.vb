' Shows the corporate parents in a read-only grid and lets a permitted user add, edit or delete
' them through a separate detail dialog. On load, Initialize sets up help, title and icon, builds
' the grid's table style, then calls DisplayData(0). DisplayData fetches the list as XML from the
' vendor service, turns an exception payload into a thrown exception, loads mParentsTable,
' reformats ZIP, telephone and federal ID in place, and binds the grid. Add, edit and delete each
' check the Admin EditVendorCorporateParent permission and then call DisplayData to reload. Errors
' go to HandleException with the form title.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Security
Imports WIC.Shared.Security
Imports WIC.Windows.Common
Imports System.IO
Imports System.Text
Imports WIC.Vendor


''' <summary>
''' The grid's row index is used directly as an index into mParentsTable, so the grid must keep
''' showing the table's rows in their original order.
''' </summary>
Public Class frmCorporateParents
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region "Constants"

    Private Const FormTitle As String = "Maintain Corporate Parents "
    Private Const NameColumnHeading As String = "Name"
    ''' <summary>
    ''' Each mapping name must match a column name in the XML that the vendor service returns, or
    ''' that grid column stays empty.
    ''' </summary>
    Private Const NameMappingName As String = "Name"
    Private Const NameColumnWidth As Integer = 195
    Private Const AddressColumnHeading As String = "Address"
    Private Const AddressMappingName As String = "MailingAddress"
    Private Const AddressColumnWidth As Integer = 100
    Private Const CityColumnHeading As String = "City"
    Private Const CityMappingName As String = "MailingCity"
    Private Const CityColumnWidth As Integer = 70
    Private Const StateColumnHeading As String = "State"
    Private Const StateMappingName As String = "MailingstateCode"
    Private Const StateColumnWidth As Integer = 35
    Private Const ZipColumnHeading As String = "ZIP"
    Private Const ZipMappingName As String = "MailingZipCode"
    Private Const ZipColumnWidth As Integer = 70
    Private Const TelephoneColumnHeading As String = "Telephone"
    Private Const TelephoneMappingName As String = "Telephone"
    Private Const TelephoneColumnWidth As Integer = 80
    Private Const FEDERALTAXNUMBERHeading As String = "Federal ID Number"
    Private Const FEDERALTAXNUMBERMappingName As String = "FederalTaxNumber"
    Private Const FEDERALTAXNUMBERColumnWidth As Integer = 100

#End Region

#Region "Fields"

    ''' <summary>
    ''' Collects delete failures so they can be raised together as one FormVerificationException;
    ''' btnDelete_Click clears it at the start of each attempt.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Replaced with a new table on every DisplayData call; edit and delete read CorporateParentID
    ''' from it by row index.
    ''' </summary>
    Private mParentsTable As DataTable
    Private mExecutableName As String

#End Region

#Region "Object Properties"
    ''' <summary>
    ''' Picks the help file in Initialize and is passed on to the detail dialog, so it must be set
    ''' before the form loads.
    ''' </summary>
    Public Property ExecutableName() As String
        Get
            Return mExecutableName
        End Get
        Set(ByVal Value As String)
            mExecutableName = Value
        End Set
    End Property


#End Region

#Region "Private Methods"

    Private Sub Initialize()

        '// Initialize the help file and ID
        If ExecutableName = "RefUtil" Then
            ' The help file is looked up one folder above the application's base directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Else
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        End If
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21900")

        '// Set the form text, icon
        Me.Text = FormTitle
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WIC)
        ' The table style is added before DisplayData binds the table, so the custom columns apply
        ' from the first display.
        Me.SetDataGridTableStyle()
        '// Display corporate parents
        Me.DisplayData(0)

    End Sub

    Private Sub SetDataGridTableStyle()
        Dim tableStyle As DataGridTableStyle

        tableStyle = New DataGridTableStyle()
        ' Must equal the TableName that DisplayData gives mParentsTable ("CorporateParents"), or
        ' the grid ignores this style and shows default columns.
        tableStyle.MappingName = "CorporateParents"

        '// Set the visible property to True to display the row 
        '// headers in a DataGrid. 
        tableStyle.RowHeadersVisible = True
        tableStyle.ReadOnly = True

        ' This later assignment wins, so row headers end up hidden.
        tableStyle.RowHeadersVisible = False
        '// Add columns to the corporate parents table style
        GuiUtils.AddColumnToTableStyle(tableStyle, NameMappingName, NameColumnHeading, NameColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, AddressMappingName, AddressColumnHeading, AddressColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, CityMappingName, CityColumnHeading, CityColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, StateMappingName, StateColumnHeading, StateColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, ZipMappingName, ZipColumnHeading, ZipColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, TelephoneMappingName, TelephoneColumnHeading, TelephoneColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, FEDERALTAXNUMBERMappingName, FEDERALTAXNUMBERHeading, FEDERALTAXNUMBERColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)

        ' With sorting off, CurrentRowIndex stays equal to the row's index in mParentsTable, which
        ' edit and delete depend on.
        tableStyle.AllowSorting = False

        tableStyle.ReadOnly = True
        '// Add the table style to the grid
        dgCorpParent.TableStyles.Add(tableStyle)
        ' Stops the grid from navigating into related child tables, so only the parent list is
        ' shown.
        dgCorpParent.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' rowIndexToSelect is the grid row to highlight and scroll to after the reload; add and delete
    ''' pass 0, edit passes the row that was current before editing.
    ''' </summary>
    Private Sub DisplayData(ByVal rowIndexToSelect As Integer)
        Dim parentsTableXML As String
        Dim objStringReader As StringReader

        parentsTableXML = ServiceInstance.VendorServices.GetCorporateParentsDataTable()
        ' The service reports failure by returning a serialized exception instead of table XML; it
        ' is rebuilt and thrown so the calling handler shows it.
        If parentsTableXML.Contains("<Exception>") Then
            Throw CType(WIC.Common.Utilities.FromXMLToObject(parentsTableXML, GetType(System.Exception)), Exception)
        End If
        objStringReader = New StringReader(parentsTableXML)
        mParentsTable = New DataTable
        mParentsTable.ReadXml(objStringReader)
        objStringReader.Dispose()

        ' Renamed so it matches the table style's MappingName set in SetDataGridTableStyle.
        mParentsTable.TableName = "CorporateParents"

        Dim row As DataRow
        If Not IsNothing(mParentsTable) Then
            If mParentsTable.Rows.Count > 0 Then
                For Each row In mParentsTable.Rows
                    ' Values are formatted in the table itself, so the grid shows the formatted
                    ' text; each value is converted to String, so a DBNull in one of these columns
                    ' raises an exception that reaches the caller.
                    row(ZipMappingName) = Me.FormatZip(row(ZipMappingName))
                    row(TelephoneMappingName) = Me.FormatTelephone(row(TelephoneMappingName))
                    ' Hyphens are stripped first so an ID already stored as "12-3456789" becomes
                    ' "123456789" and is formatted back to "12-3456789" rather than getting a
                    ' second hyphen.
                    row(FEDERALTAXNUMBERMappingName) = Me.FormatFederalId(CStr(row(FEDERALTAXNUMBERMappingName)).Replace("-", String.Empty))
                Next
                ' Edit and Delete are enabled only when there is at least one row they could act
                ' on.
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If
            ' A fresh BindingContext drops the position kept for the previous table, so the
            ' selection starts from the new data.
            Me.dgCorpParent.BindingContext = New BindingContext
            Me.dgCorpParent.DataSource = mParentsTable
            Me.dgCorpParent.Refresh()
            Me.dgCorpParent.SelectRow(rowIndexToSelect)
            Me.dgCorpParent.ScrollToRow(rowIndexToSelect)
        End If
    End Sub

    ''' <summary>
    ''' Groups digits 3-3-rest: "5551234567" gives "555-123-4567", six digits give "555-123", seven
    ''' give "555-123-4"; an empty string is returned unchanged, and one or two characters make
    ''' Substring throw.
    ''' </summary>
    Private Function FormatTelephone(ByVal telephone As String) As String
        If telephone.Length = 0 Then
            Return telephone
        Else
            Dim telephoneBld As New StringBuilder
            telephoneBld.Append(telephone.Substring(0, 3))
            If telephone.Length >= 6 Then
                telephoneBld.Append("-")
                telephoneBld.Append(telephone.Substring(3, 3))

            End If
            '// Add a hyphen and the remaining digits
            If telephone.Length > 6 Then
                telephoneBld.Append("-")
                telephoneBld.Append(telephone.Substring(6))

            End If

            Return telephoneBld.ToString()
        End If
    End Function

    ''' <summary>
    ''' "123456789" gives "12345-6789" and "12345" is returned as is; an empty string is returned
    ''' unchanged, and one to four characters make Substring throw.
    ''' </summary>
    Private Function FormatZip(ByVal zip As String) As String
        If zip.Length = 0 Then
            Return zip
        Else
            Dim zipBld As New StringBuilder
            zipBld.Append(zip.Substring(0, 5))
            If zip.Length > 5 Then
                zipBld.Append("-")
                zipBld.Append(zip.Substring(5))
            End If
            Return zipBld.ToString()
        End If
    End Function

    ''' <summary>
    ''' Puts a hyphen after the first two characters: "123456789" gives "12-3456789"; an empty
    ''' string is returned unchanged, and a single character makes Substring throw.
    ''' </summary>
    Private Function FormatFederalId(ByVal federalID As String) As String
        If federalID.Length = 0 Then
            Return federalID
        Else
            Dim federalIDBld As New StringBuilder
            federalIDBld.Append(federalID.Substring(0, 2))
            federalIDBld.Append("-")
            federalIDBld.Append(federalID.Substring(2))
            Return federalIDBld.ToString()
        End If
    End Function

    Private Sub frmCorporateParents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor covers the service call made by Initialize and is reset in Finally even
        ' if loading fails; a failure is reported and the form stays open.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            dgCorpParent.BindingContext = New BindingContext
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim corporateParentId As Integer
        ' Delete uses the same permission as add and edit; without it the user only gets a
        ' message, filled in with "delete".
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.EditVendorCorporateParent) Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Try
                mBrokenRules.Clear()
                '// Make sure the corporate parent to be deleted is selected
                If dgCorpParent.VisibleRowCount > 0 Then
                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ConfirmDeleteMsg), MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        '// Attempt to delete the selected corporate parent
                        corporateParentId = mParentsTable.Rows(dgCorpParent.CurrentRowIndex).Item("CorporateParentID")
                        ' An empty reply means the delete succeeded; any other reply is shown as
                        ' the resource "in use" message, not the text the service returned.
                        If ServiceInstance.VendorServices.DeleteCorporateParent(corporateParentId) = "" Then
                            ' The old binding is cleared before DisplayData binds the reloaded
                            ' table, and the first row is selected because the deleted row no
                            ' longer exists.
                            dgCorpParent.DataSource = Nothing
                            DisplayData(0)
                        Else
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Severe, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CorpParentInUseErrMsg), "", "")
                        End If
                    End If
                    ' Broken rules are raised as a FormVerificationException so HandleException
                    ' shows them in the same way as other errors.
                    If mBrokenRules.Count > 0 Then
                        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                    End If
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.InsufficientPrivilegesToAddObjectMsg), "delete", "Corporate Owners"), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.EditVendorCorporateParent) Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The dialog is created before the Try so the Finally block can always dispose it.
            Dim corporateParentForm As New frmCorporateParent

            Try
                '// Set the form icon and form mode
                corporateParentForm.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WIC)
                corporateParentForm.ProgramMode = FormModeTypeEnum.Add
                corporateParentForm.ExecutableName = Me.ExecutableName
                '// Show the corporate parent form
                If corporateParentForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    dgCorpParent.DataSource = Nothing
                    DisplayData(0)
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                corporateParentForm.Dispose()
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.InsufficientPrivilegesToAddObjectMsg), "add", "Corporate Owners"), MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Admin, FeatureTypeEnum.EditVendorCorporateParent) Then

            Dim corporateParentForm As New frmCorporateParent
            Dim corporateParentId As Integer
            Dim corpParentDataSetXML As String
            Dim objCorpParent As CorporateParent
            Dim rowIndexToSelect As Integer

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Try
                '// Set the form icon, mode and executable name
                corporateParentForm.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WIC)
                corporateParentForm.ProgramMode = FormModeTypeEnum.Edit
                corporateParentForm.ExecutableName = Me.ExecutableName
                ' The current row is saved first so the same row can be selected again after the
                ' reload.
                rowIndexToSelect = dgCorpParent.CurrentRowIndex
                '// Make sure the corporate parent to be edited is selected
                If mParentsTable.Rows.Count > 0 Then
                    '// Attempt to retrieve the selected corporate parent for editing
                    corporateParentId = mParentsTable.Rows(dgCorpParent.CurrentRowIndex).Item("CorporateParentID")
                    '// Try to get the Parent Object
                    objCorpParent = WIC.Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices.GetCorporateParent(corporateParentId), GetType(CorporateParent))
                    If IsNothing(objCorpParent) Then
                        Throw New Exception("Unable to find the specified Corporate Parent record.")
                    Else
                        corporateParentForm.CorporateParent = objCorpParent
                        ' Addresses and contacts are fetched separately using the "CorpPrnt" key
                        ' and the parent's ID as text.
                        corpParentDataSetXML = ServiceInstance.SystemServices.GetAddressesAndContactsDataSet("CorpPrnt", CStr(objCorpParent.CorporateParentId))
                        ' The target type is taken from the object's existing AddressesAndContacts
                        ' value, so the deserialized parent must already hold a non-null instance
                        ' there.
                        corporateParentForm.CorporateParent.AddressesAndContacts = CType(WIC.Common.Utilities.FromXMLToObject(corpParentDataSetXML, corporateParentForm.CorporateParent.AddressesAndContacts.GetType), WIC.Utilities.dsAddressesAndContacts)
                    End If
                    '// Show corporate parent form
                    If corporateParentForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        dgCorpParent.DataSource = Nothing
                    End If
                    DisplayData(rowIndexToSelect)
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' The dialog is disposed whether editing succeeded, was cancelled or failed.
                corporateParentForm.Dispose()
            End Try
        Else
            MsgBox(String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.InsufficientPrivilegesToAddObjectMsg), "edit", "Corporate Owners"), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row goes through the same edit path, including the permission check.
    ''' </summary>
    Private Sub dgCorpParent_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCorpParent.DoubleClick
        Call btnEdit_Click(sender, e)
    End Sub

#End Region


End Class
