''' -----------------------------------------------------------------------------
''' <summary>
''' Summary of CtlReportInputBase.
''' </summary>
''' -----------------------------------------------------------------------------
Partial Public Class CtlReportInputBase
  Inherits BaseUserControl

#Region " Properties "
#Region " Control Arrays "
#End Region

#Region " Variables "
#End Region

#Region " Enums "
  ''' <summary>
  ''' Zero-based positions, one per kind of input row, running from the month range at 0 to the
  ''' report destination with Excel at 19.
  ''' </summary>
  Private Enum RowIndex
    MonthRange = 0
    DateRange = 1
    MonthYear = 2
    SummaryDetail = 3
    DetailSummary = 4
    ReportBy = 5
    GranteeDropDown = 6
    AgencyDropDown = 7
    ClinicDropDown = 8
    ClinicListBox = 9
    FoodCenterListBox = 10
    WicCategoryListBox = 11
    WicCategoryRadioButtons = 12
    DateRange2 = 13
    IncludeMidCertification = 14
    ParticipationSelection1 = 15
    SelectionCriteria = 16
    GenericRadioButtons = 17
    ReportDestinationWithoutExcel = 18
    ReportDestinationWithExcel = 19
  End Enum
#End Region

#End Region

#Region " (Public) Method - OnVerifyControls "

  ''' <summary>
  ''' The base checks run first, and then each group that the Show properties make visible adds its
  ''' own Stop rules. Each rule carries the failing control's Tag, so the failure is tied back to
  ''' that control. A control is checked only while Me(control) is true. Several rules can be added
  ''' in one call, because no group returns early.
  ''' </summary>
  Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
    MyBase.OnVerifyControls(BrokenRules)

    Dim ErrorMessage As String
    If ShowMonthYear Then

      ' Required-field check: message 10603 is filled in with the label's text, so the wording
      ' follows the label the user sees.
      If Me(Me.cboMonth) AndAlso Me.cboMonth.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblMonth.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(cboMonth.Tag))
      End If

      If Me(Me.nudYear) AndAlso nudYear.Text.Trim = String.Empty Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblYear.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(nudYear.Tag))
      End If

      ' The month/year is compared with MaximumDate only when a maximum is set (below
      ' Date.MaxValue), ProcessControl exists, and both the month and the year are filled in. An
      ' empty field has already been reported above.
      If Me.MaximumDate < Date.MaxValue AndAlso
         Me.ProcessControl IsNot Nothing AndAlso
         Not Me.cboMonth.HasNoValue AndAlso nudYear.Text.Trim <> String.Empty Then

        ' Both sides are fixed-width yyyyMM strings, so string order equals calendar order. For
        ' example, a maximum of March sorts below a selected May of the same year, so May is
        ' reported as not yet available.
        Dim maxYearMonth As String = Me.MaximumDate.ToString("yyyyMM")
        Dim currentYearMonth As String = Me.YearMonth
        If maxYearMonth < currentYearMonth Then
          'If the current month/year is not available yet, just indicate that it's not available yet.
          ErrorMessage = WIC.Common.ResourceManager.GetString(5123)
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(cboMonth.Tag))
          ' A second rule, with the literal message "<NODISPLAY>", is tied to the year control.
          ' One failure therefore flags both the month and the year control, while the readable
          ' text sits on the month.
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, "<NODISPLAY>", "", CStr(nudYear.Tag))

        End If

      End If

    End If   'ShowMonthYear

    If Me.ShowGranteeDropDown Then

      If Me(Me.cboGrantee) AndAlso Me.cboGrantee.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblGranteeDropDown.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(cboGrantee.Tag))
      End If

    End If

    If Me.ShowAgencyDropDown Then

      If Me(Me.cboAgency) AndAlso Me.cboAgency.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblAgencyDropDown.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(cboAgency.Tag))
      End If

    End If

    If Me.ShowClinicDropDown Then

      If Me(Me.cboClinic) AndAlso Me.cboClinic.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblClinicDropDown.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(cboClinic.Tag))
      End If

    End If

    If Me.ShowClinicListBox Then

      If Me(Me.lstClinic) AndAlso Me.lstClinic.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblClinicListBox.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(lstClinic.Tag))
      End If

    End If

    If Me.ShowFoodCenterListBox Then

      If Me(Me.lstFoodCenter) AndAlso Me.lstFoodCenter.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblFoodCenterListBox.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(lstFoodCenter.Tag))
      End If

    End If

    If Me.ShowWicCategoryListBox Then
      If Me(Me.lstWicCategory) AndAlso Me.lstWicCategory.HasNoValue Then
        ErrorMessage = WIC.Common.ResourceManager.GetString(10603, lblWICCategoryListBox.Text)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, ErrorMessage, "", CStr(lstWicCategory.Tag))
      End If
    End If

    ' For Date, Nothing is Date.MinValue. An empty combo therefore yields MinValue, so "= Nothing"
    ' below means not chosen and "> Nothing" means chosen.
    If Me.ShowMonthRange Then 'Month Range controls visible
      Dim errMessage As String
      Dim fromMonth As DateTime
      Dim toMonth As DateTime
      Dim fromMonthMsg As String
      Dim toMonthMsg As String

      fromMonthMsg = Trim(lblFromMonth.Text)
      toMonthMsg = Trim(lblToMonth.Text.Trim)
      fromMonth = If(Me.cboFromMonth.HasNoValue, Nothing, CType(cboFromMonth.SelectedValue, Date))

      toMonth = If(Me.cboToMonth.HasNoValue, Nothing, CType(cboToMonth.SelectedValue, Date))

      ' From and To are each required independently, and each missing one adds its own rule.
      If Me(cboFromMonth) AndAlso fromMonth = Nothing Then
        errMessage = WIC.Common.ResourceManager.GetString(10603, fromMonthMsg + " date")
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(cboFromMonth.Tag))
      End If
      If Me(cboToMonth) AndAlso toMonth = Nothing Then
        errMessage = WIC.Common.ResourceManager.GetString(10603, toMonthMsg + " date")
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(cboToMonth.Tag))
      End If

      ' With CheckMonthsEqual only the year and month are compared, so different days within the
      ' same month pass. The comparison is skipped unless both months are chosen.
      If Me.CheckMonthsEqual Then
        'To and From Dates must be equal
        If fromMonth > Nothing AndAlso toMonth > Nothing Then
          If fromMonth.Year <> toMonth.Year OrElse
             fromMonth.Month <> toMonth.Month Then
            ' Message 10608 is the default. It is replaced by fixed text when the Enrolled or
            ' Participating selection-criteria option is checked, and Enrolled wins if both are
            ' checked.
            errMessage = WIC.Common.ResourceManager.GetString(10608, fromMonthMsg, toMonthMsg)
            If rdoSelectionCriteriaEnrolledTo.Checked Then
              errMessage = "The From and To Dates must be the same value when Enrolled is selected."
            ElseIf rdoSelectionCriteriaParticipatingTo.Checked Then
              errMessage = "The From and To Dates must be the same value when Participating is selected."
            End If
            ' The mismatch is reported once, against the From control only.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(cboFromMonth.Tag))
          End If
        End If

      Else
        'To Date must be >= From Date
        If fromMonth > Nothing AndAlso
           toMonth > Nothing AndAlso
           fromMonth > toMonth Then
          ' Without the equality rule, only From after To fails: the full dates are compared, and
          ' equal months pass.
          errMessage = WIC.Common.ResourceManager.GetString(10607, fromMonthMsg, toMonthMsg)
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(cboFromMonth.Tag))
        End If

      End If

    End If

    ' Both date-range modes share uccFromDate and uccToDate, so a single set of checks serves
    ' either one.
    If Me.ShowDateRange OrElse Me.ShowDateRange2 Then
      Dim errMessage As String
      Dim fromDate As Date
      Dim toDate As Date
      Dim fromDateMsg As String
      Dim toDateMsg As String

      fromDateMsg = Trim(lblFromDate.Text)
      toDateMsg = Trim(lblToDate.Text.Trim)
      ' An empty date picker maps to Date.MinValue, which is the same "= Nothing" convention as
      ' the month range, but missing dates use message 10604.
      fromDate = If(Me.uccFromDate.HasNoValue, Nothing, CType(uccFromDate.Value, Date))
      toDate = If(Me.uccToDate.HasNoValue, Nothing, CType(uccToDate.Value, Date))

      If Me(uccFromDate) AndAlso fromDate = Nothing Then
        errMessage = WIC.Common.ResourceManager.GetString(10604, fromDateMsg + " date")
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccFromDate.Tag))
      End If

      If Me(uccToDate) AndAlso toDate = Nothing Then
        errMessage = WIC.Common.ResourceManager.GetString(10604, toDateMsg + " date")
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccToDate.Tag))
      End If

      'To Date must be >= From Date
      If fromDate > Nothing AndAlso toDate > Nothing AndAlso fromDate > toDate Then
        ' This check is skipped when either date is missing, so an empty field yields only its
        ' required-field rule.
        errMessage = WIC.Common.ResourceManager.GetString(10607, fromDateMsg, toDateMsg)
        BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccFromDate.Tag))
      End If

      'Date range must be valid based on some provided master processing date
      'and defined current date
      If fromDate > Nothing Then
        ' A MinimumDate above MinValue is a lower bound. When it equals today, message 10622 needs
        ' only the label. Otherwise 10668 also shows the bound as MM/dd/yyyy; for example, a bound
        ' five days ago is printed in that form.
        If MinimumDate > Nothing AndAlso
         fromDate < MinimumDate Then
          If MinimumDate = Date.Today Then
            errMessage = WIC.Common.ResourceManager.GetString(10622, fromDateMsg)
          Else
            errMessage = WIC.Common.ResourceManager.GetString(10668, "The " + fromDateMsg + " date", MinimumDate.ToString("MM/dd/yyyy"))
          End If
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccFromDate.Tag))
        End If

        ' A MaximumDate below Date.MaxValue is an upper bound, with the same split: 10619 when the
        ' bound is today, otherwise 10665 with the formatted bound.
        If MaximumDate < Date.MaxValue AndAlso
           fromDate > MaximumDate Then
          If MaximumDate = Date.Today Then
            errMessage = WIC.Common.ResourceManager.GetString(10619, fromDateMsg)
          Else
            errMessage = WIC.Common.ResourceManager.GetString(10665, "The " + fromDateMsg + " date", MaximumDate.ToString("MM/dd/yyyy"))
          End If
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccFromDate.Tag))
        End If
      End If

      'Date range must be valid based on some provided master processing date
      'and defined current date
      If toDate > Nothing Then
        ' The To date gets the same two bound checks as From, but its rules are tied to uccToDate.
        If MinimumDate > Nothing AndAlso
         toDate < MinimumDate Then
          If MinimumDate = Date.Today Then
            errMessage = WIC.Common.ResourceManager.GetString(10622, toDateMsg)
          Else
            errMessage = WIC.Common.ResourceManager.GetString(10668, "The " + toDateMsg + " date", MinimumDate.ToString("MM/dd/yyyy"))
          End If
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccToDate.Tag))
        End If

        If MaximumDate < Date.MaxValue AndAlso
           toDate > MaximumDate Then
          If MaximumDate = Date.Today Then
            errMessage = WIC.Common.ResourceManager.GetString(10619, toDateMsg)
          Else
            errMessage = WIC.Common.ResourceManager.GetString(10665, "The " + toDateMsg + " date", MaximumDate.ToString("MM/dd/yyyy"))
          End If
          BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Stop, errMessage, "", CStr(uccToDate.Tag))
        End If
      End If
    End If

  End Sub

#End Region

#Region " Control Event Handlers "

#Region " (Private) Method - cboGrantee_EnabledChanged "

  ' A list is cleared when its own control is turned off, not when the whole dialog is (Mono disables a form while
  ' a modal window, such as a message box, is open over it).
  Private Sub cboGrantee_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGrantee.EnabledChanged
    Try
      ' The clearing happens only on the transition to disabled. Re-enabling the combo leaves the
      ' lists as they are until something reloads them.
      If Not cboGrantee.Enabled AndAlso Me.Enabled Then
        'This disables all child grantees
        ClearGrantees()
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - cboGrantee_SelectedIndexChanged "

  ''' <summary>
  ''' This is the top of the cascade. Choosing a grantee reloads agencies, and SelectedIndex -1
  ''' (nothing chosen) empties them. Nothing happens while the grantee drop-down is hidden.
  ''' </summary>
  Private Sub cboGrantee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGrantee.SelectedIndexChanged
    Try
      If Me.ShowGranteeDropDown Then
        If cboGrantee.SelectedIndex >= 0 Then
          LoadAgencies()
        Else
          ClearAgencies()
        End If
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - cboAgency_EnabledChanged "

  Private Sub cboAgency_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.EnabledChanged
    Try
      ' The same rule as for the grantee combo, one level down: disabling the agency combo on an
      ' enabled control empties what depends on it.
      If Not cboAgency.Enabled AndAlso Me.Enabled Then
        'This disables all child agencies
        ClearAgencies()
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - ResizeAgency "

  ''' <summary>
  ''' This acts only when cboAgency holds exactly one child control. The child is centred vertically
  ''' using integer division; for example, a combo 21 high and a child 15 high give Top = 3. A child
  ''' taller than the combo is left as it is. The width is stretched to the combo's width.
  ''' </summary>
  Private Sub ResizeAgency()
    Try
      ' Resize the combobox cboAgency control
      If cboAgency.Controls.Count = 1 Then
        Dim childControl As Control

        childControl = cboAgency.Controls(0)
        If childControl.Height <= cboAgency.Height Then
          childControl.Top = (cboAgency.Height - cboAgency.Controls(0).Height) \ 2
          childControl.Width = cboAgency.Width
        End If
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - cboAgency_Resize "

  ''' <summary>
  ''' Resize and SizeChanged both route here. Repeated calls for the same size set the same values,
  ''' so running twice does no harm.
  ''' </summary>
  Private Sub cboAgency_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.Resize
    ResizeAgency()
  End Sub

