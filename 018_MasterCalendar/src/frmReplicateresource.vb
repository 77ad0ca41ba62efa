' Copies one appointment resource's schedules onto another resource over a date range, for an
' agency and clinic the caller sets through the properties before showing the form. On load, the
' agency's resources are read from the local reference cache. Those with a schedule from the
' calendar service, plus those with no agency, are bound to the From combo. The To combo always
' holds every cached resource except the chosen From one. OK and Apply run Verify, which throws
' one exception listing every broken rule, then ReplicateResource, which calls the service and
' shows the returned log; OK then closes the form and Apply clears both selections.
#Region " Using Statements "
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Calendar
Imports WIC.Windows.Common
#End Region


Public Class frmReplicateresource
	Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Windows Form Designer generated code "


	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region

#Region " Constants "
	Private Const Title As String = "Replicate Resource"
	''' <summary>
	''' Kept as a string; the KeyPress handler turns it into a number with CDbl and compares it to
	''' the character code of the pressed key.
	''' </summary>
	Private Const EnterKey As String = "13"

#End Region

#Region "Properties"
	Public Property AgencyId() As String
		Get
			Return mAgencyId
		End Get
		Set(ByVal Value As String)
			mAgencyId = Value
		End Set
	End Property

	Public Property ClinicId() As String
		Get
			Return mClinicId
		End Get
		Set(ByVal Value As String)
			mClinicId = Value
		End Set
	End Property

	''PRS-079 changed the following subroutine from private to public 
	''to provide methods withitself
	Public Property ClinicName() As String
		Get
			Return mClinicName
		End Get
		Set(ByVal Value As String)
			mClinicName = Value
		End Set
	End Property

#End Region

