' Lets a user view, add, edit and delete the time slots when appointment resources are available
' at one clinic on one date. On load, the form builds its title from AvailabilityDate. Initialize
' then fetches that day's schedules from the calendar service, fills the resource combo with the
' resources those schedules name, sets up the grid columns and shows the selected resource's
' slots. AgencyId, ClinicId, ClinicName and AvailabilityDate must be set before the form loads,
' because loading uses them at once. Add and edit go through frmUpdateResourceSchedules and then
' reload the grid from the service, while delete first asks the service whether appointments fall
' in the slot.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data
Imports System.Text
Imports System.ComponentModel
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports Wic.Common
Imports Wic.Security
Imports Wic.LocalCache
Imports Wic.Reporting
Imports Wic.ServiceAgents
Imports Wic.Windows.Reporting
Imports Wic.Calendar
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Reporting
Imports Wic.Utilities
Imports WIC.Shared
Imports System.Collections.Generic
Imports System.Security.Permissions

Public Class frmAdjustResourceSchedules
  Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Data "

  Private mAgencyId As String
  Private mClinicId As String
  Private mClinicName As String
  ''' <summary>
  ''' The list bound to the grid; it is replaced by a new instance on each reload, so an older
  ''' reference points at a list the grid no longer shows.
  ''' </summary>
  Private mResourceSchedules As Wic.Calendar.ResourceSchedules
  Private mBrokenRules As New Rules
  ''' <summary>
  ''' A single day, passed as both the start and the end of the service's date range so that only
  ''' that day's schedules come back.
  ''' </summary>
  Private mAvailabilityDate As Date
  ''' <summary>
  ''' Stays False until Initialize has filled the combo and grid; cboResource_SelectedIndexChanged
  ''' checks it, so the selection changes made inside LoadResource do not start a fetch before the
  ''' grid is ready.
  ''' </summary>
  Private mResorceStatus As Boolean

  'Form constants
  Private Const FormTitle As String = "Adjust Resource Schedules - {Month}"
  ''' <summary>
  ''' Must equal the name of the ResourceSchedules collection bound to dgScheduledResources, since
  ''' the DataGrid applies a table style only when its MappingName matches the bound list.
  ''' </summary>
  Private Const TableMappingName As String = "ResourceSchedules"

  Private Const ResourceColumnWidth As Integer = 240
  ''' <summary>
  ''' These column names must be ResourceSchedule property names, because each grid column binds to
  ''' the property with that name.
  ''' </summary>
  Private Const ResourceColumnName As String = "ResourceName"
  Private Const ResourceDisplayName As String = "Resource"

  Private Const StartTimeColumnWidth As Integer = 75
  Private Const StartTimeColumnName As String = "StartTime"
  Private Const StartTimeDisplayName As String = "Start Time"

  Private Const EndTimeColumnWidth As Integer = 75
  Private Const EndTimeColumnName As String = "EndTime"
  Private Const EndTimeDisplayName As String = "End Time"

#End Region

#Region " Public Class Properties "

  ''' <summary>
  ''' Read by the Load handler, so it has to be set before the form is shown.
  ''' </summary>
  Public Property AvailabilityDate() As Date
    Get
      Return mAvailabilityDate
    End Get
    Set(ByVal Value As Date)
      mAvailabilityDate = Value
    End Set
  End Property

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

  Public Property ClinicName() As String
    Get
      Return mClinicName
    End Get
    Set(ByVal Value As String)
      mClinicName = Value
    End Set
  End Property

#End Region

