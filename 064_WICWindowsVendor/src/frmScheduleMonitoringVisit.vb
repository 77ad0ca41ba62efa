' Dialog for scheduling, rescheduling or viewing one vendor's monitoring visit, where the user
' picks a date and a monitoring resource. The caller sets the vendor, schedule id, mode and
' related properties before showing it. On Load, SetupDialog sets the title, binds the resource
' list through LoadStaffMembers and, in every mode except Create, pulls the stored schedule
' through LoadData, then snapshots the date and resource text. OK runs Verify, builds a
' dsMonitoringVisit with one row in Create or Edit mode, saves it through the vendor services
' agent and reads back the schedule id. Failures go through HandleException and keep the dialog
' open, and Cancel compares the controls with the snapshot to decide whether to prompt.
Option Explicit On
Imports WIC.Vendor

Public Class frmScheduleMonitoringVisit
    Inherits WIC.Windows.Vendor.frmDialogBase

    ''' <summary>
    ''' Table and column names of the resources dataset that LoadStaffMembers binds to the resource
    ''' combo, with ResourceId as the value member and ResourceName as the display text.
    ''' </summary>
    Private Class dgvCols
        Public Const ResourceId As String = "MonitorResourceId"
        Public Const ResourceName As String = "ResourceName"
        Public Const ResourceTable As String = "MonitorResource"
    End Class

    'Form members
    Private mResourceManager As WIC.Common.ResourceManager
    Private mVendorID As String
    Private mVendorName As String
    Private mTotalVendors As Integer
    Private mVendorCounter As Integer

    Private mdsVendors As dsMonitoringVisit
    Private mScheduleID As Integer
    Private mScheduleDate As Date
    Private mUserId As String
    Private mMonitorResourceId As String
    Private mMonitorResource As String
    Private mMsgCnt As Integer
    ''' <summary>
    ''' Text of the date and resource controls, captured at the end of SetupDialog; btnCancel_Click
    ''' compares the current text against these to decide whether to offer saving.
    ''' </summary>
    Private mOriginalScheduleDate As String
    Private mOriginalMonitoringResource As String