#Region "Class Level Variables"
	Private mAgencyId As String
	Private mClinicId As String
	Private mClinicName As String
	Private mResourcemanager As New ResourceManager
	''' <summary>
	''' After Initialize this holds only the cached resources whose AgencyId matches mAgencyId; both
	''' the From and To lists are filtered from it.
	''' </summary>
	Private mAppointmentResources As New AppointmentResources
	''' <summary>
	''' Cleared and refilled on each Verify call, so rules from an earlier attempt never carry over.
	''' </summary>
	Private mBrokenrules As New Rules
#End Region

#Region "Private Methods"
	Private Sub Initialize()
		Try
			lblClinicValue.ForeColor = System.Drawing.SystemColors.Highlight

			Me.Icon = CType(mResourcemanager.GetIcon(4053D), System.Drawing.Icon)
			Me.Text = Title
			lblClinicValue.Text = mClinicName

			Dim lFilter As DataAccess.Filters
			Dim lLocalData As New LocalReferenceData
			lFilter = New DataAccess.Filters
			' GetData loads the whole cached table, and Search then swaps the field for the subset
			' matching this agency.
			lFilter.Add(New DataAccess.Filter("AgencyId", DataAccess.OperatorType.EqualTo, mAgencyId), DataAccess.ComparerType.And)
			lLocalData.GetData(LocalReferenceData.TableEnum.AppointmentResources, WIC.Calendar.Mapping.AppointmentResourceMapping.GetMappings(), mAppointmentResources, Nothing, False)
			mAppointmentResources = mAppointmentResources.Search(lFilter)
			' Both date boxes start empty, and LoadResources reads StartDate and EndDate straight
			' after, so the first schedule query uses whatever the control reports for empty
			' fields.
			ctlDateRange.uccFrom.Text = ""
			ctlDateRange.uccTo.Text = ""

			'PRS-078 calender will be loaded based on the to date past or future
			LoadResources()

			' With no resource in From, message 10213 shows and the form closes. With a From list
			' but an empty To list, message 10212 shows and it closes. The To list is empty when
			' only one cached resource exists, because it is filtered out as the From choice.
			If cboFromResource.Items.Count > 0 Then		 'PRS-078
				If cboToResource.Items.Count <= 0 Then	 'PRS-078
					MsgBox(mResourcemanager.GetString(10212D), MsgBoxStyle.Exclamation, Me.Text) 'PRS-078
					Me.Dispose()
				End If		 'PRS-078
			Else
				MsgBox(mResourcemanager.GetString(10213D), MsgBoxStyle.Exclamation, Me.Text) 'PRS-078
				Me.Dispose()
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub
	Private Sub LoadResources()
		Dim lResourceSchedules As New ResourceSchedules
		Dim lResourcesToProcess As New AppointmentResources
		Try
			'Get all resource schedules for the selected clinic and the selected date range
			Dim xlator As New DataAccess.Translator
			' The service answers in XML, which the Translator fills into the typed schedule
			' collection.
			Dim lResourceSchedulesString As String = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(mAgencyId, mClinicId, ctlDateRange.StartDate, ctlDateRange.EndDate)
			xlator.fromXML(lResourceSchedulesString, lResourceSchedules)
			xlator = Nothing

			'Only perform processing if we have schedules to process.
			If lResourceSchedules.Count > 0 Then
				'Resources without an agency are always taken; the others only
				'when they have a schedule in the selected date range.
				For Each lResource As AppointmentResource In mAppointmentResources
					Dim lFilter As New DataAccess.Filters
					lFilter.Add(New DataAccess.Filter("AppointmentResourceId", DataAccess.OperatorType.EqualTo, lResource.AppointmentResourceId), DataAccess.ComparerType.And)
					If lResource.AgencyId Is Nothing Then
						lResourcesToProcess.Add(lResource)
					Else
						' Contains with the id filter is true when any returned schedule belongs
						' to this resource.
						If lResourceSchedules.Contains(lFilter) Then
							lResourcesToProcess.Add(lResource)
						End If
					End If
				Next

				'Bind New Resource Collection to the From Resource combo
				RemoveHandler cboFromResource.SelectedValueChanged, AddressOf cboFromResource_SelectedValueChanged
				' The change handler is removed above while binding and added back below, so
				' setting DataSource does not rebind the To list on every intermediate selection.
				With cboFromResource
					.BindingContext = New BindingContext
					.DataSource = lResourcesToProcess
					.ValueMember = "AppointmentResourceId"
					.DisplayMember = "Name"
				End With
				AddHandler cboFromResource.SelectedValueChanged, AddressOf cboFromResource_SelectedValueChanged
				' Binding a non-empty list selects its first item, so the To list is built to
				' exclude that first From resource.
				LoadCopyToResources()
			End If
			' The To choice is cleared even when no schedules came back, so the user must always
			' pick one explicitly.
			cboToResource.SelectedIndex = -1
		Catch ex As Exception
			' Errors are shown here, not rethrown, so Initialize still reaches its item-count
			' checks.
			HandleException(ex, Me.Text)
		Finally
			lResourceSchedules = Nothing
			lResourcesToProcess = Nothing
		End Try

	End Sub
	''' <summary>
	''' After Apply both selections are cleared, so a second Apply without new choices fails Verify
	''' with two rules.
	''' </summary>
	Private Sub Reset()
		cboToResource.SelectedIndex = -1
		cboFromResource.SelectedIndex = -1
	End Sub
	Private Sub LoadCopyToResources()
		Dim lCopyToResource As New AppointmentResources
		Dim lFilter As New DataAccess.Filters

		' Example: with resources 5 and 7 cached and 5 selected in From, the To list holds only 7.
		lFilter.Add(New DataAccess.Filter("AppointmentResourceId", DataAccess.OperatorType.NotEqualTo, cboFromResource.SelectedValue.ToString), DataAccess.ComparerType.And)
		lCopyToResource = mAppointmentResources.Search(lFilter)

		With cboToResource
			.BindingContext = New BindingContext
			.DataSource = lCopyToResource
			.ValueMember = "AppointmentResourceId"
			.DisplayMember = "Name"
		End With
		lCopyToResource = Nothing
		lFilter = Nothing
	End Sub
	''' <summary>
	''' All checks run before anything is thrown, so the user sees every problem at once.
	''' </summary>
	Private Sub Verify()
		mBrokenrules.Clear()

		If Me.cboFromResource.SelectedIndex = -1 Then
			mBrokenrules.Add( _
			Rule.LevelTypeEnum.Information, _
			mResourcemanager.GetString(10041D).Replace("{Control Label}", "Copy Resources From"), _
			"", _
			"cboFromResource")
		End If

		If Me.cboToResource.SelectedIndex = -1 Then
			mBrokenrules.Add( _
			Rule.LevelTypeEnum.Information, _
			mResourcemanager.GetString(10041D).Replace("{Control Label}", "Copy Resources To"), _
			"", _
			"cboToResource")
		End If

		' In VB, comparing a Date with Nothing compares it with the default Date value, which is
		' how an empty date is detected.
		If ctlDateRange.StartDate = Nothing Then		 'PRS-078
			mBrokenrules.Add( _
			Rule.LevelTypeEnum.Information, _
			mResourcemanager.GetString(10032D).Replace("{Control Label}", "Apply from Date"), _
			"", _
			"uccFrom")
		Else
			' A start date before today is rejected.
			If ctlDateRange.StartDate < Now.Date Then		 'PRS-078
				mBrokenrules.Add( _
			   Rule.LevelTypeEnum.Information, _
			   CType(mResourcemanager.GetString(10155D), String), _
			   "", _
			   "uccFrom") 'PRS-078
			End If		 'PRS-078
		End If

		If ctlDateRange.EndDate = Nothing Then		 'PRS-078
			mBrokenrules.Add( _
			Rule.LevelTypeEnum.Information, _
			mResourcemanager.GetString(10032D).Replace("{Control Label}", "Apply to Date"), _
			"", _
			"uccTo")
		Else
			' An end date later than the same day one year from today is rejected.
			If ctlDateRange.EndDate > DateAdd(DateInterval.Year, 1, Now.Date) Then			 'PRS-078
				mBrokenrules.Add( _
			 Rule.LevelTypeEnum.Information, _
			 CType(mResourcemanager.GetString(10211D), String), _
			 "", _
			 "uccTo") 'PRS-078
			End If		 'PRS-078
		End If

		' The order check runs only when both dates are present, so a missing date is reported
		' once and not twice.
		If (ctlDateRange.StartDate <> Nothing) And (ctlDateRange.EndDate <> Nothing) Then		 'PRS-078
			If ctlDateRange.StartDate > ctlDateRange.EndDate Then		 'PRS-078
				mBrokenrules.Add( _
			   Rule.LevelTypeEnum.Information, _
			   CType(mResourcemanager.GetString(10210D), String), _
			   "", _
			   "uccTo") 'PRS-078
			End If		 'PRS-078
		End If		 'PRS-078

		If mBrokenrules.Count > 0 Then
			' The button handlers catch this and pass it to HandleException, so ReplicateResource
			' never runs with invalid input.
			Throw (New DRALENIA.BPDS.FormVerificationException(mBrokenrules))
		End If

	End Sub
	Private Sub ReplicateResource()
		Dim Log As New Log
		Dim lViewLog As New frmViewLog
		Dim lLogItem As New LogItem

		Try
			Dim lEventLogText As String
			Dim lXlator As New DataAccess.Translator
			Dim lResult As String

			' The selected values are resource ids, converted to integers for the service call.
			lResult = WIC.ServiceAgents.ServiceInstance.CalendarServices.ReplicateResources(mAgencyId, mClinicId, Me.ctlDateRange.StartDate, Me.ctlDateRange.EndDate, CInt(Me.cboFromResource.SelectedValue), CInt(Me.cboToResource.SelectedValue))

			lXlator.fromXML(lResult, Log)

			' The last log entry's text carries {FromStaff} and {ToStaff} placeholders, replaced
			' with the names shown in the combos.
			lEventLogText = Log.Item(Log.Count - 1).EventText
			lLogItem.EventText = lEventLogText.Replace("{FromStaff}", Me.cboFromResource.Text).Replace("{ToStaff}", cboToResource.Text)
			' The last entry is replaced by a new LogItem that carries only the rewritten
			' EventText.
			Log.Item(Log.Count - 1) = lLogItem

			lXlator = Nothing
			lViewLog.TextToDisplay = Log.ToString
			lViewLog.Text = "Event Log - " & Me.Text
			lViewLog.CallingModule = WIC.Common.CallingModuleTypeEnum.Schedules
			lViewLog.CallingProcess = "I"
			lViewLog.AgencyId = mAgencyId
			lViewLog.ClinicId = mClinicId
			lViewLog.ShowDialog()

		Catch ex As Exception
			Throw ex
		Finally
			' The log viewer is disposed even when the service call or the XML translation fails.
			lViewLog.Dispose()
			Log = Nothing
		End Try

	End Sub
	Private Sub frmReplicateResource_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = Cursors.WaitCursor
		''CT-98 changes on 08/24/2006 to add the help icon
		Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.MasterCalendar, HelpIntegration.MainExecutableModeEnum.Web)

		Try
			' Initialize rethrows its own errors, and they are shown here with the form title.
			Initialize()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Dispose()
	End Sub
	Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Verify()
			ReplicateResource()
			' The form closes only when Verify and the replication both succeed; on failure it
			' stays open with the user's choices.
			Me.Dispose()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
		'PRS-079 added cursor statements and error handling code
		Me.Cursor = Cursors.WaitCursor
		Try
			Verify()
			ReplicateResource()
			Reset()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub cboFromResource_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFromResource.SelectedValueChanged
		Dim lResource As New AppointmentResources
		Dim lFilter As New DataAccess.Filters

		' Each new From choice rebuilds the To list from the full cached set minus that resource,
		' and the To selection is cleared so a stale choice cannot remain.
		lFilter.Add(New DataAccess.Filter("AppointmentResourceId", DataAccess.OperatorType.NotEqualTo, cboFromResource.SelectedValue), DataAccess.ComparerType.And)
		lResource = mAppointmentResources.Search(lFilter)

		With cboToResource
			.BindingContext = New BindingContext
			.DataSource = lResource
			.ValueMember = "AppointmentResourceId"
			.DisplayMember = "Name"
		End With

		cboToResource.SelectedIndex = -1

	End Sub
	Private Sub frmReplicateresource_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Releases the form's references when it closes, whichever button or key closed it.
		mBrokenrules = Nothing
		mResourcemanager = Nothing
		mAppointmentResources = Nothing
	End Sub
	Private Sub frmReplicateresource_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		'If the user pressed the enter key.
		If Asc(e.KeyChar) = CDbl(EnterKey) Then
			' Enter behaves exactly like OK, including closing the form on success.
			btnOk_Click(sender, e)
		End If
	End Sub
#End Region

#Region "Events"
	Private Sub CtlDateRange_FromDateChanged() Handles ctlDateRange.FromDateChanged

		' Entering a start date while the end is empty copies it into the end, giving a one-day
		' range by default.
		If (Me.ctlDateRange.StartDate <> Nothing) And (Me.ctlDateRange.EndDate = Nothing) Then
			Me.ctlDateRange.EndDate = Me.ctlDateRange.StartDate
		End If
	End Sub
#End Region

End Class
