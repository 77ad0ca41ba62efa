' Shows the other members of a household in a grid and, on OK, opens a participant folder for the
' chosen member. On load, the form computes a display age for each member, rebuilds the grid's
' table style and binds the list. The list is fetched from the participant service unless the
' HouseholdMemberItems property supplied one. OK goes through OpenParticipantFolder, which may
' first ask to transfer the member to the user's clinic through the service agent.
' DisplayParticipantFolderWindow then either restores this process's own window or starts
' ParticipantFolder.exe with arguments. Every step finds the member by using the grid's current
' row number as an index into mHouseholdMemberItems.
Imports Infragistics.Win.Misc
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Windows.Common

Public Class frmSelectOtherMember
    ''' <summary>
    ''' Agency and clinic of the logged-in staff member, read once when the form is created. They
    ''' are compared with the selected member's agency and clinic, passed to the transfer call and
    ''' written into the launched process's arguments.
    ''' </summary>
    Private mCurrentClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
    Private mCurrentAgencyId As String = ApplicationManager.CurrentStaffMember.Location.AgencyId

    'Note: ParticipantFolder code should not be allowed to change child window is resized when double clicked
    Private IsGridResize As Boolean = False

#Region "  Declares "
    '*******************************************************************************
    '*******************************************************************************
    Private mHouseholdMemberItems As WIC.Participant.HouseHoldMemberItems
    ''' <summary>
    ''' Read through HouseholdId by the Load handler, together with StateWicId, only when no member
    ''' list was supplied before the form loaded.
    ''' </summary>
    Private mHouseholdId As String
    ''' <summary>
    ''' State WIC ID of the participant whose household is being browsed. It is passed to the
    ''' service so that the other members can be fetched.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' Set to True after a new folder process is started, and also on OK in CGS mode. The caller
    ''' reads it through CloseFolder.
    ''' </summary>
    Private mCloseFolder As Boolean

#End Region

