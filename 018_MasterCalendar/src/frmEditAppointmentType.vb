' Dialog for editing one appointment type's description, short description, reminder interval and
' its default duration at each clinic of the agency. The caller must set AgencyId,
' AppointmentTypes and SelectedAppointmentType before the form loads, because Load reads the
' selected type at once and then fills the duration grid. mDataTable holds one row per service
' site and is shared between the grid, the ColumnChanged handler that clamps edits and the save
' routine. mDefaultDurations is filled from the service on load, gains new entries on save and is
' then sent back whole. Clicking OK runs Verify, which throws on any broken rule, before anything
' is saved.
#Region " Imports "

Imports WIC.Calendar
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess

#End Region

Partial Public Class frmEditAppointmentType
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "

    Private Const Title As String = "Edit Appointment Type"
    ''' <summary>
    ''' Used both as the DataTable name and as the grid table style's MappingName; the two must stay
    ''' equal or the style does not apply to the bound view.
    ''' </summary>
    Private Const TableMappingName As String = "Data"

    Private Const ClinicColumnName As String = "ClinicName"
    Private Const ClinicDisplayName As String = "Clinic"
    Private Const ClinicColumnWidth As Integer = 275

    Private Const DefaultDurationColumnName As String = "Duration"
    Private Const DefaultDurationDisplayName As String = "Default Duration (min) |"
    Private Const DefaultDurationColumnWidth As Integer = 150

    ''' <summary>
    ''' Lets the duration text box take at most three characters, so the largest typed value is 999
    ''' before the ColumnChanged handler clamps it.
    ''' </summary>
    Private Const TextBoxMaxLength As Integer = 3

    ''' <summary>
    ''' Duration given to sites with no stored duration and to cells left empty at save time.
    ''' </summary>
    Private Const DefaultDurationVal As Integer = 20

    ''' <summary>
    ''' The ColumnChanged handler clamps any edited duration into the range MinDuration to
    ''' MaxDuration.
    ''' </summary>
    Private Const MinDuration As Integer = 5
    Private Const MaxDuration As Integer = 120
    ''' <summary>
    ''' Edited durations inside the range are rounded to a multiple of this value.
    ''' </summary>
    Private Const Divisor As Integer = 5

#End Region

#Region " Class Member Declarations "

    Private mAgencyId As String
    ''' <summary>
    ''' Every appointment type known to the caller; Verify checks the new description against all of
    ''' them for uniqueness.
    ''' </summary>
    Private mAppointmentTypes As AppointmentTypes
    Private mSelectedAppointmentType As AppointmentType
    Private mResourceManager As ResourceManager
    Private mBrokenRules As New Rules
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    ''' <summary>
    ''' One row per agency service site: column 0 holds "ServiceSiteId - Name" text and column 1
    ''' holds the duration as a string.
    ''' </summary>
    Private mDataTable As New DataTable(TableMappingName)
    ''' <summary>
    ''' Holds all durations returned for the agency across appointment types, not only those of the
    ''' selected type, and is what gets saved.
    ''' </summary>
    Private mDefaultDurations As DefaultDurations = New DefaultDurations

#End Region

