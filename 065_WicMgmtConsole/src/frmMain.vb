' Main window of the management console. A list bar picks a view, and one DataGrid,
' dgWicMgmtConsole, shows users, roles, MIMETO overall metrics, remote machines, clinics, or
' vendor e-mail and fax settings. ulbWicMgmtConsole_ItemSelected checks permissions, sets which
' menus are visible, fills a member collection from a service agent, and calls an AddColumnsTo...
' method; that method clears the grid's table styles, builds a style for the collection and
' rebinds. RowIndex is the selected row shared by every view: selection and double-click set it,
' and the dialog, delete, checkout and report handlers use it to index the current collection.
' Double-click picks its dialog by comparing the grid's DataSource by reference with the member
' collections, so the roles, users, remote machine and clinic loaders clear and refill those
' collections in place. frmMain_Load builds the icon list, selects the start-up view and removes
' list bar groups that configuration does not allow.
Imports System.Configuration
Imports System.IO

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Configuration
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Imports Ralrivel.DataSynchronizationMIMETO
Imports System.Text

Public Class frmMain
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	''' <summary>
	''' Trace source named after this class's full type name, with every level enabled. Output only
	''' goes somewhere when the application configuration attaches a listener to a source with this
	''' exact name; the snippet shown by miDevelopmentInfo_Click is one such configuration, so its
	''' source name has to stay equal to the name used here.
	''' </summary>
	Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)

	''' <summary>
	''' InitializeComponent must run first: SetDevDebugVisible touches menu items, and the header
	''' height read at the end needs the designer-built grid.
	''' </summary>
	Public Sub New()

		MyBase.New()

		InitializeComponent()

		mTS.TraceInformation("{0} New()", Now)

		SetDevDebugVisible()

		' Records the designer's header height once, as the single-line baseline. Every view later
		' sets ColumnHeaderHeight to this value or twice it, so the baseline has to be captured
		' here, before any view has doubled the height.
		mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight = dgWicMgmtConsole.ColumnHeaderHeight
	End Sub

	''' <summary>
	''' The roles and users collections live for the whole form. Each reload clears and refills them
	''' rather than replacing them, which keeps the reference checks in dgWicMgmtConsole_DoubleClick
	''' valid.
	''' </summary>
	Private mUserProfiles As New UserProfiles
	Private mRoles As New Roles
	''' <summary>
	''' Unlike the roles and users collections, this one is replaced by the object the service
	''' returns, in AddColumnsToMIMETOSummaryStatisticsGrid.
	''' </summary>
	Private mMIMETO_OverallMetrics As New MIMETO_OverallMetrics
	Private UsersGridTableStyle As DataGridTableStyle
	Private RolesGridTableStyle As DataGridTableStyle
	''' <summary>
	''' These table style fields are set back to Nothing right after their style is added to the
	''' grid. A later call therefore finds Nothing and builds a new style, while the grid keeps the
	''' one already added.
	''' </summary>
	Private mdgTableStyle As DataGridTableStyle
	Private mUserLocationRoleListItem As New UserLocationRoleListItem
	''' <summary>
	''' Row index of the current selection, shared by all views. It is not reset when the view
	''' changes, so a handler that indexes a collection with it relies on that collection being the
	''' one currently bound.
	''' </summary>
	Private RowIndex As Integer
	''' <summary>
	''' The sort direction and column are handed to GuiUtils.SortDataGrid on every header click.
	''' </summary>
	Private mSortDirection As SortDirection
	Private mSortColumn As String
	Private mUtils As WIC.Common.Utilities

	'Remote Machine
	Private mRemoteMachines As RemoteMachines
	Private mRemoteMachineGridTableStyle As DataGridTableStyle

	'Clinics (Service Sites)
	Private mServiceSites As ServiceSites
	Private mServiceSiteGridTableStyle As DataGridTableStyle

	'CommRequests
	Private mCommRequests As CommRequests

	''' <summary>
	''' Stays zero until the constructor copies the designer's header height into it.
	''' </summary>
	Private mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight As Integer = 0

	'Roles
	Private Const RolesTableMappingName As String = "Roles"
	Private Const RoleNameMappingColumn As String = "Name"
	Private Const RoleNameHeaderText As String = "Name"
	Private Const DescriptionNameMappingColumn As String = "Description"
	Private Const DescriptionNameHeaderText As String = "Description"
	''' <summary>
	''' Tied to the remote machine description width, so changing RemoteMachineDescColumnWidth also
	''' widens or narrows the role name column.
	''' </summary>
	Private Const RoleNameColumnWidth As Integer = RemoteMachineDescColumnWidth '200

	'Users
	Private Const UsersTableMappingName As String = "UserProfiles"
	Private Const UserIdMappingColumn As String = "UserId"
	Private Const UserIdHeaderText As String = "User ID"
	Private Const UserIdColumnWidth As Integer = 100
	Private Const FirstNameMappingColumn As String = "FirstName"
	Private Const FirstNameHeaderText As String = "First Name"
	Private Const FirstNameColumnWidth As Integer = 100
	Private Const MiddleInitialMappingColumn As String = "MiddleInitial"
	Private Const MiddleInitialHeaderText As String = "MI"
	Private Const MiddleInitialColumnWidth As Integer = 50
	Private Const LastNameMappingColumn As String = "LastName"
	Private Const LastNameHeaderText As String = "Last Name"
	Private Const LastNameColumnWidth As Integer = 130

	'Error Messages
	Private Const FormTitle As String = "WIC Management Console"

	Private Const NoPermissionToDeleteRole As String = "Delete Selected Role"
	Private Const NoPermissionToDeleteUser As String = "Delete Selected User"

	'MIMETO Administration Major Area
	Private Enum ulbMIMETOAdminItems As Integer

		''' <summary>
		''' Each value is the position of an item in the MIMETO Administration list bar group, not
		''' an identifier of its own.
		''' </summary>
		OverallMetrics = 0
		ClinicsEligibleForMIMETO = 1
		ConfigureMIMETOClinics = 2
		ClinicToDownload = 3
		RemoteMachines = 4

	End Enum

	'Remote Machine
	Private Const RemoteMachineTableMappingName As String = "RemoteMachines"
	Private Const RemoteMachineMachineIDColumnWidth As Integer = 110
	Private Const RemoteMachineApprovedColumnWidth As Integer = 80
	''' <summary>
	''' SetRemoteMachineGrid adds these three widths to find the base width: 110 + 80 + 200 = 390.
	''' The description column receives any space left over.
	''' </summary>
	Private Const RemoteMachineDescColumnWidth As Integer = 200

	'Clinics (Service Sites) 
	Private Const ClinicTableMappingName As String = "ServiceSites"
	Private Const AgencyIdColumnMapping As String = "AgencyId"
	Private Const AgencyIdHeaderText As String = "Agency ID"
	Private Const AgencyIdColumnWidth As Integer = 60
	Private Const ClinicIdColumnMapping As String = "ServiceSiteId"
	Private Const ClinicIdHeaderText As String = "Clinic ID"
	Private Const ClinicIdColumnWidth As Integer = 50
	Private Const NameColumnMapping As String = "Name"
	Private Const NameHeaderText As String = "Name"
	Private Const NameColumnWidth As Integer = 200
	Private Const StatusMapping As String = "Status"
	Private Const StatusHeaderText As String = "Status"
	Private Const StatusColumnWidth As Integer = 100
	Private Const CheckoutDateMapping As String = "CheckedoutDate"
	Private Const CheckoutDateHeaderText As String = "Date Checked Out"
	''' <summary>
	''' SetClinicsGrid adds these widths up to find how much grid width is spare; the checkout date
	''' column receives all of the remainder.
	''' </summary>
	Private Const CheckoutDateColumnWidth As Integer = 100

	'E-mail settings
	Private Const EmailSettingsTableMappingName As String = "CommRequests"
	Private Const VendorSMTPAddressColumnMapping As String = "SERVERNAME"
	Private Const VendorSMTPAddressHeaderText As String = "SMTP Server"
	Private Const VendorSMTPAddressColumnWidth As Integer = 150
	Private Const VendorEmailSettingsFromAddColumnMapping As String = "FROMEMAILADDRESS"
	Private Const VendorEmailSettingsFromAddHeaderText As String = "From E-mail Address"
	Private Const VendorEmailSettingsFromAddColumnWidth As Integer = 250

	'Fax settings
	Private Const FaxSettingsTableMappingName As String = "CommRequests"
	Private Const VendorFaxAddressColumnMapping As String = "SERVERNAME"
	Private Const VendorFaxAddressHeaderText As String = "Fax Server"
	''' <summary>
	''' Tied to the e-mail from-address width (250), so changing that constant also changes the fax
	''' server column.
	''' </summary>
	Private Const VendorFaxAddressColumnWidth As Integer = VendorEmailSettingsFromAddColumnWidth

	''' <summary>
	''' Keys of the list bar groups. They are compared in the GroupSelected and ItemSelected
	''' handlers and used to look groups up in frmMain_Load, so they must match the keys given to
	''' the groups in the designer.
	''' </summary>
	Private Const ulbGROUP_Security As String = "keySecurity"
	Private Const ulbGROUP_MIMETOAdministration As String = "keyMIMETOAdministration"
	Private Const ulbGROUP_DataSynchronization As String = "keyDataSynchronization"
	Private Const ulbGROUP_VendorSetup As String = "keyVendorSetup"

	''' <summary>
	''' Set on MouseDown when the press lands on a column resize border, and read on MouseUp. Ending
	''' a column drag over a header therefore does not also sort the grid.
	''' </summary>
	Private IsGridResize As Boolean = False