#End Region

#Region " (Private) Method - cboAgency_SizeChanged "

  Private Sub cboAgency_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SizeChanged
    ResizeAgency()
  End Sub

#End Region

#Region " (Private) Method - cboAgency_SelectedIndexChanged "

  ''' <summary>
  ''' When agencies are shown, a chosen agency reloads clinics and/or food centres, depending on
  ''' which of them are visible. When agencies are hidden, those dependent lists are cleared
  ''' instead. SelectedIndex -1 reloads nothing.
  ''' </summary>
  Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
    Dim selectedAgency As WIC.Utilities.Agency

    Try
      If ShowAgencyDropDown Then
        If Me.ShowClinicDropDown Or Me.ShowClinicListBox Then
          If cboAgency.SelectedIndex >= 0 Then
            LoadClinics()
            If Me.ShowAgencyLabel Then
              ' The agency's Name is written onto cboAgency's first child control. This needs at
              ' least one child; an exception here goes to HandleException.
              selectedAgency = DirectCast(cboAgency.Items(cboAgency.SelectedIndex), WIC.Utilities.Agency)
              cboAgency.Controls(0).Text = selectedAgency.Name
            End If
          End If
        End If
        ' The food-centre load is independent of the clinic load, so one agency change can reload
        ' both lists and write the same label twice.
        If Me.ShowFoodCenterListBox Then
          If cboAgency.SelectedIndex >= 0 Then
            LoadFoodCenters()
            If Me.ShowAgencyLabel Then
              selectedAgency = DirectCast(cboAgency.Items(cboAgency.SelectedIndex), WIC.Utilities.Agency)
              cboAgency.Controls(0).Text = selectedAgency.Name
            End If
          End If
        End If
      Else
        ' The branch runs when the agency drop-down is hidden, and only lists that are shown are
        ' cleared.
        If Me.ShowClinicDropDown Or Me.ShowClinicListBox Then
          ClearClinics()
        End If
        If Me.ShowFoodCenterListBox Then
          ClearFoodCenters()
        End If
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - cboClinic_EnabledChanged "

  Private Sub cboClinic_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClinic.EnabledChanged
    Try
      ' The clinic combo and the clinic list box both clear the same clinic data, whichever of
      ' them is turned off.
      If Not cboClinic.Enabled AndAlso Me.Enabled Then
        'This disables all child clinics
        ClearClinics()
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - lstClinic_EnabledChanged "

  Private Sub lstClinic_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstClinic.EnabledChanged
    Try
      If Not lstClinic.Enabled AndAlso Me.Enabled Then
        'This disables all child clinics
        ClearClinics()
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - OnReportByChanged "

  ''' <summary>
  ''' Only the visible controls are enabled or disabled. Turning a visible control off fires its
  ''' EnabledChanged handler, which clears its dependents first. All four lists are then reloaded in
  ''' grantee, agency, clinic, food-centre order, which is the same parent-to-child order as the
  ''' selection cascade.
  ''' </summary>
  Private Sub OnReportByChanged(ByVal bGranteeEnabled As Boolean,
                                ByVal bAgencyEnabled As Boolean,
                                ByVal bClinicEnabled As Boolean,
                                ByVal bFoodCenterEnabled As Boolean)

    If Me.ShowGranteeDropDown Then
      cboGrantee.Enabled = bGranteeEnabled
    End If


    If Me.ShowAgencyDropDown Then
      cboAgency.Enabled = bAgencyEnabled
    End If

    If Me.ShowClinicDropDown Then
      cboClinic.Enabled = bClinicEnabled
    End If

    If Me.ShowClinicListBox Then
      lstClinic.Enabled = bClinicEnabled
    End If

    If Me.ShowFoodCenterListBox Then
      lstFoodCenter.Enabled = bFoodCenterEnabled
    End If

    'Repopulate the combo boxes
    LoadGrantees()
    LoadAgencies()
    LoadClinics()
    LoadFoodCenters()

  End Sub

#End Region

#Region " (Private) Method - rdoReportByClinic_CheckedChanged "

  Private Sub rdoReportByClinic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByClinic.CheckedChanged
    Try
      ' CheckedChanged also fires on the option being unchecked, so only the newly checked option
      ' acts. Clinic enables the grantee, agency and clinic controls, and leaves food centres off.
      If rdoReportByClinic.Checked Then
        OnReportByChanged(True, True, True, False)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - rdoReportByFoodCenter_CheckedChanged "

  Private Sub rdoReportByFoodCenter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByFoodCenter.CheckedChanged
    Try
      ' Reporting by food centre is the only choice that enables all four levels.
      If rdoReportByFoodCenter.Checked Then
        OnReportByChanged(True, True, True, True)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - rdoReportByAgency_CheckedChanged "

  Private Sub rdoReportByAgency_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByAgency.CheckedChanged
    Try
      ' Agency enables the grantee and agency controls; clinics and food centres are turned off.
      If rdoReportByAgency.Checked Then
        OnReportByChanged(True, True, False, False)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - rdoReportByGrantee_CheckedChanged "

  Private Sub rdoReportByGrantee_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByGrantee.CheckedChanged
    Try
      ' Grantee enables only the grantee control, and everything below it is turned off.
      If rdoReportByGrantee.Checked Then
        OnReportByChanged(True, False, False, False)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - rdoReportByState_CheckedChanged "

  Private Sub rdoReportByState_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByState.CheckedChanged
    Try
      ' State turns every selector off, and the lists are still reloaded afterwards.
      If rdoReportByState.Checked Then
        OnReportByChanged(False, False, False, False)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#Region " (Private) Method - rdoReportByAll_CheckedChanged "

  Private Sub rdoReportByAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoReportByAll.CheckedChanged
    Try
      ' All has the same effect as State: all four selectors are disabled.
      If rdoReportByAll.Checked Then
        OnReportByChanged(False, False, False, False)
      End If
    Catch ex As Exception
      HandleException(ex)
    End Try
  End Sub

#End Region

#End Region

#Region " Required methods to support designer and can be called by other classes "

#Region " *** Following are considered PUBLIC - do not make Private *** "

#End Region

#End Region

#Region " PRIVATE METHODS "
#Region " *** Following are considered PRIVATE so make them Private *** "
#End Region
#Region " *** Following are considered PROTECTED so make them Protected *** "
#End Region

#End Region

  ''' <summary>
  ''' Two passes give every qualifying row's label column one common width, the widest found. For
  ''' example, label columns of 120, 95 and 140 all become 140. A row qualifies when it is visible
  ''' and its first cell holds a TableLayoutPanelControl with 2 columns and 1 row, whose cell (0,0)
  ''' holds a LabelControl.
  ''' </summary>
  Public Sub AdjustLabelSizes()
    ' This code will find the column with the widest label and hard code the value.
    Dim MaxLabelWidth As Integer = 0

    For idxRow = 0 To tlpLayout.RowCount - 1
      ' Hidden rows are skipped, so they neither set the width nor receive it.
      If Not tlpLayout.RowVisible(idxRow) Then
        Continue For
      End If

      Dim RowControl As System.Windows.Forms.Control
      ' An empty cell returns Nothing, and TypeName(Nothing) is "Nothing", so such rows fall
      ' through to the next row. TypeName matches the exact runtime class name, so derived types
      ' are not counted.
      RowControl = tlpLayout.GetControlFromPosition(0, idxRow)
      If TypeName(RowControl) <> "TableLayoutPanelControl" Then
        Continue For
      End If

      ' This is a Two Column usercontrol
      Dim RowTableLayout As System.Windows.Forms.TableLayoutPanel
      RowTableLayout = RowControl
      If RowTableLayout.ColumnCount <> 2 OrElse RowTableLayout.RowCount <> 1 Then
        Continue For
      End If

      Dim LabelControl As System.Windows.Forms.Control
      LabelControl = RowTableLayout.GetControlFromPosition(0, 0)
      If TypeName(LabelControl) <> "LabelControl" Then
        Continue For
      End If

      ' The width is a Single, but it is kept in an Integer, so the common width is a whole
      ' number.
      If RowTableLayout.ColumnStyles(0).Width > MaxLabelWidth Then
        MaxLabelWidth = RowTableLayout.ColumnStyles(0).Width
      End If
    Next

    ' When no row qualifies, or every qualifying width is 0, the layout is left untouched.
    If MaxLabelWidth <= 0 Then
      Return
    End If

    ' This second pass repeats the same filters, so exactly the rows that were measured are the
    ' ones resized.
    For idxRow = 0 To tlpLayout.RowCount - 1
      If Not tlpLayout.RowVisible(idxRow) Then
        Continue For
      End If

      Dim RowControl As System.Windows.Forms.Control
      RowControl = tlpLayout.GetControlFromPosition(0, idxRow)
      If TypeName(RowControl) <> "TableLayoutPanelControl" Then
        Continue For
      End If

      ' This is a Two Column usercontrol
      Dim RowTableLayout As System.Windows.Forms.TableLayoutPanel
      RowTableLayout = RowControl
      If RowTableLayout.ColumnCount <> 2 OrElse RowTableLayout.RowCount <> 1 Then
        Continue For
      End If

      Dim LabelControl As System.Windows.Forms.Control
      LabelControl = RowTableLayout.GetControlFromPosition(0, 0)
      If TypeName(LabelControl) <> "LabelControl" Then
        Continue For
      End If

      ' Only column 0's style width is set; the second column keeps its own style.
      RowTableLayout.ColumnStyles(0).Width = MaxLabelWidth
    Next
  End Sub

End Class
