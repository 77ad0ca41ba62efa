' Shows MIMETO clinics in a grid where a user sets two check-out flags and a configuration group
' for each clinic, then writes only the changes back through DataSyncServicesMIMETOAgent. Load
' builds the grid columns, fills the clinic list together with its cache of clones, and fills the
' combo column's list with active download settings. OK and the configuration-groups button both
' call SaveData, which runs the comparison and the writes on a BackgroundProgressWorker and
' rebuilds the cache if anything was written. Changed flags go to MIMETO_ClinicsUpdateSingle.
' Changed groups go to MIMETO_ClinicDownloadSettingsUpdate and are grouped by old and new group
' for one preload-table update call.
Imports System.ComponentModel
Imports WIC.Common
Imports WIC.ServiceAgents
Imports Ralrivel.DataSynchronizationMIMETO

''' <summary>
''' Clinic rows are bound to mblMIMETOClinicItems, so grid edits change those objects directly.
''' mdicCache keeps clones of the last loaded or saved state, and a save writes only the rows that
''' differ from it.
''' </summary>
Public Class frmConfigureMIMETOClinics
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' One grid row. It holds the clinic key, read-only display names and the three editable values
    ''' that the save compares against the cached copy.
    ''' </summary>
    Private Class blMIMETO_Clinic
        Private mMIMETOClinicID As String
        Private mAgency As String
        Private mClinic As String
        Private mAllowForceCheckOut As Boolean
        Private mDefaultToLocked As Boolean
        Private mDownloadSettingsID As Integer

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy. Every field is a String, Boolean or Integer, so
        ''' later grid edits to the original do not reach the clone held in mdicCache.
        ''' </summary>
        Public Function Clone() As blMIMETO_Clinic
            Return Me.MemberwiseClone
        End Function

        ''' <summary>
        ''' Compares only the two check-out flags. ID, agency and clinic name are ignored. A
        ''' difference here is what sends the clinic to MIMETO_ClinicsUpdateSingle.
        ''' </summary>
        Public Function SameMIMETO_ClinicInfo(p As blMIMETO_Clinic) As Boolean
            With p
                If .AllowForceCheckOut <> Me.AllowForceCheckOut Then Return False
                If .DefaultToLocked <> Me.DefaultToLocked Then Return False
            End With

            Return True
        End Function

        ''' <summary>
        ''' Compares only the configuration group. A difference puts the clinic on the list that is
        ''' checked against the database's current group and may trigger preload-table updates.
        ''' </summary>
        Public Function SameMIMETO_DownloadSettingsInfo(p As blMIMETO_Clinic) As Boolean
            With p
                If .DownloadSettingsID <> Me.DownloadSettingsID Then Return False
            End With

            Return True
        End Function

        Public Property MIMETOClinicID() As String
            Get
                Return mMIMETOClinicID
            End Get
            Set(ByVal value As String)
                mMIMETOClinicID = value
            End Set
        End Property

        Public Property AgencyName() As String
            Get
                Return mAgency
            End Get
            Set(ByVal value As String)
                mAgency = value
            End Set
        End Property

        Public Property ServiceSiteName() As String
            Get
                Return mClinic
            End Get
            Set(ByVal value As String)
                mClinic = value
            End Set
        End Property

        Public Property AllowForceCheckOut() As Boolean
            Get
                Return mAllowForceCheckOut
            End Get
            Set(ByVal value As Boolean)
                mAllowForceCheckOut = value
            End Set
        End Property

        Public Property DefaultToLocked() As Boolean
            Get
                Return mDefaultToLocked
            End Get
            Set(ByVal value As Boolean)
                mDefaultToLocked = value
            End Set
        End Property

        Public Property DownloadSettingsID() As Integer
            Get
                Return mDownloadSettingsID
            End Get
            Set(ByVal value As Integer)
                mDownloadSettingsID = value
            End Set
        End Property


    End Class

    'Used for ComboBox Dropdown items for filtering
    Private Class blMIMETO_DownloadSettingsDropdownItem
        Private mDownloadSettingsID As Integer
        Private mDescription As String
        ''' <summary>
        ''' Form_Load calls this with Nothing, Nothing only to name a property for column binding,
        ''' which gives an ID of 0 and no description.
        ''' </summary>
        Public Sub New(nDownloadSettingsID As Integer, sDescription As String)
            mDownloadSettingsID = nDownloadSettingsID
            mDescription = sDescription
        End Sub

        Public Property DownloadSettingsID() As Integer
            Get
                Return mDownloadSettingsID
            End Get
            Set(ByVal value As Integer)
                mDownloadSettingsID = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return mDescription
            End Get
            Set(ByVal value As String)
                mDescription = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Named after this class's full type name, with all levels enabled.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.FullName, SourceLevels.All)
    Private mblMIMETOClinicItems As New BindingList(Of blMIMETO_Clinic)
    Private mbsMIMETOClinicItemsLastLoadDate As Date = Nothing
    Private mbsMIMETOClinicItems As New BindingSource

    Private mblMIMETO_DownloadSettingsDropdownItems As New BindingList(Of blMIMETO_DownloadSettingsDropdownItem)
    ''' <summary>
    ''' Set when the dropdown list finishes loading. btnViewAll_Click compares it with the child
    ''' dialog's last-modified date to decide whether to reload.
    ''' </summary>
    Private mblMIMETO_DownloadSettingsDropdownItemsLastLoadDate As Date = Nothing
    Private mbsMIMETO_DownloadSettingsDropdownItems As New BindingSource

    ''' <summary>
    ''' Keyed by MIMETOClinicID as loaded, which is uppercased. Every item in mblMIMETOClinicItems must
    ''' have an entry, because the save indexes this dictionary directly and a missing key throws.
    ''' </summary>
    Private mdicCache As New Dictionary(Of String, blMIMETO_Clinic)
    ''' <summary>
    ''' Written by the background save and read by SaveData after RunWorker returns. It turns True
    ''' as soon as any single write call is made.
    ''' </summary>
    Private mDataWasSaved As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTS.TraceInformation("{0} New()", Now)
        ' Uses the shared icon, and the child dialogs opened from this form are given clones of
        ' it.
        Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.SOVInCircleIcon, ResourceManager.IconDimension.ToolStripIcon)

    End Sub

    ''' <summary>
    ''' Builds the grid columns first, then loads the clinics and the dropdown items, and sizes the
    ''' columns last so the widths fit the loaded data.
    ''' </summary>
    Private Sub frmClinicDownloadOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With Me.HelpProvider1
                .HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                   HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicMgmtConsole, HelpIntegration.MainExecutableModeEnum.None)
                .SetHelpNavigator(Me, HelpNavigator.TopicId)

                'Need a call to set the topicId on next line (w/i quotes below)
                ' the file "Wic.HelpIntegration.xls" shows the TopicId's 
                .SetHelpKeyword(Me, "901400")
            End With

            ' Removes any columns defined at design time, so only the six columns added below
            ' exist.
            Me.dgvMIMETOClinics.Columns.Clear()
            ' Without this, the binding would add an extra column for every public property of
            ' blMIMETO_Clinic.
            Me.dgvMIMETOClinics.AutoGenerateColumns = False
            Me.dgvMIMETOClinics.AllowUserToAddRows = False
            Me.dgvMIMETOClinics.AllowUserToDeleteRows = False
            Me.dgvMIMETOClinics.AllowUserToResizeRows = False
            Me.dgvMIMETOClinics.MultiSelect = False
            ' A cell enters edit mode as soon as it gets focus, so the check boxes and the combo
            ' box respond to the first click.
            Me.dgvMIMETOClinics.EditMode = DataGridViewEditMode.EditOnEnter

            'This is used for the column setup only, and never passed into the code.
            Dim oDtl As New blMIMETO_Clinic
            Dim oDropdownItem As New blMIMETO_DownloadSettingsDropdownItem(Nothing, Nothing)

            Me.mbsMIMETOClinicItems = New BindingSource(Me.mblMIMETOClinicItems, Nothing)
            Me.dgvMIMETOClinics.DataSource = Me.mbsMIMETOClinicItems

            ' Hidden and read-only. It keeps the clinic key bound to each row without showing it.
            Dim tbcOCID As New DataGridViewTextBoxColumn
            With tbcOCID
                .Name = "MIMETOClinicID"
                ' Binding names come from lambdas over oDtl instead of string literals.
                .DataPropertyName = Utilities.GetPropertyName(Function() oDtl.MIMETOClinicID)
                .ReadOnly = True
                .Visible = False
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With

            Dim tbcAgency As New DataGridViewTextBoxColumn
            With tbcAgency
                .Name = "Agency"
                .DataPropertyName = Utilities.GetPropertyName(Function() oDtl.AgencyName)
                .ReadOnly = True
                .MinimumWidth = 150
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With

            Dim tbcClinic As New DataGridViewTextBoxColumn
            With tbcClinic
                .Name = "Clinic"
                .DataPropertyName = Utilities.GetPropertyName(Function() oDtl.ServiceSiteName)
                .ReadOnly = True
                .MinimumWidth = 150
                .DefaultCellStyle.BackColor = Color.Gainsboro
            End With

            ' The two check-box columns are editable and write straight into AllowForceCheckOut
            ' and DefaultToLocked on the bound object.
            Dim cbcAllowFCO As New DataGridViewCheckBoxColumn
            With cbcAllowFCO
                .Name = "Allow" & vbCrLf & "Force Check Out"
                .DataPropertyName = Utilities.GetPropertyName(Function() oDtl.AllowForceCheckOut)
                .MinimumWidth = 100
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            Dim cbcLockOptionOI As New DataGridViewCheckBoxColumn
            With cbcLockOptionOI
                .Name = "Lock on" & vbCrLf & "Check Out"
                .DataPropertyName = Utilities.GetPropertyName(Function() oDtl.DefaultToLocked)
                .MinimumWidth = 100
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' The cell value is the clinic's DownloadSettingsID. The combo matches it to the item
            ' with the same DownloadSettingsID and shows that item's Description. Both lambdas
            ' yield the same property name.
            Dim cbcDownloadOption As New DataGridViewComboBoxColumn
            With cbcDownloadOption
                .Name = "Configuration Group"
                .DataPropertyName = Utilities.GetPropertyName(Function() oDropdownItem.DownloadSettingsID)
                .DisplayMember = "Description"
                .ValueMember = Utilities.GetPropertyName(Function() oDtl.DownloadSettingsID)
                .MinimumWidth = 150

                ' The column keeps this BindingSource. LoadMIMETO_DownloadSettingsDropdownItems
                ' clears and refills the same list, so a reload shows up without rebinding the
                ' column.
                Me.mbsMIMETO_DownloadSettingsDropdownItems = New BindingSource(Me.mblMIMETO_DownloadSettingsDropdownItems, Nothing)
                .DataSource = mbsMIMETO_DownloadSettingsDropdownItems
            End With

            Me.dgvMIMETOClinics.Columns.Add(tbcOCID)
            Me.dgvMIMETOClinics.Columns.Add(tbcAgency)
            Me.dgvMIMETOClinics.Columns.Add(tbcClinic)
            Me.dgvMIMETOClinics.Columns.Add(cbcAllowFCO)
            Me.dgvMIMETOClinics.Columns.Add(cbcLockOptionOI)
            Me.dgvMIMETOClinics.Columns.Add(cbcDownloadOption)

            ' Clinics load before the dropdown items. Both loaders rethrow, so a failure lands in
            ' the Catch below and is traced and reported.
            LoadMIMETO_ClinicsList()
            LoadMIMETO_DownloadSettingsDropdownItems()

            Me.dgvMIMETOClinics.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its own error dialog, so errors are only
    ''' traced at Verbose. One example is a clinic whose group is missing from the active dropdown
    ''' items.
    ''' </summary>
    Private Sub dgvClinicDownloadOptions_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMIMETOClinics.DataError
        mTS.TraceEvent(TraceEventType.Verbose, 0, e.Exception.Message)
    End Sub

    Private Sub btnViewAll_Click(sender As System.Object, e As System.EventArgs) Handles btnConfigurationGroups.Click
        Try
            ' Pending grid changes are written and the cache is rebuilt before the dialog opens.
            ' If the save throws, the dialog is not shown.
            SaveData()

            Using fConfigureMIMETOConfigGroups As New frmSetConfigurationGroups
                fConfigureMIMETOConfigGroups.Icon = Me.Icon.Clone
                fConfigureMIMETOConfigGroups.ShowDialog()

                ' The dropdown list is reloaded only when the dialog reports a change later than
                ' the last dropdown load. Otherwise the combo column keeps its current items.
                If fConfigureMIMETOConfigGroups.ClinicDownloadSettingsDataLastModifiedDate > Me.mblMIMETO_DownloadSettingsDropdownItemsLastLoadDate Then
                    Me.LoadMIMETO_DownloadSettingsDropdownItems()
                    Me.dgvMIMETOClinics.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
                End If
            End Using

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ' If the save throws, the handler reports it and the form stays open with the edits
            ' intact, because Close is skipped.
            SaveData()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving. Edits exist only in the bound objects of this form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the clinic list and its cache together, so every item has a cache entry under the
    ''' same uppercased key. Any failure is traced and rethrown to Form_Load.
    ''' </summary>
    Private Sub LoadMIMETO_ClinicsList()
        Try
            'Get the list from the db
            'create an entries
            'add to the blClinicDownloadOptions

            Me.mblMIMETOClinicItems.Clear()
            Me.mdicCache.Clear()

            Dim oAgent As New DataSyncServicesMIMETOAgent(True)
            Dim oDtl As blMIMETO_Clinic
            Dim oDtlCache As blMIMETO_Clinic

            ' Each row yields one grid item and one clone. The ID and both names are uppercased,
            ' so later key lookups and comparisons use uppercase.
            For Each row As DataRow In oAgent.MIMETO_ClinicsAndDownloadSettingsGetAllUserView.Rows
                oDtl = New blMIMETO_Clinic
                oDtl.MIMETOClinicID = FixNullString(row("MimetoClinicId").ToString).ToUpper
                oDtl.AgencyName = FixNullString(row("AgencyName")).ToString.ToUpper
                oDtl.ServiceSiteName = FixNullString(row("SERVICESITENAME")).ToString.ToUpper
                ' Any nonzero value counts as set. For example, 1 or -1 becomes True and 0 becomes
                ' False.
                oDtl.AllowForceCheckOut = IIf(row("AllowForceCheckOut") = 0, False, True)
                oDtl.DefaultToLocked = IIf(row("DefaultToLocked") = 0, False, True)
                oDtl.DownloadSettingsID = FixNullInt(row("DownloadSettingsID")).ToString.ToUpper
                Me.mblMIMETOClinicItems.Add(oDtl)

                oDtlCache = oDtl.Clone
                ' A duplicate MimetoClinicId throws here and aborts the whole load.
                Me.mdicCache.Add(oDtlCache.MIMETOClinicID, oDtlCache)

            Next

            Me.mbsMIMETOClinicItemsLastLoadDate = Date.Now

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears and refills the list that the combo column's BindingSource wraps, and keeps only
    ''' settings whose ActiveBOOL is True. A clinic assigned an inactive group then has no matching
    ''' combo item.
    ''' </summary>
    Private Sub LoadMIMETO_DownloadSettingsDropdownItems()
        Try

            Me.mblMIMETO_DownloadSettingsDropdownItems.Clear()

            Dim oAgent As New DataSyncServicesMIMETOAgent(True)
            Dim oCol As ArrayList = oAgent.MIMETO_DownloadSettingsGetAll
            Dim oDtl As MIMETO_DownloadSettings

            ' DirectCast throws if the agent returns anything other than MIMETO_DownloadSettings,
            ' and the error is traced and rethrown.
            For Each item As Object In oCol
                oDtl = DirectCast(item, MIMETO_DownloadSettings)
                If oDtl.ActiveBOOL Then
                    Me.mblMIMETO_DownloadSettingsDropdownItems.Add(New blMIMETO_DownloadSettingsDropdownItem(oDtl.DownloadSettingsID, oDtl.Description))
                End If
            Next

            Me.mblMIMETO_DownloadSettingsDropdownItemsLastLoadDate = Date.Now

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The save logic runs as the worker's ProcessData handler while a progress dialog is shown.
    ''' Afterwards the cache is replaced by clones of the current items, so the next save compares
    ''' against what was just written.
    ''' </summary>
    Private Sub SaveData()
        Dim myMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        mTS.TraceInformation(myMethodName & " Begin")

        Dim oForm As New BackgroundProgressWorker(Me.Icon.Clone, Me.Text, BackgroundProgressDialog.DialogOptions.ShowProgressBar)
        AddHandler oForm.ProcessData, AddressOf Me.SaveDataWhileShowingProgressBar
        oForm.RunWorker()

        ' If nothing was written, the cache is left unchanged and no message is shown.
        If Me.mDataWasSaved = True Then
            MsgBox(MIMETOProgressBarMessages.ProgressBarSavingChangesDone, MsgBoxStyle.OkOnly, Me.Text)

            'Recreate the cache.... doesnthave to be done within the progress bar,
            ' so change this here.
            Me.mdicCache.Clear()

            For Each oDtl As blMIMETO_Clinic In Me.mblMIMETOClinicItems
                Dim oCloneDtl As blMIMETO_Clinic = oDtl.Clone
                Me.mdicCache.Add(oCloneDtl.MIMETOClinicID, oCloneDtl)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Makes two passes over the items against mdicCache. One collects clinics whose flags changed
    ''' and the other collects clinics whose group changed, and a clinic can appear in both. Flag
    ''' updates are written first, then group updates, then one combined preload update. An
    ''' exception is traced and rethrown, so writes already made stay in place and the remaining
    ''' ones are skipped.
    ''' </summary>
    Private Sub SaveDataWhileShowingProgressBar(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim myMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        Try
            mTS.TraceInformation(myMethodName & " Begin")
            Me.mDataWasSaved = False

            Dim oForm As BackgroundProgressWorker = sender
            oForm.SetLabel(MIMETOProgressBarMessages.ProgressBarSavingMessage)

            Dim oAgent As New DataSyncServicesMIMETOAgent(True)

            'Calculate 2 items here for processing. 
            Dim lstOCMoreInfoChanged As New List(Of blMIMETO_Clinic)
            Dim lstCCMoreInfoChanged As New List(Of blMIMETO_Clinic)

            ' Fetched once before any writes. It supplies the database's current group for each
            ' clinic, used below.
            Dim dtMIMETO_ClinicDownloadSettings As DataTable = oAgent.MIMETO_ClinicDownloadSettingsGetAll()
            Dim lstMIMETO_ClinicDownloadSettingss As New List(Of MIMETO_ClinicDownloadSettings)
            Dim dicPreloadTableDataUpdatesNeeded As New Dictionary(Of String, PreloadTableDataUpdatesNeeded)

            For Each oDtl As blMIMETO_Clinic In Me.mblMIMETOClinicItems
                ' Indexing mdicCache throws if an item has no cache entry, which the load and the
                ' cache rebuild prevent by keeping the two in step.
                If oDtl.SameMIMETO_ClinicInfo(Me.mdicCache(oDtl.MIMETOClinicID)) = False Then
                    lstOCMoreInfoChanged.Add(oDtl)
                    mTS.TraceInformation("MIMETO Clinic Info Not Same. ID:{0}", oDtl.MIMETOClinicID)
                End If

                If oDtl.SameMIMETO_DownloadSettingsInfo(Me.mdicCache(oDtl.MIMETOClinicID)) = False Then
                    lstCCMoreInfoChanged.Add(oDtl)
                    mTS.TraceInformation("MIMETO Clinic Download Settings Info Not Same. ID:{0}", oDtl.MIMETOClinicID)
                End If
            Next

            For Each oDtl As blMIMETO_Clinic In lstOCMoreInfoChanged
                ' Reloads the full clinic record and copies in only the two flags, so every other
                ' field is written back with its value from the database.
                Dim oMIMETO_ClinicDtl As MIMETO_Clinic = oAgent.MIMETO_ClinicsLoadByID(oDtl.MIMETOClinicID)

                ' A blank ID from the load is treated as not found. The exception ends the whole
                ' save, including the group updates that follow.
                If oMIMETO_ClinicDtl.MimetoClinicId > "" Then 'This should always be true if loaded data
                    oMIMETO_ClinicDtl.AllowForceCheckOut = oDtl.AllowForceCheckOut
                    oMIMETO_ClinicDtl.DefaultToLocked = oDtl.DefaultToLocked

                    mTS.TraceInformation("oAgent.MIMETO_ClinicsUpdateSingle oDtl.MimetoClinicId:{0}", oMIMETO_ClinicDtl.MimetoClinicId)

                    'Since this is called anyway, set regardless of what this returns
                    oAgent.MIMETO_ClinicsUpdateSingle(oMIMETO_ClinicDtl)
                    Me.mDataWasSaved = True
                Else
                    Throw New Exception("Did Not Load: " & oDtl.MIMETOClinicID)
                End If
            Next

            For Each oDtl As blMIMETO_Clinic In lstCCMoreInfoChanged
                Dim dr As DataRow = Nothing

                ' Linear search with a case-insensitive match on MimetoClinicID, stopping at the
                ' first matching row.
                For Each item In dtMIMETO_ClinicDownloadSettings.Rows
                    If CType(item, DataRow)("MimetoClinicID").ToString.ToUpper = oDtl.MIMETOClinicID.ToString.ToUpper Then
                        dr = CType(item, DataRow)
                        Exit For
                    End If
                Next

                If dr IsNot Nothing Then
                    Dim OCDS As Integer = FixNullInt(dr("DownloadSettingsID"))
                    ' Compares with the database value, not the cached one. If the database
                    ' already holds the new group, nothing is queued for that clinic.
                    If OCDS <> oDtl.DownloadSettingsID Then
                        Dim oCDSDtl As New MIMETO_ClinicDownloadSettings
                        oCDSDtl.MimetoClinicID = dr("MimetoClinicID").ToString.ToUpper
                        oCDSDtl.DownloadSettingsID = oDtl.DownloadSettingsID
                        lstMIMETO_ClinicDownloadSettingss.Add(oCDSDtl)

                        ' Groups clinics by their old and new group. For example, clinics A and B
                        ' moving from 3 to 5 share key "3_5" and one
                        ' PreloadTableDataUpdatesNeeded, while clinic C moving from 3 to 7 gets
                        ' its own "3_7" entry.
                        Dim sKey As String = OCDS.ToString & "_" & oCDSDtl.DownloadSettingsID.ToString
                        Dim oPreloadDtl As PreloadTableDataUpdatesNeeded
                        If dicPreloadTableDataUpdatesNeeded.ContainsKey(sKey) = True Then
                            mTS.TraceInformation("Found dicPreloadTableDataUpdatesNeeded.Key:{0}", sKey)
                            oPreloadDtl = dicPreloadTableDataUpdatesNeeded(sKey)
                        Else
                            mTS.TraceInformation("Adding dicPreloadTableDataUpdatesNeeded.Key:{0}", sKey)

                            oPreloadDtl = New PreloadTableDataUpdatesNeeded
                            oPreloadDtl.DownloadSettingsIDOriginalValue = OCDS
                            oPreloadDtl.DownloadSettingsIDNewValue = oCDSDtl.DownloadSettingsID
                            dicPreloadTableDataUpdatesNeeded.Add(sKey, oPreloadDtl)
                        End If

                        mTS.TraceInformation("Adding dicPreloadTableDataUpdatesNeeded.ClinicID:{0}", oCDSDtl.MimetoClinicID)
                        oPreloadDtl.AddClinicID(oCDSDtl.MimetoClinicID)
                    End If
                Else
                    ' A clinic with no download-settings row is only logged and skipped, and the
                    ' save continues.
                    mTS.TraceEvent(TraceEventType.Warning, 0, "WARNING: OrigDownloadSettings Not Found In DB, Can't Process Save!")
                End If
            Next

            ' Group assignments are written before any preload processing, one update call per
            ' changed clinic.
            For Each oDtl As MIMETO_ClinicDownloadSettings In lstMIMETO_ClinicDownloadSettingss
                oAgent.MIMETO_ClinicDownloadSettingsUpdate(oDtl)
                Me.mDataWasSaved = True
            Next

            mTS.TraceInformation("dicPreloadTableDataUpdatesNeeded.Count:{0}", dicPreloadTableDataUpdatesNeeded.Count)
            Dim oCombinedPreloadDtl As New PreloadTableDataUpdatesNeeded

            ' Download settings are fetched only when at least one group actually changed. Each
            ' old/new pair computes its change list from them.
            If dicPreloadTableDataUpdatesNeeded.Count > 0 Then
                Dim oCol As MIMETO_DownloadSettingss = oAgent.MIMETO_DownloadSettingsGetAll

                For Each oPreloadDtl As PreloadTableDataUpdatesNeeded In dicPreloadTableDataUpdatesNeeded.Values
                    mTS.TraceInformation("Processing oPreloadDtl.OrigDownloadSettingsID/NewID:{0}/{1}", oPreloadDtl.DownloadSettingsIDOriginalValue, oPreloadDtl.DownloadSettingsIDNewValue)

                    oPreloadDtl.CalculatePreloadTableDataChangeList(oCol)

                    mTS.TraceInformation("oPreloadDtl.ChangeListHasTrueValues:{0}", oPreloadDtl.ChangeListHasTrueValues)

                    If oPreloadDtl.ChangeListHasTrueValues Then
                        mTS.TraceInformation("Calling oAgent.ProcessMIMETOPreloadTableDataUpdates()")
                        ' Only pairs whose change list has a true value are folded into
                        ' oCombinedPreloadDtl by Compare1.
                        oCombinedPreloadDtl.Compare1(oPreloadDtl)
                    End If
                Next

                ' The preload procedure is called at most once per save, with the combined change
                ' list.
                If oCombinedPreloadDtl.ChangeListHasTrueValues Then
                    oAgent.ProcessMIMETOPreloadTableDataUpdates(oCombinedPreloadDtl.GetChangeListForSP)
                    Me.mDataWasSaved = True
                End If
            End If

        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
            Throw ex
        End Try
    End Sub

End Class
