' Lists the outreach agencies of the current staff member's agency in a DataGrid and lets the user
' print, add, edit, delete and find them. On load the form reads the state code from the state
' profile, builds the grid's column styles and then calls BindGrid. BindGrid fills
' mOutreachAgencies from the service agent, replaces each county code with its county name,
' formats phone and zip text, sorts by organization name and binds the list. The Add and Edit
' dialogs receive mOutreachAgencies and the state code, and the collection they return is
' reformatted, sorted and rebound. Find filters mOutreachAgencies, and after each add, edit or
' delete the Edit, Delete, Print and Find buttons stay disabled until the grid selection changes.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Shared.Security
Imports WIC.Security
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Utilities.Mapping

Namespace WIC.AgencyOutreach
Partial Public Class frmAgencyList

    Public Sub New()
        MyBase.New()


        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Variables "
    ''' <summary>
    ''' Load always sets this from the state profile, so any value set through StateCode before the
    ''' form loads is replaced. BindGrid calls ToString on it, so it must be set before BindGrid
    ''' runs.
    ''' </summary>
    Private mStateCode As String
    Private mSystemServiceAgent As SystemServicesAgent
    ''' <summary>
    ''' Full agency list loaded by BindGrid. Find always searches this list, not whatever the grid
    ''' shows, and the Add and Edit dialogs receive it.
    ''' </summary>
    Private mOutreachAgencies As OutreachAgencies
    Private mUtil As WIC.Common.Utilities
#End Region

#Region " Constants "
    ''' <summary>
    ''' The mapping names must match OutreachAgency property names, because the grid's column styles
    ''' bind by name. "StateCode" is also the column BindGrid uses to filter counties.
    ''' </summary>
    Private Const OrganizationNameMappingColumn As String = "OrganizationName"
    Private Const OrganizationNameHeaderColumn As String = "Organization Name"
    ''' <summary>
    ''' Widths are kept as text and turned into pixels with CInt when the columns are built.
    ''' </summary>
    Private Const OrganizationNameWidthHeaderColumn As String = "120"
    Private Const ContactNameMappingColumn As String = "ContactName"
    Private Const ContactNameHeaderColumn As String = "Contact Name"
    Private Const ContactNameWidthHeaderColumn As String = "100"
    Private Const AddressMappingColumn As String = "Address"
    Private Const AddressHeaderColumn As String = "Address"
    Private Const AddressWidthHeaderColumn As String = "90"
    Private Const StateMappingColumn As String = "StateCode"
    Private Const StateHeaderColumn As String = "State"
    Private Const StateWidthHeaderColumn As String = "60"
    Private Const ZipMappingColumn As String = "ZipCode"
    Private Const ZipHeaderColumn As String = "Zip"
    Private Const ZipWidthHeaderColumn As String = "80"
    Private Const TelephoneMappingColumn As String = "Telephone"
    Private Const TelephoneHeaderColumn As String = "Telephone"
    Private Const TelephoneWidthHeaderColumn As String = "90"
    Private Const CountyMappingColumn As String = "County"
    Private Const CountyHeaderColumn As String = "County"
    Private Const CountyWidthHeaderColumn As String = "80"
    Private Const NoPermissionText As String = "to update Outreach information."
    ''' <summary>
    ''' Applied to all-digit phone text after CDbl, e.g. "5551234567" becomes "(555) 123 - 4567".
    ''' </summary>
    Private Const TelephoneFormat As String = "(###) ### - ####"
    ''' <summary>
    ''' Zero placeholders keep leading zeros, e.g. "012345678" becomes 12345678 after CDbl and then
    ''' "01234 - 5678".
    ''' </summary>
    Private Const ZipFormat As String = "00000 - 0000"
#End Region

#Region " Properties "
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property
#End Region

#Region " Class Methods "
    ''' <summary>
    ''' Add and Close are not touched, so adding stays possible when the list is empty.
    ''' </summary>
    Private Sub EnableButtons(ByVal flag As Boolean)
        Me.btnEdit.Enabled = flag
        Me.btnDelete.Enabled = flag
        Me.btnPrint.Enabled = flag
        Me.btnFind.Enabled = flag
    End Sub

    ''' <summary>
    ''' Takes the grid off its source before a collection is bound again, including the same
    ''' collection after Edit or Delete have changed it.
    ''' </summary>
    Private Sub ClearDataGrid()
        Me.dgOutreachList.DataSource = Nothing
        Me.dgOutreachList.Refresh()
    End Sub

    Private Sub BindGrid()
        ' A fresh binding context drops the position kept from any earlier binding.
        Me.dgOutreachList.BindingContext = New BindingContext
        Dim objFilters As New Filters
        Dim objAgency As OutreachAgency
        Dim objSearchFilters As Filters
        Dim lstCounties As Counties
        Dim objCounties As Counties
        Dim lstLocalReferenceData As LocalReferenceData

        Try
            'get list of Counties
            objCounties = New Counties
            lstLocalReferenceData = New LocalReferenceData
            ' Fills objCounties from the local reference cache's County table through the county
            ' mapping.
            lstLocalReferenceData.GetData(LocalReferenceData.TableEnum.County, CountyMapping.GetMappings, objCounties, Nothing, False)

            'Create fresh county list
            objSearchFilters = New Filters
            ' Keeps only the counties of the current state; county names are looked up in this
            ' smaller list.
            objSearchFilters.Add(New Filter(StateMappingColumn, OperatorType.Equal, Me.mStateCode.ToString), ComparerType.And)
            lstCounties = objCounties.Search(objSearchFilters)
            objSearchFilters = Nothing

            'Get list of Outreach Agencies
            mOutreachAgencies = Instance.SystemServicesAgent.GetOutreachAgencies(ApplicationManager.CurrentStaffMember.Location.AgencyId, String.Empty, String.Empty)

            'loop thru outreach agency list
            For Each objAgency In mOutreachAgencies
                ' A new Filters object for each agency, so county filters do not build up across
                ' iterations.
                objFilters = New Filters
                'Set county param
                If Not objAgency.CountyCode = String.Empty Then
                    objFilters.Add(New Filter("CountyCode", OperatorType.Equal, objAgency.CountyCode), ComparerType.And)
                    ' Takes the first county whose code matches, so the agency's county code is
                    ' assumed to exist in the state's county list.
                    objAgency.County = CType(lstCounties.Search(objFilters)(0), County).Name
                End If
                'Set Telephone Format
                If IsNumeric(objAgency.Telephone) Then objAgency.Telephone = CDbl(objAgency.Telephone).ToString(TelephoneFormat)
                'Set Zip format
                If IsNumeric(objAgency.ZipCode) AndAlso objAgency.ZipCode.Length = 9 Then objAgency.ZipCode = CDbl(objAgency.ZipCode).ToString(ZipFormat)
            Next
            'Sort the list
            mOutreachAgencies.Sort(OrganizationNameMappingColumn, SortDirection.Ascending)
            Me.dgOutreachList.DataSource = mOutreachAgencies
            Me.dgOutreachList.Refresh()
            ' Selecting row 0 gives CurrentRowIndex a valid row for Edit and Delete.
            If dgOutreachList.VisibleRowCount > 0 Then dgOutreachList.Select(0)
        Catch ex As Exception
            ' Rethrown to the caller; Load reports it through HandleException.
            Throw ex
        Finally
            objFilters = Nothing
            objAgency = Nothing
            lstCounties = Nothing
        End Try
    End Sub

    Private Sub AddOutReachColumnsToDataGrid()
        Dim objTableStyle As DataGridTableStyle

        objTableStyle = New DataGridTableStyle
        objTableStyle.RowHeadersVisible = False
        ' The grid chooses a table style for a list source by the collection's type name, so this
        ' must equal the OutreachAgencies class name or the columns are ignored.
        objTableStyle.MappingName = "OutreachAgencies"
        GuiUtils.AddColumnToTableStyle(objTableStyle, OrganizationNameMappingColumn, OrganizationNameHeaderColumn, CInt(OrganizationNameWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, ContactNameMappingColumn, ContactNameHeaderColumn, CInt(ContactNameWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, AddressMappingColumn, AddressHeaderColumn, CInt(AddressWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, StateMappingColumn, StateHeaderColumn, CInt(StateWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, ZipMappingColumn, ZipHeaderColumn, CInt(ZipWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, TelephoneMappingColumn, TelephoneHeaderColumn, CInt(TelephoneWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(objTableStyle, CountyMappingColumn, CountyHeaderColumn, CInt(CountyWidthHeaderColumn), "", HorizontalAlignment.Left, False)
        Me.dgOutreachList.TableStyles.Add(objTableStyle)
        Me.dgOutreachList.AllowSorting = True
        Me.dgOutreachList.AllowNavigation = False
        objTableStyle = Nothing
    End Sub
#End Region

#Region " Event Methods "
    Private Sub frmAgencyList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Dim objResourceManager As New ResourceManager
        Dim objStateProfile As WIC.Common.StateProfile
        Try
            ' Order matters: the column styles must exist before BindGrid binds, and the buttons
            ' are enabled only when rows were loaded.
            Me.Icon = objResourceManager.GetIcon(4038)
            'Get default state code of the state running the application
            objStateProfile = Instance.ParticipantServicesAgent.GetStateProfile
            mStateCode = objStateProfile.StateCode
            AddOutReachColumnsToDataGrid()
            BindGrid()
            If Me.dgOutreachList.VisibleRowCount > 0 Then EnableButtons(True) Else EnableButtons(False)
            objResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objStateProfile = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objPrintSelection As frmPrintSelection = Nothing
        Try
            objPrintSelection = New frmPrintSelection
            ' The print dialog gets the same state code the list uses.
            objPrintSelection.StateCode = mStateCode
            objPrintSelection.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' objPrintSelection is created inside Try, so it is Nothing here if the constructor
            ' threw.
            objPrintSelection.Dispose()
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lstOutreachAgencies As OutreachAgencies
        Dim objAgency As OutreachAgency
        Dim objAgencyResourceManager As New ResourceManager
        Try
            ' Adding needs Add or Full access, while Edit and Delete need Full access.
            If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.LocalAgencyOutreach) Or _
                ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.LocalAgencyOutreach)) Then
                Dim frmAgencyDetailsInstance As New frmAgencyDetails
                frmAgencyDetailsInstance.StateCode = mStateCode
                'PAss in outreach relationship collection
                frmAgencyDetailsInstance.OutreachAgencies = mOutreachAgencies
                If frmAgencyDetailsInstance.ShowDialog() = DialogResult.OK Then
                    ' The grid is rebound to the collection the dialog returns, not to
                    ' mOutreachAgencies.
                    lstOutreachAgencies = frmAgencyDetailsInstance.OutreachAgencies
                    'Set Telephone Format
                    For Each objAgency In lstOutreachAgencies
                        If IsNumeric(objAgency.Telephone) Then objAgency.Telephone = CDbl(objAgency.Telephone).ToString(TelephoneFormat)
                        'Set Zip format
                        If IsNumeric(objAgency.ZipCode) AndAlso objAgency.ZipCode.Length = 9 Then objAgency.ZipCode = CDbl(objAgency.ZipCode).ToString(ZipFormat)
                    Next
                    'Clear the listview
                    lstOutreachAgencies.Sort(OrganizationNameMappingColumn, SortDirection.Ascending)
                    ClearDataGrid()
                    ' If the returned collection is empty, the grid stays cleared.
                    If lstOutreachAgencies.Count > 0 Then
                        Me.dgOutreachList.DataSource = lstOutreachAgencies
                        Me.dgOutreachList.Refresh()
                        ' The buttons stay disabled until the user selects a row again, which
                        ' raises SelectionChanged.
                        EnableButtons(False)
                    End If
                End If
                frmAgencyDetailsInstance.Dispose()
            Else
                ' Message 5001 holds a #MSG# placeholder that is replaced with NoPermissionText.
                MsgBox(objAgencyResourceManager.GetString(5001).Replace("#MSG#", NoPermissionText), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objAgencyResourceManager = Nothing
            lstOutreachAgencies = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lstOutreachAgencies As OutreachAgencies
        Dim objOutreachAgency As OutreachAgency
        Dim objAgency As OutreachAgency
        Dim objAgencyResourceManager As New ResourceManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.LocalAgencyOutreach) Then
                Dim frmAgencyDetailsInstance As New frmAgencyDetails
                'Get selected Organization
                lstOutreachAgencies = CType(Me.dgOutreachList.DataSource, OutreachAgencies)
                objOutreachAgency = lstOutreachAgencies(Me.dgOutreachList.CurrentRowIndex)
                'Assign outreach agency object into OutreachAgency
                frmAgencyDetailsInstance.OutreachAgency = objOutreachAgency
                'PAss in outreach relationship collection
                frmAgencyDetailsInstance.OutreachAgencies = mOutreachAgencies
                frmAgencyDetailsInstance.StateCode = mStateCode
                If frmAgencyDetailsInstance.ShowDialog() = DialogResult.OK Then
                    ' The old object is swapped for the one the dialog returns, then the whole
                    ' list is reformatted and sorted so the edited row sits in name order.
                    lstOutreachAgencies.Remove(objOutreachAgency)
                    objAgency = frmAgencyDetailsInstance.OutreachAgency
                    'Add newly added/updated agency to selected outreach agencies
                    lstOutreachAgencies.Add(objAgency)
                    'Set Telephone Format
                    For Each objAgency In lstOutreachAgencies
                        If IsNumeric(objAgency.Telephone) Then objAgency.Telephone = CDbl(objAgency.Telephone).ToString(TelephoneFormat)
                        'Set Zip format
                        If IsNumeric(objAgency.ZipCode) AndAlso objAgency.ZipCode.Length = 9 Then objAgency.ZipCode = CDbl(objAgency.ZipCode).ToString(ZipFormat)
                    Next
                    'Clear the listview
                    ClearDataGrid()
                    lstOutreachAgencies.Sort(OrganizationNameMappingColumn, SortDirection.Ascending)
                    Me.dgOutreachList.DataSource = lstOutreachAgencies
                    Me.dgOutreachList.Refresh()
                    EnableButtons(False)
                End If
                frmAgencyDetailsInstance.Dispose()
            Else
                MsgBox(objAgencyResourceManager.GetString(5001).Replace("#MSG#", NoPermissionText), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objAgencyResourceManager = Nothing
            lstOutreachAgencies = Nothing
            objOutreachAgency = Nothing
            objAgency = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim lstOutreachAgencies As OutreachAgencies
        Dim objAgency As OutreachAgency
        Dim objAgencyResourceManager As New ResourceManager
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Full, FeatureTypeEnum.LocalAgencyOutreach) Then
                Dim frmAgencyDetailsInstance As New frmAgencyDetails
                'Get selected Organization
                lstOutreachAgencies = CType(Me.dgOutreachList.DataSource, OutreachAgencies)
                objAgency = lstOutreachAgencies(Me.dgOutreachList.CurrentRowIndex)
                'Confirm delete
                If MsgBox(objAgencyResourceManager.GetString(5063).Replace("<Agency Name>", objAgency.OrganizationName.ToString), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    'Here you delete the object
                    Instance.SystemServicesAgent.DeleteOutreachAgency(objAgency)
                    'Remove object from outreach agencies
                    lstOutreachAgencies.Remove(objAgency)
                    'Clear the listview
                    ClearDataGrid()
                    ' The same collection, now without the deleted agency, is bound again after
                    ' the grid was cleared.
                    Me.dgOutreachList.DataSource = lstOutreachAgencies
                    Me.dgOutreachList.Refresh()
                    EnableButtons(False)
                End If
                frmAgencyDetailsInstance.Dispose()
            Else
                MsgBox(objAgencyResourceManager.GetString(5001).Replace("#MSG#", NoPermissionText), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lstOutreachAgencies = Nothing
            objAgency = Nothing
            objAgencyResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objAgencySearchInstance As New frmAgencySearch
        Dim objFilters As Filters
        Dim objResourceManager As New ResourceManager
        Dim lstOutreachAgencies As OutreachAgencies
        objFilters = New Filters
        Try
            If objAgencySearchInstance.ShowDialog() = DialogResult.OK Then
                ' Upper-cases the entered text and matches agencies whose organization name starts
                ' with it; the match runs over the whole loaded list.
                objFilters.Add(New Filter(OrganizationNameMappingColumn, OperatorType.StartsWith, New System.Text.StringBuilder(UCase(objAgencySearchInstance.mOrganizationName)).ToString), ComparerType.And)
                lstOutreachAgencies = CType(mOutreachAgencies.Search(objFilters), OutreachAgencies)
                If lstOutreachAgencies.Count > 0 Then
                    'Clear the listview
                    ClearDataGrid()
                    Me.dgOutreachList.DataSource = lstOutreachAgencies
                    Me.dgOutreachList.Refresh()
                Else
                    MsgBox(objResourceManager.GetString(10195), MsgBoxStyle.OkOnly, Me.Text)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lstOutreachAgencies = Nothing
            objFilters = Nothing
            objAgencySearchInstance.Dispose()
            objResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Turns the buttons back on after an add, edit or delete disabled them.
    ''' </summary>
    Private Sub dgOutreachList_SelectionChanged() Handles dgOutreachList.SelectionChanged
        Me.EnableButtons(True)
    End Sub
#End Region

End Class
End Namespace
