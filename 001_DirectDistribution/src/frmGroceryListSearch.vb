' A search screen for food package lists. The user picks one search mode with a radio button,
' which enables that mode's entry field and clears and disables the others. The Search button
' checks that the active mode has input, rebuilds the grid's column layout, left-pads the ID
' fields with zeros and sends all six fields to DirectDistributionServices().Search. The XML reply
' is read into mGroceryLists, which is bound to the grid. Double-clicking a cell or pressing the
' redeem toolbar button opens frmRedemption for the chosen row's household, and the menus and
' toolbar also open inventory, report, printer, configuration and help screens, most of them
' behind staff permission checks.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Inventory
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.[Shared].Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.Windows.Reporting
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

Public Class frmGroceryListSearch

#Region "Constants"

    Private Const InitialWindowTitle As String = "Food Package List Search"
    Private Const MessageBoxCaption As String = "Food Package List Search"

    ''' <summary>
    ''' The width and padding pairs feed String.PadLeft, so "1234" becomes "00001234"; PadLeft never
    ''' truncates, so input already 8 or more characters long is left as typed.
    ''' </summary>
    Private Const HouseholdIdTotalwidth As Integer = 8
    Private Const HouseholdIdPaddingChar As String = "0"

    Private Const GroceryListIdTotalwidth As Integer = 8
    Private Const GroceryListIdPaddingChar As String = "0"

    Private Const StateWicIdTotalwidth As Integer = 8
    Private Const StateWicIdPaddingChar As String = "0"

#End Region