#Region " Helper Functions "

  '''******************************************************************************
  ''' <summary>
  ''' Validate fields
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  '''******************************************************************************
  Private Sub Verify()

    Dim ResourceManager As New Wic.Common.ResourceManager
    Try
      mBrokenRules.Clear()
      Me.ClearHalo()


      ' Only one rule is checked: a resource must be selected in the combo.
      If (Me.cboResource.SelectedIndex = -1) Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, ResourceManager.GetString(ResourceTextEnum.ErrorMessage10032).Replace("{Control Label}", ResourceDisplayName), "", ResourceDisplayName)
      End If
    Catch Ex As System.Exception
      ' A failure during checking becomes a broken rule, so the caller still receives a
      ' FormVerificationException and not the raw exception.
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, Ex.Message, "", "")

    Finally
      ResourceManager = Nothing
      ' The throw sits in Finally, so the exception carries every collected rule; with no broken
      ' rule Verify simply returns.
      If mBrokenRules.Count > 0 Then
        Throw New FormVerificationException(mBrokenRules)
      End If
    End Try

  End Sub 'Verify


  '''Begin private methods
  '''''***************************************************************************
  '''''' <summary>
  '''''' Populate form data
  '''''' </summary>
  ''''''''*****************************************************************************
  Private Sub Initialize()

    Dim XlatBO As New Translator

    Try
      Me.lblServiceSiteValue.Text = ClinicName

      mResourceSchedules = New Wic.Calendar.ResourceSchedules
      ' This call has no resource argument, so it returns every resource's schedules for the day;
      ' here they only decide which resources go into the combo.
      XlatBO.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetResourceSchedules(mAgencyId, mClinicId, mAvailabilityDate, mAvailabilityDate), mResourceSchedules)

      ' Order matters: LoadResource selects the first resource and PopulateScheduleResourcesGrid
      ' reads that SelectedValue. The flag is set last so the combo's change event does nothing
      ' until then.
      If mResourceSchedules.Count > 0 Then
        LoadResource()
        ClearDataGrid()
        AddScheduleResources()
        PopulateScheduleResourcesGrid()
        mResorceStatus = True

      Else
        ' With no schedules the combo stays unbound, so add, edit and delete are disabled, since
        ' each needs a selected resource or row.
        Me.btnAdd.Enabled = False
        Me.btnEdit.Enabled = False
        Me.btnDelete.Enabled = False
      End If
    Catch Ex As Exception
      Throw Ex
    Finally
      XlatBO = Nothing
    End Try
  End Sub

  Private Sub LoadResource()
    Dim AppointmentResources As New AppointmentResources
    Dim ResourceFilters As Filters
    Dim ResourceSchedule As ResourceSchedule
    Dim LRD As New LocalReferenceData
    ResourceFilters = New Filters
    Try
      ' Loads every appointment resource from the local reference cache; the search below narrows
      ' it.
      LRD.GetData(LocalReferenceData.TableEnum.AppointmentResources, Mapping.AppointmentResourceMapping.GetMappings(), AppointmentResources, Nothing, False)
      For Each ResourceSchedule In mResourceSchedules

        ' Adds one equality filter per schedule, joined with Or. For example, schedules for
        ' resources 4, 4 and 7 build Id = 4 Or Id = 4 Or Id = 7.
        ResourceFilters.Add(New Filter("AppointmentResourceId", OperatorType.Equal, ResourceSchedule.AppointmentResourceId), ComparerType.Or)

      Next
      AppointmentResources = CType(AppointmentResources.Search(ResourceFilters), AppointmentResources)
      If (AppointmentResources.Count > 0) Then
        With Me.cboResource
          ' A new BindingContext gives the combo its own currency manager, separate from the
          ' grid's. Setting SelectedIndex raises SelectedIndexChanged, which the status flag keeps
          ' idle here.
          .BindingContext = New BindingContext()
          .DataSource = AppointmentResources
          .ValueMember = "AppointmentResourceId"
          .DisplayMember = "Name"
          .SelectedIndex = 0
        End With
      End If
    Catch Ex As Exception
      Throw Ex
    Finally
      AppointmentResources = Nothing
      LRD = Nothing
      ResourceFilters = Nothing

    End Try


  End Sub


  Private Sub ClearDataGrid()
    Try
      ' Unbinding first makes the next DataSource assignment rebuild the rows from the new list.
      Me.dgScheduledResources.DataSource = Nothing
      Me.dgScheduledResources.Refresh()
    Catch Ex As Exception
      Throw Ex
    End Try

  End Sub

  Private Sub AddScheduleResources()
    Dim myTableStyle As New DataGridTableStyle

    Try
      myTableStyle.RowHeadersVisible = False
      myTableStyle.MappingName = TableMappingName
      ' Read-only, so changes reach the schedules only through the Add and Edit dialogs.
      myTableStyle.ReadOnly = True

      'Resource
      Wic.Windows.Common.GuiUtils.AddColumnToTableStyle( _
      myTableStyle, _
      ResourceColumnName, _
      ResourceDisplayName, _
      ResourceColumnWidth, _
      "", _
      HorizontalAlignment.Left, _
      False)

      'StartTime
      Wic.Windows.Common.GuiUtils.AddColumnToTableStyle( _
      myTableStyle, _
      StartTimeColumnName, _
      StartTimeDisplayName, _
      StartTimeColumnWidth, _
      "", _
      HorizontalAlignment.Left, _
      False)

      'EndTime
      Wic.Windows.Common.GuiUtils.AddColumnToTableStyle( _
      myTableStyle, _
      EndTimeColumnName, _
      EndTimeDisplayName, _
      EndTimeColumnWidth, _
      "", _
      HorizontalAlignment.Left, _
      False)

      ' Initialize calls this once, and the style stays in place across the later ClearDataGrid
      ' and rebind calls.
      Me.dgScheduledResources.TableStyles.Add(myTableStyle)
      Me.dgScheduledResources.AllowNavigation = False
      Me.dgScheduledResources.AllowSorting = True
      myTableStyle = Nothing

    Catch Ex As Exception
      Throw Ex

    Finally
      myTableStyle = Nothing
    End Try

  End Sub

  Private Sub PopulateScheduleResourcesGrid()
    Dim XlatBO As New Translator
    Dim resourceSchedule As ResourceSchedule
    Dim AppointmentResource As AppointmentResource

    Try
      mResourceSchedules = New Wic.Calendar.ResourceSchedules
      ' Refetches only the selected resource's schedules for the day and replaces
      ' mResourceSchedules, so after add, edit or delete the grid shows what the service returns.
      XlatBO.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetResourceSchedules(Me.AgencyId, Me.ClinicId, Me.AvailabilityDate, Me.AvailabilityDate, CType(Me.cboResource.SelectedValue.ToString(), Integer)), mResourceSchedules)

      If mResourceSchedules.Count > 0 Then

        ' Sorts on the StartTime values as received, before the colon conversion below.
        mResourceSchedules.Sort(StartTimeColumnName, SortDirection.Ascending)

        For Each resourceSchedule In mResourceSchedules

          ' A schedule carries only AppointmentResourceId, so its display name is taken from the
          ' resources bound to the combo.
          For Each AppointmentResource In CType(Me.cboResource.DataSource, AppointmentResources)

            If AppointmentResource.AppointmentResourceId = resourceSchedule.AppointmentResourceId Then
              resourceSchedule.ResourceName = AppointmentResource.Name
            End If

          Next

          ' Times without a colon are converted by ConvertStringToTime for display; times that
          ' already contain a colon stay as they are.
          If ((resourceSchedule.StartTime).IndexOf(":") = -1) Then
            resourceSchedule.StartTime = Wic.Common.Utilities.ConvertStringToTime(resourceSchedule.StartTime)

          End If

          If ((resourceSchedule.EndTime).IndexOf(":") = -1) Then
            resourceSchedule.EndTime = Wic.Common.Utilities.ConvertStringToTime(resourceSchedule.EndTime)

          End If

        Next

        Me.dgScheduledResources.BindingContext = New BindingContext()
        Me.dgScheduledResources.DataSource = mResourceSchedules
        Me.dgScheduledResources.Refresh()
        ' The list is non-empty in this branch, so row 0 exists to select.
        Me.dgScheduledResources.Select(0)
        Me.btnEdit.Enabled = True
        Me.btnDelete.Enabled = True

      Else
        Me.btnEdit.Enabled = False
        Me.btnDelete.Enabled = False
      End If

    Catch Ex As Exception
      Throw Ex

    Finally
      XlatBO = Nothing

    End Try

  End Sub

  ''' <summary>
  ''' This function converts a hh:mm [A/P] into a numeric value for comparison
  ''' </summary>
  ''' <param name="val">The value to be parsed</param>
  Private Function FormatTime(ByVal val As String) As String
    ' Strips the colon and the am/pm suffix and shifts pm times onto a 24-hour scale. For example,
    ' "1:30 PM" becomes "130 pm", then 130 + 1200 = "1330", and "12:15 AM" becomes 1215 - 1200 =
    ' "15". Text that CDbl cannot read raises an exception to the caller.
    Dim rval, dumchar As String
    rval = val.ToLower
    dumchar = rval.Replace(":", "")
    If dumchar.Contains("pm") Then
      dumchar = dumchar.Replace("pm", "")
      ' Noon-hour pm values are already 1200 or more, so they are not shifted.
      If CDbl(dumchar) < 1200 Then dumchar = (CDbl(dumchar) + 1200).ToString
    Else
      dumchar = dumchar.Replace("am", "")
      ' Input without a suffix also takes this branch; "09:00" gives "0900", which is below 1200
      ' and stays unchanged.
      If CDbl(dumchar) >= 1200 Then dumchar = (CDbl(dumchar) - 1200).ToString
    End If
    FormatTime = dumchar
  End Function

  '''************************************************************************
  ''' <summary>
  ''' Form load
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  '''************************************************************************
  Private Sub frmAdjustResourceSchedules_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Cursor = Cursors.WaitCursor
    Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Calendar)
    Dim ResourceManager As New Wic.Common.ResourceManager
    Dim Availability As New StringBuilder

    Try
      With Availability
        ' The month number is looked up in the AvailabilityDay dictionary category to get its
        ' text, so day 5 gives a title of the form "Adjust Resource Schedules - <month text> 5,
        ' <year>".
        .Append(Wic.LocalCache.Dictionary.GetListItemDescription(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.AvailabilityDay, AvailabilityDate.Month.ToString, False))
        .Append(" ")
        .Append(AvailabilityDate.Day.ToString())
        .Append(", ")
        .Append(AvailabilityDate.Year.ToString())
      End With

      Me.Icon = ResourceManager.GetIcon(ResourceIconEnum.WCEligibilityIcon)
      Me.Text = FormTitle.Replace("{Month}", Availability.ToString())

      ' Errors from Initialize and its helpers are rethrown up to here and shown by
      ' HandleException.
      Initialize()

    Catch ex As Exception
      HandleException(ex, Me.Text)

    Finally
      ResourceManager = Nothing
      Availability = Nothing
      Cursor = Cursors.Default

    End Try
  End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Dim ResourceManager As New Wic.Common.ResourceManager
    Dim ResourceFilters As New Filters
    Dim ResourceSchedule As New ResourceSchedule
    Dim schedules As New ResourceSchedules
    Dim buffer As String = String.Empty
    Dim Translator As New Translator

    Try
      ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
      If MsgBox(ResourceManager.GetString(ResourceTextEnum.ConfirmationMessage5092), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

        schedules = CType(Me.dgScheduledResources.DataSource, ResourceSchedules)
        ' The current cell's row number indexes the bound collection, which at this point is the
        ' same list as mResourceSchedules.
        ResourceSchedule = CType(schedules(Me.dgScheduledResources.CurrentCell.RowNumber), ResourceSchedule)
        ' Deletion goes ahead only when the service reports no appointments for this resource in
        ' the slot. Start and end are sent as FormatTime's numeric strings, such as "1330".
        If Not WIC.ServiceAgents.ServiceInstance.CalendarServices().AppointmentsScheduledForResourceDateTime( _
              ResourceSchedule.AgencyId, _
              ResourceSchedule.ClinicId, _
              ResourceSchedule.AvailabilityDate, _
              ResourceSchedule.AppointmentResourceId, _
              True, _
              FormatTime(ResourceSchedule.StartTime), _
              FormatTime(ResourceSchedule.EndTime)) Then
          ' toXML fills buffer with the schedule as XML, the form DeleteResourceSchedule accepts.
          Translator.toXML(ResourceSchedule, buffer)
          WIC.ServiceAgents.ServiceInstance.CalendarServices().DeleteResourceSchedule(buffer)
          ' The row is removed locally, with no new fetch from the service.
          schedules.RemoveAt(Me.dgScheduledResources.CurrentCell.RowNumber)
          ' Edit and delete stay disabled until the grid's SelectionChanged handler enables them
          ' again.
          Me.btnEdit.Enabled = False
          Me.btnDelete.Enabled = False
          ' The remaining items are copied into a new collection and rebound, so the grid redraws
          ' from a fresh list.
          mResourceSchedules = New Wic.Calendar.ResourceSchedules
          For Each ResourceSchedule In schedules
            mResourceSchedules.Add(ResourceSchedule)
          Next
          ClearDataGrid()
          Me.dgScheduledResources.DataSource = mResourceSchedules
          Me.dgScheduledResources.Refresh()
        Else
          ' Reuses a stock message with the word "date" replaced by "time period".
          MsgBox(ResourceManager.GetString(ResourceTextEnum.ErrorMessage20090).Replace("date", "time period"))
        End If

      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)

    Finally
      Translator = Nothing
      ResourceManager = Nothing
      ResourceFilters = Nothing
      Cursor = Cursors.Default
      ResourceSchedule = Nothing
      schedules = Nothing
    End Try
  End Sub

  Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
    Dim UpdateResourceSchedules As New frmUpdateResourceSchedules
    Dim ResourceSchedule As ResourceSchedule

    Cursor = Cursors.WaitCursor
    Try
      ' The dialog receives the bound schedule object taken from the list at the current row.
      UpdateResourceSchedules.ResourceSchedule = mResourceSchedules(Me.dgScheduledResources.CurrentCell.RowNumber)
      If UpdateResourceSchedules.ShowDialog() = DialogResult.OK Then
        ResourceSchedule = UpdateResourceSchedules.ResourceSchedule
        ' The old entry is swapped for the returned one, and PopulateScheduleResourcesGrid then
        ' refetches and re-sorts the list from the service.
        mResourceSchedules.Remove(mResourceSchedules(Me.dgScheduledResources.CurrentCell.RowNumber))
        mResourceSchedules.Add(ResourceSchedule)
        ClearDataGrid()
        PopulateScheduleResourcesGrid()
      End If
    Catch Ex As Exception
      HandleException(Ex, Me.Text)

    Finally
      ResourceSchedule = Nothing
      Cursor = Cursors.Default
      ' Runs in Finally, so the dialog is disposed whether it was confirmed, cancelled or failed.
      UpdateResourceSchedules.Dispose()

    End Try
  End Sub

  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
    Dim UpdateResourceSchedules As New frmUpdateResourceSchedules
    Dim ResourceSchedule As ResourceSchedule
    Dim newSchedule As New ResourceSchedule

    Cursor = Cursors.WaitCursor
    Try
      ' These pre-filled keys tie the new slot to this clinic, this date and the resource chosen
      ' in the combo, while the dialog supplies the times.
      newSchedule.ClinicId = ClinicId
      newSchedule.AgencyId = AgencyId
      newSchedule.AppointmentResourceId = CInt(cboResource.SelectedValue.ToString())
      newSchedule.AvailabilityDate = AvailabilityDate
      UpdateResourceSchedules.ResourceSchedule = newSchedule

      If UpdateResourceSchedules.ShowDialog() = DialogResult.OK Then
        ResourceSchedule = UpdateResourceSchedules.ResourceSchedule
        mResourceSchedules.Add(ResourceSchedule)
        ClearDataGrid()
        PopulateScheduleResourcesGrid()
      End If
    Catch Ex As Exception
      HandleException(Ex, Me.Text)

    Finally
      ResourceSchedule = Nothing
      Cursor = Cursors.Default
      UpdateResourceSchedules.Dispose()
      newSchedule = Nothing
    End Try
  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    ' Dispose closes the form, which raises the Closing handler below.
    Dispose()
  End Sub


  Private Sub cboResource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboResource.SelectedIndexChanged
    Cursor = Cursors.WaitCursor
    Dim XlatBO As New Translator
    Try
      ' Does nothing while the combo is being bound in LoadResource, when the flag is still False,
      ' or when it has no value.
      If (cboResource.SelectedValue Is Nothing) = False And mResorceStatus Then
        mResourceSchedules = New Wic.Calendar.ResourceSchedules
        ' Fills mResourceSchedules, which PopulateScheduleResourcesGrid then fetches again and
        ' replaces.
        XlatBO.fromXML(WIC.ServiceAgents.ServiceInstance.CalendarServices().GetResourceSchedules(Me.AgencyId, Me.ClinicId, Me.AvailabilityDate, Me.AvailabilityDate, CType(Me.cboResource.SelectedValue.ToString(), Integer)), mResourceSchedules)
        ClearDataGrid()
        PopulateScheduleResourcesGrid()
      End If
    Catch Ex As Exception
      HandleException(Ex, Me.Text)

    Finally
      XlatBO = Nothing
      Cursor = Cursors.Default

    End Try
  End Sub

#End Region

#Region " Control Events "

  Private Sub frmAdjustResourceSchedules_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' Drops the form's references to the schedule list and the rule set.
    mResourceSchedules = Nothing
    mBrokenRules = Nothing
  End Sub

  ''' <summary>
  ''' Any selection change enables edit and delete again, undoing the disable applied after a
  ''' delete.
  ''' </summary>
  Private Sub dgScheduledResources_SelectionChanged() Handles dgScheduledResources.SelectionChanged
    Cursor = Cursors.WaitCursor
    Try
      Me.btnEdit.Enabled = True
      Me.btnDelete.Enabled = True

    Catch Ex As Exception
      HandleException(Ex, Me.Text)

    Finally
      Cursor = Cursors.Default

    End Try
  End Sub


#End Region


End Class '=== frmAdjustResourceSchedules ===