#Region "  OPERATIONS "

	''' <summary>
	''' Keeps only the file name part of Url and appends it to the Wic.ServicesURL app setting. For
	''' an input whose last segment is Foo.asmx, the result is the configured base followed by
	''' Foo.asmx. Path.Combine adds a backslash unless the base already ends with a slash or
	''' backslash, and it throws if the setting is missing.
	''' </summary>
	Friend Function MapURL(ByVal Url As String) As String

		Return System.IO.Path.Combine(ConfigurationManager.AppSettings("Wic.ServicesURL"), System.IO.Path.GetFileName(Url))

	End Function

	''' <summary>
	''' Loads all roles into mRoles and binds them. The user needs View permission on roles; without
	''' it a notice is raised and the method returns, with Finally still restoring the cursor. The
	''' grid is unbound and its styles cleared before the service call, so when no roles come back
	''' the grid is left with a style but no data.
	''' </summary>
	Private Sub AddColumnsToRolesGrid()

		Dim strMsg As String
		Dim oRoles As New Roles
		Dim roleXMLString As String
		Dim oTranslator As Translator
		Dim displayWidth As Integer

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		oTranslator = New Translator

		Try

			If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.WicMgmtConsole_Roles) Then
				strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION, RolesTableMappingName)
				RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				Return
			End If

			' Roles headers are one line tall. The height is reset here because the metrics and
			' remote machine views double it.
			dgWicMgmtConsole.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight

			dgWicMgmtConsole.TableStyles.Clear()
			dgWicMgmtConsole.DataSource = Nothing

			' mRoles is emptied in place, not replaced, so dgWicMgmtConsole_DoubleClick can still
			' recognise it by reference after the reload.
			If mRoles.Count > 0 Then
				mRoles.Clear()
			End If

			If RolesGridTableStyle Is Nothing Then
				RolesGridTableStyle = New DataGridTableStyle
				RolesGridTableStyle.RowHeadersVisible = False
				RolesGridTableStyle.MappingName = RolesTableMappingName

				' Add the additional width to the last column (Description)
				' Set the display properties to match the current users (i.e. multi lingual)
				displayWidth = dgWicMgmtConsole.Width - 500

				GuiUtils.AddColumnToTableStyle(dgtableStyle:=RolesGridTableStyle, mappingName:=RoleNameMappingColumn, headerText:=RoleNameHeaderText, nWidth:=RoleNameColumnWidth)
				GuiUtils.AddColumnToTableStyle(dgtableStyle:=RolesGridTableStyle, mappingName:=DescriptionNameMappingColumn, headerText:=DescriptionNameHeaderText, nWidth:=300 + IIf(displayWidth > 0, displayWidth, 0))

				dgWicMgmtConsole.TableStyles.Add(RolesGridTableStyle)
				dgWicMgmtConsole.AllowNavigation = False
				RolesGridTableStyle = Nothing

			End If

			roleXMLString = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetRoles("", 0)

			' The XML returned by GetRoles is translated straight into the shared mRoles
			' collection.
			oTranslator.fromXML(roleXMLString, mRoles)

			If mRoles.Count > 0 Then
				' The list is sorted by Name before binding, so grid row numbers, and therefore
				' RowIndex, count rows in name order.
				mRoles.Sort(RoleNameMappingColumn)
				dgWicMgmtConsole.Refresh()

				' A fresh BindingContext gives the grid a new currency manager for mRoles instead
				' of one left over from the list bound before it.
				dgWicMgmtConsole.BindingContext = New BindingContext
				dgWicMgmtConsole.DataSource = mRoles
				dgWicMgmtConsole.Refresh()

				' Highlights the first row so the menu commands have a row to act on right after
				' loading.
				dgWicMgmtConsole.Select(0)

			End If
		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			'Destroy Translator and restore the cursor
			oTranslator = Nothing
			Me.Cursor = Cursors.Default
		End Try


	End Sub


	''' <summary>
	''' Loads the overall MIMETO synchronization metrics and binds them with two-line headers. Both
	''' callers check MIMETO edit permission first.
	''' </summary>
	Private Sub AddColumnsToMIMETOSummaryStatisticsGrid()
		Dim myTranslator As Translator

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		mTS.TraceInformation("Begin " & System.Reflection.MethodInfo.GetCurrentMethod.Name)

		myTranslator = New Translator

		Try

			' MIMETO headers hold a line break, so the header row is twice the single-line
			' height.
			dgWicMgmtConsole.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight * 2

			dgWicMgmtConsole.TableStyles.Clear()
			dgWicMgmtConsole.DataSource = Nothing

			If mMIMETO_OverallMetrics.Count > 0 Then
				mMIMETO_OverallMetrics.Clear()
			End If

			If mdgTableStyle Is Nothing Then
				mdgTableStyle = New DataGridTableStyle
				mdgTableStyle.RowHeadersVisible = False
				mdgTableStyle.MappingName = "MIMETO_OverallMetrics"

				' Width 0 keeps the ID column in the style but out of sight. The checkout report
				' reads Id from the collection itself, not from this column.
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "ID", "ID", 0)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "MachineName", "Machine" & ControlChars.CrLf & "Name", 115)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "TypeOfSynchronization", "Type Of" & ControlChars.CrLf & "Synchronization", 115)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "StartDateTime", "Start" & ControlChars.CrLf & "Date", 115, "MM/dd/yyy hh:mm tt")
				' The header starts with CrLf, so the single word sits on the second line, level
				' with the two-line headers beside it.
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "UserID", ControlChars.CrLf & "Username", 100)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "EndDateTime", "End" & ControlChars.CrLf & "Date", 115, "MM/dd/yyy hh:mm tt")
				' Reuses the remote machine Approved width (80). The format string prints the
				' duration as hours, minutes and seconds.
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "Duration", "(HH:MM:SS)" & ControlChars.CrLf & "Duration", RemoteMachineApprovedColumnWidth, "hh\:mm\:ss", HorizontalAlignment.Left)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "RecordVolume", "Record " & ChrW(3) & ControlChars.CrLf & "Volume " & ChrW(3), 75, "###,###,##0", HorizontalAlignment.Right)
				GuiUtils.AddColumnToTableStyle(mdgTableStyle, "RecordConflicts", "Record " & ChrW(3) & ControlChars.CrLf & "Conflicts " & ChrW(3), 75, "###,###,##0", HorizontalAlignment.Right)

				dgWicMgmtConsole.TableStyles.Add(mdgTableStyle)
				dgWicMgmtConsole.AllowNavigation = False
				mdgTableStyle = Nothing

			End If
			' The agent fetches the full set of overall metrics rows. The instance it returns
			' becomes mMIMETO_OverallMetrics, which GenerateMIMETOPrintGridRowSelectedReport later
			' indexes with RowIndex.
			Dim svc As New DataSyncServicesMIMETOAgent(True)
			mMIMETO_OverallMetrics = svc.GetOverallMetrics


			' With no rows the grid keeps its cleared DataSource and shows only the headers.
			If mMIMETO_OverallMetrics.Count > 0 Then
				dgWicMgmtConsole.Refresh()

				dgWicMgmtConsole.BindingContext = New BindingContext
				dgWicMgmtConsole.DataSource = mMIMETO_OverallMetrics
				dgWicMgmtConsole.Refresh()

				dgWicMgmtConsole.Select(0)

			End If

		Catch err As System.Exception
			mTS.TraceEvent(TraceEventType.Error, 0, "Exception In " & System.Reflection.MethodInfo.GetCurrentMethod.Name & vbCrLf & err.Message)
			HandleException(err, Me.Text)
		Finally
			'Destroy Translator and restore the cursor
			myTranslator = Nothing
			Me.Cursor = Cursors.Default
		End Try

		' Runs even after an exception, because the Catch has already handled it.
		mTS.TraceInformation("End " & System.Reflection.MethodInfo.GetCurrentMethod.Name)

	End Sub

	' If the state uses server caching return true
	Private Function CanViewMIMETOAdmin() As Boolean
		' Starts as False. If reading the business rule throws, the error is reported and False is
		' returned, and frmMain_Load then removes the MIMETO group.
		Dim blnReturn As Boolean
		Try
			blnReturn = BusinessRules.TheStateUsesLocalMIMETOServers
		Catch ex As System.Exception
			HandleException(ex, Me.Text)
		End Try
		Return blnReturn
	End Function

	Private Function WicMgmtConsoleCanViewDataSynchronization() As Boolean
		Dim Result As Boolean = False

		Try
			' Only the exact setting value Y turns the Data Synchronization group on. A missing
			' key or any other value leaves Result False, and frmMain_Load removes the group.
			If ConfigurationManager.AppSettings("WicMgmtConsoleCanViewDataSynchronization") = "Y" Then
				Result = True
			End If
		Catch ex As System.Exception
			Result = False
		End Try

		Return Result
	End Function


	''' <summary>
	''' Returns True only when the current staff member has Edit permission on MIMETO
	''' administration. Otherwise, or after a reported exception, the function falls off its end and
	''' returns the Boolean default, False.
	''' </summary>
	Private Function CanAccessMIMETOAdmin() As Boolean
		Try
			If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_MIMETOAdministration) Then
				Return True
			End If

		Catch ex As System.Exception
			HandleException(ex, Me.Text)
		End Try
	End Function

	''' <summary>
	''' Returns True only when the user has View permission on users; any other outcome returns the
	''' default, False. frmMain_Load uses it to choose the start-up view, and AddColumnsToUsersGrid
	''' uses it as its gate.
	''' </summary>
	Private Function CanAddColumnsToUsersGrid() As Boolean
		Try
			If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.WicMgmtConsole_Users) Then
				Return True
			End If
		Catch ex As System.Exception
			HandleException(ex, Me.Text)
		End Try

	End Function

	''' <summary>
	''' Reloads every user profile and binds it, following the same clear-build-fetch-bind order as
	''' the roles grid. One difference: no sort is applied here, so rows keep the order the service
	''' returned.
	''' </summary>
	Private Sub AddColumnsToUsersGrid()
		Dim strMsg As String
		Dim oTranslator As New Translator
		Dim userProfilesXML As String
		Dim displayWidth As Integer

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor
		Try

			'call Permission method from the Security
			If Not CanAddColumnsToUsersGrid() Then
				strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION, "Users")
				RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				' Returning inside the Try still runs Finally, so the cursor is restored.
				Return
			End If

			With dgWicMgmtConsole
				.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight
				.TableStyles.Clear()
				.DataSource = Nothing

				If mUserProfiles.Count > 0 Then
					mUserProfiles.Clear()
				End If

				If UsersGridTableStyle Is Nothing Then
					UsersGridTableStyle = New DataGridTableStyle
					UsersGridTableStyle.RowHeadersVisible = False
					UsersGridTableStyle.MappingName = UsersTableMappingName

					' Add the additional width to the last column (Last Name)
					' Set the display properties to match the current users (i.e. multi lingual)
					displayWidth = dgWicMgmtConsole.Width - 380

					GuiUtils.AddColumnToTableStyle(UsersGridTableStyle, UserIdMappingColumn, UserIdHeaderText, UserIdColumnWidth)
					GuiUtils.AddColumnToTableStyle(UsersGridTableStyle, FirstNameMappingColumn, FirstNameHeaderText, FirstNameColumnWidth)
					GuiUtils.AddColumnToTableStyle(UsersGridTableStyle, MiddleInitialMappingColumn, MiddleInitialHeaderText, MiddleInitialColumnWidth)
					GuiUtils.AddColumnToTableStyle(UsersGridTableStyle, LastNameMappingColumn, LastNameHeaderText, LastNameColumnWidth + IIf(displayWidth > 0, displayWidth, 0))

					.TableStyles.Add(UsersGridTableStyle)
					.AllowNavigation = False
					UsersGridTableStyle = Nothing

				End If

				userProfilesXML = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfiles
				oTranslator.fromXML(userProfilesXML, mUserProfiles)

				' Binding happens only when profiles came back. With none, DataSource stays
				' Nothing and the double-click and menu handlers find no users row.
				If mUserProfiles.Count > 0 Then
					.BindingContext = New BindingContext
					.DataSource = mUserProfiles
					.Refresh()
					.Select(0)
				End If
			End With


		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			'Destroy Translator and restore the cursor
			oTranslator = Nothing
			Me.Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Binds whatever GetRemoteMachines left in mRemoteMachines, which may be an empty list. If
	''' GetRemoteMachines has never managed to create the collection, nothing is rebound and the
	''' grid keeps its previous content.
	''' </summary>
	Private Sub AddColumnsToRemoteMachinesGrid()

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		Try
			If mRemoteMachines IsNot Nothing Then
				'Remove the current datasource
				dgWicMgmtConsole.DataSource = Nothing

				' Take care of the paint problem when width of the columns changed in a previous dgWicMgmtConsole
				dgWicMgmtConsole.BindingContext = New BindingContext

				'Set the Mapping to grid columns
				SetRemoteMachineGrid()

				'Now set the datasource again to datagrid for the paint to draw everything correctly
				dgWicMgmtConsole.DataSource = mRemoteMachines
				dgWicMgmtConsole.Refresh()

				' Only a non-empty list gets a first-row selection. The empty list is still bound,
				' so the grid shows this view's headers.
				If mRemoteMachines.Count > 0 Then
					dgWicMgmtConsole.Select(0)
				End If
			End If
		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try


	End Sub

	''' <summary>
	''' Binds mServiceSites using the same unbind, style and rebind order as the remote machine
	''' grid. It does nothing if GetClinics has never created the collection.
	''' </summary>
	Private Sub AddColumnsToClinicsGrid()

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		Try

			If mServiceSites IsNot Nothing Then
				'Remove the current datasource
				dgWicMgmtConsole.DataSource = Nothing

				' Take care of the paint problem when width of the columns changed in a previous dgWicMgmtConsole
				dgWicMgmtConsole.BindingContext = New BindingContext

				'Set the Mapping to grid columns
				SetClinicsGrid()

				'Now set the datasource again to datagrid for the paint to draw everything correctly
				dgWicMgmtConsole.DataSource = mServiceSites
				dgWicMgmtConsole.Refresh()

				If mServiceSites.Count > 0 Then
					dgWicMgmtConsole.Select(0)
				End If
			End If
		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub
	''' <summary>
	''' Binds the vendor e-mail CommRequests that GetCommRequests fetched. No service call happens
	''' here, so after the edit dialog this only redraws the objects already held in mCommRequests.
	''' </summary>
	Private Sub AddColumnsToEmailSettingsGrid()

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		Try
			'Remove the current datasource
			dgWicMgmtConsole.DataSource = Nothing

			' Take care of the paint problem when width of the columns changed in a previous dgWicMgmtConsole
			dgWicMgmtConsole.BindingContext = New BindingContext

			'Set the Mapping to grid columns
			SetEmailSettingsGrid()

			' Sorting is turned off for the settings view.
			dgWicMgmtConsole.AllowSorting = False

			'Now set the datasource again to datagrid for the paint to draw everything correctly
			dgWicMgmtConsole.DataSource = mCommRequests
			dgWicMgmtConsole.Refresh()

			If mCommRequests.Count > 0 Then
				dgWicMgmtConsole.Select(0)
			End If

		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub
	''' <summary>
	''' Same steps as the e-mail settings grid, but with the single-column fax style. It also binds
	''' mCommRequests without fetching it again.
	''' </summary>
	Private Sub AddColumnsToFaxSettingsGrid()

		' Set the cursor to an hour glass. This may take some time.
		Me.Cursor = Cursors.WaitCursor

		Try
			'Remove the current datasource
			dgWicMgmtConsole.DataSource = Nothing

			' Take care of the paint problem when width of the columns changed in a previous dgWicMgmtConsole
			dgWicMgmtConsole.BindingContext = New BindingContext

			'Set the Mapping to grid columns
			SetFaxSettingsGrid()

			dgWicMgmtConsole.AllowSorting = False

			'Now set the datasource again to datagrid for the paint to draw everything correctly
			dgWicMgmtConsole.DataSource = mCommRequests
			dgWicMgmtConsole.Refresh()

			If mCommRequests.Count > 0 Then
				dgWicMgmtConsole.Select(0)
			End If

		Catch err As System.Exception
			HandleException(err, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub

	''' <summary>
	''' Shows the role dialog for the row at RowIndex and then keeps mRoles and the grid in step.
	''' With bAutoDetectMode, used by double-click, the dialog picks the mode itself and Mode is
	''' read back from it. A role is read only when RowIndex is inside mRoles, so an out-of-range
	''' index leaves myRole Nothing, and in any mode except Add that leads to the not-found notice.
	''' </summary>
	Private Sub OpenRoleProfileDialog(ByVal Mode As FormModeTypeEnum, Optional ByVal bAutoDetectMode As Boolean = False)

		Dim strMsg As String
		Dim oRoleChanged As Boolean

		Dim frmRoleProfileDialog As frmRoleProfile = Nothing
		Dim myRole As Role = Nothing

		Try

			If mRoles IsNot Nothing AndAlso 0 <= RowIndex AndAlso RowIndex < mRoles.Count Then myRole = mRoles(RowIndex)

			If bAutoDetectMode Then
				frmRoleProfileDialog = New frmRoleProfile(myRole)
				' Mode is overwritten with the dialog's own choice, so every later test in this
				' method follows the mode the dialog actually opened in.
				Mode = frmRoleProfileDialog.FormMode
			Else
				frmRoleProfileDialog = New frmRoleProfile(myRole, Mode)
			End If

			If Not Mode = FormModeTypeEnum.Add Then
				If myRole Is Nothing Then RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, ResourceManager.GetString(ResourceManager.ERROR_NO_DETAILS_FOR_SELECTED_ITEM, "Role"))
			End If

			' Nothing is changed on Cancel or in ReadOnly mode. Add inserts the dialog's Role and
			' re-sorts. Edit copies name and description from the dialog's text boxes into the
			' existing list object and does not re-sort, so a renamed role keeps its row until the
			' next reload.
			If frmRoleProfileDialog.ShowDialog() = DialogResult.OK Then
				If Not Mode = FormModeTypeEnum.ReadOnly Then
					oRoleChanged = False
					If Mode = FormModeTypeEnum.Add Then
						'Add a new role to the grid
						myRole = frmRoleProfileDialog.Role
						mRoles.Add(myRole)
						mRoles.Sort(RoleNameMappingColumn)
						oRoleChanged = True

					Else

						'Edit grid entry
						'**************************
						If mRoles(RowIndex).Name <> frmRoleProfileDialog.txtRoleName.Text Then
							mRoles(RowIndex).Name = frmRoleProfileDialog.txtRoleName.Text
							oRoleChanged = True
						End If

						If mRoles(RowIndex).Description <> frmRoleProfileDialog.txtDescription.Text Then
							mRoles(RowIndex).Description = frmRoleProfileDialog.txtDescription.Text
							oRoleChanged = True
						End If

					End If


					'If a change was made, then reset datasource so that the control recognizes that
					'the underlying object (with the same name as the old one) has changed
					'and update the datagrid.
					If oRoleChanged Then

						' Take care of the paint problem when number of record in the datagrid changed
						dgWicMgmtConsole.DataSource = New Roles
						dgWicMgmtConsole.DataSource = mRoles

						' find the current role's row index, scroll to it, and select it
						Dim i As Integer = 0
						' Finds the role by reference, not by name. For example, adding Beta to
						' Alpha and Gamma sorts it to the middle, the loop stops at i = 1, and row
						' 1 is scrolled to, selected and stored in RowIndex.
						For Each o As Role In mRoles
							If o Is myRole Then Exit For
							i += 1
						Next

						dgWicMgmtConsole.ScrollToRow(i)
						dgWicMgmtConsole.Select(i)
						RowIndex = i
					End If
				End If
			End If

		Catch ex As Exception
			' The exception goes back to the calling menu or double-click handler, which reports
			' it. Finally still disposes the dialog.
			Throw ex
		Finally
			If frmRoleProfileDialog IsNot Nothing Then frmRoleProfileDialog.Dispose() : frmRoleProfileDialog = Nothing

		End Try

	End Sub

	''' <summary>
	''' Does for users what OpenRoleProfileDialog does for roles, with two differences: the dialog
	''' is built from the selected UserId string, and a missing selection is detected by an empty or
	''' Nothing id.
	''' </summary>
	Private Sub OpenUserProfileDialog(ByVal Mode As FormModeTypeEnum, Optional ByVal bAutoDetectMode As Boolean = False)

		Dim strMsg As String
		Dim oUserChanged As Boolean

		Dim frmUserProfileDialog As frmUserProfile = Nothing
		Dim strUserId As String = Nothing
		Dim myUserProfile As UserProfile = Nothing

		Try

			If mUserProfiles IsNot Nothing AndAlso 0 <= RowIndex AndAlso RowIndex < mUserProfiles.Count Then strUserId = mUserProfiles(RowIndex).UserId : myUserProfile = mUserProfiles(RowIndex)

			If bAutoDetectMode Then
				frmUserProfileDialog = New frmUserProfile(strUserId)
				Mode = frmUserProfileDialog.Mode
			Else
				frmUserProfileDialog = New frmUserProfile(strUserId, Mode)
			End If

			If Not Mode = FormModeTypeEnum.Add Then
				If String.IsNullOrEmpty(strUserId) Then RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, ResourceManager.GetString(ResourceManager.ERROR_NO_DETAILS_FOR_SELECTED_ITEM, "User"))
			End If

			If frmUserProfileDialog.ShowDialog() = DialogResult.OK Then
				If Not Mode = FormModeTypeEnum.ReadOnly Then
					oUserChanged = False
					' Add appends the dialog's profile and re-sorts by UserId. Edit copies first
					' name, last name and middle initial from the dialog's text boxes into the
					' profile at RowIndex without re-sorting.
					If Mode = FormModeTypeEnum.Add Then
						'Add a new user to the grid
						myUserProfile = frmUserProfileDialog.UserProfile
						mUserProfiles.Add(frmUserProfileDialog.UserProfile)
						mUserProfiles.Sort(UserIdMappingColumn)
						oUserChanged = True

					Else
						'Edit grid entry
						'**************************
						If mUserProfiles(RowIndex).FirstName <> frmUserProfileDialog.txtFirstName.Text Then
							mUserProfiles(RowIndex).FirstName = frmUserProfileDialog.txtFirstName.Text
							oUserChanged = True
						End If

						If mUserProfiles(RowIndex).LastName <> frmUserProfileDialog.txtLastName.Text Then
							mUserProfiles(RowIndex).LastName = frmUserProfileDialog.txtLastName.Text
							oUserChanged = True
						End If

						If mUserProfiles(RowIndex).MiddleInitial <> frmUserProfileDialog.txtMiddleInitial.Text Then
							mUserProfiles(RowIndex).MiddleInitial = frmUserProfileDialog.txtMiddleInitial.Text
							oUserChanged = True
						End If
					End If


					'If a change was made, then reset datasource so that the control recognizes that
					'the underlying object (with the same name as the old one) has changed
					'and update the datagrid.
					If oUserChanged Then

						' Take care of the paint problem when number of record in the datagrid changed
						dgWicMgmtConsole.DataSource = New UserProfiles
						dgWicMgmtConsole.DataSource = mUserProfiles

						' find the current user's row index, scroll to it, and select it
						Dim i As Integer = 0
						' The profile is found by reference, as for roles. After an add, i is the
						' profile's position in UserId order and becomes the new RowIndex.
						For Each o As UserProfile In mUserProfiles
							If o Is myUserProfile Then Exit For
							i += 1
						Next

						dgWicMgmtConsole.ScrollToRow(i)
						dgWicMgmtConsole.Select(i)

						RowIndex = i

					End If
				End If
			End If
		Catch ex As Exception
			Throw ex

		Finally
			If frmUserProfileDialog IsNot Nothing Then frmUserProfileDialog.Dispose()

		End Try

	End Sub


	''' <summary>
	''' Opens the settings dialog, which requires Edit permission on security settings. The
	''' permission check sits outside the Try, so any exception it raises goes straight to the
	''' caller.
	''' </summary>
	Private Sub OpenSecuritySettingsDialog()

		Dim strMsg As String

		If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_SecuritySettings) Then
			strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION_TO_, "edit", "Settings")
			RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)

		End If

		Try
			Me.Cursor = Cursors.WaitCursor

			Using frmDialog As New frmSettings
				frmDialog.ShowDialog()
			End Using

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub ShowRemoteMachineDialog()
		Dim CanCreateREMACMCache As Boolean = False
		Dim ScreenModeToAdmin As FormModeTypeEnum

		' Permission ladder. MIMETO administration edit or security settings edit opens the
		' machine for editing. Security settings view opens it read-only. Anyone else gets the
		' notice below.
		If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_MIMETOAdministration) Then
			ScreenModeToAdmin = FormModeTypeEnum.Edit
			CanCreateREMACMCache = True

		ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_SecuritySettings) Then 'Permission to Alter REMACM

			ScreenModeToAdmin = FormModeTypeEnum.Edit
			CanCreateREMACMCache = True

		ElseIf ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.WicMgmtConsole_SecuritySettings) Then 'Permission to View REMACM

			ScreenModeToAdmin = FormModeTypeEnum.ReadOnly
			CanCreateREMACMCache = True
		End If

		If CanCreateREMACMCache Then

			Dim oRemoteMachineForm As New frmRemoteMachineMIMETO
			' Fetches the machine again by MachineID and stores it back into the list at RowIndex.
			' The dialog then works on the service's current record rather than on the copy loaded
			' with the list.
			Dim RemoteMachineSelected As RemoteMachine = Instance.SecurityServicesAgent.GetRemoteMachineByID(mRemoteMachines(RowIndex).MachineID)
			mRemoteMachines(RowIndex) = RemoteMachineSelected
			oRemoteMachineForm.RemoteMachine = mRemoteMachines(RowIndex)
			oRemoteMachineForm.Mode = ScreenModeToAdmin

			If oRemoteMachineForm.ShowDialog() = DialogResult.OK Then

				' Only an Edit session whose dialog reports DataChanged rebinds the list, so the
				' replaced row is redrawn.
				If ScreenModeToAdmin = FormModeTypeEnum.Edit Then
					If oRemoteMachineForm.DataChanged Then
						'Take care of the paint problem when number of records in dgWicMgmtConsole changed
						dgWicMgmtConsole.DataSource = mRemoteMachines
					End If
				End If
			End If
			oRemoteMachineForm.Dispose()
		Else
			Dim strMsg As String
			strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION_TO_, "view", "Remote Machine")
			RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
		End If

	End Sub