#Region " Properties "

    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return MyBase.mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            MyBase.mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Resource id supplied by the caller and preselected in SetupDialog when it is not empty;
    ''' btnOK_Click overwrites it with the saved selection, and Verify compares it with the combo to
    ''' tell whether the resource was left unchanged.
    ''' </summary>
    Public Property MonitorResourceId() As String
        Get
            Return mMonitorResourceId
        End Get
        Set(ByVal value As String)
            mMonitorResourceId = value
        End Set
    End Property
    Public Property MonitorResource() As String
        Get
            Return mMonitorResource
        End Get
        Set(ByVal value As String)
            mMonitorResource = value
        End Set
    End Property

    ''' <summary>
    ''' Start date of the base form's occurrence when one is set, otherwise the current date and
    ''' time; it is the last value of the row that btnOK_Click saves.
    ''' </summary>
    Private ReadOnly Property OccurenceDate() As Date
        Get
            If Not mOccurence Is Nothing Then
                Return mOccurence.StartDate
            End If
            Return Now
        End Get
    End Property
    ''' <summary>
    ''' Written only by btnOK_Click, from the date control, so after OK the caller reads the saved
    ''' date here.
    ''' </summary>
    Public ReadOnly Property ScheduleDate() As Date
        Get
            Return mScheduleDate
        End Get
    End Property
    ''' <summary>
    ''' Selects the stored schedule that LoadData reads; after a save it is replaced by the
    ''' SCHEDULEID the service returned.
    ''' </summary>
    Public Property ScheduleID() As Integer
        Get
            Return mScheduleID
        End Get
        Set(ByVal value As Integer)
            mScheduleID = value
        End Set
    End Property

    ''' <summary>
    ''' Scheduled visits that Verify passes to IsAlreadyScheduledForDate when checking whether the
    ''' vendor already has a visit on the chosen date.
    ''' </summary>
    Public Property dsVendors() As dsMonitoringVisit
        Get
            Return mdsVendors
        End Get
        Set(ByVal value As dsMonitoringVisit)
            mdsVendors = value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal value As String)
            mVendorID = value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal value As String)
            mVendorName = value
        End Set
    End Property

    Public Property TotalVendors() As Integer
        Get
            Return mTotalVendors
        End Get
        Set(ByVal value As Integer)
            mTotalVendors = value
        End Set
    End Property

    Public Property VendorCounter() As Integer
        Get
            Return mVendorCounter
        End Get
        Set(ByVal value As Integer)
            mVendorCounter = value
        End Set
    End Property

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal value As String)
            mUserId = value
        End Set
    End Property

#End Region

#Region " Private Methods "

    Private Sub SetupDialog()
        Try
            Me.lblVendorData.Text = mVendorName
            ' The counter only appears when several vendors are being scheduled: with TotalVendors
            ' 3 and VendorCounter 2 the title is the visit type description followed by " 2 of 3".
            If mTotalVendors = 1 Then
                Me.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VisitType, WIC.LocalCache.Dictionary.VisitTypeEnum.MonitorVisit)
            Else
                Me.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VisitType, WIC.LocalCache.Dictionary.VisitTypeEnum.MonitorVisit) & " " & mVendorCounter & " of " & mTotalVendors
            End If

            ' The list must be bound before SelectedValue is set, otherwise there are no items to
            ' match the id against.
            LoadStaffMembers()
            If mMonitorResourceId <> "" Then
                Me.cboMonitoringResource.SelectedValue = mMonitorResourceId
            End If

            Select Case Me.FormMode
                Case WIC.Windows.Common.FormModeTypeEnum.Create

                Case WIC.Windows.Common.FormModeTypeEnum.Edit
                    Me.Text = Me.Text.Replace("Schedule", "Reschedule")
                    Me.HelpProvider1.SetHelpKeyword(Me, "19500")
                    ' LoadData runs after this, so a stored schedule row's date replaces
                    ' ScheduleDate (in View as well).
                    Me.uccDateOfVisit.Value = ScheduleDate
                    LoadData()
                ' Any mode other than Create or Edit loads the same data as Edit and makes the
                ' form read-only: both inputs are disabled, OK is hidden and Cancel becomes Close.
                Case Else
                    Me.uccDateOfVisit.Value = ScheduleDate
                    LoadData()
                    Me.cboMonitoringResource.Enabled = False
                    Me.uccDateOfVisit.Enabled = False
                    Me.btnOK.Visible = False
                    Me.btnCancel.Text = "Close"
            End Select

            ' Taken after all loading, so values filled in by LoadData do not count as user
            ' changes when Cancel is pressed.
            mOriginalScheduleDate = Me.uccDateOfVisit.Text
            mOriginalMonitoringResource = Me.cboMonitoringResource.Text
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the schedule rows for ScheduleID and copies the first row's date and resource into
    ''' the controls. With no dataset or no rows, the controls keep what SetupDialog put in them.
    ''' The dataset is disposed in Finally whether or not loading succeeds.
    ''' </summary>
    Public Sub LoadData()
        Dim ds As dsMonitoringVisit = Nothing
        Try
            ds = WIC.ServiceAgents.Instance.VendorServicesAgent.GetScheduledMonitoringVisits(Me.ScheduleID, Nothing)
            If Not ds Is Nothing AndAlso ds.MONITORINGVISITSCHEDULE.Rows.Count > 0 Then
                With CType(ds.MONITORINGVISITSCHEDULE.Rows(0), dsMonitoringVisit.MONITORINGVISITSCHEDULERow)
                    Me.uccDateOfVisit.Value = .DATESCHEDULED

                    Try
                        ' If MonitorResourceId cannot be converted to an integer or the assignment
                        ' fails, the catch leaves no resource selected instead of letting the
                        ' error escape.
                        Me.cboMonitoringResource.SelectedValue = CInt(.MonitorResourceId)
                    Catch ex As Exception
                        Me.cboMonitoringResource.SelectedIndex = -1
                        Me.cboMonitoringResource.SelectedIndex = -1
                    End Try
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not ds Is Nothing Then
                ds.Dispose()
                ds = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Binds the resource combo to the MonitorResource table from the vendor services agent,
    ''' starting with nothing selected. When the dataset is missing, lacks that table or has no
    ''' rows, the combo is emptied and unbound. Errors are reported through HandleException instead
    ''' of being rethrown, so SetupDialog carries on with the combo in whatever state it reached.
    ''' </summary>
    Private Sub LoadStaffMembers()
        Dim ds As DataSet = Nothing
        Try

            ds = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorMonitoringResources

            If (Not ds Is Nothing) AndAlso (ds.Tables.Contains(dgvCols.ResourceTable)) AndAlso ds.Tables(dgvCols.ResourceTable).Rows.Count > 0 Then

                'Monitoring resource id and name are both sourced from the DataTable
                Me.cboMonitoringResource.DataSource = ds.Tables(dgvCols.ResourceTable)
                Me.cboMonitoringResource.DisplayMember = dgvCols.ResourceName
                Me.cboMonitoringResource.ValueMember = dgvCols.ResourceId
                Me.cboMonitoringResource.SelectedIndex = -1

            Else
                'Clear existing/previous staff member assignment as no resources were found for selection
                Me.cboMonitoringResource.Items.Clear()
                Me.cboMonitoringResource.DisplayMember = Nothing
                Me.cboMonitoringResource.ValueMember = Nothing
                Me.cboMonitoringResource.SelectedIndex = -1

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            If (Not ds Is Nothing) Then

                ds.Dispose()
                ds = Nothing

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check into one Rules list and throws a single
    ''' FormVerificationException, so all problems are reported together; btnOK_Click catches it and
    ''' keeps the dialog open. The date checks are chained, so at most one date rule is added. For
    ''' example, yesterday's date with no resource gives two rules: past date and missing resource.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As DRALENIA.BPDS.Rules = Nothing
        Try
            Me.ClearHalo()
            oRules = New DRALENIA.BPDS.Rules

            'DATE OF VISIT
            If Not IsDate(Me.uccDateOfVisit.Value) Then
                Dim Message As String = System.String.Format(WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.DateMustBeEnteredInFormatMMDDYYYY), Me.lblAssignedDate.Text)
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, Message, "", CStr(Me.uccDateOfVisit.Tag))
            ElseIf CDate(Me.uccDateOfVisit.Value) < Today Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, "The " & Me.lblAssignedDate.Text & " entered must be equal to or greater than today's date.", "", CStr(Me.uccDateOfVisit.Tag))
            ElseIf Me.MonitorResourceId = CStr(Me.cboMonitoringResource.SelectedValue) AndAlso WIC.Vendor.MonitoringVisitSchedule.IsAlreadyScheduledForDate(Me.mdsVendors, CDate(Me.uccDateOfVisit.Value), Me.mVendorID) Then
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, "Vendor already scheduled for selected date.", "", CStr(Me.uccDateOfVisit.Tag))
            End If

            If Me.cboMonitoringResource.SelectedIndex = -1 Then
                Dim Message As String = System.String.Format(WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ValueMustBeEntered), Me.lblMonitoringResource.Text)
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, Message, "", Me.cboMonitoringResource.Tag.ToString)
            End If
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            oRules = Nothing
        End Try
    End Sub

#End Region

#Region " Private Event Handlers "

    Private Sub frmScheduleMonitoringVisit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Load the icon for this form
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.DefaultForm)

            SetupDialog()
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' Runs after SetupDialog, so this keyword replaces the one Edit mode set there. A
            ' title starting with "sch" in any letter case gets 24000, and any other title gets
            ' 19500.
            If Strings.Left(Me.Text.ToLower, 3) = "sch" Then
                Me.HelpProvider1.SetHelpKeyword(Me, "24000")
            Else
                Me.HelpProvider1.SetHelpKeyword(Me, "19500")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim result As MsgBoxResult
        ' Compares control text, not values, with the snapshot. Answering Yes clicks OK, which can
        ' still fail verification and leave the form open; answering Cancel does nothing, so the
        ' dialog stays as it was.
        If Not mOriginalScheduleDate = Me.uccDateOfVisit.Text Or Not mOriginalMonitoringResource = Me.cboMonitoringResource.Text Then
            result = MsgBox("Would you like to save your changes?",
                MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)

            If result = MsgBoxResult.Yes Then
                btnOK.PerformClick()
            ElseIf result = MsgBoxResult.No Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Search mode accepts at once, with no verification and no save.
            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Search Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Return
            End If
            Verify()
            ' Concatenating with "" turns a Nothing selection into an empty string; the
            ' "ResourceName" column read below is the same one named by dgvCols.ResourceName.
            mMonitorResourceId = "" & Me.cboMonitoringResource.SelectedValue
            mMonitorResource = "" & Me.cboMonitoringResource.SelectedItem("ResourceName")

            mScheduleDate = CDate(Me.uccDateOfVisit.Value)

            Dim ds As New WIC.Vendor.dsMonitoringVisit

            With ds.MONITORINGVISITSCHEDULE
                ' Create and Edit add identical rows, both carrying the current ScheduleID; in any
                ' other mode the dataset is sent with no rows.
                If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Create Then

                    .AddMONITORINGVISITSCHEDULERow(mParentId, Me.mScheduleID, Me.mVendorID, Me.mMonitorResourceId, Me.mScheduleDate, 55, Me.OccurenceDate)

                ElseIf Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then

                    .AddMONITORINGVISITSCHEDULERow(mParentId, Me.mScheduleID, Me.mVendorID, Me.mMonitorResourceId, Me.mScheduleDate, 55, Me.OccurenceDate)

                End If

            End With


            ' Saved under the current staff member's identity name, trimmed; the first returned
            ' row's SCHEDULEID replaces ScheduleID, so the caller can read the id of the saved
            ' visit.
            ds = WIC.ServiceAgents.Instance.VendorServicesAgent.SaveScheduledMonitoringVisits(ds, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name.Trim)
            If Not ds Is Nothing AndAlso ds.MONITORINGVISITSCHEDULE.Count > 0 Then Me.mScheduleID = ds.MONITORINGVISITSCHEDULE.Item(0).SCHEDULEID
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Only a verified and saved visit (or Search mode) sets OK, which closes the dialog; btnOK
            ' has no DialogResult of its own, as Mono closes a modal form as soon as its button sets one.
            Me.DialogResult = System.Windows.Forms.DialogResult.None 'Don't allow the dialog to close so that they can  
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' SQL errors of severity class 18 are shown as a blocking business rule attached to the date
    ''' control, and everything else is rethrown. Whatever either branch throws is caught and handed
    ''' to the base class handler with the form's title.
    ''' </summary>
    Public Overloads Sub HandleException(ByVal ex As System.Exception, ByVal Title As String)

        Try

            If TypeOf ex Is System.Data.SqlClient.SqlException AndAlso CType(ex, System.Data.SqlClient.SqlException).Class = 18 Then
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, ex.Message, "", CStr(Me.uccDateOfVisit.Tag))
            Else
                Throw ex
            End If

        Catch exception As System.Exception

            MyBase.HandleException(exception, Me.Text)

        End Try


    End Sub

    ''' <summary>
    ''' Opening the date drop-down calls ClearHalo, as Verify does before its checks, so highlights
    ''' from a failed OK are cleared once the user starts correcting.
    ''' </summary>
    Private Sub uccDateOfVisit_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccDateOfVisit.BeforeDropDown
        Try
            ClearHalo()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same clearing as for the date drop-down, triggered when the resource list opens.
    ''' </summary>
    Private Sub cboMonitoringResource_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonitoringResource.DropDown
        Try
            ClearHalo()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
        End Try
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' When the current staff member lacks the requested access to vendor monitor scheduling, a
    ''' blocking business exception is raised with a message naming the visit type. The vendor
    ''' wording is used when there is no occurrence or it is a VendorEvent, and the occurrence
    ''' wording otherwise; with permission, the function returns True.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean

        If (Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(MyBase.RequestedAccess, WIC.Security.FeatureTypeEnum.Schedule_VendorMonitor)) Then
            If Me.Occurence Is Nothing OrElse TypeOf Me.Occurence Is WIC.Vendor.VendorEvent Then
                'Occurence is vendor-based
                Dim strVendorPlanningError As String = System.String.Format(WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.UserDontHavePermissionToPlanningVisitType), Me.RequestedAccessVerb, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VisitType, WIC.LocalCache.Dictionary.VisitTypeEnum.MonitorVisit, False))

                Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, strVendorPlanningError, "", "")
            Else
                Dim strVendorPlanningError As String = System.String.Format(WIC.Common.ResourceManager.PermissionStrings(WIC.Common.ResourceManager.PermissionErrorMessagesTypeEnum.UserDontHavePermissionToPlanningVisitTypeForOccurence), Me.RequestedAccessVerb, WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VisitType, WIC.LocalCache.Dictionary.VisitTypeEnum.MonitorVisit, False))

                Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Blocking, strVendorPlanningError, "", "")
            End If
        End If

        Return True
    End Function

#End Region

End Class