#Region "Member Variables"

    ''' <summary>
    ''' Sort state kept across header clicks and handed to GuiUtils.SortDataGrid on each sort
    ''' request; both start unset until the first sort.
    ''' </summary>
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    Private mInventoryLocationName As String
    ''' <summary>
    ''' Holds the row picked for redemption, taken from mGroceryLists by the grid's current row
    ''' number in RedeemGroceryList.
    ''' </summary>
    Private mGroceryList As WIC.DirectDistribution.GroceryList = New WIC.DirectDistribution.GroceryList()
    ''' <summary>
    ''' Holds the latest search results and is the grid's data source; Search clears it before each
    ''' fetch, so grid rows and collection indexes line up only for the current result set.
    ''' </summary>
    Private mGroceryLists As WIC.DirectDistribution.GroceryLists = New WIC.DirectDistribution.GroceryLists()
    Private mResourceManager As WIC.Common.ResourceManager
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Rule collection handed to the printer selection routine; SetDefaultPrinter clears it before
    ''' each use.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()
    ''' <summary>
    ''' Inventory location ID supplied by the caller; it is passed on to both frmInventory and
    ''' frmRedemption.
    ''' </summary>
    Private mInventoryLocation As Integer
    Private mClinicID As String
    Private mClinicName As String
    ''' <summary>
    ''' Given to frmGenerateReports as its inventory location; it starts as a new, empty
    ''' InventoryLocation unless the caller replaces it.
    ''' </summary>
    Private mCurrentInventoryLocation As WIC.Inventory.InventoryLocation = New WIC.Inventory.InventoryLocation()

#End Region

#Region "Properties"

    Public Property InventoryLocation() As Integer
        Get
            Return mInventoryLocation
        End Get
        Set(ByVal value As Integer)
            mInventoryLocation = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because InitializeInterface reads it once to build the
    ''' window title.
    ''' </summary>
    Public Property SelectedInventoryLocationName() As String
        Get
            Return mInventoryLocationName
        End Get
        Set(ByVal value As String)
            mInventoryLocationName = value
        End Set
    End Property

    Public Property ClinicID() As String
        Get
            Return mClinicID
        End Get
        Set(ByVal value As String)
            mClinicID = value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal value As String)
            mClinicName = value
        End Set
    End Property

    Public Property CurrentInventoryLocation() As WIC.Inventory.InventoryLocation
        Get
            Return mCurrentInventoryLocation
        End Get
        Set(ByVal value As WIC.Inventory.InventoryLocation)
            mCurrentInventoryLocation = value
        End Set
    End Property

#End Region

#Region "Methods - Private"

    ''' <summary>
    ''' Puts the form in household-ID search mode with all entry fields empty and the grid cleared;
    ''' both Load and the Clear button rely on it.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            Me.Text = "Location: " & SelectedInventoryLocationName & " - Food Package List Search"

            ' initialize the first groupbox controls 
            Me.txtFirstName.Enabled = False
            Me.txtFirstName.Text = ""
            Me.txtLastName.Enabled = False
            Me.txtLastName.Text = ""
            Me.txtMI.Enabled = False
            Me.txtMI.Text = ""
            Me.umeHouseholdId.Enabled = True
            Me.umeHouseholdId.Text = ""
            Me.umeGroceryListID.Enabled = False
            Me.umeGroceryListID.Text = ""
            Me.umeStateWicID.Enabled = False
            Me.umeStateWicID.Text = ""
            Me.radGroceryListID.Enabled = True
            Me.radHouseholdID.Enabled = True
            Me.radHouseholdID.Checked = True
            Me.radParticipantName.Enabled = True
            Me.radStateWicID.Enabled = True

            ' initialize the toolbar control
            Me.tbbRedeemFoodPackage.Enabled = False

            ' set up the datagrid control for the grocery lists
            ClearGroceryListDatagrid()

            miSetInventoryLoc.Enabled = False

            ' The Inventory menu follows a business rule read from the local cache rather than a
            ' staff permission.
            If WIC.LocalCache.BusinessRules.GetDDEnableInternalInventory() Then
                miInventory.Enabled = True
            Else
                miInventory.Enabled = False
            End If

            ' The help file path is resolved against the application's base directory and goes up
            ' one level into a help folder; the keyword ties F1 on this form to a topic ID.
            hpDirectDistribution.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            hpDirectDistribution.SetHelpNavigator(Me, HelpNavigator.TopicId)
            hpDirectDistribution.SetHelpKeyword(Me, "800000")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the inventory screen modally for the current location and clinic; the dialog result is
    ''' not used.
    ''' </summary>
    Private Sub ShowCVBInventory()
        Try
            Dim inventory As frmInventory = New frmInventory()
            inventory.LocationID = mInventoryLocation
            inventory.ClinicID = mClinicID
            inventory.ClinicName = mClinicName

            If inventory.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
        Catch se As Exception
            Throw se
        End Try
    End Sub

    Private Sub SetInventoryLocation()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The order of the Images.Add calls fixes image indexes 0 to 3, which the ImageIndex
    ''' assignments below depend on, so reordering the adds changes which icon each button shows.
    ''' </summary>
    Private Sub LoadImages()
        Try
            Dim tbImages As ImageList = New ImageList()

            tbImages.ImageSize = New Size(24, 24)

            tbImages.Images.Add(mResourceManager.GetIcon(4055D))
            tbImages.Images.Add(mResourceManager.GetIcon(4030D))
            tbImages.Images.Add(mResourceManager.GetImage(6D))
            tbImages.Images.Add(mResourceManager.GetIcon(4126D))

            ' Specify the images to appear in the control.
            tbGroceryListSearch.ImageList = tbImages

            ' identify which images go with which buttons
            tbbReports.ImageIndex = 0
            tbbSetDefaultPrinter.ImageIndex = 1
            tbbExit.ImageIndex = 2
            tbbRedeemFoodPackage.ImageIndex = 3

            tbbRedeemFoodPackage.ToolTipText = "Redeem Food Package List Dialog"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Disabling clears the text so that a stale ID is not sent, since Search always passes every
    ''' field. Control.Focus does nothing on a disabled control, so in the radio handlers only the
    ''' newly enabled field keeps focus.
    ''' </summary>
    Private Sub ChangeHouseholdIdStatus(ByVal enabled As Boolean)
        Try
            umeHouseholdId.Enabled = enabled

            If enabled = False Then
                umeHouseholdId.Text = ""
            End If

            umeHouseholdId.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ChangeGroceryListIdControlsStatus(ByVal enabled As Boolean)
        Try
            umeGroceryListID.Enabled = enabled

            If enabled = False Then
                umeGroceryListID.Text = ""
            End If

            umeGroceryListID.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ChangeStateWicIdControlsStatus(ByVal enabled As Boolean)
        Try
            umeStateWicID.Enabled = enabled

            If enabled = False Then
                umeStateWicID.Text = ""
            End If

            umeStateWicID.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the ID helpers, this clears all three name fields whether it is enabling or disabling
    ''' them, so switching into name mode always starts blank.
    ''' </summary>
    Private Sub ChangeParticipantNameControlsStatus(ByVal enabled As Boolean)
        Try
            txtLastName.Enabled = enabled
            txtFirstName.Enabled = enabled
            txtMI.Enabled = enabled

            txtLastName.Text = ""
            txtFirstName.Text = ""
            txtMI.Text = ""

            txtLastName.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearGroceryListsDatagrid()
        dgGroceryLists.DataSource = Nothing
        dgGroceryLists.Refresh()
        dgGroceryLists.TableStyles.Clear()
    End Sub

    ''' <summary>
    ''' The grid's current row number is used as an index into mGroceryLists, and only that row's
    ''' HouseholdID goes to the redemption screen along with this form's location. Errors are shown
    ''' here instead of being rethrown to the caller.
    ''' </summary>
    Private Sub RedeemGroceryList()
        Try
            If dgGroceryLists.DataSource IsNot Nothing Then
                dgGroceryLists.Select(dgGroceryLists.CurrentCell.RowNumber)
                mGroceryList = mGroceryLists(dgGroceryLists.CurrentCell.RowNumber)
                Dim Redeem As frmRedemption = New frmRedemption()
                Redeem.HouseholdID = mGroceryList.HouseholdID
                Redeem.InventoryLocation = Me.InventoryLocation
                Redeem.InventoryLocationName = Me.SelectedInventoryLocationName
                Redeem.ShowDialog()
            End If
        Catch se As System.Exception
            ' An exception whose message begins with "Class not" is reported as a missing bar code
            ' scanner installation; every other error is shown as it is.
            If se.Message.StartsWith("Class not") Then
                HandleException(New System.Exception("The Bar Code Scanner must be installed on this machine to use the Direct Distribution Redemption screen." & vbCrLf & "Please consult the Direct Distribution Installation Instructions."), Me.Text)
            Else
                HandleException(se, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the rule list, then shows a wait cursor while the printer chooser runs; Finally
    ''' restores the cursor even when the chooser throws.
    ''' </summary>
    Private Sub SetDefaultPrinter()
        mBrokenRules.Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(mBrokenRules, mResourceManager)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Methods - Event Handlers"

    ''' <summary>
    ''' mResourceManager must be created first, because LoadImages reads icons from it, and
    ''' InitializeInterface runs last, once the toolbar images are in place.
    ''' </summary>
    Private Sub frmGroceryListSearch_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)

            LoadImages()

            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miSetInventoryLoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miSetInventoryLoc.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Try

                ' Only staff with WRITE access to inventory location selection get through;
                ' everyone else sees resource message 5109 filled with the words "set" and
                ' "Inventory Location".
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InventorySelectLocation) Then
                    SetInventoryLocation()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, New String() {"set", "Inventory Location"}), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, MessageBoxCaption)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miCVBInventory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miCVBInventory.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Try

                ' Needs WRITE access to the CVB inventory feature; otherwise resource message 5109
                ' is shown with "manage" and "Inventory".
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InventoryCVBInventory) Then
                    ShowCVBInventory()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, New String() {"manage", "Inventory"}), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, MessageBoxCaption)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' InitializeInterface resets the field values, and calling the household radio handler
    ''' afterwards runs the enable and clear helpers and puts focus in the household ID box.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()
            radHouseholdID_Click(sender, e)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only the input of the checked mode is checked; an early Return still runs the Finally block,
    ''' so the cursor is always restored.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If radHouseholdID.Checked Then
                'ensure at least the household id number is entered
                If umeHouseholdId.Text.Trim() = "" Then
                    MsgBox("An entry is required for the Household ID.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If
            ElseIf radGroceryListID.Checked Then
                'ensure at least the Grocery List ID is entered
                If umeGroceryListID.Text.Trim() = "" Then
                    MsgBox("An entry is required for the Food Package List ID.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If
            ElseIf radStateWicID.Checked Then
                If umeStateWicID.Text.Trim() = "" Then
                    MsgBox("An entry is required for the State WIC ID.", MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If
            ElseIf radParticipantName.Checked Then
                'if there are no search criteria entered, notify they need to enter something
                If txtLastName.Text.Trim() = "" And txtFirstName.Text.Trim() = "" And txtMI.Text.Trim() = "" Then
                    MsgBox("An entry is required for at least one of the Participant Name fields to perform a participant name search.", _
                        MsgBoxStyle.Exclamation, MessageBoxCaption)
                    Return
                End If
            End If

            ' Clearing first removes the previous table style and data source, so repeated
            ' searches never add a second "GroceryLists" style.
            ClearGroceryListDatagrid()
            AddSearchColumnsToDataGrid()
            Search()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ClearGroceryListDatagrid()
        dgGroceryLists.DataSource = Nothing
        dgGroceryLists.Refresh()
        dgGroceryLists.TableStyles.Clear()
    End Sub

    ''' <summary>
    ''' Builds one table style whose column order sets the column indexes that
    ''' dgGroceryLists_MouseUp uses to find the clicked column's mapping name. Widths are in pixels,
    ''' and each first argument must match a property name of the bound list items.
    ''' </summary>
    Private Sub AddSearchColumnsToDataGrid()
        Dim tblStyle As DataGridTableStyle
        tblStyle = New DataGridTableStyle()
        tblStyle.RowHeadersVisible = False
        ' The style applies only while the grid's bound list resolves to this mapping name, and
        ' MouseUp looks the style up by the same string.
        tblStyle.MappingName = "GroceryLists"
        GuiUtils.AddColumnToTableStyle(tblStyle, "HouseholdID", "Household ID", 77, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "StateWicID", "State WIC ID", 77, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "LastName", "Last Name", 140, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "FirstName", "First Name", 115, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "MiddleInitial", "MI", 25, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "SerialNo", "Food Package List ID", 115, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "FirstUseDate", "First Date to Use", 95, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "LastUseDate", "Last Date to Use", 95, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "AuthorizedRepresentative", "Authorized Representative", 200, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "AlternateRepresentativeProxy1", "Alternate Representative/Proxy1", 200, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tblStyle, "AlternateRepresentativeProxy2", "Alternate Representative/Proxy2", 200, "", HorizontalAlignment.Left, False)
        dgGroceryLists.TableStyles.Add(tblStyle)
        dgGroceryLists.AllowSorting = True
        dgGroceryLists.AllowNavigation = False
        dgGroceryLists.Refresh()

        tblStyle = Nothing
    End Sub

    ''' <summary>
    ''' Fetches and shows lists for the current field values; errors are rethrown so that
    ''' btnSearch_Click reports them.
    ''' </summary>
    Private Sub Search()
        Try
            'fetch the list of grocery lists based upon the criteria provided
            Dim tran As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator()
            Dim xmlData As String

            mGroceryLists.Clear()

            ' pad the search strings with '0' if required
            If umeHouseholdId.Text.Trim() <> "" Then
                umeHouseholdId.Text = umeHouseholdId.Text.PadLeft(HouseholdIdTotalwidth, CChar(HouseholdIdPaddingChar))
            End If
            If umeGroceryListID.Text.Trim() <> "" Then
                umeGroceryListID.Text = umeGroceryListID.Text.PadLeft(GroceryListIdTotalwidth, CChar(GroceryListIdPaddingChar))
            End If
            If umeStateWicID.Text.Trim() <> "" Then
                umeStateWicID.Text = umeStateWicID.Text.PadLeft(GroceryListIdTotalwidth, CChar(GroceryListIdPaddingChar))
            End If

            ' All six field values go to the service on every search; the mode helpers keep the
            ' fields of inactive modes empty. Name fields are sent untrimmed.
            xmlData = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices().Search(umeHouseholdId.Text, umeGroceryListID.Text, umeStateWicID.Text, txtLastName.Text, txtFirstName.Text, txtMI.Text)
            ' The translator fills mGroceryLists from the XML reply, adding to the collection
            ' cleared above.
            tran.fromXML(xmlData, mGroceryLists)
            tran = Nothing

            If mGroceryLists.Count > 0 Then
                ' Resetting to Nothing before binding forces the grid to take the refreshed
                ' collection, and selecting row 0 gives RedeemGroceryList a current row straight
                ' away.
                dgGroceryLists.DataSource = Nothing
                dgGroceryLists.DataSource = mGroceryLists
                dgGroceryLists.Select(0)
                tbbRedeemFoodPackage.Enabled = True

            Else
                ' With no results the redeem button is turned off, and the grid stays empty
                ' because btnSearch_Click cleared it before the search.
                tbbRedeemFoodPackage.Enabled = False
                MsgBox("No Food Package List matching your search criteria could be found.", MsgBoxStyle.Exclamation, MessageBoxCaption)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each radio handler enables exactly one search mode and disables and clears the other three;
    ''' they differ only in which helper gets True.
    ''' </summary>
    Private Sub radHouseholdID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radHouseholdID.Click
        Try
            ChangeHouseholdIdStatus(True)
            ChangeGroceryListIdControlsStatus(False)
            ChangeStateWicIdControlsStatus(False)
            ChangeParticipantNameControlsStatus(False)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    Private Sub radGroceryListId_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radGroceryListID.Click
        Try
            ChangeHouseholdIdStatus(False)
            ChangeGroceryListIdControlsStatus(True)
            ChangeStateWicIdControlsStatus(False)
            ChangeParticipantNameControlsStatus(False)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    Private Sub radStateWicID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radStateWicID.Click
        Try
            ChangeHouseholdIdStatus(False)
            ChangeGroceryListIdControlsStatus(False)
            ChangeStateWicIdControlsStatus(True)
            ChangeParticipantNameControlsStatus(False)
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    Private Sub radParticipantName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles radParticipantName.CheckedChanged
        Try
            ChangeHouseholdIdStatus(False)
            ChangeGroceryListIdControlsStatus(False)
            ChangeStateWicIdControlsStatus(False)
            ChangeParticipantNameControlsStatus(True)
            ' Focus is set again here because this handler also runs from CheckedChanged and not
            ' only from Click.
            txtLastName.Focus()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        End Try
    End Sub

    Private Sub miExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miExit.Click
        Me.Close()
    End Sub

    Private Sub miSetDefaultPrinter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miSetDefaultPrinter.Click
        SetDefaultPrinter()
    End Sub

    Private Sub miRedeemGroceryList_Click(ByVal sender As Object, ByVal e As EventArgs)
        RedeemGroceryList()
    End Sub

    Private Sub miDirectDistributionRedemption_Click(ByVal sender As Object, ByVal e As EventArgs)
        RedeemGroceryList()
    End Sub

    Private Sub miHelpOnScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miHelpOnScreen.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Sending F1 makes the HelpProvider open the topic set in InitializeInterface, as if
            ' the user had pressed the key.
            SendKeys.Send("{F1}")
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miWicHelpTopics_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miWicHelpTopics.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Opens the help file itself rather than the form's keyword topic.
            Help.ShowHelp(Me, hpDirectDistribution.HelpNamespace)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miAbout.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim frmAbout As frmAbout = New frmAbout()
            frmAbout.ShowDialog()
            frmAbout = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgGroceryLists_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgGroceryLists.DoubleClick
        Dim pt As System.Drawing.Point = dgGroceryLists.PointToClient(System.Windows.Forms.Cursor.Position)
        ' Hit-tests the cursor position in grid coordinates, so double-clicks on headers, resize
        ' borders or empty space do not open redemption.
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgGroceryLists.HitTest(dgGroceryLists.PointToClient(System.Windows.Forms.Cursor.Position))

        If hti.Type = System.Windows.Forms.DataGrid.HitTestType.Cell Then RedeemGroceryList() ' open the Redeem Grocery List screen
    End Sub

    ''' <summary>
    ''' The MouseUp event occurs only after the MouseDown event resolves
    ''' as a Grid Column Resize event we dont want to perform a sort on 
    ''' the dataGrid because it can cause an unhandled error.
    ''' </summary>
    Private Sub dgGroceryLists_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgGroceryLists.MouseUp
        ' Set by dgGroceryLists_MouseDown; when the press landed on a column border, this release
        ' is the end of a resize and must not start a sort.
        If IsGridResize Then Return

        Dim MousePoint As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)
        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = DirectCast(sender, System.Windows.Forms.DataGrid).HitTest(MousePoint)
            ' Sorts only when data is bound and the release is on a column header; hti.Column
            ' indexes the column styles added in AddSearchColumnsToDataGrid to get the field name
            ' to sort by.
            If dgGroceryLists.DataSource IsNot Nothing AndAlso (hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader And Not (dgGroceryLists.DataSource Is Nothing)) Then
                WIC.Windows.Common.GuiUtils.SortDataGrid(dgGroceryLists, dgGroceryLists.TableStyles("GroceryLists").GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the grid's MouseDown and MouseUp handlers: MouseDown records whether the press
    ''' started a column resize, and MouseUp reads that value for the same click.
    ''' </summary>
    Private IsGridResize As Boolean = False
    Private Sub dgGroceryLists_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgGroceryLists.MouseDown
        Try
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgGroceryLists.HitTest(e.X, e.Y)
            IsGridResize = (hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize) ' Make sure we don't treat the event as a sort.
        Catch ex As Exception
            ' If the hit test fails, the click is treated as not being a resize, so a header sort
            ' is still allowed.
            IsGridResize = False
        End Try
    End Sub

    Private Sub tbGroceryList_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles tbGroceryListSearch.ButtonClick
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Works by each button's position in the toolbar's Buttons collection, not by image
            ' index: 0 reports, 1 printer, 2 exit, 3 redeem; any other position does nothing.
            Select Case tbGroceryListSearch.Buttons.IndexOf(e.Button)
                Case 0
                    GenerateReports()
                Case 1
                    SetDefaultPrinter()
                Case 2
                    Me.Close()
                Case 3
                    RedeemGroceryList()
                Case Else
            End Select
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub NameKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress, txtFirstName.KeyPress
        Try
            ' Setting Handled to True drops the keystroke, so the name boxes accept only
            ' characters that the shared utility calls alphabetic or special.
            e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or _
                WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)))
        Catch ex As Exception
            ' When the form is hosted in a parent form, errors go to that parent's handler under
            ' its title, and the CType requires the parent to be a DRALENIA form.
            If Me.ParentForm Is Nothing Then
                HandleException(ex, Me.Text)
            Else
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End If
        End Try
    End Sub

    Private Sub MiddleInitialKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
        Try
            ' The middle initial box takes alphabetic characters only, without the special
            ' characters allowed in the name boxes.
            e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))

        Catch ex As Exception
            If Me.ParentForm Is Nothing Then
                HandleException(ex, Me.Text)
            Else
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Pads to the stored field size as soon as the user leaves the box; running it again on a
    ''' value that is already 8 long changes nothing, so it agrees with the padding in Search.
    ''' </summary>
    Private Sub umeHouseholdId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdId.LostFocus
        'pad the id with leading 0's if required to match the 
        'field size in the system
        If umeHouseholdId.Text.Trim() <> "" Then
            umeHouseholdId.Text = umeHouseholdId.Text.PadLeft(HouseholdIdTotalwidth, CChar(HouseholdIdPaddingChar))
        End If
    End Sub

    Private Sub umeGroceryListID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeGroceryListID.LostFocus
        'pad the id with leading 0's if required to match the 
        'field size in the system
        If umeGroceryListID.Text.Trim() <> "" Then
            umeGroceryListID.Text = umeGroceryListID.Text.PadLeft(GroceryListIdTotalwidth, CChar(GroceryListIdPaddingChar))
        End If
    End Sub

    Private Sub umeStateWicID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStateWicID.LostFocus
        'pad the id with leading 0's if required to match the 
        'field size in the system
        If umeStateWicID.Text.Trim() <> "" Then
            umeStateWicID.Text = umeStateWicID.Text.PadLeft(StateWicIdTotalwidth, CChar(StateWicIdPaddingChar))
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Try

                ' The configuration dialog opens only for WRITE access to Direct Distribution
                ' configuration; otherwise message 5109 is shown with "configure" and "Direct
                ' Distribution".
                If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.ConfigureDirectDistribution) Then
                    Dim configure As frmConfigureSystems = New frmConfigureSystems()
                    configure.ShowDialog()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, New String() {"configure", "Direct Distribution"}), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, MessageBoxCaption)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReports_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miReports.Click
        GenerateReports()
    End Sub

    Private Sub GenerateReports()
        ' Any one of READ, WRITE or ADMIN access to the inventory report feature is enough. With
        ' the non-short-circuit Or, all three checks run every time.
        If (ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.READ, WIC.Security.FeatureTypeEnum.InventoryInventoryReport)) Or _
            (ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InventoryInventoryReport)) Or _
            (ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ADMIN, WIC.Security.FeatureTypeEnum.InventoryInventoryReport)) Then

            Dim genReportsFrom As frmGenerateReports = New frmGenerateReports()

            ' The report form gets the whole InventoryLocation object held in
            ' CurrentInventoryLocation, not the numeric InventoryLocation property.
            genReportsFrom.InventoryLocation = mCurrentInventoryLocation

            genReportsFrom.ShowDialog()
        Else
            MsgBox(WIC.Common.ResourceManager.GetString(5109D, New String() {"Generate", "Reports"}), MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

#End Region

End Class