#End Region

#Region "   DATASOURCE   "

	''' <summary>
	''' Builds the three-column remote machine style with two-line headers, so the header height is
	''' doubled. frmMain_Load also calls it before any data has been loaded.
	''' </summary>
	Private Sub SetRemoteMachineGrid()

		With dgWicMgmtConsole
			.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight * 2

			.TableStyles.Clear()

			Dim displayedWidth As Integer
			Dim desiredWidth As Integer
			Dim extraWidth As Integer

			mRemoteMachineGridTableStyle = New DataGridTableStyle

			With mRemoteMachineGridTableStyle
				.RowHeadersVisible = False
				.MappingName = RemoteMachineTableMappingName
				.ReadOnly = True
			End With

			' Adds to 80 + 200 + 110 = 390. A grid 600 wide gives 600 - 390 - 5 = 205 extra,
			' making the description 405 wide. A narrower grid clamps extra to 0.
			desiredWidth = RemoteMachineApprovedColumnWidth + RemoteMachineDescColumnWidth + RemoteMachineMachineIDColumnWidth

			extraWidth = .Width - desiredWidth - 5

			If extraWidth < 0 Then extraWidth = 0

			' myObj is only referenced inside the lambdas handed to GetPropertyName, which produce
			' the column mapping names. It is never bound.
			Dim myObj As New RemoteMachine 'create dummy instance

			'Machine ID
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mRemoteMachineGridTableStyle, mappingName:=WIC.Common.Utilities.GetPropertyName(Function() myObj.MachineID), headerText:="Machine" & ControlChars.CrLf & "Name", nWidth:=RemoteMachineMachineIDColumnWidth)
			'Approved
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mRemoteMachineGridTableStyle, mappingName:=WIC.Common.Utilities.GetPropertyName(Function() myObj.ApprovedDisplay), headerText:=ControlChars.CrLf & "Approved", nWidth:=RemoteMachineApprovedColumnWidth)
			'Description
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mRemoteMachineGridTableStyle, mappingName:=WIC.Common.Utilities.GetPropertyName(Function() myObj.Description), headerText:=ControlChars.CrLf & "Description", nWidth:=RemoteMachineDescColumnWidth + extraWidth)

			.TableStyles.Add(mRemoteMachineGridTableStyle)

			.AllowNavigation = False

			mRemoteMachineGridTableStyle = Nothing

		End With

	End Sub

	''' <summary>
	''' Builds the five-column clinic style with one-line headers. frmMain_Load calls it right after
	''' SetRemoteMachineGrid, and since both start by clearing TableStyles, the start-up view chosen
	''' afterwards replaces both styles again.
	''' </summary>
	Private Sub SetClinicsGrid()

		With dgWicMgmtConsole
			.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight

			.TableStyles.Clear()

			Dim displayedWidth As Integer
			Dim desiredWidth As Integer
			Dim extraWidth As Integer

			mServiceSiteGridTableStyle = New DataGridTableStyle

			With mServiceSiteGridTableStyle
				.RowHeadersVisible = False
				.MappingName = ClinicTableMappingName
				.ReadOnly = True
			End With

			' Adds to 60 + 60 + 200 + 100 + 100 = 520. A grid 700 wide leaves 180, making the
			' checkout date column 280. Unlike the remote machine grid, nothing is subtracted
			' here.
			desiredWidth = AgencyIdColumnWidth + AgencyIdColumnWidth + NameColumnWidth + StatusColumnWidth + CheckoutDateColumnWidth

			extraWidth = .Width - desiredWidth

			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mServiceSiteGridTableStyle, mappingName:=AgencyIdColumnMapping, headerText:=AgencyIdHeaderText, nWidth:=AgencyIdColumnWidth)
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mServiceSiteGridTableStyle, mappingName:=ClinicIdColumnMapping, headerText:=ClinicIdHeaderText, nWidth:=AgencyIdColumnWidth)
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mServiceSiteGridTableStyle, mappingName:=NameColumnMapping, headerText:=NameHeaderText, nWidth:=NameColumnWidth)
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mServiceSiteGridTableStyle, mappingName:=StatusMapping, headerText:=StatusHeaderText, nWidth:=StatusColumnWidth)
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=mServiceSiteGridTableStyle, mappingName:=CheckoutDateMapping, headerText:=CheckoutDateHeaderText, nWidth:=CheckoutDateColumnWidth + IIf(extraWidth > 0, extraWidth, 0))

			.TableStyles.Add(mServiceSiteGridTableStyle)

			.AllowNavigation = False

		End With

	End Sub


	''' <summary>
	''' Builds the two-column e-mail settings style. The from-address column takes the spare width:
	''' a grid 550 wide leaves 550 - 400 = 150, making that column 400.
	''' </summary>
	Private Sub SetEmailSettingsGrid()

		Dim tempDataGridTableStyle As DataGridTableStyle
		Dim desiredWidth As Integer
		Dim extraWidth As Integer

		With dgWicMgmtConsole
			.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight

			.TableStyles.Clear()

			tempDataGridTableStyle = New DataGridTableStyle

			With tempDataGridTableStyle
				.RowHeadersVisible = False
				.MappingName = EmailSettingsTableMappingName
				.ReadOnly = True
			End With

			desiredWidth = VendorSMTPAddressColumnWidth + VendorEmailSettingsFromAddColumnWidth

			extraWidth = .Width - desiredWidth

			GuiUtils.AddColumnToTableStyle(dgtableStyle:=tempDataGridTableStyle, mappingName:=VendorSMTPAddressColumnMapping, headerText:=VendorSMTPAddressHeaderText, nWidth:=VendorSMTPAddressColumnWidth)
			GuiUtils.AddColumnToTableStyle(dgtableStyle:=tempDataGridTableStyle, mappingName:=VendorEmailSettingsFromAddColumnMapping, headerText:=VendorEmailSettingsFromAddHeaderText, nWidth:=VendorEmailSettingsFromAddColumnWidth + IIf(extraWidth > 0, extraWidth, 0))

			.TableStyles.Add(tempDataGridTableStyle)

			.AllowNavigation = False

		End With

	End Sub

	''' <summary>
	''' Builds the one-column fax settings style. The server column fills the grid: a grid 400 wide
	''' leaves 150 extra, making it 400.
	''' </summary>
	Private Sub SetFaxSettingsGrid()

		Dim tempDataGridTableStyle As DataGridTableStyle

		Dim desiredWidth As Integer
		Dim extraWidth As Integer

		With dgWicMgmtConsole
			.ColumnHeaderHeight = mDefaultdgWicMgmtConsoleColumnHeaderSingleLineHeight

			.TableStyles.Clear()

			tempDataGridTableStyle = New DataGridTableStyle

			With tempDataGridTableStyle
				.RowHeadersVisible = False
				.MappingName = FaxSettingsTableMappingName
				.ReadOnly = True
			End With

			desiredWidth = VendorFaxAddressColumnWidth

			extraWidth = .Width - desiredWidth

			GuiUtils.AddColumnToTableStyle(dgtableStyle:=tempDataGridTableStyle, mappingName:=VendorFaxAddressColumnMapping, headerText:=VendorFaxAddressHeaderText, nWidth:=VendorFaxAddressColumnWidth + IIf(extraWidth > 0, extraWidth, 0))

			.TableStyles.Add(tempDataGridTableStyle)

			.AllowNavigation = False

		End With

	End Sub


	''' <summary> Get all remote machines </summary>
	''' <remarks></remarks>
	Private Sub GetRemoteMachines()
		Dim strMsg As String
		Dim remoteMachinesXML As String
		Dim oTranslator As Translator

		Try
			oTranslator = New Translator
			' The service is called before the collection is touched. If the call throws,
			' mRemoteMachines keeps its old rows, the error is reported, and the caller still
			' binds that old list.
			remoteMachinesXML = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetAllRemoteMachines()

			If mRemoteMachines Is Nothing Then
				mRemoteMachines = New RemoteMachines
			Else
				' The collection is cleared in place so the DataSource reference check in
				' dgWicMgmtConsole_DoubleClick still matches after a reload.
				mRemoteMachines.Clear()
			End If

			oTranslator.fromXML(remoteMachinesXML, mRemoteMachines)

		Catch err As System.Exception
			HandleException(err, Me.Text)

		End Try

	End Sub
	''' <summary>
	''' Fills mServiceSites with the clinics whose AgencyId belongs to an agency that is not hidden.
	''' Agencies come from local reference data and clinics from the system service.
	''' </summary>
	Private Sub GetClinics()
		Dim strMsg As String
		Dim ClinicsXML As String
		Dim oTranslator As Translator
		Dim aFilter As Filters
		Dim lrd As LocalReferenceData
		Dim agencies As Agencies
		Dim Clinics As ServiceSites
		Dim i, j As Integer

		Try
			oTranslator = New Translator
			agencies = New Agencies
			aFilter = New Filters
			lrd = New LocalReferenceData
			Clinics = New ServiceSites

			'Filter out Hidden Agencies
			aFilter.Add(New Filter("HiddenAgency", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), ComparerType.And)

			lrd.GetData(LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, agencies, aFilter, False)

			ClinicsXML = WIC.ServiceAgents.ServiceInstance.SystemServices.GetAllClinics()

			If mServiceSites Is Nothing Then
				mServiceSites = New ServiceSites
			Else
				' Emptied in place, keeping the reference that the grid and the double-click
				' handler compare against.
				mServiceSites.Clear()
			End If

			oTranslator.fromXML(ClinicsXML, Clinics)
			' The result is grouped in agency order, not in the service's order. With agencies A1
			' and A2 and clinics from A2, A1 and A9, the result is the A1 clinic then the A2
			' clinic, and the A9 clinic is dropped. If either list is empty, mServiceSites stays
			' empty.
			If Clinics.Count > 0 And agencies.Count > 0 Then
				For i = 0 To agencies.Count - 1
					For j = 0 To Clinics.Count - 1
						If agencies(i).AgencyId = Clinics(j).AgencyId Then
							mServiceSites.Add(Clinics(j))
						End If
					Next
				Next

			End If

		Catch err As System.Exception
			HandleException(err, Me.Text)

		End Try

	End Sub

	''' <summary>
	''' Fetches vendor CommRequests for the given process name (EMAIL or FAX). A Nothing result
	''' becomes an empty collection, so the grid and the edit handlers can always read Count.
	''' Exceptions are not caught here and reach ItemSelected's handler.
	''' </summary>
	Private Sub GetCommRequests(ByVal ProcessName As String)
		mCommRequests = Instance.SecurityServicesAgent.GetCommRequests(ProcessName, "VENDOR")
		If mCommRequests Is Nothing Then mCommRequests = New CommRequests
	End Sub