#Region "  Constructor  "
    '*******************************************************************************
    '*******************************************************************************
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "  Constants  "
    '*******************************************************************************
    '*******************************************************************************
    Private Const TableMappingName As String = "HouseHoldMemberItems"
    ''' <summary>
    ''' Column header captions and pixel widths used when the table style is built.
    ''' </summary>
    Private Const NameHeaderText As String = "Name"
    Private Const WicStatusHeaderText As String = "WIC Category"
    Private Const AgeHeaderText As String = "Age"
    Private Const StateWicIdHeaderText As String = "State WIC ID"
    Private Const NameColumnWidth As Integer = 180
    Private Const WicStatusColumnWidth As Integer = 140
    Private Const AgeColumnWidth As Integer = 140
    Private Const StateWicIdColumnWidth As Integer = 75
    ''' <summary>
    ''' A zero width keeps the state WIC ID column in the table style without showing it.
    ''' </summary>
    Private Const HiddenColumnWidth As Integer = 0
    Private Const FormText As String = "Work with Another Household Member"

    'Columns in the grid.
    Private Const NameColumn As String = "Name"
    ''' <summary>
    ''' Column mapping names; each must match a property name on the bound member items for the grid
    ''' to show that value.
    ''' </summary>
    Private Const WicStatusColumn As String = "WicStatus"
    Private Const AgeColumn As String = "Age"
    Private Const StateWicIdColumn As String = "StateWicId"
    Private Const One As Integer = 1
    ''' <summary>
    ''' Upper-case status values that AgeDescription compares against the upper-cased WicStatus of
    ''' each member.
    ''' </summary>
    Private Const Pregnant As String = "PREGNANT"
    Private Const Infant As String = "INFANT"
    Private Const Child As String = "CHILD"
    Private Const Breastfeeding As String = "BREASTFEEDING"
    Private Const NonBreastfeeding As String = "NON-BREASTFEEDING"
    ''' <summary>
    ''' Executable name, resolved against the directory of the running assembly before it is
    ''' launched.
    ''' </summary>
    Private Const ParticipantFolder As String = "ParticipantFolder.exe"
    ''' <summary>
    ''' Used as the form caption in CGS mode, and as the title of every message box this form shows.
    ''' </summary>
    Private Const CGSFormTitle As String = "Work with Another Household Member Certification"

    ''' <summary>
    ''' Decides whether the state WIC ID column and lblLabel are visible, which caption is used, and
    ''' whether "CGS" is added to the launched process's arguments.
    ''' </summary>
    Private mInvokedFromCGS As Boolean
    Private mUtils As WIC.Common.Utilities

#End Region

#Region "  OpenIcon  "
    '*******************************************************************************
    'Restores a minimized window to original size
    '*******************************************************************************
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="OpenIcon", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function OpenIcon(ByVal hwnd As IntPtr) As Integer
    End Function

#End Region

#Region "  SetForegroundWindow  "
    '*******************************************************************************
    'Brings the thread that created the specified window into the foreground and 
    'activates the window.
    '*******************************************************************************
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="SetForegroundWindow", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function SetForegroundWindow(ByVal hwnd As IntPtr) As Integer
    End Function

#End Region

#Region "  Properties  "
    '*******************************************************************************
    '*******************************************************************************
    Public WriteOnly Property HouseholdMemberItems() As WIC.Participant.HouseHoldMemberItems
        Set(ByVal Value As WIC.Participant.HouseHoldMemberItems)
            ' Supplying a list here before the form loads stops the Load handler from calling the
            ' service.
            mHouseholdMemberItems = Value
        End Set
    End Property

    '*******************************************************************************
    '*******************************************************************************
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            ' Used with StateWicId in the service query made when the form loads.
            mHouseholdId = Value
        End Set
    End Property

    '*******************************************************************************
    '*******************************************************************************
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    '*******************************************************************************
    '*******************************************************************************
    Public Property CloseFolder() As Boolean
        Get
            Return mCloseFolder
        End Get
        Set(ByVal Value As Boolean)
            ' Set True here or internally once a separate folder process has been launched.
            mCloseFolder = Value
        End Set
    End Property

    '*******************************************************************************
    '*******************************************************************************
    Public Property InvokedFromCGS() As Boolean
        Get
            Return mInvokedFromCGS
        End Get
        Set(ByVal Value As Boolean)
            ' Must be set before the form loads, because the Load handler and
            ' AddMemberColumnsToDataGrid read it to choose the caption and column layout.
            mInvokedFromCGS = Value
        End Set
    End Property
#End Region

#Region "  Private Methods  "
    '*******************************************************************************
    '*******************************************************************************
    Private Sub ClearDataGrid()
        ' Unbinding and removing the old style before AddMemberColumnsToDataGrid runs means the
        ' grid never holds two styles with the same mapping name.
        Try
            'Clear and reload the grid
            dgMembers.DataSource = Nothing
            dgMembers.TableStyles.Clear()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '*******************************************************************************
    '*******************************************************************************
    Private Sub AddMemberColumnsToDataGrid()
        Try
            ' The table style applies only when its MappingName matches the name the grid reports
            ' for the bound list.
            Dim objTableStyle As New DataGridTableStyle
            objTableStyle.RowHeadersVisible = False

            'Set the table mapping name.
            objTableStyle.MappingName = TableMappingName

            ' In CGS mode the state WIC ID column is 75 pixels wide, otherwise 0. In both cases it
            ' is added first, so it becomes the leftmost column.
            If mInvokedFromCGS Then
                lblLabel.Visible = True
                '   The following hidden column is allowing the DataGrid to retain the StateWicId in its CurrentCell().
                '   We need to set the CurrentCell() though so that it knows which Household Member the User wants to transfer.
                GuiUtils.AddColumnToTableStyle(objTableStyle, StateWicIdColumn, StateWicIdHeaderText, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
            Else
                lblLabel.Visible = False
                '   The following hidden column is allowing the DataGrid to retain the StateWicId in its CurrentCell().
                '   We need to set the CurrentCell() though so that it knows which Household Member the User wants to transfer.
                GuiUtils.AddColumnToTableStyle(objTableStyle, StateWicIdColumn, StateWicIdHeaderText, HiddenColumnWidth, "", HorizontalAlignment.Left, False)
            End If

            'Add column to datagrid
            GuiUtils.AddColumnToTableStyle(objTableStyle, NameColumn, NameHeaderText, NameColumnWidth, "", HorizontalAlignment.Left, False)

            'Add column to datagrid
            GuiUtils.AddColumnToTableStyle(objTableStyle, WicStatusColumn, WicStatusHeaderText, WicStatusColumnWidth, "", HorizontalAlignment.Left, False)

            'Add column to datagrid
            GuiUtils.AddColumnToTableStyle(objTableStyle, AgeColumn, AgeHeaderText, AgeColumnWidth, "", HorizontalAlignment.Left, False)


            ' The style must be added before the DataSource is set in the Load handler for the
            ' column layout to take effect.
            dgMembers.TableStyles.Add(objTableStyle)
            dgMembers.AllowSorting = True
            objTableStyle = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '*******************************************************************************
    '*******************************************************************************
    Private Sub OpenParticipantFolder()

        Dim CurrentProcess As Diagnostics.Process
        Dim rMgr As New ResourceManager
        Try
            Dim rowItem As Integer
            Dim memberStateWicId, clinicId, agencyId, stateId As String
            'Fixes the Bug# 761
            rowItem = CType(dgMembers.CurrentCell.RowNumber, Int32)
            ' The grid's current row number is used directly as the list index, so row 2 in the
            ' grid reads item 2 of mHouseholdMemberItems.
            memberStateWicId = mHouseholdMemberItems.Item(rowItem).StateWicId
            ' On Mono the ID is read from the caption of the first open form; otherwise it comes
            ' from this process's main window title.
            stateId = If(Type.GetType("Mono.Runtime") Is Nothing, System.Diagnostics.Process.GetCurrentProcess().MainWindowTitle, Application.OpenForms(0).Text)
            clinicId = mHouseholdMemberItems.Item(rowItem).ClinicId
            agencyId = mHouseholdMemberItems.Item(rowItem).AgencyId
            ' Takes 8 characters starting 4 past "ID:". For example, a title ending "ID: 12345678"
            ' gives "12345678". The title therefore needs at least 8 characters after "ID: ", or
            ' Substring throws.
            stateId = stateId.Substring(stateId.IndexOf("ID:") + 4, 8)

            'Bug 2460
            If (mCurrentAgencyId = agencyId And mCurrentClinicId = clinicId) OrElse (WIC.Common.Utilities.ApplicationModeIsClinic = False) Then
                Call DisplayParticipantFolderWindow()
            Else
                'Display confirmation message to user that the participant they selected needs to be transferred to the clinic where user is working. (Msg 10015)
                If ShowParticipantTransferConfirmationDialog() Then
                    'NOTE: If the current user is viewing the Work with Another Household Member screen form from the
                    'Food Instrument window or Affidavit screen, then grant access to the 
                    'Work with Another Household Member Certification Screen. The process of transferring another 
                    'household member to the current clinic involves changing the current users permissions to 
                    'change and transfer participants, after which the participant can be transferred. (Bug 4000)
                    If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.TransferParticipant) Then

                        ' The transfer runs before the folder opens, so the member is in the
                        ' user's agency and clinic by the time the folder starts.
                        Call TransferParticipant()
                        Call DisplayParticipantFolderWindow()
                    Else
                        ' Resource string 5014 replaces the #MSG# placeholder in string 5001.
                        ' Nothing is transferred and no folder is opened.
                        MsgBox(rMgr.GetString(5001).Replace("#MSG#", rMgr.GetString(5014)), MsgBoxStyle.Exclamation, CGSFormTitle)
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            CurrentProcess = Nothing
        End Try
    End Sub

    'get the age
    '*******************************************************************************
    '**  
    '*******************************************************************************
    Private Function AgeDescription(ByVal dateValue As Date, ByVal wicStatusCode As String, ByVal gestationWeeks As Integer) As String
        ' Builds the age text by status. Pregnant gives weeks of gestation, child gives years and
        ' months, breastfeeding and non-breastfeeding give years, and infant gives months and
        ' days. Any other status returns an empty string.
        Dim NewAge As String
        Dim arrAge() As String
        Dim AgeString As New System.Text.StringBuilder

        Try
            ' Sizes the array to three elements, indexes 0 to 2, for years, months and days.
            ReDim arrAge(2)

            If wicStatusCode.ToUpper = Pregnant Then
                With AgeString
                    .Append(gestationWeeks)
                    ' One week or less uses the singular, so 0 gives "0 Week" and 3 gives "3
                    ' Weeks".
                    .Append(IIf(gestationWeeks <= 1, " Week", " Weeks"))
                End With
            Else
                ' GetAge's result is split on commas and read as years, months and days. For a
                ' child, "3,5,12" becomes "3 Years and 5 Months".
                NewAge = WIC.Common.Utilities.GetAge(dateValue, Now)
                arrAge = Split(NewAge, ",")
            End If

            If wicStatusCode.ToUpper = Child Or wicStatusCode.ToUpper = Breastfeeding Or wicStatusCode.ToUpper = NonBreastfeeding Then
                With AgeString
                    .Append(arrAge(0))
                    ' The string element is converted to a number for the comparison, so a
                    ' non-numeric part throws.
                    .Append(IIf(arrAge(0) <= 1, " Year", " Years"))
                End With
            End If

            ' Infants get months but no years. The " and " joiner is added here only for a child,
            ' because only a child already has years written.
            If wicStatusCode.ToUpper = Child Or wicStatusCode.ToUpper = Infant Then
                With AgeString
                    If wicStatusCode.ToUpper = Child Then
                        .Append(" and ")
                    End If
                    .Append(arrAge(1))
                    .Append(IIf(arrAge(1) <= 1, " Month", " Months"))
                End With
            End If

            ' Finishes an infant's text. For example, "0,4,9" becomes "4 Months and 9 Days".
            If wicStatusCode.ToUpper = Infant Then
                With AgeString
                    .Append(" and ")
                    .Append(arrAge(2))
                    .Append(IIf(arrAge(2) <= 1, " Day", " Days"))
                End With
            End If

            ' Returns an empty string for a status that matches none of the branches.
            Return AgeString.ToString

        Catch ex As Exception
            Throw ex
        End Try


    End Function

    '*******************************************************************************
    '*******************************************************************************
    Private Sub DisplayParticipantFolderWindow()
        Dim CurrentProcess As Diagnostics.Process
        Dim rMgr As New ResourceManager
        CurrentProcess = Nothing

        Try

            Dim iHwnd As IntPtr
            Dim iResult As Long
            Dim currentCell As System.Windows.Forms.DataGridCell
            Dim rowItem As Integer
            Dim memberStateWicId, stateId, applicationModeText As String
            ' Reads the same current row as OpenParticipantFolder, which must still be selected
            ' after any transfer.
            currentCell = dgMembers.CurrentCell

            'Fixes the Bug# 761
            rowItem = CType(currentCell.RowNumber, Int32)

            memberStateWicId = mHouseholdMemberItems.Item(rowItem).StateWicId

            ' Takes the ID from the window title exactly as OpenParticipantFolder does.
            stateId = If(Type.GetType("Mono.Runtime") Is Nothing, Diagnostics.Process.GetCurrentProcess().MainWindowTitle, Application.OpenForms(0).Text)

            stateId = stateId.Substring(stateId.IndexOf("ID:") + 4, 8)
            applicationModeText = String.Empty
            ' When the member's ID matches the ID in the current window title, this process
            ' already shows that member. Its window is restored and brought forward, and no new
            ' process starts.
            If stateId = memberStateWicId Then
                CurrentProcess = Diagnostics.Process.GetCurrentProcess()
                iHwnd = CurrentProcess.MainWindowHandle
                ' OpenIcon restores the window if it is minimized; SetForegroundWindow then
                ' activates it. Their return values are not checked.
                iResult = OpenIcon(iHwnd)
                iResult = SetForegroundWindow(iHwnd)

                Exit Sub
            Else
                ' If no known mode matches, the mode text stays empty and the arguments end with a
                ' space.
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Cas Then
                    applicationModeText = "CAS"
                ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then
                    applicationModeText = "STATE"
                ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then
                    applicationModeText = "CLINIC"
                End If

                CurrentProcess = New Diagnostics.Process
                ' Space-separated arguments: member ID, agency, clinic, "CGS" when invoked from
                ' CGS, then the mode. For example: "12345678 01 002 CGS CLINIC".
                Dim args As New System.Text.StringBuilder
                With args
                    .Append(memberStateWicId)
                    .Append(" ")
                    .Append(mCurrentAgencyId)
                    .Append(" ")
                    .Append(mCurrentClinicId)
                    If mInvokedFromCGS Then
                        .Append(" ")
                        .Append("CGS")
                    End If
                    .Append(" ")
                    .Append(applicationModeText)
                End With

                With CurrentProcess
                    ' Looks for the executable in the same directory as the running assembly, not
                    ' the current working directory.
                    .StartInfo.FileName = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location), ParticipantFolder)
                    .StartInfo.Arguments = args.ToString
                    .StartInfo.WindowStyle = Diagnostics.ProcessWindowStyle.Normal
                    .Start()
                End With

                ' Tells the caller, through CloseFolder, that another folder process is now open.
                CloseFolder = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            CurrentProcess = Nothing
        End Try
    End Sub

    '*******************************************************************************
    '* Display confirmation message to user that the participant they selected 
    '* needs to be transferred to the clinic where user is working. (Msg 10015)
    '*******************************************************************************
    Private Function ShowParticipantTransferConfirmationDialog() As Boolean
        ' Asks a Yes/No question with No as the default button. Only an explicit Yes returns True.
        Dim rMgr As New ResourceManager

        ShowParticipantTransferConfirmationDialog = False

        If MsgBox(rMgr.GetString(10016), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, CGSFormTitle) = MsgBoxResult.Yes Then
            'Transfer participant
            ShowParticipantTransferConfirmationDialog = True
        Else
            ShowParticipantTransferConfirmationDialog = False
        End If

    End Function

    '*******************************************************************************
    '*******************************************************************************
    Private Sub TransferParticipant()
        Try
            Dim rowItem As Integer
            Dim memberStateWicId As String
            ' The service moves the selected member to the user's current agency and clinic. Any
            ' failure propagates up to the OK handler.
            rowItem = CType(dgMembers.CurrentCell.RowNumber, Int32)
            memberStateWicId = mHouseholdMemberItems.Item(rowItem).StateWicId
            Instance.ParticipantServicesAgent().XferParticipant(memberStateWicId, mCurrentAgencyId, mCurrentClinicId)

        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

#End Region

#Region "  Event Procedures  "
    '*******************************************************************************
    '*******************************************************************************
    Private Sub frmSelectOtherMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim rMgr As ResourceManager
            ' The wait cursor is reset in Finally, so it is also cleared if loading fails.
            Me.Cursor = Cursors.WaitCursor

            ' Chooses the help file by application mode. If none of the three modes matches,
            ' HelpNamespace is left unset.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FolderExe, WIC.Common.HelpIntegration.MainExecutableModeEnum.CasClinic)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FolderExe, WIC.Common.HelpIntegration.MainExecutableModeEnum.State)
            ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Cas Then
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FolderExe, WIC.Common.HelpIntegration.MainExecutableModeEnum.Cas)
            End If
            Me.HelpProvider1.SetHelpKeyword(Me, "Common\Work_with_Another_Household_Member_SCREEN.htm")
            'Set the form caption based on the entry point.
            If mInvokedFromCGS Then
                Me.Text = CGSFormTitle
            Else
                Me.Text = FormText
            End If

            'Set the form icon.
            rMgr = New ResourceManager
            ' Icon 4003 comes from the shared resource manager.
            Me.Icon = rMgr.GetIcon(4003)
            rMgr = Nothing

            'Load the HouseholdMemberItems with any household members.
            If mHouseholdMemberItems Is Nothing Then
                ' Runs only when the caller has not already supplied a list.
                mHouseholdMemberItems = Instance.ParticipantServicesAgent().GetOtherHouseHoldMembers(StateWicId, HouseholdId, False)
            End If

            Dim member As WIC.Participant.HouseHoldMemberItem
            ' Overwrites each member's Age with freshly computed text before the list is bound.
            ' This happens whether the list came from the caller or the service.
            For Each member In mHouseholdMemberItems
                'Load the age description.
                member.Age = AgeDescription(member.DateOfBirth, member.WicStatus, member.WeeksGestation)
            Next

            'Clear the datagrid
            ClearDataGrid()

            'Add the columns
            AddMemberColumnsToDataGrid()

            'Set the datasource for the datagrid to the household members.
            dgMembers.DataSource = mHouseholdMemberItems

            ' Selects the first row only when the grid has visible rows, so an empty household
            ' leaves nothing selected.
            If dgMembers.VisibleRowCount > 0 Then
                dgMembers.Select(0)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '*******************************************************************************
    '*******************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form directly without setting a DialogResult.
        Me.Dispose()
    End Sub

    '*******************************************************************************
    '*******************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Errors from the row lookup, transfer, or launch are reported through HandleException
        ' instead of escaping the click.
        Me.Cursor = Cursors.WaitCursor
        Try
            'User can click on any one of the rows.
            If dgMembers.CurrentCell.RowNumber >= 0 Then
                'Select the current row
                If mInvokedFromCGS Then
                    ' In CGS mode the close flag is set before the folder opens, so it stays True
                    ' even when the same member's window is only brought forward.
                    dgMembers.Select(dgMembers.CurrentCell.RowNumber)
                    mCloseFolder = True
                    Call Me.OpenParticipantFolder()
                Else
                    dgMembers.Select(dgMembers.CurrentCell.RowNumber)
                    Call Me.OpenParticipantFolder()
                End If
                ' Set whenever OpenParticipantFolder returns normally. That includes a declined
                ' transfer or missing permission, because those paths only show a message.
                Me.DialogResult = DialogResult.OK

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A mouse-up that ends a column resize does not sort. MouseDown sets IsGridResize from the
    ''' press that started the drag.
    ''' </summary>
    Private Sub dgMembers_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMembers.MouseUp
        If IsGridResize Then
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim hitPoint As Point = New Point(e.X, e.Y)
        Dim sortByField As String = String.Empty
        Dim direction As SortDirection

        Try
            Dim grid As System.Windows.Forms.DataGrid = CType(sender, System.Windows.Forms.DataGrid)
            Dim info As System.Windows.Forms.DataGrid.HitTestInfo = grid.HitTest(hitPoint)
            ' A click on a column header sorts by that column's mapping name. The column is looked
            ' up through the first table style, which is the one AddMemberColumnsToDataGrid
            ' created.
            If info.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                GuiUtils.SortDataGrid(dgMembers, dgMembers.TableStyles(dgMembers.TableStyles(0).MappingName).GridColumnStyles(info.Column).MappingName, sortByField, direction)
            End If
            info = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            hitPoint = Nothing
            direction = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Records whether the press landed on a column-resize boundary, for MouseUp to check.
    ''' </summary>
    Private Sub dgMembers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgMembers.MouseDown
        Try
            Dim info As System.Windows.Forms.DataGrid.HitTestInfo = dgMembers.HitTest(e.X, e.Y)
            'Note: ParticipantFolder code should not be allowed to change  when Child window is resized when double clicked
            IsGridResize = (info.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            ' If the hit test fails, the flag is cleared, so the next mouse-up is treated as an
            ' ordinary click.
            IsGridResize = False
            'Do  nothing if something goes wrong
        End Try
    End Sub

#End Region

End Class