#Region " Constructor "

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Must be set before the form loads; both the service site filter and the duration fetch use
    ''' it.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property AppointmentTypes() As AppointmentTypes
        Get
            Return mAppointmentTypes
        End Get
        Set(ByVal Value As AppointmentTypes)
            mAppointmentTypes = Value
        End Set
    End Property

    ''' <summary>
    ''' Must not be Nothing when the form loads, because Load and DisplayDefaultDurations read its
    ''' fields without a check.
    ''' </summary>
    Public Property SelectedAppointmentType() As AppointmentType
        Get
            Return mSelectedAppointmentType
        End Get
        Set(ByVal Value As AppointmentType)
            mSelectedAppointmentType = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Builds the duration grid: loads the agency's durations, adds one row per agency service
    ''' site, styles the grid and attaches the edit handlers. It adds columns to mDataTable, so it
    ''' can run only once per form.
    ''' </summary>
    Private Sub DisplayDefaultDurations()

        Dim lTranslator As New DataAccess.Translator
        Dim lDataColumn As DataColumn
        Dim lColumnStyle As DataGridTextBoxColumn
        Dim lDurationCol As DataColumn
        Dim lDefaultDurations As DefaultDurations
        Dim lFilters As Filters
        Dim lServiceSites As ServiceSites
        Dim lLocalReferenceData As LocalReferenceData
        Dim lDataRow As DataRow
        Dim lSBClinic As Text.StringBuilder

        Try
            ' Both columns are string typed, so durations read back at save time go through CInt.
            lDataColumn = New DataColumn(ClinicColumnName, Type.GetType("System.String"))

            'create new column for DefaultDuration
            lDurationCol = New DataColumn(DefaultDurationColumnName, Type.GetType("System.String"))

            ' The parentheses pass mDefaultDurations as a value, so the call cannot replace the
            ' field; the searches below rely on the existing instance holding the parsed
            ' durations.
            lTranslator.FromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices.GetDefaultDurations(mAgencyId), (mDefaultDurations))

            'store the return instance
            lDefaultDurations = New DefaultDurations()

            'add the columns to the datatable
            mDataTable.Columns.Add(lDataColumn)
            ' A second call would throw, since a DataTable refuses a duplicate column name.
            mDataTable.Columns.Add(lDurationCol)

            lServiceSites = New ServiceSites()

            lLocalReferenceData = New LocalReferenceData

            lFilters = New Filters()

            ' Service sites come from the local reference cache and are then narrowed in memory to
            ' the current agency.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSites, Mapping.ServiceSiteMapping.GetMappings, lServiceSites, Nothing, False)

            lFilters.Add(New Filter("AgencyId", OperatorType.EqualTo, mAgencyId), ComparerType.[And])
            lServiceSites = lServiceSites.Search(lFilters)

            For Each lServiceSite As ServiceSite In lServiceSites

                lFilters = New Filters()

                lFilters.Add(New Filter("ClinicId", OperatorType.EqualTo, lServiceSite.ServiceSiteId), ComparerType.[And])
                lFilters.Add(New Filter("AppointmentTypeId", OperatorType.EqualTo, mSelectedAppointmentType.AppointmentTypeId), ComparerType.[And])
                ' Only the first match is used, so a site with several stored durations for this
                ' type shows the one at index 0.
                lDefaultDurations = mDefaultDurations.Search(lFilters)

                ' Both branches build the same clinic text; they differ only in taking the stored
                ' duration or falling back to DefaultDurationVal.
                If lDefaultDurations.Count > 0 Then

                    lSBClinic = New Text.StringBuilder

                    lSBClinic.Append(lServiceSite.ServiceSiteId)
                    lSBClinic.Append(" - ")
                    lSBClinic.Append(lServiceSite.Name)


                    lDataRow = mDataTable.NewRow()

                    'add the data to the datatable
                    lDataRow(0) = lSBClinic.ToString
                    lDataRow(1) = lDefaultDurations.Item(0).Duration

                    'add the row
                    mDataTable.Rows.Add(lDataRow)
                Else

                    lSBClinic = New Text.StringBuilder

                    lSBClinic.Append(lServiceSite.ServiceSiteId)
                    lSBClinic.Append(" - ")
                    lSBClinic.Append(lServiceSite.Name)


                    lDataRow = mDataTable.NewRow()

                    'add the data to the datatable
                    lDataRow(0) = lSBClinic.ToString
                    lDataRow(1) = DefaultDurationVal

                    'add the row
                    mDataTable.Rows.Add(lDataRow)
                End If

            Next

            'Fix for Defect UAT00000358
            Dim lGridTableStyle As New DataGridTableStyle

            ' The style binds by table name, which is also the name the DataView reports, so the
            ' grid picks it up.
            lGridTableStyle.MappingName = TableMappingName
            lGridTableStyle.RowHeadersVisible = False

            'Fix for Defect UAT00000288
            dgDefaultDuration.AllowNavigation = False


            'add the columns
            GuiUtils.AddColumnToTableStyle(lGridTableStyle, ClinicColumnName, ClinicDisplayName, ClinicColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddTextboxColumnToTableStyle(lGridTableStyle, DefaultDurationColumnName, DefaultDurationDisplayName, DefaultDurationColumnWidth, TextBoxMaxLength, HorizontalAlignment.Left)
            ' The header and cell text start left aligned from the helper, and this then
            ' right-aligns the duration column.
            lGridTableStyle.GridColumnStyles.Item(DefaultDurationColumnName).Alignment = HorizontalAlignment.Right

            'set to read/write
            lGridTableStyle.ReadOnly = False

            dgDefaultDuration.TableStyles.Add(lGridTableStyle)

            'so users cant add rows to the grid
            mDataTable.DefaultView.AllowNew = False


            ' Binding the DefaultView rather than the table lets the AllowNew and Sort settings
            ' shape what the grid shows.
            dgDefaultDuration.DataSource = mDataTable.DefaultView

            'set the sort
            mDataTable.DefaultView.Sort = ClinicColumnName

            ' Index 1 is the duration column, as it was the second style added above.
            lColumnStyle = CType(lGridTableStyle.GridColumnStyles(1), DataGridTextBoxColumn)

            If Not lColumnStyle Is Nothing Then
                ' Attached only after every row has been added, so building the table does not run
                ' the clamping logic.
                AddHandler mDataTable.ColumnChanged, AddressOf dgDefaultDuration_CurrentCellChanged
                ' Hooks the editing text box that the grid hosts in the duration column, so
                ' keystrokes are filtered before they reach the cell.
                AddHandler lColumnStyle.TextBox.KeyPress, AddressOf dgDefaultDuration_KeyPress
            End If
            'End of Fix for Defect UAT00000358

        Catch ex As Exception

            ' Rethrown so Load's handler reports the failure.
            Throw ex

        Finally

            lTranslator = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Copies the edited fields onto the selected type, sends it to the service only when its
    ''' values changed, then always saves the durations. Verify must run first, since the interval
    ''' text goes straight through Convert.ToInt32.
    ''' </summary>
    Private Sub SaveAppointmentType()

        Dim lTranslator As New DataAccess.Translator

        Try

            Dim lXmlAppointmentType As String = String.Empty

            mSelectedAppointmentType.Description = txtDescription.Text.Trim
            mSelectedAppointmentType.ShortDescription = txtShortDescription.Text.Trim
            mSelectedAppointmentType.AppointmentReminderInterval = Convert.ToInt32(umeAppointmentReminderInterval.Text.Trim())

            ' An unchanged type is not resent, but the durations below are saved on every OK.
            If mSelectedAppointmentType.PropertyValuesHaveChanged Then
                lTranslator.ToXML(mSelectedAppointmentType, lXmlAppointmentType)
                WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveAppointmentType(lXmlAppointmentType)
            End If

            SaveDefaultDurations()

        Catch ex As Exception

            Throw ex

        Finally

            lTranslator = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Merges the grid into mDefaultDurations for each agency site, updating the stored entry for
    ''' this type or appending a new one, then sends the whole collection, including other types'
    ''' entries, to the service.
    ''' </summary>
    Private Sub SaveDefaultDurations()

        Dim lTranslator As New DataAccess.Translator

        Try

            Dim lXmlDefaultDurations As String = String.Empty
            Dim lDefaultDuration As WIC.Calendar.DefaultDuration
            Dim lDefaultDurations As WIC.Calendar.DefaultDurations
            Dim lFilters As Filters
            Dim lServiceSites As ServiceSites
            Dim lLocalReferenceData As LocalReferenceData
            Dim lSBClinic As Text.StringBuilder
            Dim lCount As Integer
            Dim lDataRow As DataRow
            Dim lDataRow2 As DataRow

            lServiceSites = New ServiceSites()
            lLocalReferenceData = New LocalReferenceData
            ' Re-reads the sites with the same cache call and agency filter as
            ' DisplayDefaultDurations, so each site lines up with a row built at load time.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSites, Mapping.ServiceSiteMapping.GetMappings, lServiceSites, Nothing, False)

            'get a list of Service Sites for the Agency
            lFilters = New Filters

            lFilters.Add(New Filter("AgencyId", OperatorType.EqualTo, mAgencyId), ComparerType.[And])
            lServiceSites = lServiceSites.Search(lFilters)

            lSBClinic = New Text.StringBuilder

            lDefaultDurations = New WIC.Calendar.DefaultDurations()

            'Fix for Defect UAT00000347
            If lServiceSites.Count > 0 Then
                ' With no agency sites the loop is skipped and mDefaultDurations is saved as
                ' loaded.
                For lCount = 0 To lServiceSites.Count - 1
                    'for each service site, query the collection to find out whether we need to update or insert
                    lFilters = New Filters
                    lFilters.Add(New Filter("ClinicId", OperatorType.EqualTo, lServiceSites(lCount).ServiceSiteId), ComparerType.[And])
                    lFilters.Add(New Filter("AppointmentTypeId", OperatorType.EqualTo, mSelectedAppointmentType.AppointmentTypeId), ComparerType.[And])

                    lDefaultDurations = New WIC.Calendar.DefaultDurations()
                    ' An existing entry for this site and type decides between the update branch
                    ' and the insert branch.
                    lDefaultDurations = mDefaultDurations.Search(lFilters)

                    If lDefaultDurations.Count > 0 Then
                        'if we have one, then we are updating the durations
                        For Each lDataRow In mDataTable.Rows
                            ' Rows are matched to sites by the start of the clinic text, which is
                            ' built as "ServiceSiteId - Name"; "12 - North" matches site "12".
                            If lDataRow(ClinicColumnName).ToString().StartsWith(lServiceSites(lCount).ServiceSiteId & " - ", StringComparison.Ordinal) Then
                                If (lDataRow(DefaultDurationColumnName) Is DBNull.Value) Then
                                    'default the duration to 20 in case they completely remove the duration in the grid
                                    lDefaultDurations(0).Duration = DefaultDurationVal
                                Else
                                    ' A cell cleared by the user has already been rewritten to 5
                                    ' by the ColumnChanged handler, so it normally reaches here as
                                    ' a number.
                                    lDefaultDurations(0).Duration = CInt(lDataRow(DefaultDurationColumnName))
                                End If
                            End If
                        Next
                    Else
                        'otherwise we are adding a new duration
                        lDefaultDuration = New WIC.Calendar.DefaultDuration
                        ' A new entry is keyed by agency, appointment type and clinic, matching
                        ' the fields the search above filters on.
                        lDefaultDuration.AgencyId = mAgencyId
                        lDefaultDuration.AppointmentTypeId = mSelectedAppointmentType.AppointmentTypeId

                        lDefaultDuration.ClinicId = lServiceSites(lCount).ServiceSiteId

                        For Each lDataRow2 In mDataTable.Rows
                            ' The trailing " - " keeps site "1" from matching the row "12 -
                            ' North".
                            If lDataRow2(ClinicColumnName).ToString().StartsWith(lServiceSites(lCount).ServiceSiteId & " - ", StringComparison.Ordinal) Then
                                If (lDataRow2(DefaultDurationColumnName) Is DBNull.Value) Then
                                    'default the duration to 20 in case they completely remove the duration in the grid
                                    lDefaultDuration.Duration = DefaultDurationVal
                                Else
                                    lDefaultDuration.Duration = CInt(lDataRow2(DefaultDurationColumnName))
                                End If
                            End If
                        Next
                        ' New entries join mDefaultDurations, so they are serialized together with
                        ' the loaded ones below.
                        mDefaultDurations.Add(lDefaultDuration)
                    End If
                Next
            End If

            ' The full collection is serialized, so durations for other appointment types of the
            ' agency are sent back as loaded.
            lTranslator.ToXML(mDefaultDurations, lXmlDefaultDurations)
            WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveDefaultDurations(lXmlDefaultDurations)

        Catch ex As Exception

            Throw ex

        Finally

            lTranslator = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Collects every broken rule rather than stopping at the first, then throws them together as a
    ''' FormVerificationException from the Finally block, which btnOK_Click catches and shows.
    ''' </summary>
    Private Sub Verify()

        Dim lAppointmentType As AppointmentType

        Try
            'reset broken rules array
            mBrokenRules.Clear()

            'clear any controls that were previously highlighted with a halo
            ClearHalo()

            ' A fresh resource manager is made here because Load sets the field to Nothing when it
            ' finishes.
            mResourceManager = New ResourceManager

            'Description
            If txtDescription.Text.Trim.Equals(String.Empty) Then
                'Description is required
                mBrokenRules.Add(Rule.LevelTypeEnum.Save, mResourceManager.GetString(10032D).Replace("{Control Label}", "Description"), String.Empty, "Description")
            End If

            'Short Description
            If txtShortDescription.Text.Trim.Equals(String.Empty) Then
                'Short Description is required
                ' Fix for Defect UAT00000339
                mBrokenRules.Add(Rule.LevelTypeEnum.Save, mResourceManager.GetString(10032D).Replace("{Control Label}", "ShortDescription"), String.Empty, "ShortDescription")
            End If

            'Reminder Interval
            If umeAppointmentReminderInterval.Text.Trim.Equals(String.Empty) Then
                'Appointment Reminder Interval is required
                mBrokenRules.Add(Rule.LevelTypeEnum.Save, mResourceManager.GetString(10032D).Replace("{Control Label}", "Appointment Reminder Interval"), String.Empty, "ReminderInterval")
            End If

            'check to see if there is a unique description (if it changed)
            If String.Compare(txtDescription.Text.Trim, mSelectedAppointmentType.Description.Trim, True) <> 0 Then
                ' Runs only when the trimmed description differs ignoring case, so renaming
                ' "Intake" to "intake" skips this loop.
                For Each lAppointmentType In mAppointmentTypes
                    ' The match ignores case and surrounding spaces: "follow up " clashes with an
                    ' existing "Follow Up".
                    If String.Compare(lAppointmentType.Description.Trim, txtDescription.Text.Trim, True) = 0 Then
                        'the description is not unique
                        mBrokenRules.Add(Rule.LevelTypeEnum.Save, mResourceManager.GetString(10221D), String.Empty, "Description")
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception

            ' An unexpected error is turned into a broken rule so it reaches the user through the
            ' same exception as the validation messages.
            mBrokenRules.Add(Rule.LevelTypeEnum.Save, ex.Message, String.Empty, String.Empty)

        Finally

            If mBrokenRules.Count > 0 Then
                ' Thrown from Finally, so a rule added in the Catch block above is also reported
                ' this way.
                Throw New FormVerificationException(mBrokenRules)
            End If

        End Try
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        'show a wait cursor
        Cursor = Cursors.WaitCursor

        Try

            'validate and save 
            Verify()
            ' Reached only when Verify threw nothing, so an invalid form never saves.
            SaveAppointmentType()
            DialogResult = DialogResult.OK

        Catch ex As Exception

            ' Only a saved type sets OK, which closes the dialog; btnOk has no DialogResult of its own (Mono closed the
            ' dialog as the button set its result, before this reset), so the broken rules can be corrected.
            DialogResult = DialogResult.None
            HandleException(ex, Me.Text)

        Finally

            'reset the cursor back to default
            Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub frmEditAppointmentType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Fix for UAT00000540
        Cursor = Cursors.WaitCursor

        ' The help file path is resolved relative to the application's base directory.
        HelpProvider1.HelpNamespace = (AppDomain.CurrentDomain().BaseDirectory) + (HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BpdsDb, HelpIntegration.MainExecutableModeEnum.Normal))

        Try

            mResourceManager = New ResourceManager
            Icon = mResourceManager.GetIcon(4054D)

            Text = Title

            'display the appointment type information
            txtDescription.Text = mSelectedAppointmentType.Description
            txtShortDescription.Text = mSelectedAppointmentType.ShortDescription
            umeAppointmentReminderInterval.Text = mSelectedAppointmentType.AppointmentReminderInterval.ToString

            ' System-defined types lock both description boxes and tick the system-defined box;
            ' this branch leaves the reminder interval box as it stands.
            If mSelectedAppointmentType.IsNoDelete Then
                txtDescription.Enabled = False
                txtShortDescription.Enabled = False
                chkSystemDefined.Checked = True
            Else
                txtDescription.Enabled = True
                txtShortDescription.Enabled = True
                umeAppointmentReminderInterval.Enabled = True
                chkSystemDefined.Checked = False
            End If

            ' Runs last so the grid is built only after the type's own fields have been shown.
            DisplayDefaultDurations()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' Released here because Verify makes its own instance.
            mResourceManager = Nothing

            'reset the cursor back to default
            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Attached to the duration cell's text box, not to the grid itself; setting Handled to True
    ''' drops the key, so only characters IsNumericCharacter accepts reach the cell.
    ''' </summary>
    Private Sub dgDefaultDuration_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim lCharCode As Integer

        Cursor = Cursors.WaitCursor

        Try

            lCharCode = Asc(e.KeyChar)

            'only allow numeric characters
            If IsNumericCharacter(lCharCode) Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            'reset the cursor back to default
            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the DataTable's ColumnChanged event and writes a clamped or
    ''' rounded duration back into the edited row. It detaches itself while writing so the write
    ''' does not re-enter it, and reattaches in Finally, which also runs on the Exit Sub paths.
    ''' </summary>
    Private Sub dgDefaultDuration_CurrentCellChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)

        Dim lCurrentCell As DataGridCell
        Dim lValue As Integer
        Dim lDuration As String

        Cursor = Cursors.WaitCursor

        lCurrentCell = dgDefaultDuration.CurrentCell

        ' A cleared cell arrives as DBNull and is treated as MinDuration, so it is written back as
        ' 5.
        If e.ProposedValue Is DBNull.Value Then
            lDuration = CStr(MinDuration)
        Else
            lDuration = CStr(e.ProposedValue)
        End If

        ' The conversion happens before the Try block, so a value CInt cannot parse is not caught
        ' here.
        lValue = CInt(lDuration)

        Try

            RemoveHandler mDataTable.ColumnChanged, AddressOf dgDefaultDuration_CurrentCellChanged

            ' Examples: 3 becomes 5, 150 becomes 120, 12 rounds to 10 and 13 to 15. Because the
            ' value is an integer divided by 5, the fraction is never exactly .5, so the rounding
            ' mode never matters.
            Select Case lValue
                'check for the lower bound
                Case Is < MinDuration
                    'set the value to the lower bound
                    dgDefaultDuration(lCurrentCell.RowNumber, 1) = MinDuration
                    Exit Sub
                Case Is > MaxDuration
                    'set the value to the upper bound
                    dgDefaultDuration(lCurrentCell.RowNumber, 1) = MaxDuration
                    Exit Sub
                Case Else
                    'round the number to the nearest multiple of the divisor
                    Dim lValue2 As Integer = CInt(Math.Round(lValue / Divisor))
                    ' Inside the range the value becomes the nearest multiple of Divisor: 63 / 5 =
                    ' 12.6, which rounds to 13 and gives 65.
                    lValue = lValue2 * Divisor
                    dgDefaultDuration(lCurrentCell.RowNumber, 1) = lValue
            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'reset the cursor back to default
            Cursor = Cursors.Default
            'Add handler to existing DataTable object
            AddHandler mDataTable.ColumnChanged, AddressOf dgDefaultDuration_CurrentCellChanged
        End Try

    End Sub

    ''' <summary>
    ''' Drops the form's references when it closes, so the public properties return Nothing
    ''' afterwards.
    ''' </summary>
    Private Sub frmEditAppointmentType_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        mAppointmentTypes = Nothing
        mSelectedAppointmentType = Nothing
        mDefaultDurations = Nothing
        mResourceManager = Nothing
        mBrokenRules = Nothing
        mSortDirection = Nothing
        mDataTable = Nothing

    End Sub

#End Region

End Class