#End Region

#Region "  EVENT HANDLERS  "

	''' <summary>
	''' Opens the selected user read-only. The dialog methods rethrow their errors so they are
	''' reported here, while the cursor is restored in Finally.
	''' </summary>
	Private Sub miViewUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miViewUsers.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenUserProfileDialog(FormModeTypeEnum.ReadOnly)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miAddUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAddUsers.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenUserProfileDialog(FormModeTypeEnum.Add)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' The Security group is the only one that shows the security settings menu.
	''' </summary>
	Private Sub ulbWicMgmtConsole_GroupSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListBar.GroupEventArgs) Handles ulbWicMgmtConsole.GroupSelected

		Try
			Select Case e.Group.Key
				Case ulbGROUP_Security
					miSecuritySettings.Visible = True

				Case Else
					miSecuritySettings.Visible = False

			End Select


		Catch err As Exception
			HandleException(err, Me.Text)

		End Try

	End Sub

	''' <summary>
	''' Central view switch. It dispatches on the selected group's key and then, for most groups, on
	''' the clicked item's Text, so those texts must match the designer's item captions exactly.
	''' Every branch shows only the menus for its view and then reloads that view's data and grid.
	''' </summary>
	Private Sub ulbWicMgmtConsole_ItemSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListBar.ItemEventArgs) Handles ulbWicMgmtConsole.ItemSelected
		Dim strMsg As String

		Me.Cursor = Cursors.WaitCursor

		Try
			miFileMenu.Visible = True
			miHelp.Visible = True

			Select Case ulbWicMgmtConsole.SelectedGroup.Key
				Case ulbGROUP_Security
					miSecuritySettings.Visible = True
					miMIMETOAdministrativeReports.Visible = False
					miMIMETOPrintGridRowSelected.Visible = False

					' Items are identified by their caption. The Roles item is compared with
					' RolesTableMappingName, so that constant serves both as the caption check and
					' as the grid mapping name.
					If ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "Users" Then
						miRoles.Visible = False
						miUsers.Visible = True
						miSecuritySettings.Visible = True
						miClinics.Visible = False
						miRemoteMachines.Visible = False
						miFaxSettings.Visible = False
						miEmailSettings.Visible = False

						AddColumnsToUsersGrid()
					ElseIf ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = RolesTableMappingName Then

						' Set Visiblity of features in the menu.
						miRoles.Visible = True
						miUsers.Visible = False
						miSecuritySettings.Visible = True
						miClinics.Visible = False
						miRemoteMachines.Visible = False
						miFaxSettings.Visible = False
						miEmailSettings.Visible = False

						AddColumnsToRolesGrid()

					ElseIf ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "Settings" Then
						' Settings opens a dialog and leaves the grid and menus as they were.
						OpenSecuritySettingsDialog()
					End If
				Case ulbGROUP_MIMETOAdministration
					' MIMETO Administration needs Edit permission, not View. Exit Sub here still
					' runs the Finally that restores the cursor.
					If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_MIMETOAdministration) Then
						strMsg = ResourceManager.GetString(ResourceManager.ERROR_NO_PERMISSION_TO_, "perform", "MIMETO Administration")
						RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
						Exit Sub
					End If

					miMIMETOAdministrativeReports.Visible = True
					miMIMETOPrintGridRowSelected.Visible = True

					' Set Visiblity of features in the menu.
					miRoles.Visible = False
					miUsers.Visible = False
					miSecuritySettings.Visible = False
					miClinics.Visible = False
					miRemoteMachines.Visible = False
					miFaxSettings.Visible = False
					miEmailSettings.Visible = False

					' The item index is cast straight to ulbMIMETOAdminItems, so the items in the
					' MIMETO Administration group must keep the order Overall Metrics, Clinics
					' Eligible, Configure Clinics, Clinic to Download, Remote Machines,
					' matching the values 0 to 4. Inserting or moving an item in the designer
					' changes which action each item runs.
					Select Case CType(e.Item.Index, ulbMIMETOAdminItems)
						Case ulbMIMETOAdminItems.OverallMetrics
							Call AddColumnsToMIMETOSummaryStatisticsGrid()
						Case ulbMIMETOAdminItems.ClinicsEligibleForMIMETO
							Dim frmClinicsEligibleForMIMETODialog As New frmClinicsEligibleForMIMETO
							frmClinicsEligibleForMIMETODialog.ShowDialog()
							frmClinicsEligibleForMIMETODialog.Dispose()
						Case ulbMIMETOAdminItems.ConfigureMIMETOClinics
							Dim frmConfigureMIMETOClinicsDialog As New frmConfigureMIMETOClinics
							frmConfigureMIMETOClinicsDialog.ShowDialog()
							frmConfigureMIMETOClinicsDialog.Dispose()
						Case ulbMIMETOAdminItems.ClinicToDownload
							Dim frmClinicToDownloadDialog As New frmClinicToDownload
							frmClinicToDownloadDialog.ShowDialog()
							frmClinicToDownloadDialog.Dispose()
						' Loads remote machines the same way as the Data Synchronization group's
						' Remote Machines item. It hides the print-row menu because the report
						' reads metrics rows, not machines.
						Case ulbMIMETOAdminItems.RemoteMachines

							miMIMETOPrintGridRowSelected.Visible = False

							miRemoteMachines.Visible = True

							Call GetRemoteMachines()

							AddColumnsToRemoteMachinesGrid()

					End Select

				' Items in this group are dispatched by caption, not by index.
				Case ulbGROUP_DataSynchronization
					miMIMETOAdministrativeReports.Visible = False
					miMIMETOPrintGridRowSelected.Visible = False

					If ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "Remote Machines" Then

						miRoles.Visible = False
						miUsers.Visible = False
						miSecuritySettings.Visible = False
						miClinics.Visible = False
						miRemoteMachines.Visible = True
						miFaxSettings.Visible = False
						miEmailSettings.Visible = False

						Call GetRemoteMachines()

						AddColumnsToRemoteMachinesGrid()

					ElseIf ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "Clinics" Then

						miRoles.Visible = False
						miUsers.Visible = False
						miSecuritySettings.Visible = False
						miClinics.Visible = True
						miRemoteMachines.Visible = False
						miFaxSettings.Visible = False
						miEmailSettings.Visible = False

						Call GetClinics()

						AddColumnsToClinicsGrid()
					End If

				Case ulbGROUP_VendorSetup
					miMIMETOAdministrativeReports.Visible = False
					miMIMETOPrintGridRowSelected.Visible = False

					If ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "E-mail Settings" Then


						' Either Edit or View permission on security settings is enough to see
						' vendor e-mail settings. Without one of them a notice is raised.
						If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_SecuritySettings) _
						  Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.WicMgmtConsole_SecuritySettings)) Then
							strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION_TO_, "view", "E-mail Settings")
							RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
						End If

						miRoles.Visible = False
						miUsers.Visible = False
						miSecuritySettings.Visible = False
						miClinics.Visible = False
						miRemoteMachines.Visible = False
						miFaxSettings.Visible = False
						miEmailSettings.Visible = True

						' The process name tells the service which vendor CommRequests to return;
						' the fax branch passes FAX.
						GetCommRequests("EMAIL")

						AddColumnsToEmailSettingsGrid()

					ElseIf ulbWicMgmtConsole.SelectedGroup.Items(e.Item.Index).Text = "Fax Settings" Then

						If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_SecuritySettings) _
							 Or ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.View, FeatureTypeEnum.WicMgmtConsole_SecuritySettings)) Then
							strMsg = ResourceManager.GetString(ResourceManager.ERROR_MISSING_PERMISSION_TO_, "view", "Fax Settings")
							RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
						End If
						miRoles.Visible = False
						miUsers.Visible = False
						miSecuritySettings.Visible = False
						miClinics.Visible = False
						miRemoteMachines.Visible = False
						miFaxSettings.Visible = True
						miEmailSettings.Visible = False

						GetCommRequests("FAX")

						AddColumnsToFaxSettingsGrid()

					End If
			End Select

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Ctrl+Shift+F2 forces the development menus on and Ctrl+Shift+F3 forces them off.
	''' SetDevDebugVisible then reads the resulting state back into the menu items.
	''' </summary>
	Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.Control AndAlso e.Shift Then
			Select Case e.KeyCode
				Case Keys.F2
					ShowDevDebug(ShowDevToolTipOption.ForceShow)
					SetDevDebugVisible()
					e.Handled = True
				Case Keys.F3
					ShowDevDebug(ShowDevToolTipOption.ForceHide)
					SetDevDebugVisible()
					e.Handled = True
			End Select
		End If
	End Sub

	''' <summary>
	''' Calling ShowDevDebug with the None option only reads the current state, which then drives
	''' the visibility of both development menu items.
	''' </summary>
	Private Sub SetDevDebugVisible()
		Dim blnVisible As Boolean = ShowDevDebug(ShowDevToolTipOption.None)

		miDevelopmentInfo.Visible = blnVisible
		miDevProc1.Visible = blnVisible
	End Sub

	Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Try
			mTS.TraceInformation("frmMain_Load")

			Me.Cursor = Cursors.WaitCursor

			' The help file path is built under the application base directory, and the keyword
			' sets the page that F1 opens for this form.
			HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WicMgmtConsole)
			HelpProvider1.SetHelpKeyword(Me, "WICMgmt\WIC_Management_Console_SCREEN.htm")
			Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconWicMgmtConsole, ResourceManager.IconDimension.Icon16)

			' Set Visiblity of features in the menu.
			miUsers.Visible = True
			miRoles.Visible = False
			miSecuritySettings.Visible = True
			miRemoteMachines.Visible = False
			miClinics.Visible = False
			miMIMETOAdministrativeReports.Visible = False
			miMIMETOPrintGridRowSelected.Visible = False

			' The add order sets the image indexes the designer's list bar items point at.
			' Remote Machines uses 0, Clinics 1, Users 2, Roles 3, E-mail 5, Fax 6, Settings 7
			' and the MIMETO items 8 to 11. Inserting or reordering an Add call shifts every
			' item's icon.
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconUsers, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconRoles, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconLicenses, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconLocationServiceAreas, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.Images(ResourceManager.ImageResourceLocatorTypeEnum.ImageServiceSites))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconArchivedClinics, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMessagesetupSecurity, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconServer, ResourceManager.IconDimension.Icon32))

			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMIMETOOverallMetrics, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMIMETOClinicsEligibleForMIMETO, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMIMETOConfigureClinics, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMIMETOClinicToDownload, ResourceManager.IconDimension.Icon32))
			ilIcons.Images.Add(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.IconMIMETORemoteMachines, ResourceManager.IconDimension.Icon32))

			' Both calls reset the grid's table styles and header height. The start-up view chosen
			' below replaces them again.
			SetRemoteMachineGrid()
			SetClinicsGrid()

			' Start-up view is Users when the staff member may view users. Otherwise it is MIMETO
			' Overall Metrics, which needs MIMETO edit permission and a state that uses local MIMETO
			' servers. With neither, no group is selected and the grid has no data.
			If CanAddColumnsToUsersGrid() Then

				AddColumnsToUsersGrid() ' Sets Up initial grid

				'Show the Users Group without clicking
				ulbWicMgmtConsole.Groups(ulbGROUP_Security).Selected = True

			ElseIf CanAccessMIMETOAdmin() AndAlso CanViewMIMETOAdmin() Then
				'Show the MIMETO Group without clicking
				ulbWicMgmtConsole.Groups(ulbGROUP_MIMETOAdministration).Selected = True
				Call AddColumnsToMIMETOSummaryStatisticsGrid()
			End If


			' Groups are removed only after the start-up selection. The MIMETO group is selected
			' above only when CanViewMIMETOAdmin is True, so the group removed here is never the
			' one just selected.
			If CanViewMIMETOAdmin() = False Then
				ulbWicMgmtConsole.Groups.Remove(ulbWicMgmtConsole.Groups(ulbGROUP_MIMETOAdministration))
			End If

			If WicMgmtConsoleCanViewDataSynchronization() = False Then
				ulbWicMgmtConsole.Groups.Remove(ulbWicMgmtConsole.Groups(ulbGROUP_DataSynchronization))
			End If

			' Set the ListBar to use the small list control
			ulbWicMgmtConsole.SmallImageList = ilIcons

		Catch ex As System.Exception
			HandleException(ex, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miAddRoles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAddRoles.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenRoleProfileDialog(FormModeTypeEnum.Add)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Deletes the selected user after Edit permission on users and a Yes answer. The service
	''' returns a string: an empty string means success and the grid is reloaded, while anything
	''' else raises the unable-to-delete notice and leaves the grid as it was.
	''' </summary>
	Private Sub miDeleteUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteUsers.Click

		Dim oUserProfile As New UserProfile

		Dim XMLValue As String
		Dim oTrans As DRALENIA.BPDS.DataAccess.Translator

		Dim strMsg As String

		Me.Cursor = Cursors.WaitCursor

		Try
			If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_Users) Then
				strMsg = ResourceManager.GetString(ResourceManager.ERROR_NO_PERMISSION_TO_, "delete", "Users")
				RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				Exit Sub
			End If

			' The Exit Sub statements inside this Try still run Finally, so the cursor is
			' restored.
			If mUserProfiles Is Nothing Then Exit Sub

			strMsg = ResourceManager.GetString(ResourceManager.CONFIRM_ROW_DELETE, "delete", "User")

			If AskQuestion(strMsg, Me.Text) = System.Windows.Forms.DialogResult.Yes Then
				XMLValue = CStr(WIC.ServiceAgents.ServiceInstance.SecurityServices.DeleteUserProfile(mUserProfiles(RowIndex).UserId))

				oTrans = New DRALENIA.BPDS.DataAccess.Translator

				If XMLValue.Length > 0 Then
					strMsg = ResourceManager.GetString(ResourceManager.ERROR_UNABLE_TO_DELETE_N_ENTRY, "User")
					RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
					Exit Sub
				End If

				' added to keep the grid in sync after a delete operation.
				AddColumnsToUsersGrid()
			End If
		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Deletes the role at RowIndex after Edit permission on roles and a Yes answer. Only RoleId,
	''' Name and the feature permissions are copied into a new Role, which is serialised to XML for
	''' the service.
	''' </summary>
	Private Sub miDeleteRoles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteRoles.Click

		Dim oRole As New Role

		Dim oTrans As New DRALENIA.BPDS.DataAccess.Translator
		Dim tempXmlString As String = ""

		Dim strMsg As String

		Me.Cursor = Cursors.WaitCursor

		Try
			If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.WicMgmtConsole_Roles) Then
				strMsg = ResourceManager.GetString(ResourceManager.ERROR_NO_PERMISSION_TO_, "delete", RolesTableMappingName)
				RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				Exit Sub
			End If

			If mRoles Is Nothing Then Exit Sub

			strMsg = ResourceManager.GetString(ResourceManager.CONFIRM_ROW_DELETE, "delete", "Role")
			strMsg = "Deleting a role removes it from assigned staff members." & ControlChars.NewLine & strMsg

			If AskQuestion(strMsg, Me.Text) = System.Windows.Forms.DialogResult.Yes Then

				With oRole
					.RoleId = mRoles(RowIndex).RoleId
					.Name = mRoles(RowIndex).Name
					.FeaturePermissionListItems = mRoles(RowIndex).FeaturePermissionListItems
				End With

				Call oTrans.toXML(oRole, tempXmlString)


				' Success is assumed when DeleteRole returns without throwing. An exception goes
				' to HandleException and the grid is not reloaded.
				WIC.ServiceAgents.ServiceInstance.SecurityServices.DeleteRole(tempXmlString)

				' added to keep the grid in sync after a delete operation.
				AddColumnsToRolesGrid()

			End If
		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miViewRoles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miViewRoles.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenRoleProfileDialog(FormModeTypeEnum.ReadOnly)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
		Application.Exit()
	End Sub


	''' <summary>
	''' Double-clicking a cell selects its row and opens the dialog for the bound collection, found
	''' by reference identity with the member fields. Role and user dialogs open in auto-detect
	''' mode. Clinic rows and any other source do nothing.
	''' </summary>
	Private Sub dgWicMgmtConsole_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgWicMgmtConsole.DoubleClick
		Dim hti As System.Windows.Forms.DataGrid.HitTestInfo
		Dim cp As Point

		Try
			' MousePosition is in screen coordinates, so it is converted to grid coordinates
			' before the hit test.
			cp = dgWicMgmtConsole.PointToClient(MousePosition)
			hti = dgWicMgmtConsole.HitTest(cp)


			If hti.Type = System.Windows.Forms.DataGrid.HitTestType.Cell And dgWicMgmtConsole.CurrentCell.RowNumber >= 0 Then
				RowIndex = dgWicMgmtConsole.CurrentCell.RowNumber
				dgWicMgmtConsole.Select(RowIndex)

				If dgWicMgmtConsole.DataSource Is mRoles Then
					OpenRoleProfileDialog(FormModeTypeEnum.Edit, True)

				ElseIf dgWicMgmtConsole.DataSource Is mUserProfiles Then
					OpenUserProfileDialog(FormModeTypeEnum.Edit, True)

				ElseIf dgWicMgmtConsole.DataSource Is mRemoteMachines Then
					ShowRemoteMachineDialog()

				ElseIf dgWicMgmtConsole.DataSource Is mServiceSites Then

				End If
			End If

		Catch err As Exception
			HandleException(err, Me.Text)

		End Try

	End Sub

	''' <summary>
	''' Opens the selected remote machine only when the list has rows and RowIndex is not negative.
	''' Otherwise the thrown message reaches HandleException as the user prompt.
	''' </summary>
	Private Sub miViewRemoteMachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miViewRemoteMachine.Click

		Me.Cursor = Cursors.WaitCursor

		Try
			If (mRemoteMachines.Count > 0 AndAlso RowIndex >= 0) Then
				ShowRemoteMachineDialog()

			Else
				Throw New ApplicationException("Please select a remote machine entry from the list to open.")

			End If

		Catch err As System.Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Clears the checkout of the clinic at RowIndex after a Yes answer; the No button is the
	''' default. The checkout fields are cleared on the list object before saving, so if the save
	''' throws, the row keeps the cleared values until the clinics are loaded again.
	''' </summary>
	Private Sub miCancelCheckout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCancelCheckout.Click
		Dim strMessage As String
		Dim oServiceSite As ServiceSite
		Dim result As String

		Try
			If (mServiceSites.Count > 0 AndAlso RowIndex >= 0) Then
				oServiceSite = mServiceSites(RowIndex)

				strMessage = "Do you want to cancel the Checked out status of this clinic?"

				If MsgBox(strMessage, CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, MsgBoxStyle), Me.Text) = MsgBoxResult.Yes Then
					Me.Cursor = Cursors.WaitCursor

					Try
						With oServiceSite
							.IsCheckedOut = False
							.CheckedoutStatusCode = ""
							.CheckedoutUser = ""
							.CheckedoutDate = Nothing
						End With

						Dim oTranslator As New Translator

						result = String.Empty
						oTranslator.toXML(oServiceSite, result)

						' The saved clinic comes back as XML and is translated into the same list
						' object, so the grid rebuilt next shows what the service stored.
						result = WIC.ServiceAgents.ServiceInstance.SystemServices.SaveServiceSite(result)

						oTranslator = New Translator

						oTranslator.fromXML(result, oServiceSite)

						'added to keep the grid in sync after an add or edit operation.
						AddColumnsToClinicsGrid()
					Catch err As Exception
						HandleException(err, Me.Text)

					Finally
						Me.Cursor = Cursors.Default

					End Try

				End If
			Else
				Throw New System.Exception("Selected a clinic from the list to cancel the checkout operation.")
			End If

		Catch err As Exception
			HandleException(err, Me.Text)

		End Try

	End Sub

	''' <summary>
	''' Keeps RowIndex in step with the grid's current cell, whichever view is bound.
	''' </summary>
	Private Sub dgWicMgmtConsole_SelectionChanged() Handles dgWicMgmtConsole.SelectionChanged

		RowIndex = dgWicMgmtConsole.CurrentCell.RowNumber

	End Sub

	''' <summary>
	''' On mouse-up over a column header, sorts the bound list by that column's mapping name. The
	''' inner lookup TableStyles(TableStyles(0).MappingName) returns the first style itself, which
	''' is the current view's, because every view clears TableStyles before adding its own.
	''' </summary>
	Private Sub SelectRow(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgWicMgmtConsole.MouseUp
		Dim cp As Point
		Dim hti As System.Windows.Forms.DataGrid.HitTestInfo

		If IsGridResize = True Then
			Exit Sub
		End If

		cp = New Point(e.X, e.Y)

		Try
			hti = CType(sender, System.Windows.Forms.DataGrid).HitTest(cp)

			If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader And dgWicMgmtConsole.DataSource IsNot Nothing Then
				GuiUtils.SortDataGrid(dgWicMgmtConsole, dgWicMgmtConsole.TableStyles(dgWicMgmtConsole.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
			End If
			hti = Nothing

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			cp = Nothing

		End Try

	End Sub

	''' <summary>
	''' Remembers whether the press started on a column resize border, so the matching MouseUp skips
	''' sorting. If the hit test throws, a normal click is assumed.
	''' </summary>
	Private Sub dgWicMgmtConsole_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgWicMgmtConsole.MouseDown

		Try

			Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgWicMgmtConsole.HitTest(e.X, e.Y)
			IsGridResize = hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize

		Catch ex As Exception
			IsGridResize = False
		End Try

	End Sub

	Private Sub miAboutWICMgmtConsole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miAboutWICMgmtConsole.Click

		Me.Cursor = Cursors.WaitCursor

		Try

			Dim AboutDialog As New WIC.Windows.Common.frmAbout
			AboutDialog.ShowDialog()
			AboutDialog.Dispose()
			AboutDialog = Nothing

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Sends an F1 keystroke, which HelpProvider1 answers with the help file and keyword set in
	''' frmMain_Load.
	''' </summary>
	Private Sub miHelpOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miHelpOnScreen.Click

		SendKeys.Send("{F1}")

	End Sub

	''' <summary>
	''' Only the first CommRequest in the list is edited. With none loaded, a notice is raised
	''' instead of the request being handed to the dialog. On OK the grid is rebuilt from the
	''' objects already in mCommRequests, without fetching them again.
	''' </summary>
	Private Sub miEditEmailSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditEmailSettings.Click
		Dim strMsg As String

		Try

			Me.Cursor = Cursors.WaitCursor

			Using frmDialog As New frmVendorEmailSettings(FormModeTypeEnum.Edit)
				If mCommRequests Is Nothing OrElse mCommRequests.Count = 0 Then
					strMsg = ResourceManager.GetString(ResourceManager.ERROR_NO_N_FOUND_FOR_SELECTED_ITEM, "CommRequest", "E-mail Settings")
					RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				Else
					frmDialog.CommRequest = mCommRequests(0)
				End If

				If frmDialog.ShowDialog() = DialogResult.OK Then
					AddColumnsToEmailSettingsGrid()
				End If

			End Using

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Works the same way as the e-mail settings edit, for the FAX requests.
	''' </summary>
	Private Sub miEditFaxSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditFaxSettings.Click
		Dim strMsg As String

		Try

			Me.Cursor = Cursors.WaitCursor

			Using frmDialog As New frmVendorFaxSettings(FormModeTypeEnum.Edit)
				If mCommRequests Is Nothing OrElse mCommRequests.Count = 0 Then
					strMsg = ResourceManager.GetString(ResourceManager.ERROR_NO_N_FOUND_FOR_SELECTED_ITEM, "CommRequest", "Fax Settings")
					RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Notice, strMsg)
				Else
					frmDialog.CommRequest = mCommRequests(0)
				End If

				If frmDialog.ShowDialog() = DialogResult.OK Then
					AddColumnsToFaxSettingsGrid()
				End If

			End Using

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miEditUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditUsers.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenUserProfileDialog(FormModeTypeEnum.Edit)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miEditRoles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditRoles.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenRoleProfileDialog(FormModeTypeEnum.Edit)

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miEditSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miEditSecuritySettings.Click

		Try
			Me.Cursor = Cursors.WaitCursor
			OpenSecuritySettingsDialog()

		Catch err As Exception
			HandleException(err, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub miMIMETOAdministrativeReports_Click(sender As Object, e As System.EventArgs) Handles miMIMETOAdministrativeReports.Click
		DisplayGenerateMIMETOReportsListBox()
	End Sub

	''' <summary>
	''' The dialog gets a clone of the main icon, and that clone is disposed once the dialog closes,
	''' so the main form's own icon is never disposed.
	''' </summary>
	Private Sub DisplayGenerateMIMETOReportsListBox()
		Dim oDialog As frmGenerateReports = New frmGenerateReports

		oDialog.Icon = CType(Me.Icon.Clone(), System.Drawing.Icon)

		oDialog.ShowDialog()
		oDialog.Icon.Dispose()
		oDialog.Dispose()
	End Sub

	Private Sub miMIMETOPrintGridRowSelected_Click(sender As Object, e As System.EventArgs) Handles miMIMETOPrintGridRowSelected.Click
		GenerateMIMETOPrintGridRowSelectedReport()
	End Sub

	''' <summary>
	''' Declared WithEvents so the dialog's SetHelpProviderOnFromLoad event reaches the handler
	''' below. It refers to a dialog only while GenerateMIMETOPrintGridRowSelectedReport runs.
	''' </summary>
	Private WithEvents mMIMETODetailRptDlg As frmReportDialogWithDestinationInclExcel

	''' <summary>
	''' Points the report dialog's help at this application's help file and a topic id. pHandled is
	''' set to True to tell the dialog that its help provider has been set.
	''' </summary>
	Private Sub mMIMETORptDlg_SetHelpProviderOnFromLoad(ByRef pHelpProvider As HelpProvider, ByRef pHandled As Boolean) Handles mMIMETODetailRptDlg.SetHelpProviderOnFromLoad

		pHelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(MainExecutableEnum.WicMgmtConsole)

		pHelpProvider.SetHelpNavigator(mMIMETODetailRptDlg, HelpNavigator.TopicId)
		pHelpProvider.SetHelpKeyword(mMIMETODetailRptDlg, "901900")

		pHandled = True

	End Sub

	''' <summary>
	''' Prints the checkout detail report for the metrics row at RowIndex. It reads
	''' mMIMETO_OverallMetrics directly, so it relies on the metrics view being bound; its menu item
	''' is shown in the MIMETO group and hidden for the remote machine item. A negative RowIndex
	''' returns before any dialog is created.
	''' </summary>
	Private Sub GenerateMIMETOPrintGridRowSelectedReport()

		Dim rptParameters() As ReportParameter

		If RowIndex < 0 Then
			Return
		End If

		mMIMETODetailRptDlg = New frmReportDialogWithDestinationInclExcel

		Dim rptParameter As New ReportParameter

		' The report file is looked up in a Reports folder beside the application base directory,
		' one level up.
		Dim phyReportFile As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\MIMETO002.rpt"

		Try

			mMIMETODetailRptDlg.Text = "Print MIMETO Checkout History Detail Report"
			mMIMETODetailRptDlg.SkipSetIconOnLoad = True
			mMIMETODetailRptDlg.Icon = CType(Me.Icon.Clone(), System.Drawing.Icon)

			If mMIMETODetailRptDlg.ShowDialog() = DialogResult.OK Then

				Dim CheckoutRowReportData As Ralrivel.DataSynchronizationMIMETO.dsReportMIMETO002                 'Contains the Header and Detail Results


				Dim svc As New DataSyncServicesMIMETOAgent(True)
				Dim rptParameterResults As New System.Data.DataTable("DTParms", "nsDTParms")         ' Contains the parameter Values

				rptParameterResults.Columns.Add("Parameter", GetType(String))
				rptParameterResults.Columns.Add("Value", GetType(String))


				' The parameter table sent to the service has four rows: a fixed, very wide date
				' range, the selected row's Id as CheckoutID, and its DataSyncType.
				rptParameterResults.Rows.Add("BeginDate", "01/01/1980")
				rptParameterResults.Rows.Add("EndDate", "12/31/2099")
				rptParameterResults.Rows.Add("CheckoutID", CStr(mMIMETO_OverallMetrics(RowIndex).Id))
				rptParameterResults.Rows.Add("DataSyncType", mMIMETO_OverallMetrics(RowIndex).DataSyncType)

				CheckoutRowReportData = svc.rptMIMETO002(rptParameterResults)


				' The two report parameters are the heading from the business rules and the
				' current user's full name.
				ReDim rptParameters(1)
				rptParameters(0) = New ReportParameter
				rptParameters(0).Name = "RPTHeading"
				rptParameters(0).Value = BusinessRules.GetReportHeading

				rptParameters(1) = New ReportParameter
				rptParameters(1).Name = "UserName"
				Dim authMgr As New WIC.Shared.Security.AuthenticationManager()
				rptParameters(1).Value = authMgr.CurrentUser.FullName

				' Print to Printer
				If mMIMETODetailRptDlg.ReportDestination = OutputDestination.Printer Then
					ReportManager.SendReportToPrinter(CheckoutRowReportData, rptParameters, phyReportFile, PrinterType.LaserOutputPrinter,
													1, PaperOrientation.Landscape, DuplexSetting.Simplex)

				ElseIf mMIMETODetailRptDlg.ReportDestination = OutputDestination.File Then
					ReportManager.SendReportToFile(CheckoutRowReportData, rptParameters, phyReportFile, OutputFileFormat.Text)

					' Show Viewer
				ElseIf mMIMETODetailRptDlg.ReportDestination = OutputDestination.Viewer Then
					ReportManager.SendReportToViewer(CheckoutRowReportData, rptParameters, phyReportFile, PrinterType.LaserOutputPrinter, mMIMETODetailRptDlg.Text, 1, PaperOrientation.Landscape, False)

				ElseIf mMIMETODetailRptDlg.ReportDestination = OutputDestination.Excel Then
					ReportManager.SendReportToFile(CheckoutRowReportData, rptParameters, phyReportFile, OutputFileFormat.Excel)

				End If

			End If


		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			' Finally disposes the dialog even after a reported exception and clears the field, so
			' the help event handler no longer refers to it.
			mMIMETODetailRptDlg.Dispose()
			mMIMETODetailRptDlg = Nothing
		End Try

	End Sub

	''' <summary>
	''' Builds a modal read-only text window listing application paths, configuration file
	''' locations, the temp folder, and online and offline database info from the data sync agent,
	''' followed by a configuration snippet that enables the trace log. Errors here go to a plain
	''' MsgBox instead of HandleException.
	''' </summary>
	Private Sub miDevelopmentInfo_Click(sender As Object, e As System.EventArgs) Handles miDevelopmentInfo.Click
		Dim devStringBuilder As StringBuilder
		Dim devDialog As System.Windows.Forms.Form
		Dim tb As System.Windows.Forms.TextBox

		Try

			devDialog = New System.Windows.Forms.Form
			tb = New System.Windows.Forms.TextBox
			devDialog.Text = Me.Text & " - Development Info"
			devDialog.Icon = CType(Me.Icon.Clone(), System.Drawing.Icon)

			devDialog.Height = 500
			devDialog.Width = 800

			devDialog.StartPosition = FormStartPosition.CenterParent
			devDialog.MinimizeBox = False
			devDialog.MaximizeBox = False

			tb.ScrollBars = ScrollBars.Vertical
			tb.Multiline = True
			tb.Dock = DockStyle.Fill
			tb.ReadOnly = True

			devDialog.Controls.Add(tb)

			devStringBuilder = New StringBuilder
			devStringBuilder.AppendLine("Application.StartupPath:" & vbCrLf & Application.StartupPath & vbCrLf)
			devStringBuilder.AppendLine("Application.ExecutablePath:" & vbCrLf & Application.ExecutablePath & vbCrLf)
			devStringBuilder.AppendLine("Application.LocalUserAppDataPath:" & vbCrLf & Application.LocalUserAppDataPath & vbCrLf)
			devStringBuilder.AppendLine("Application.UserAppDataPath:" & vbCrLf & Application.UserAppDataPath & vbCrLf)
			devStringBuilder.AppendLine("Application.CommonAppDataPath:" & vbCrLf & Application.CommonAppDataPath & vbCrLf)
			devStringBuilder.AppendLine("CurrentDomain.BaseDirectory:" & vbCrLf & AppDomain.CurrentDomain.BaseDirectory & vbCrLf)
			devStringBuilder.AppendLine("GetExecutingAssembly:" & vbCrLf & System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase & vbCrLf)
			devStringBuilder.AppendLine("ConfigurationManager.OpenExeConfiguration(None):" & vbCrLf & ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).FilePath & vbCrLf)
			devStringBuilder.AppendLine("ConfigurationManager.OpenExeConfiguration(PerUserRoaming):" & vbCrLf & ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoaming).FilePath & vbCrLf)
			devStringBuilder.AppendLine("ConfigurationManager.OpenExeConfiguration(PerUserRoamingAndLocal):" & vbCrLf & ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath & vbCrLf)
			devStringBuilder.AppendLine("%TEMP%:Environment.GetEnvironmentVariable('temp'):" & vbCrLf & Environment.GetEnvironmentVariable("temp") & vbCrLf)
			' A relative DirectoryInfo path resolves against the process's current directory,
			' which can differ from the base directory shown above.
			devStringBuilder.AppendLine("DirectoryInfo(..\TEMP).FullName:" & vbCrLf & New System.IO.DirectoryInfo("..\TEMP").FullName & vbCrLf)


			tb.Text &= devStringBuilder.ToString

			tb.Text &= vbCrLf

			Dim svc As New DataSyncServicesMIMETOAgent

			tb.Text &= "ONLINE DBINFO: " & vbCrLf
			tb.Text &= svc.GetOnlineDBInfo.FullInfo

			tb.Text &= vbCrLf
			tb.Text &= "OFFLINE DBINFO: " & vbCrLf
			tb.Text &= svc.GetOfflineDBInfo.FullInfo
			tb.Text &= vbCrLf
			tb.Text &= vbCrLf
			tb.Text &= "PUT IN APP.CONFIG TO ENABLE DEBUGLOG " & vbCrLf

			tb.Text &= "==========================================="


			' 445 is only the initial capacity; the builder grows if the snippet gets longer.
			Dim someString As New System.Text.StringBuilder(445)
			someString.Append("" & Environment.NewLine)
			someString.Append(" <system.diagnostics>" & Environment.NewLine)
			someString.Append("    <trace autoflush=""true""/>" & Environment.NewLine)
			someString.Append("    <sources>" & Environment.NewLine)
			' The source name in this snippet has to equal the name mTS was created with, or the
			' listener never receives the form's trace output.
			someString.Append("      <source name=""WicMgmtConsole.frmMain"">" & Environment.NewLine)
			someString.Append("        <listeners>" & Environment.NewLine)
			someString.Append("          <add name=""textfileListener""/>" & Environment.NewLine)
			someString.Append("        </listeners>" & Environment.NewLine)
			someString.Append("      </source>" & Environment.NewLine)
			someString.Append("    </sources>" & Environment.NewLine)

			someString.Append("    <sharedListeners>" & Environment.NewLine)
			someString.Append("      <add name=""textfileListener""" & Environment.NewLine)
			someString.Append("          type=""System.Diagnostics.TextWriterTraceListener""" & Environment.NewLine)
			someString.Append("          initializeData=""DevDebug.log"" />" & Environment.NewLine)
			someString.Append("    </sharedListeners>" & Environment.NewLine)

			someString.Append(" </system.diagnostics>")

			tb.Text &= someString.ToString & vbCrLf

			devDialog.ShowDialog()

		Catch ex As Exception
			MsgBox("Exception: " & ex.Message)

		End Try

	End Sub

	Private Sub miDevProcTest1_Click(sender As Object, e As System.EventArgs) Handles miDevProcTest1.Click
	End Sub
	Private Sub miDevProcTest2_Click(sender As Object, e As System.EventArgs) Handles miDevProcTest2.Click
	End Sub

#End Region

End Class
