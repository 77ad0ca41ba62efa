' Adds a new appointment resource or edits an existing one, depending on IsEdit. The caller sets
' AgencyId, AppointmentResources, SelectedAppointmentResource (needed in edit mode), IsEdit and
' IsScheduled before showing the form, and Load uses them to fill the name box and Active
' checkbox. Pressing OK runs Verify, which gathers broken rules and throws
' FormVerificationException if there are any. Only then does SaveAppointmentResource turn the
' resource into XML, send it to the calendar service and refresh the local reference cache.
' DialogResult becomes OK only when both steps succeed, and any exception goes to HandleException
' while the form stays open.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Calendar
Imports WIC.Calendar.Mapping

Public Class frmUpdateAppointmentResource
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Const AddTitle As String = "Add Resources"
    Private Const EditTitle As String = "Edit Resources"

    ''' <summary>
    ''' Read only when a new resource is built, so edit mode never changes the agency of an existing
    ''' resource.
    ''' </summary>
    Private mAgencyId As String
    ''' <summary>
    ''' Verify searches this list for a name clash whenever the duplicate check runs, so it has to
    ''' be set before OK is pressed.
    ''' </summary>
    Private mAppointmentResources As AppointmentResources
    ''' <summary>
    ''' In edit mode this same object is changed in place by the save, so the caller's instance gets
    ''' the new Name and Active values.
    ''' </summary>
    Private mSelectedAppointmentResource As AppointmentResource
    Private mIsEdit As Boolean
    ''' <summary>
    ''' Created again in both InitializeInterface and Verify, and set to Nothing after Load and on
    ''' Closing.
    ''' </summary>
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Kept across OK clicks and emptied at the start of each Verify call.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' When True, Verify rejects clearing the Active box in edit mode.
    ''' </summary>
    Private mIsScheduled As Boolean

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets/sets the AgencyId
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets/Sets the AppointmentResources
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Property AppointmentResources() As AppointmentResources
        Get
            Return Me.mAppointmentResources
        End Get
        Set(ByVal Value As AppointmentResources)
            Me.mAppointmentResources = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets/Sets the selected appointment resources.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Property SelectedAppointmentResource() As AppointmentResource
        Get
            Return Me.mSelectedAppointmentResource
        End Get
        Set(ByVal Value As AppointmentResource)
            Me.mSelectedAppointmentResource = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets/Sets the form in edit mode.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Property IsEdit() As Boolean
        Get
            Return Me.mIsEdit
        End Get
        Set(ByVal value As Boolean)
            Me.mIsEdit = value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Sets whether resource is already part of an appoinment or group education class
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public WriteOnly Property IsScheduled() As Boolean
        Set(ByVal value As Boolean)
            mIsScheduled = value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Initializes the user interface.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub InitializeInterface()
        mResourceManager = New ResourceManager

        Me.Icon = mResourceManager.GetIcon(4056D)

        If IsEdit Then
            Me.Text = EditTitle

            txtName.Text = mSelectedAppointmentResource.Name
            ' Locks only the name of a resource that cannot be deleted; its Active box stays
            ' editable.
            If mSelectedAppointmentResource.IsNoDelete Then
                txtName.Enabled = False
            Else
                txtName.Enabled = True
            End If

            chkActive.Checked = mSelectedAppointmentResource.Active

        Else
            Me.Text = AddTitle

            txtName.Text = ""
            ' New resources start out active.
            chkActive.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Builds or updates the resource from the form, saves it through the calendar service, then
    ''' reloads the AppointmentResources table into the local cache so later lookups see the change.
    ''' Any failure is rethrown to btnOK_Click.
    ''' </summary>
    Private Sub SaveAppointmentResource()
        Dim translator As New Translator
        Dim localReferenceData As New LocalReferenceData
        Dim appointmentResources As New AppointmentResources

        Try
            Dim xmlString As String = String.Empty
            Dim faciltyResource As New AppointmentResource

            If IsEdit Then       ' edit existing
                ' This takes a reference to the selected resource rather than making a copy, so
                ' the new AppointmentResource created above is dropped.
                faciltyResource = mSelectedAppointmentResource
                faciltyResource.Active = chkActive.Checked
            Else                ' add new resource
                faciltyResource.AgencyId = Me.AgencyId
                faciltyResource.IsAppointmentsViewable = True
                faciltyResource.IsNoDelete = False
                faciltyResource.ResourceLevelCode = "I"     'I = individual
                faciltyResource.Active = chkActive.Checked
            End If

            ' Trimmed here as well, so the saved name matches the trimmed text that Verify
            ' compared.
            faciltyResource.Name = txtName.Text.Trim

            translator.toXML(faciltyResource, xmlString)

            ' The XML that toXML wrote into xmlString is what the service receives. The cache
            ' refresh below runs only if this call returns normally.
            WIC.ServiceAgents.ServiceInstance.CalendarServices().SaveAppointmentResource(xmlString)

            ' refresh resources
            localReferenceData.GetData(LocalReferenceData.TableEnum.AppointmentResources, WIC.Calendar.Mapping.AppointmentResourceMapping.GetMappings, appointmentResources, Nothing, True)

        Catch ex As Exception
            Throw (ex)
        Finally
            translator = Nothing
            localReferenceData = Nothing
            appointmentResources = Nothing
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Verifies required data is supplied
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub Verify()

        Try
            ' Without this, rules from an earlier failed click would be reported again.
            mBrokenRules.Clear()

            ' begin by clearing all halo on all controls

            ClearHalo()

            mResourceManager = New ResourceManager

            ' now validate

            If txtName.Text.Trim.Equals("") Then
                ' The placeholder in the resource string is replaced with the field label.
                mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10032D).Replace("{Control Label}", "Name"), "", "Name")
            End If

            ' check if resource already exists
            Dim checkExist As Boolean = True
            If Me.IsEdit Then
                ' The comparison ignores case, so renaming "Room A" to "room a" returns 0. The
                ' duplicate check is skipped and the name is saved with its new casing.
                If String.Compare(txtName.Text.Trim, mSelectedAppointmentResource.Name.Trim, True) = 0 Then
                    checkExist = False
                End If

                ' Stops a resource with scheduled appointments or classes from being switched
                ' inactive, while other edits to it are still allowed.
                If chkActive.Checked = False And mIsScheduled Then
                    Dim msg As String = mSelectedAppointmentResource.Name & " has appointments or group education classes scheduled and cannot be inactivated."
                    mBrokenRules.Add(Rule.LevelTypeEnum.Critical, msg, "", chkActive.Tag.ToString)
                End If
            End If
            ' In add mode checkExist stays True, so every new name is checked against the list.
            If checkExist Then
                Dim appointmentResource As AppointmentResource
                For Each appointmentResource In Me.AppointmentResources
                    If String.Compare(appointmentResource.Name.Trim, txtName.Text.Trim, True) = 0 Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Critical, mResourceManager.GetString(10234D), "", "Name")
                        ' One duplicate is enough, so the loop stops and adds only a single
                        ' message.
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ' Exit Sub still runs the Finally block. The rule just added makes it throw, so an
            ' unexpected error reaches the caller as a verification failure.
            mBrokenRules.Add(Rule.LevelTypeEnum.Critical, ex.Message, "", "")
            Exit Sub
        Finally
            ' Throwing from here is what stops btnOK_Click before SaveAppointmentResource runs.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    Private Sub frmUpdateAppointmentResource_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' Help files are looked up relative to the application's base directory.
        Me.HelpProvider1.HelpNamespace = _
             AppDomain.CurrentDomain.BaseDirectory & _
             HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.BPDS, HelpIntegration.MainExecutableModeEnum.EXE)

        Try
            InitializeInterface()

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            ' Runs even when initialization fails, so the resource manager made for setup is
            ' always released.
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Validates and saves the resource.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Must come before the save, because a verification exception is the only thing that
            ' keeps invalid or duplicate names from reaching the service.
            Verify()
            SaveAppointmentResource()

            ' Setting DialogResult closes a modal form. It is reached only after a successful
            ' save, so a failure leaves the form open for correction.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns a "Cancel" as the form's dialog result.
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Perform some cleanup.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Sub frmUpdateAppointmentResource_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Drops the form's references when the form closes, including when it is closed through
        ' Cancel.
        mResourceManager = Nothing
        mBrokenRules = Nothing
    End Sub

End Class
