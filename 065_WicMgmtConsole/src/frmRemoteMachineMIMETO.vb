Imports System.ComponentModel
Imports Wic.Windows.Common
Imports Wic.Common.ModuleErrorHandler
Imports Ralrivel.DataSynchronizationMIMETO
Imports Wic.Security
Imports Wic.Common
Imports Wic.ServiceAgents
Imports Wic.Common.ErrorReporting
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Windows.Common.ErrorHandler

Partial Public Class frmRemoteMachineMIMETO

    ''' <summary>
    ''' Named after this class's full type name and traces at every level, so listener configuration
    ''' decides what is kept.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)
    Private mRemoteMachine As RemoteMachine
    Private mMode As FormModeTypeEnum
    Private mDataChanged As Boolean = False
    Private mBOCheckouts As New Checkouts
    Private mblMIMETO_MachineRegistrationItems As New BindingList(Of clsblitemMIMETO_MachineRegistration)
    Private mbsMIMETO_MachineRegistrationItems As New BindingSource
    Private mblDropdownItems As New BindingList(Of blitemApprovedCode)
    Private mbsDropdownItems As New BindingSource

    ''' <summary>
    ''' One grid row. Setting any property through code or the grid marks the row for saving on OK.
    ''' </summary>
    Private Class clsblitemMIMETO_MachineRegistration
        Private mMACAddress As String
        Private mModifyInfo As String
        Private mApproved As String
        Private mDataChanged As Boolean

        Public Property MACAddress() As String
            Get
                Return mMACAddress
            End Get
            Set(ByVal value As String)
                ' Any assignment marks the row changed, even one that writes the same value back.
                mDataChanged = True
                mMACAddress = value
            End Set
        End Property
        Public Property ModifyInfo() As String
            Get
                Return mModifyInfo
            End Get
            Set(ByVal value As String)
                mDataChanged = True
                mModifyInfo = value
            End Set
        End Property
        Public Property Approved() As String
            Get
                Return mApproved
            End Get
            Set(ByVal value As String)
                mDataChanged = True
                mApproved = value
            End Set
        End Property
        Public Property DataChanged() As Boolean
            Get
                Return mDataChanged
            End Get
            Set(ByVal value As Boolean)
                mDataChanged = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One Approved dropdown option: Approved is the value stored in the row and Description is the
    ''' text shown.
    ''' </summary>
    Private Class blitemApprovedCode
        Private mApproved As String
        Private mDescription As String

        Public Sub New(ByVal sApproved As String, ByVal sDescription As String)
            mApproved = sApproved
            mDescription = sDescription
        End Sub

        Public Property Approved() As String
            Get
                Return mApproved
            End Get
            Set(ByVal value As String)
                mApproved = value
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

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mTS.TraceInformation("{0} New()", Now)
        Me.Icon = Wic.Common.ResourceManager.GetIcon(Wic.Common.ResourceManager.IconResourceLocatorTypeEnum.RemoteMachine, Wic.Common.ResourceManager.IconDimension.Size32)
    End Sub

    Public Property RemoteMachine() As RemoteMachine
        Get
            Return mRemoteMachine
        End Get

        Set(ByVal value As RemoteMachine)
            mRemoteMachine = value
        End Set
    End Property

    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get

        Set(ByVal value As FormModeTypeEnum)
            mMode = value
        End Set
    End Property

    ''' <summary>
    ''' True after a successful save or a forced check-in. The caller uses it to decide whether to
    ''' refresh.
    ''' </summary>
    Public ReadOnly Property DataChanged() As Boolean
        Get
            Return mDataChanged
        End Get
    End Property

    Private Sub frmRemoteMachine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Set the Help File
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
                                                                  HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICMgmt, _
                                                                   HelpIntegration.MainExecutableModeEnum.Console)

            'Set This Screen's HELP FILE TO USE
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "900700") 'Topic ID = 900700

            Dim oRemoteMachine As New RemoteMachine
            ' The combo is a DropDownList, so the texts "New", "Yes" and "No" set elsewhere must
            ' match these values exactly or nothing is selected.
            For Each sValue As String In oRemoteMachine.dicApprovedValidValues.Values
                cboApproved.Items.Add(sValue)
            Next

            'Setup the screen depending on the form mode and populate controls    
            If Me.mMode = FormModeTypeEnum.Create Then
                'New Mode
                ClearControls()  'Clear controls and set defaults.
            ElseIf Me.mMode = FormModeTypeEnum.Update Then
                'Populate the controls based on the object values. 
                SetObjectValuesToControls()  ' Convert properties to values for the controls
                '**** PLACE AT END OF THIS PROCEDURE ****
                Me.txtMachineID.ReadOnly = True 'do not allow clientmachine to be updated when in update mode.
                Me.txtMachineID.Focus()   'Initial Focus
            ElseIf Me.mMode = FormModeTypeEnum.View Then
                'VIEW ONLY Mode - Lock the Screen
                ' change this procedure as needed.
                Me.btnOK.Visible = False
                'disable save button
                'Populate the controls based on the object values. 
                SetObjectValuesToControls()  ' Convert properties to values for the controls

                '**** PLACE AT END OF THIS PROCEDURE ****

                LockControls()
            End If
            ' initially set windows datagridview control columns correctly 
            Me.dgvMACAddresses.Columns.Clear()
            ' This is set before DataSource is assigned, so only the three columns added below
            ' appear.
            Me.dgvMACAddresses.AutoGenerateColumns = False
            Me.dgvMACAddresses.AllowUserToAddRows = False
            Me.dgvMACAddresses.AllowUserToDeleteRows = False
            Me.dgvMACAddresses.AllowUserToResizeRows = False
            Me.dgvMACAddresses.MultiSelect = False
            Me.dgvMACAddresses.EditMode = DataGridViewEditMode.EditOnEnter
            ' These instances exist only to supply property names to GetPropertyName.
            Dim sMIMETOModifyInfo As New clsblitemMIMETO_MachineRegistration
            Dim ApprovedCode As New blitemApprovedCode("", "")
            mbsMIMETO_MachineRegistrationItems = New BindingSource(mblMIMETO_MachineRegistrationItems, Nothing)
            Me.dgvMACAddresses.DataSource = mbsMIMETO_MachineRegistrationItems
            Dim dgvtbColMACAddress As New DataGridViewTextBoxColumn()
            dgvtbColMACAddress.Name = "MAC Address"
            ' Taking the name from a lambda keeps the binding in step if the property is renamed.
            dgvtbColMACAddress.DataPropertyName = Wic.Common.Utilities.GetPropertyName(Function() sMIMETOModifyInfo.MACAddress)
            dgvtbColMACAddress.ReadOnly = True '11/2/2012 fixed bug that checksheet can be checked-in to different MIMETO-PC in edit mode
            dgvtbColMACAddress.DefaultCellStyle.BackColor = Color.Gainsboro
            Dim dgvtbColModifyInfo As New DataGridViewTextBoxColumn()
            dgvtbColModifyInfo.Name = "Modify Info"
            dgvtbColModifyInfo.DataPropertyName = Wic.Common.Utilities.GetPropertyName(Function() sMIMETOModifyInfo.ModifyInfo)
            dgvtbColModifyInfo.ReadOnly = True
            dgvtbColModifyInfo.MinimumWidth = 150
            dgvtbColModifyInfo.DefaultCellStyle.BackColor = Color.Gainsboro
            Dim dgvcboColApproved As New DataGridViewComboBoxColumn()
            dgvcboColApproved.Name = "Approved"
            dgvcboColApproved.DataPropertyName = Wic.Common.Utilities.GetPropertyName(Function() sMIMETOModifyInfo.Approved)
            'add default values list, bind to approved code dropdown items
            dgvcboColApproved.DisplayMember = Wic.Common.Utilities.GetPropertyName(Function() ApprovedCode.Description)
            dgvcboColApproved.ValueMember = Wic.Common.Utilities.GetPropertyName(Function() ApprovedCode.Approved)
            dgvcboColApproved.MinimumWidth = 100
            mbsDropdownItems = New BindingSource(mblDropdownItems, Nothing)
            dgvcboColApproved.DataSource = mbsDropdownItems
            Me.dgvMACAddresses.Columns.Add(dgvtbColMACAddress)
            Me.dgvMACAddresses.Columns.Add(dgvtbColModifyInfo)
            Me.dgvMACAddresses.Columns.Add(dgvcboColApproved)

            LoadMACAddressesFromDB()
            LoadDropdownItems()
            ' Columns are sized after the rows load, so widths fit the data actually shown.
            Me.dgvMACAddresses.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
            'check in/out info
            LoadLastCheckInOutInfo()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub
    Private Sub LoadDropdownItems()
        Try
            mblDropdownItems.Clear()
            ' These codes are the only values the Approved grid column can display. "NULL" must
            ' stay in step with what LoadMACAddressesFromDB stores for a blank approval.
            mblDropdownItems.Add(New blitemApprovedCode("NULL", "New"))
            mblDropdownItems.Add(New blitemApprovedCode("Y", "Yes"))
            mblDropdownItems.Add(New blitemApprovedCode("N", "No"))
        Catch ex As Exception
            ' The error is traced, then rethrown for the caller's handler to report.
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Throw
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The wait cursor is restored in Finally whether the save succeeds or fails.
        Try
            ' Set the cursor to an hour while we save the object (makes for a better user experience)
            Me.Cursor = Cursors.WaitCursor

            'Validate the user's input.

            '** FYI **
            'Can perform specific validations Verify if the data on the UI
            ' is good to save to the object. Place this validation
            'code in the Private Sub Verify. It will be called prior
            'to saving. (Cut, paste, modify as needed.

            Verify()  ' Verify is a user writable private method of this form.

            'Populate the RemoteMachine object with values from controls
            SetControlValuesToObject()
            'Only write to DB if data changed for main record.
            If (mRemoteMachine.IsNew = True Or mRemoteMachine.PropertyValuesHaveChanged = True) Then
                Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
                Dim m_xml As String = String.Empty
                oTranslator.toXML(mRemoteMachine, m_xml)
                m_xml = ServiceInstance.SecurityServices.SaveRemoteMachine(m_xml)
                oTranslator = New DRALENIA.BPDS.DataAccess.Translator
                ' The service reply is read back into mRemoteMachine, so the object reflects what
                ' was saved rather than what was typed.
                oTranslator.fromXML(m_xml, CType(mRemoteMachine, DRALENIA.BPDS.BusinessObject))
                'have to indicate that data changed so we refresh the parent tree.
                mDataChanged = True
            End If

            'save new or updated macaddresses 
            Dim blMIMETO_MachineRegistrationItemsToUpdate As New BindingList(Of clsblitemMIMETO_MachineRegistration)
            ' Only rows the user edited are collected; unchanged rows make no service call.
            For Each sMIMETOModifyInfo As clsblitemMIMETO_MachineRegistration In mblMIMETO_MachineRegistrationItems
                If sMIMETOModifyInfo.DataChanged = True Then
                    mTS.TraceInformation("MachineRegistrationGridItem:{0}/{1} Changed, Adding To ChangeList,Count{2}.", GetMachineIDForDBOperations, sMIMETOModifyInfo.MACAddress, blMIMETO_MachineRegistrationItemsToUpdate.Count)
                    blMIMETO_MachineRegistrationItemsToUpdate.Add(sMIMETOModifyInfo)
                End If
            Next
            ' No agent is created when nothing in the grid changed.
            If blMIMETO_MachineRegistrationItemsToUpdate.Count > 0 Then
                Dim oDataSyncServicesMIMETOAgent As New DataSyncServicesMIMETOAgent(True)
                For Each currItem As clsblitemMIMETO_MachineRegistration In blMIMETO_MachineRegistrationItemsToUpdate
                    mTS.TraceInformation("Saving MIMETO_MachineRegistration:{0}/{1},Approved='{2}'", GetMachineIDForDBOperations, currItem.MACAddress, currItem.Approved)
                    ' The combo code is sent as it stands, so a row set to New sends the text
                    ' "NULL", not an empty value.
                    oDataSyncServicesMIMETOAgent.MIMETO_MachineRegistrationSetApproved(currItem.Approved, GetMachineIDForDBOperations, currItem.MACAddress)
                    ' The flag is cleared per row as each call succeeds. If a later call throws,
                    ' the dialog stays open and only the rows not yet saved are sent again on the
                    ' next OK.
                    currItem.DataChanged = False
                Next
            End If
            'mblMIMETO_MachineRegistrationItems has no way to update the db. when records are added/edited/deleted in the grid. if supported then we should do changes in grid 
            'immediately. This is same as what we do for checksheet temaplate.
            'we can also do batched updates using dataadapter updates.

            Me.Close()

            'Set the DialogResult back to OK so the Search Panel knows to refresh the tree. 
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default  'Return to default cursor.
        End Try
    End Sub

    ''' <summary>
    ''' Grid data errors, such as a value with no matching dropdown item, are only traced. This
    ''' keeps the grid's default error dialog from appearing.
    ''' </summary>
    Private Sub dgvMACAddresses_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMACAddresses.DataError
        mTS.TraceEvent(TraceEventType.Verbose, 0, e.Exception.Message)
    End Sub
    ''' <summary>
    ''' The Approved column shows each code's description, its editor opens on the row's code and a description chosen is
    ''' kept as its code (Mono's combo column keeps the text chosen and looks no item up by its ValueMember).
    ''' </summary>
    Private Function ApprovedCodeItem(ByVal value As Object, ByVal byDescription As Boolean) As blitemApprovedCode
        For Each item As blitemApprovedCode In mblDropdownItems
            If Object.Equals(value, If(byDescription, item.Description, item.Approved)) Then Return item
        Next
        Return Nothing
    End Function
    Private Sub dgvMACAddresses_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgvMACAddresses.CellFormatting
        If e.RowIndex < 0 OrElse dgvMACAddresses.Columns(e.ColumnIndex).Name <> "Approved" OrElse ApprovedCodeItem(e.Value, False) Is Nothing Then Exit Sub
        e.Value = ApprovedCodeItem(e.Value, False).Description
        e.FormattingApplied = True
    End Sub
    Private Sub dgvMACAddresses_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvMACAddresses.EditingControlShowing
        If TypeOf e.Control Is ComboBox Then CType(e.Control, ComboBox).SelectedValue = dgvMACAddresses.CurrentCell.Value
    End Sub
    Private Sub dgvMACAddresses_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvMACAddresses.CellValueChanged
        If e.RowIndex < 0 OrElse dgvMACAddresses.Columns(e.ColumnIndex).Name <> "Approved" Then Exit Sub
        Dim item As blitemApprovedCode = ApprovedCodeItem(dgvMACAddresses(e.ColumnIndex, e.RowIndex).Value, True)
        If item IsNot Nothing Then dgvMACAddresses(e.ColumnIndex, e.RowIndex).Value = item.Approved
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub btnForceCheckIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnForceCheckIn.Click
        ' Display confirmation form.
        Dim f As New frmResetMIMETOMachineConfirmation
        f.Icon = Me.Icon.Clone()
        f.SelectedMIMETOMachine = txtMachineID.Text
        ' Only OK from the confirmation form goes on; any other result does nothing.
        Dim eReturnResult As DialogResult = f.ShowDialog()
        Dim oIcon As Icon = f.Icon
        f.Dispose()
        oIcon.Dispose()
        Select Case eReturnResult
            Case Windows.Forms.DialogResult.OK
                Try
                    ' This is checked again here because the flag may have been set since the
                    ' button was enabled.
                    If mRemoteMachine.ForcedCheckInBoolean = True Then
                        Dim sMsg As New System.Text.StringBuilder
                        sMsg.AppendFormat("A forced check-in has already been performed on remote machine {0}. To use this remote machine for MIMETO, please contact your supervisor.", mRemoteMachine.MachineID)
                        MsgBox(sMsg.ToString, MsgBoxStyle.Information, Me.Text)
                    Else
                        Dim sMsg As New System.Text.StringBuilder
                        sMsg.AppendFormat("You are about to perform a forced check-in and invalidate any data on the remote machine. This should be done with caution. Are you sure you want to force check in the remote machine {0}?", mRemoteMachine.MachineID)
                        ' A second Yes/No prompt is needed before the reset is sent.
                        If MsgBox(sMsg.ToString, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical, Me.Text) = MsgBoxResult.Yes Then
                            Dim oDataSyncServicesMIMETOAgent As New DataSyncServicesMIMETOAgent(True)
                            ' The button is enabled only when mBOCheckouts has at least one item,
                            ' so index 0 exists here.
                            oDataSyncServicesMIMETOAgent.DataSyncForceCheckIn(mBOCheckouts(0).ID)

                            'Update the MainWicDB in case user checks the mRemoteMachine.ForcedCheckInBoolean without running
                            mDataChanged = True
                            ' ForcedCheckIn is refreshed from the service before
                            ' LoadLastCheckInOutInfo. With the stale flag the reset button would
                            ' be enabled again.
                            Dim oRemoteMachine As RemoteMachine = Instance.SecurityServicesAgent.GetRemoteMachineByID(mRemoteMachine.MachineID)
                            mRemoteMachine.ForcedCheckIn = oRemoteMachine.ForcedCheckIn
                            mRemoteMachine.ModifyUser = oRemoteMachine.ModifyUser
                            mRemoteMachine.ModifyDate = oRemoteMachine.ModifyDate

                            'Manually update the mRemoteMachine information and the checkout information. (or get the information from the database again)
                            LoadLastCheckInOutInfo()
                        End If
                    End If
                Catch Ex As Exception
                    mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & Ex.Message)
                    HandleException(Ex, Me.Text)
                End Try
            Case Else
                'Do Nothing. Nothing on the MSGBOX changed.....
        End Select

    End Sub
    Private Sub LoadLastCheckInOutInfo()
        ' This is replaced before any query, so Create mode, which never queries, leaves Count at
        ' 0 and the check in/out group disabled.
        mBOCheckouts = New Checkouts
        lblCheckInOutStatus.Text = ""
        lblCheckInOutStatusBy.Text = ""
        lblCheckInOutStatusDate.Text = ""
        GroupBox1.Enabled = False
        Try
            Select Case mMode
                Case FormModeTypeEnum.Update, FormModeTypeEnum.View
                    Dim oDataSyncServicesMIMETOAgent As New DataSyncServicesMIMETOAgent(True)
                    ' Only Update and View have a saved machine to look up. The first returned
                    ' item is treated as the latest checkout.
                    mBOCheckouts = oDataSyncServicesMIMETOAgent.CheckoutGetLastByMachineName(mRemoteMachine.MachineID, 1)
            End Select
            mTS.TraceInformation("mBOCheckouts.Count:{0}", mBOCheckouts.Count.ToString)
            If mBOCheckouts.Count > 0 Then
                'iterate on first item. order by  modify user id, machineid, and enddtm desc. - other items are for debugging purpose.
                lblCheckInOutStatus.Text = mBOCheckouts.Item(0).CheckInOutStatus
                lblCheckInOutStatusBy.Text = mBOCheckouts.Item(0).CheckInOutStatusBy
                lblCheckInOutStatusDate.Text = mBOCheckouts.Item(0).CheckInOutStatusDate
                GroupBox1.Enabled = True
                ' The button is disabled first on every call, so reloading after a forced check-in
                ' turns it off again.
                btnForceCheckIn.Enabled = False
                mTS.TraceInformation("bo.CheckInFinish:{0}", mBOCheckouts.Item(0).CheckInFinish.ToString)
                ' A CheckInFinish of DateTime.MinValue means the latest checkout has no check-in
                ' yet. Reset is offered only then, and only if no forced check-in is recorded.
                If mBOCheckouts.Item(0).CheckInFinish = DateTime.MinValue Then
                    mTS.TraceInformation("mRemoteMachine.ForcedCheckInBoolean:{0}", mRemoteMachine.ForcedCheckInBoolean.ToString)
                    If mRemoteMachine.ForcedCheckInBoolean = False Then
                        btnForceCheckIn.Enabled = True
                        mTS.TraceInformation("btnForceCheckIn.Enabled:{0}", btnForceCheckIn.Enabled.ToString)
                    End If
                End If
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Throw
        End Try
    End Sub
    Private Sub ClearControls()
        Try
            txtMachineID.Text = ""
            txtDescription.Text = ""
            ' This selects an item only if "New" is one of the values loaded from
            ' dicApprovedValidValues.
            cboApproved.Text = "New"
            'clear datagridview
            mblMIMETO_MachineRegistrationItems.Clear()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub SetControlValuesToObject()
        Try
            With mRemoteMachine
                'Convert values to properties (including primary key columns)
                .MachineID = txtMachineID.Text
                .Description = txtDescription.Text
                ' The form object stores "" for New, unlike the "NULL" code used in the grid. Any
                ' other combo text leaves Approved unchanged.
                Select Case cboApproved.Text
                    Case "New"
                        .Approved = ""
                    Case "Yes"
                        .Approved = "Y"
                    Case "No"
                        .Approved = "N"
                End Select
            End With
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Throw
        End Try
    End Sub
    Private Sub SetObjectValuesToControls()
        Try
            If Not mRemoteMachine Is Nothing Then
                With mRemoteMachine
                    txtMachineID.Text = .MachineID
                    '.Description may be nothing as that portion of the description was removed. 2/18/2005
                    txtDescription.Text = .Description '= None might force to set to toString. if nothing it is fine to remain empty.
                    ' Both "" and "NULL" show as New. Any other value leaves the combo as it was.
                    Select Case .Approved.Trim.ToUpper '= None might force to set to toString
                        Case "", "NULL"
                            cboApproved.Text = "New"
                        Case "Y"
                            cboApproved.Text = "Yes"
                        Case "N"
                            cboApproved.Text = "No"
                    End Select
                End With
            End If
        Catch ex As Exception
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The ID comes from the text box rather than mRemoteMachine, so a new record uses the typed
    ''' ID. In Update mode the box is read-only.
    ''' </summary>
    Private Function GetMachineIDForDBOperations() As String
        Return Me.txtMachineID.Text
    End Function

    Private Sub LoadMACAddressesFromDB()
        'clear grid and load
        mblMIMETO_MachineRegistrationItems.Clear()
        ' The service takes its filter as Parameter/Value rows; here the only filter is the client
        ' computer name.
        Dim dt As New DataTable("DTParms", "nsDTParms")
        dt.Columns.Add("Parameter", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        With dt.Rows
            .Add(New Object() {"ClientComputerName", GetMachineIDForDBOperations})
        End With
        Dim dsMACAddress As New dsMIMETO_MachineRegistration
        Dim oDataSyncServicesMIMETOAgent As New DataSyncServicesMIMETOAgent(True)
        dsMACAddress = oDataSyncServicesMIMETOAgent.MIMETO_MachineRegistrationGet(dt)
        For Each item As dsMIMETO_MachineRegistration.MIMETO_MachineRegistrationRow In dsMACAddress.Tables(0).Rows
            Dim sMIMETOModifyInfo As New clsblitemMIMETO_MachineRegistration
            ' This is normalised only to test for blank; a non-blank value is stored exactly as
            ' read.
            Dim sValue As String = item.Approved.ToString.ToUpper.Trim
            Select Case sValue
                Case ""
                    ' A blank approval is stored as the code "NULL" because the Approved combo
                    ' column looks values up by ValueMember. A "" would match no dropdown item and
                    ' raise a DataError.
                    sMIMETOModifyInfo.Approved = "NULL" 'setting to "" instead of NULL would fail to find a item in the combolist
                Case Else
                    sMIMETOModifyInfo.Approved = item.Approved
            End Select
            sMIMETOModifyInfo.MACAddress = item.MACAddress
            ' Shown as user ID, short date and short time separated by spaces, in the current
            ' culture's format.
            sMIMETOModifyInfo.ModifyInfo = item.ModifyUserID & " " & item.ModifyDtTm.ToShortDateString & " " & item.ModifyDtTm.ToShortTimeString
            ' Every setter above set DataChanged to True. Resetting it here means rows loaded but
            ' not edited are not saved when OK is pressed.
            sMIMETOModifyInfo.DataChanged = False 'let for test.
            mblMIMETO_MachineRegistrationItems.Add(sMIMETOModifyInfo)
        Next
    End Sub
    Private Sub Verify()

        Dim oRules As New DRALENIA.BPDS.Rules

        Try
            Dim oInspector As New Wic.Common.ResourceManager

            ' Trim makes an entry of only spaces count as empty.
            If txtMachineID.Text.Trim.Length <= 0 Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oInspector.GetString(10024D).Replace("{Control Label}", CStr(txtMachineID.Tag)), "", CStr(txtMachineID.Tag))
            End If
            'MachineType is not enterable.
            If txtDescription.Text.Trim.Length <= 0 Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oInspector.GetString(10024D).Replace("{Control Label}", CStr(txtDescription.Tag)), "", CStr(txtDescription.Tag))
            End If
            'CheckinCheckoutStatus is not enterable
            'plus May wish to verify the data characteristics per item in this method.

        Catch ex As Exception
            ' An unexpected error is turned into a rule, so it reaches the user through the same
            ' verification exception.
            oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
            mTS.TraceEvent(TraceEventType.Error, 0, System.Reflection.MethodBase.GetCurrentMethod().Name & vbCrLf & ex.Message)
        Finally

            If oRules.Count > 0 Then
                ' Throwing here stops btnOK_Click before any value is copied or saved;
                ' HandleException then reports the rules.
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            Else
                ' was forgetting to clear the previous error halo.
                ' screen needs error halo colors called properly! use self halo if multiple errors are noted
                ' so in this case the halo should be cleared here --> halo set to previous error rule color --> no multiple error color
                ClearHalo()
            End If
            oRules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Only controls inside pnlEnableDisable are disabled. OK is hidden separately and Cancel stays
    ''' usable.
    ''' </summary>
    Private Sub LockControls()
        'Lock all of the controls on the screen - procedure a user can mod to use the 
        'BO read only property to lock controls.
        pnlEnableDisable.Enabled = False
        '*** Add for labels controls that are not located on the panel.
    End Sub

End Class
