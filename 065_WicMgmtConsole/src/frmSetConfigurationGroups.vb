' Lists the stored configuration groups (download settings records) in a read-only grid and lets
' the user view, edit, add or delete them through a modal edit form and a data synchronization
' service agent. Rows are held as blItem objects in a BindingList, wrapped by a BindingSource that
' the grid is bound to. The Load handler builds the columns before calling LoadData. The add, edit
' and delete handlers then change the list in place without reloading it. Each successful change
' stamps a timestamp that the form exposes, so a caller can tell whether anything changed while
' the form was open.
Imports WIC.Common.Utilities
Imports System.Linq.Expressions
Imports Ralrivel.DataSynchronizationMIMETO


Public Class frmSetConfigurationGroups
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    '/// Trace Source for the class 
    Private Shared mTS As New TraceSource(Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, _
        SourceLevels.All)
    ''' <summary>
    ''' Backing list of grid rows. Rows are added and removed here, while the current row is always
    ''' read through mbsItems.
    ''' </summary>
    Private mblItems As New ComponentModel.BindingList(Of blItem)
    ''' <summary>
    ''' Replaced in the Load handler by a BindingSource over mblItems. That new instance is the one
    ''' the grid is bound to.
    ''' </summary>
    Private mbsItems As New BindingSource
    ''' <summary>
    ''' Column index given to the grid's current cell after a delete. Load sets it to the index of
    ''' the Name column.
    ''' </summary>
    Private mSelectCellColAfterDelete As Integer = 0
    ''' <summary>
    ''' Stays DateTime.MinValue unless an edit, delete or add succeeds during this session. Each
    ''' success sets it to DateTime.Now.
    ''' </summary>
    Private mClinicDownloadSettingsDataLastModifiedDate As DateTime = DateTime.MinValue

    ''' <summary>
    ''' A value of DateTime.MinValue means no configuration group was changed while this form was
    ''' open.
    ''' </summary>
    Public ReadOnly Property ClinicDownloadSettingsDataLastModifiedDate() As DateTime
        Get
            Return mClinicDownloadSettingsDataLastModifiedDate
        End Get
    End Property

    '/// Constructor
    Public Sub New()
        '/// Calls the parent's constructor
        MyBase.New()

        '/// Required for Windows Form Designer support
        InitializeComponent()

        mTS.TraceInformation("{0} New()", Now)

    End Sub


    ''' <summary>
    ''' Row model for the grid. Its values come from a MIMETO_DownloadSettings object through
    ''' SetByBO.
    ''' </summary>
    Private Class blItem
        Private mDownloadSettingsID As Integer = 0
        Private mName As String = ""
        Private mActive As Boolean = False

        ''' <summary>
        ''' Overwrites all three values from the business object. It is used to fill new rows and
        ''' also to refresh an existing row in place after an edit.
        ''' </summary>
        Public Sub SetByBO(ByVal oBO As Ralrivel.DataSynchronizationMIMETO.MIMETO_DownloadSettings)
            mDownloadSettingsID = oBO.DownloadSettingsID
            mName = oBO.Description
            mActive = oBO.ActiveBOOL
        End Sub

        Public Property DownloadSettingsID() As Integer
            Get
                Return mDownloadSettingsID
            End Get
            Set(ByVal Value As Integer)
                mDownloadSettingsID = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property Active() As Boolean
            Get
                Return mActive
            End Get
            Set(ByVal Value As Boolean)
                mActive = Value
            End Set
        End Property

        ''' <summary>
        ''' Text shown in the Active column instead of the Boolean, so True displays as "Yes" and
        ''' False as "No".
        ''' </summary>
        Public ReadOnly Property ActiveYesNo() As String
            Get
                Return IIf(mActive = True, "Yes", "No")
            End Get
        End Property
    End Class


    '/// Form Level Events 
    '/// 
    '/// EVENTS: 
    '/// Load 
    '/// Sets up the grid and loads the configuration groups 
    Private Sub frmClinicDownloadSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(Wic.Common.HelpIntegration.MainExecutableEnum.WicMgmtConsole, _
                Wic.Common.HelpIntegration.MainExecutableModeEnum.Management)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "901500")

            ' Existing columns are cleared and auto-generation is turned off, so the grid shows
            ' only the three columns defined below.
            dgvConfigurationGroups.Columns.Clear()
            dgvConfigurationGroups.AutoGenerateColumns = False
            dgvConfigurationGroups.AllowUserToAddRows = False
            dgvConfigurationGroups.AllowUserToDeleteRows = False
            dgvConfigurationGroups.AllowUserToResizeRows = False
            dgvConfigurationGroups.MultiSelect = False

            ' Instance used only inside the lambdas below. Each lambda is passed to
            ' GetPropertyName, and the result becomes the column's DataPropertyName.
            Dim oItem As New blItem

            mbsItems = New BindingSource(mblItems, Nothing)
            dgvConfigurationGroups.DataSource = mbsItems

            Dim colDownloadSettingsID As New DataGridViewTextBoxColumn
            colDownloadSettingsID.Name = "Download Settings ID"
            colDownloadSettingsID.DataPropertyName = _
                GetPropertyName(Function() oItem.DownloadSettingsID)
            colDownloadSettingsID.ReadOnly = True
            ' The ID column stays bound but hidden. Its value is still carried by the underlying
            ' blItem.
            colDownloadSettingsID.Visible = False
            colDownloadSettingsID.DefaultCellStyle.BackColor = Color.Gainsboro

            Dim colName As New DataGridViewTextBoxColumn
            colName.Name = "Name"
            colName.DataPropertyName = _
                GetPropertyName(Function() oItem.Name)
            colName.ReadOnly = True
            colName.MinimumWidth = 150
            colName.DefaultCellStyle.BackColor = Color.Gainsboro

            Dim colActive As New DataGridViewTextBoxColumn
            colActive.Name = "Active"
            colActive.DataPropertyName = _
                GetPropertyName(Function() oItem.ActiveYesNo)
            colActive.ReadOnly = True
            colActive.MinimumWidth = 75
            colActive.DefaultCellStyle.BackColor = Color.Gainsboro
            colActive.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            colActive.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Sorting is turned off for the Active column only. The other columns keep their
            ' default sort mode.
            colActive.SortMode = DataGridViewColumnSortMode.NotSortable

            dgvConfigurationGroups.Columns.Add(colDownloadSettingsID)
            dgvConfigurationGroups.Columns.Add(colName)

            ' Computed between the column adds. With two columns added, Count is 2, so the stored
            ' index is 1, which is the Name column.
            mSelectCellColAfterDelete = dgvConfigurationGroups.Columns.Count - 1

            dgvConfigurationGroups.Columns.Add(colActive)

            ' Runs only after the columns exist, so the rows bind to the configured columns.
            LoadData()

        Catch ex As Exception
            ' Any failure while setting up the grid or loading data is reported with the form's
            ' caption as the title.
            HandleException(ex, Me.Text)
        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnViewSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click

        Try
            ' GetSelectedID returns 0 when no row is current, so the dialog then opens with ID 0.
            Dim oForm As New frmEditConfigurationGroup(Wic.Windows.Common.FormModeTypeEnum.ViewOnly, _
                GetSelectedID)
            oForm.Icon = Icon.Clone
            oForm.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnEditSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Try
            Dim oForm As New frmEditConfigurationGroup(Wic.Windows.Common.FormModeTypeEnum.Edit, _
                GetSelectedID)
            oForm.Icon = Icon.Clone
            oForm.ShowDialog()
            ' Only an OK result triggers the refresh. The edited record is reloaded from the
            ' service and copied into the current blItem, so the list is not rebuilt.
            If oForm.DialogResult = Windows.Forms.DialogResult.OK Then
                mClinicDownloadSettingsDataLastModifiedDate = DateTime.Now

                Dim oSL As blItem
                Dim oDS As Wic.ServiceAgents.DataSyncServicesMIMETOAgent

                ' Because the edit dialog is modal, the current item is still the row that was
                ' edited.
                oSL = mbsItems.Current
                oDS = New Wic.ServiceAgents.DataSyncServicesMIMETOAgent(True)
                Dim oBDS As Ralrivel.DataSynchronizationMIMETO.MIMETO_DownloadSettings
                oBDS = oDS.MIMETO_DownloadSettingsLoadByID(oSL.DownloadSettingsID)
                oSL.SetByBO(oBDS)

                ' blItem raises no change notifications, so the binding list is never told of the
                ' new values. The form is repainted to show them.
                Me.Refresh()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try


    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Try
            ' An ID of 0 means there is no current row, and nothing happens.
            If GetSelectedID() > 0 Then

                Dim oDSA As New Wic.ServiceAgents.DataSyncServicesMIMETOAgent(True)
                Dim oBDS As Ralrivel.DataSynchronizationMIMETO.MIMETO_DownloadSettings
                ' The record is reloaded from the service before deleting. A returned ID of 0 or
                ' less is treated as a record that could not be loaded.
                oBDS = oDSA.MIMETO_DownloadSettingsLoadByID(GetSelectedID())


                If oBDS.DownloadSettingsID > 0 Then

                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox("Are you sure you want to delete the selected Configuration Group?", _
                        MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question, _
                        Me.Text) = MsgBoxResult.Yes Then

                        Dim oCDS As New Ralrivel.DataSynchronizationMIMETO.MIMETO_ClinicDownloadSettings

                        ' This check runs only after the user confirms. A new
                        ' MIMETO_ClinicDownloadSettings is created here only to read the default ID.
                        If Me.GetSelectedID() = oCDS.DefaultDownloadSettingsIDForNewRecord Then
                            'If we try to delete the Default ID For New Record, then we cannot proceed; return as soon as this condition is encountered
                            MsgBox("This Configuration Group is used by the system as the default record and cannot be deleted.", _
                                    MsgBoxStyle.Exclamation, _
                                    "Delete Configuration Group")
                            Exit Sub
                        End If

                        ' The service decides whether the record is still in use. Only if it
                        ' returns True is the record deleted and the row removed.
                        If oDSA.MIMETO_DownloadSettingsCheckIDCanBeDeleted(oBDS.DownloadSettingsID) Then
                            oDSA.MIMETO_DownloadSettingsDelete(oBDS)
                            mClinicDownloadSettingsDataLastModifiedDate = DateTime.Now
                            ' The row index is captured before removal, because removing the
                            ' current item changes which row is current.
                            Dim row As Integer = dgvConfigurationGroups.CurrentRow.Index
                            mblItems.Remove(mbsItems.Current)
                            ' After deleting row r, the code selects row r-1 at the Name column.
                            ' For example, deleting row 3 selects row 2. When row 0 is deleted,
                            ' nothing is selected explicitly, and the binding source's own
                            ' positioning applies.
                            If row > 0 Then
                                If dgvConfigurationGroups.Rows.Count > 0 Then
                                    dgvConfigurationGroups.CurrentCell = dgvConfigurationGroups.Rows(row - 1).Cells(mSelectCellColAfterDelete)
                                    dgvConfigurationGroups.Rows(row - 1).Selected = True
                                End If
                            End If

                            Me.Refresh()
                        Else
                            MsgBox("The Configuration Group is in use and cannot be deleted.", _
                                    MsgBoxStyle.Exclamation, _
                                    "Delete Configuration Group")
                        End If


                    End If
                Else
                    ' Reached when the reloaded record has an ID of 0 or less.
                    MsgBox("Cannot load referenced Configuration Group, cannot delete", vbCritical)
                End If


            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            'Create a new Form
            Dim oForm As New frmEditConfigurationGroup(Wic.Windows.Common.FormModeTypeEnum.Add, -1)
            oForm.Icon = Icon.Clone
            oForm.ShowDialog()

            If oForm.DialogResult = Windows.Forms.DialogResult.OK Then

                mClinicDownloadSettingsDataLastModifiedDate = DateTime.Now

                'LOAD NEW ITEM TO ADD TO LIST  
                If oForm.GetLastID > 0 Then
                    Dim oDS As New Wic.ServiceAgents.DataSyncServicesMIMETOAgent(True)
                    Dim oBDS As Ralrivel.DataSynchronizationMIMETO.MIMETO_DownloadSettings
                    oBDS = oDS.MIMETO_DownloadSettingsLoadByID(oForm.GetLastID)

                    Dim oSL As New blItem
                    oSL.SetByBO(oBDS)
                    mblItems.Add(oSL)

                    ' Makes the newly added row the current one, which is the last row in the
                    ' list.
                    mbsItems.MoveLast()

                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the list and rebuilds it with one blItem per record returned by
    ''' MIMETO_DownloadSettingsGetAll. Errors are reported, and the list is left holding whatever
    ''' was added before the failure.
    ''' </summary>
    Private Sub LoadData()

        Try
            mblItems.Clear()

            Dim oSL As blItem
            Dim oDS As Wic.ServiceAgents.DataSyncServicesMIMETOAgent
            Dim oBDA As Ralrivel.DataSynchronizationMIMETO.MIMETO_DownloadSettings
            oDS = New Wic.ServiceAgents.DataSyncServicesMIMETOAgent(True)
            For Each oBDA In oDS.MIMETO_DownloadSettingsGetAll()
                oSL = New blItem
                oSL.SetByBO(oBDA)
                mblItems.Add(oSL)
            Next

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the ID from the BindingSource's current item. When the list is empty, Current is
    ''' Nothing, the property access throws, the exception is swallowed, and 0 is returned.
    ''' </summary>
    Private Function GetSelectedID() As Integer
        Dim intReturn As Integer = 0

        Try
            Dim oSL As blItem = mbsItems.Current
            intReturn = oSL.DownloadSettingsID
        Catch ex As Exception

        End Try
        Return intReturn

    End Function

End Class
