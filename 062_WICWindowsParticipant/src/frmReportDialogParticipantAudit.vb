' Collects the options for a participant audit report: agencies or clinics, a federal year, the
' WIC categories, and either minimum percent or minimum count thresholds. On load, Initialize sets
' the input rules, selects clinic and percent mode, fills the agency list and bounds the year
' selector from process-control data. Agency selection and the agency/clinic radio buttons drive
' LoadClinic, while category and mode clicks drive UpdateFields, which enables only the matching
' threshold boxes and clears the ones it disables. OK runs Verify, which throws with every broken
' rule at once, and the read-only properties turn the final choices into keys, thresholds and
' report dates.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.Utilities.Mapping
Imports WIC.Reporting
Imports WIC.Utilities

Public Class frmReportDialogParticipantAudit

#Region "Member Variables"

    ''' <summary>
    ''' Start date of the current federal year, read from process control in Initialize;
    ''' ReportPeriodStart shifts it by whole years relative to mCurrFederalYear.
    ''' </summary>
    Private mFedCurrYearStartDte As Date
    ''' <summary>
    ''' Current federal year from process control; it is the base for the year selector's range and
    ''' for the offset in ReportPeriodStart.
    ''' </summary>
    Private mCurrFederalYear As Integer
    ''' <summary>
    ''' Local reference cache used for both the agency lookup and the service-site lookup.
    ''' </summary>
    Private mLocalRefData As LocalReferenceData = New LocalReferenceData()
    ''' <summary>
    ''' Supplies the form icon and the required-field message template used by AddBrokenRequired.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

#End Region

#Region "Event Handlers"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws when any rule is broken, so DialogResult is set to OK only when all checks
    ''' pass; otherwise the exception goes to HandleException and the dialog stays open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Me.Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the five category check boxes and both threshold-mode radio buttons, so
    ''' any of these clicks re-derives which threshold boxes are usable.
    ''' </summary>
    Private Sub ctlMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles cbBreastfeeding.Click,
            cbChild.Click, cbInfant.Click, cbNonbreastfeeding.Click, cbPregnant.Click,
            radTotalCount.Click, radTotalPercent.Click

        Me.UpdateFields()

    End Sub

    ''' <summary>
    ''' Initialize rethrows its own failures, so they surface here instead of inside it.
    ''' </summary>
    Private Sub frmReportDialogParticipantAudit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4042D)
            Me.Initialize()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Changing the agency selection rebuilds the clinic list from the agencies now selected.
    ''' </summary>
    Private Sub lstAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAgency.SelectedIndexChanged
        Try
            Me.LoadClinic()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub nudYear_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nudYear.KeyPress
        Try
            Call WindowsFormUtilities.ValidateNumericUpDownYear(nudYear, e)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switching to agency mode reruns LoadClinic, which disables the clinic list and clears it
    ''' because radClinic is no longer checked.
    ''' </summary>
    Private Sub radAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAgency.Click
        Try
            LoadClinic()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Switching to clinic mode reruns LoadClinic, which enables the clinic list if at least one
    ''' agency is already selected.
    ''' </summary>
    Private Sub radClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClinic.Click
        Try
            LoadClinic()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' The resource message holds a "{Control Label}" placeholder that is replaced with the label
    ''' text; the tag names the control that the rule points at.
    ''' </summary>
    Private Sub AddBrokenRequired(ByVal brokenRules As Rules, ByVal tagName As String, ByVal labelText As String)

        brokenRules.Add(New Rule(Rule.LevelTypeEnum.error, mResourceManager.GetString(10041D).Replace("{Control Label}", labelText), "", tagName))

    End Sub

    ''' <summary>
    ''' An omitted errorText is vbNullString, which is Nothing, so it becomes the
    ''' "&lt;NODISPLAY&gt;" marker; Verify uses this to flag extra fields after one summary message.
    ''' An explicit empty string is not Nothing and is kept as it is.
    ''' </summary>
    Private Sub AddBrokenText(ByVal brokenRules As Rules, _
       Optional ByVal errorText As String = vbNullString, Optional ByVal tagName As String = vbNullString)

        If errorText Is Nothing Then
            errorText = "<NODISPLAY>"
        End If

        brokenRules.Add(New Rule(Rule.LevelTypeEnum.error, errorText, "", tagName))

    End Sub

    ''' <summary>
    ''' Text is cleared only when an enabled box becomes disabled. Verify sums every category box
    ''' whether enabled or not, and the percent properties do not check the categories, so clearing
    ''' keeps unchecked categories from adding values.
    ''' </summary>
    Private Sub EnableTextBox(ByVal txtBox As WIC.Windows.Common.TextBoxControl, _
        ByVal enable As Boolean)

        If txtBox.Enabled And Not enable Then
            txtBox.Text = String.Empty
        End If
        txtBox.Enabled = enable
    End Sub

    ''' <summary>
    ''' The order matters here: radClinic is checked before the threshold mode is set and agencies
    ''' are loaded, and the year range is set only after process control has been read.
    ''' </summary>
    Private Sub Initialize()
        Try

            Me.txtTotalMinCount.Pattern = BusinessRules.GetNumericOnlyPattern()
            ' Count boxes take up to 9 characters and percent boxes up to 3; Verify then applies
            ' the numeric ranges.
            Me.txtTotalMinCount.MaxLength = 9
            Me.txtTotalMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtTotalMinPercent.MaxLength = 3
            Me.txtBreastfeedingMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtBreastfeedingMinPercent.MaxLength = 3
            Me.txtChildMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtChildMinPercent.MaxLength = 3
            Me.txtInfantMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtInfantMinPercent.MaxLength = 3
            Me.txtNonbreastfeedingMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtNonbreastfeedingMinPercent.MaxLength = 3
            Me.txtPregnantMinPercent.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtPregnantMinPercent.MaxLength = 3
            Me.txtBreastfeedingMinNumber.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtBreastfeedingMinNumber.MaxLength = 9
            Me.txtChildMinNumber.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtChildMinNumber.MaxLength = 9
            Me.txtInfantMinNumber.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtInfantMinNumber.MaxLength = 9
            Me.txtNonbreastfeedingMinNumber.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtNonbreastfeedingMinNumber.MaxLength = 9
            Me.txtPregnantMinNumber.Pattern = BusinessRules.GetNumericOnlyPattern()
            Me.txtPregnantMinNumber.MaxLength = 9

            Me.radClinic.Checked = True
            ' PerformClick raises Click, so ctlMin_Click runs UpdateFields and sets the starting
            ' enabled state of the threshold boxes.
            Me.radTotalPercent.PerformClick()

            Me.LoadAgency()

            Dim procControl As New WIC.Utilities.ProcessControl
            Dim t As New DRALENIA.BPDS.DataAccess.Translator

            ' The XML returned by the system service is translated into procControl, which
            ' provides the federal year and its start date.
            t.fromXML(ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo(), CType(procControl, BusinessObject))

            mFedCurrYearStartDte = procControl.FederalCurrentYearStartDate
            mCurrFederalYear = procControl.FederalYear
            ' The selector allows two years back and one year ahead; for example, with current
            ' year Y the choices are Y-2, Y-1, Y and Y+1, and Y is selected by default.
            Me.nudYear.Maximum = mCurrFederalYear + 1
            Me.nudYear.Minimum = mCurrFederalYear - 2
            Me.nudYear.Value = mCurrFederalYear


        Catch ex As Exception

            Throw (ex)

        End Try

    End Sub

    ''' <summary>
    ''' Errors are handled here and not rethrown, so a failed agency load does not stop Initialize
    ''' from reading process control.
    ''' </summary>
    Private Sub LoadAgency()

        Try
            Dim agencyFilters As New Filters

            ' Only agencies whose HIDDENAGENCY value is "N" are listed.
            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.And)

            Dim agencyList As New WIC.Utilities.Agencies
            mLocalRefData.GetData(LocalReferenceData.TableEnum.Agency, _
                        WIC.Utilities.Mapping.AgencyMapping.GetMappings(), _
                        agencyList, agencyFilters, False)

            ' When no agencies are found, the list is left unbound.
            If agencyList.Count > 0 Then
                agencyList.Sort("AgencyId", SortDirection.Ascending)

                With lstAgency

                    ' A new BindingContext gives this list its own currency manager, so binding
                    ' does not share position with other controls bound to the same data.
                    .BindingContext = New BindingContext()
                    .DataSource = agencyList
                    .DisplayMember = "NameWithId"
                    .ValueMember = "AgencyId"
                    ' Clearing the selection leaves no agency chosen by default, so Verify reports
                    ' the agency as required until the user picks one.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the clinic list from the agencies currently selected; lstAgency can have several
    ''' selected items.
    ''' </summary>
    Private Sub LoadClinic()
        Dim selected As ListBox.SelectedObjectCollection = Me.lstAgency.SelectedItems

        Dim agencyCount As Integer = selected.Count
        ' The clinic list is usable only in clinic mode with at least one agency selected;
        ' otherwise siteList stays empty and the list is unbound below.
        Me.lstClinic.Enabled = Me.radClinic.Checked AndAlso agencyCount > 0

        Dim siteList As New ServiceSites

        If Me.lstClinic.Enabled Then

            Dim clinicFilters As New Filters
            ' One equality filter per selected agency, joined with Or; for example, selecting
            ' agencies 1 and 3 gives AgencyId = 1 Or AgencyId = 3.
            For Each item As Object In selected
                clinicFilters.Add(New Filter("AgencyId", OperatorType.Equal, CStr(CType(item, Agency).AgencyId)), ComparerType.Or)
            Next
            mLocalRefData.GetData(LocalReferenceData.TableEnum.ServiceSite, _
                        WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), _
                        siteList, clinicFilters, False)
        End If

        With Me.lstClinic
            ' When no sites match, or the list is disabled, the data source is cleared, so earlier
            ' clinic selections do not remain.
            If siteList.Count > 0 Then

                .BindingContext = New BindingContext
                .DisplayMember = "NameWithAgencyId"
                .ValueMember = "ServiceSiteId"
                .DataSource = siteList
                .SelectedIndex = -1
            Else
                .DataSource = Nothing
            End If
        End With

    End Sub

    ''' <summary>
    ''' Blank or Nothing counts as 0, so empty boxes add nothing to the sums in Verify. Text that
    ''' CLng cannot convert throws; inside Verify that exception is caught and reported as a broken
    ''' rule.
    ''' </summary>
    Private Function TextToLong(ByVal inStr As String) As Long

        If inStr Is Nothing OrElse inStr.Length = 0 Then
            Return 0
        Else
            Return CLng(inStr)
        End If

    End Function

    ''' <summary>
    ''' Total boxes depend only on the selected mode, and each category box also needs its category
    ''' checked. For example, in percent mode with only Infant checked, txtTotalMinPercent and
    ''' txtInfantMinPercent are enabled and every count box is cleared and disabled.
    ''' </summary>
    Private Sub UpdateFields()

        Dim percent As Boolean
        Dim count As Boolean

        percent = Me.radTotalPercent.Checked

        Me.EnableTextBox(Me.txtTotalMinPercent, percent)
        Me.EnableTextBox(Me.txtBreastfeedingMinPercent, percent AndAlso Me.cbBreastfeeding.Checked)
        Me.EnableTextBox(Me.txtChildMinPercent, percent AndAlso Me.cbChild.Checked)
        Me.EnableTextBox(Me.txtInfantMinPercent, percent AndAlso Me.cbInfant.Checked)
        Me.EnableTextBox(Me.txtNonbreastfeedingMinPercent, percent AndAlso Me.cbNonbreastfeeding.Checked)
        Me.EnableTextBox(Me.txtPregnantMinPercent, percent AndAlso Me.cbPregnant.Checked)

        count = Me.radTotalCount.Checked

        Me.EnableTextBox(Me.txtTotalMinCount, count)
        Me.EnableTextBox(Me.txtBreastfeedingMinNumber, count AndAlso Me.cbBreastfeeding.Checked)
        Me.EnableTextBox(Me.txtChildMinNumber, count AndAlso Me.cbChild.Checked)
        Me.EnableTextBox(Me.txtInfantMinNumber, count AndAlso Me.cbInfant.Checked)
        Me.EnableTextBox(Me.txtNonbreastfeedingMinNumber, count AndAlso Me.cbNonbreastfeeding.Checked)
        Me.EnableTextBox(Me.txtPregnantMinNumber, count AndAlso Me.cbPregnant.Checked)

    End Sub

    ''' <summary>
    ''' Gathers every broken rule before reporting, instead of stopping at the first one, and raises
    ''' a single FormVerificationException from Finally.
    ''' </summary>
    Private Sub Verify()

        Dim brokenRules As New Rules
        Dim tryNext As Boolean = False

        Me.ClearHalo()

        Dim monthYear As String = "Month and Year entered must"

        Try

            ' An agency is always required; a clinic is required only in clinic mode.
            If Me.lstAgency.SelectedIndex < 0 Then
                Me.AddBrokenRequired(brokenRules, Me.lstAgency.Tag, Me.lblAgency.Text)
            End If

            If Me.radClinic.Checked And Me.lstClinic.SelectedIndex < 0 Then
                Me.AddBrokenRequired(brokenRules, Me.lstClinic.Tag, Me.lblClinic.Text)
            End If

            If Me.radTotalPercent.Checked Then
                Dim ival As Long

                ival = TextToLong(txtTotalMinPercent.Text)
                ' The total percent must be 1 to 100, so a blank box, which TextToLong reads as 0,
                ' fails.
                If ival <= 0 OrElse ival > 100 Then
                    Me.AddBrokenText(brokenRules, _
                        String.Format("The {0} must be between 1 and 100.", Me.radTotalPercent.Text), txtTotalMinPercent.Tag)
                End If

                ' The category percents may not add up to more than 100. For example, 40 + 30 + 40
                ' = 110 adds one summary message, and each checked, non-empty box is then flagged
                ' with the marker.
                If 100 < TextToLong(txtBreastfeedingMinPercent.Text) + TextToLong(txtChildMinPercent.Text) + _
                  TextToLong(txtInfantMinPercent.Text) + TextToLong(txtNonbreastfeedingMinPercent.Text) + _
                  TextToLong(txtPregnantMinPercent.Text) Then

                    Me.AddBrokenText(brokenRules, _
                    String.Format("The sum of all {0} values must be less than or equal to 100.", Me.lblMinPercent.Text))

                    If Me.cbBreastfeeding.Checked AndAlso txtBreastfeedingMinPercent.Text.Length > 0 Then
                        Me.AddBrokenText(brokenRules, , Me.txtBreastfeedingMinPercent.Tag)
                    End If

                    If Me.cbChild.Checked AndAlso txtChildMinPercent.Text.Length > 0 Then
                        Me.AddBrokenText(brokenRules, , Me.txtChildMinPercent.Tag)
                    End If

                    If Me.cbInfant.Checked AndAlso txtInfantMinPercent.Text.Length > 0 Then
                        Me.AddBrokenText(brokenRules, , Me.txtInfantMinPercent.Tag)
                    End If

                    If Me.cbNonbreastfeeding.Checked AndAlso txtNonbreastfeedingMinPercent.Text.Length > 0 Then
                        Me.AddBrokenText(brokenRules, , Me.txtNonbreastfeedingMinPercent.Tag)
                    End If

                    If Me.cbPregnant.Checked AndAlso txtPregnantMinPercent.Text.Length > 0 Then
                        Me.AddBrokenText(brokenRules, , Me.txtPregnantMinPercent.Tag)
                    End If

                End If

            End If

            If Me.radTotalCount.Checked Then
                Dim ival As Long

                ival = TextToLong(txtTotalMinCount.Text)
                ' The total count must be 1 to 999,999, and the category sum is compared with it
                ' only when the total itself is valid.
                If ival <= 0 OrElse ival > 999999 Then
                    Me.AddBrokenText(brokenRules, _
                        String.Format("The {0} must be between 1 and 999,999.", Me.radTotalCount.Text), txtTotalMinCount.Tag)
                Else
                    ' For example, a total of 500 with categories of 300 and 250 gives a sum of
                    ' 550, which exceeds 500 and flags the summary and each checked, non-empty
                    ' count box.
                    If ival < TextToLong(txtBreastfeedingMinNumber.Text) + TextToLong(txtChildMinNumber.Text) + _
                    TextToLong(txtInfantMinNumber.Text) + TextToLong(txtNonbreastfeedingMinNumber.Text) + _
                    TextToLong(txtPregnantMinNumber.Text) Then

                        Me.AddBrokenText(brokenRules, _
                          String.Format("The sum of all {0} values must be less than or equal to the {1}.", Me.lblMinNumber.Text, Me.radTotalCount.Text))

                        If Me.cbBreastfeeding.Checked AndAlso txtBreastfeedingMinNumber.Text.Length > 0 Then
                            Me.AddBrokenText(brokenRules, , Me.txtBreastfeedingMinNumber.Tag)
                        End If

                        If Me.cbChild.Checked AndAlso txtChildMinNumber.Text.Length > 0 Then
                            Me.AddBrokenText(brokenRules, , Me.txtChildMinNumber.Tag)
                        End If

                        If Me.cbInfant.Checked AndAlso txtInfantMinNumber.Text.Length > 0 Then
                            Me.AddBrokenText(brokenRules, , Me.txtInfantMinNumber.Tag)
                        End If

                        If Me.cbNonbreastfeeding.Checked AndAlso txtNonbreastfeedingMinNumber.Text.Length > 0 Then
                            Me.AddBrokenText(brokenRules, , Me.txtNonbreastfeedingMinNumber.Tag)
                        End If

                        If Me.cbPregnant.Checked AndAlso txtPregnantMinNumber.Text.Length > 0 Then
                            Me.AddBrokenText(brokenRules, , Me.txtPregnantMinNumber.Tag)
                        End If

                    End If

                End If

            End If

            ' At least one category must be checked, whatever the threshold mode.
            If Not Me.cbBreastfeeding.Checked AndAlso Not Me.cbChild.Checked AndAlso Not Me.cbInfant.Checked AndAlso Not Me.cbNonbreastfeeding.Checked _
              AndAlso Not Me.cbPregnant.Checked Then
                Me.AddBrokenText(brokenRules, "One or more WIC Categories must be selected.", Me.grpCategory.Tag)
            End If

        Catch ex As Exception
            'Add the error so that the error provider shows the error
            brokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Finally runs after a caught exception as well, so the rule added in Catch is also
            ' thrown.
            If brokenRules.Count > 0 Then
                Throw New FormVerificationException(brokenRules)
            End If
        End Try

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Non-empty only in agency mode. Each id is padded on the left to width 3 and joined with
    ''' commas, and the leading comma is dropped; for example, ids "5" and "12" give "  5, 12".
    ''' </summary>
    Public ReadOnly Property AgencyKeys() As String
        Get
            Dim sbItems As New StringBuilder

            If Me.radAgency.Checked Then
                For Each selectedAgency As WIC.Utilities.Agency In Me.lstAgency.SelectedItems
                    sbItems.Append("," & selectedAgency.AgencyId.PadLeft(3))
                Next
            End If

            Dim buildLength As Integer = sbItems.Length

            If buildLength = 0 Then
                Return String.Empty
            Else
                Return sbItems.ToString(1, buildLength - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 when the category is unchecked, 0 when it is checked but blank, and otherwise the
    ''' entered count, which keeps an excluded category apart from one with no minimum.
    ''' </summary>
    Public ReadOnly Property BreastfeedingMinCount() As Long
        Get
            If Not cbBreastfeeding.Checked Then
                Return -1
            Else
                Dim val As String = txtBreastfeedingMinNumber.Text
                If val.Length = 0 Then
                    Return 0
                Else
                    Return CLng(val)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Does not look at the category check box; it returns 0 for blank text, which is the state
    ''' UpdateFields leaves when the category or percent mode is off.
    ''' </summary>
    Public ReadOnly Property BreastfeedingMinPercent() As Byte
        Get
            Dim val As String = txtBreastfeedingMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same rule as BreastfeedingMinCount: -1 when unchecked, 0 when blank, otherwise the entered
    ''' value.
    ''' </summary>
    Public ReadOnly Property ChildMinCount() As Long
        Get
            If Not cbChild.Checked Then
                Return -1
            Else
                Dim val As String = txtChildMinNumber.Text
                If val.Length = 0 Then
                    Return 0
                Else
                    Return CLng(val)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for a blank box and otherwise converts the text with CByte, without looking at the
    ''' category check box.
    ''' </summary>
    Public ReadOnly Property ChildMinPercent() As Byte
        Get
            Dim val As String = txtChildMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Non-empty only in clinic mode. Each entry is the agency id and the site id, each padded to
    ''' width 3, so agency "5" with site "12" gives "  5 12"; entries are joined with commas.
    ''' </summary>
    Public ReadOnly Property ClinicKeys() As String
        Get
            Dim sbItems As New StringBuilder

            If Me.radClinic.Checked Then
                For Each selectedSite As ServiceSite In Me.lstClinic.SelectedItems
                    sbItems.Append("," & selectedSite.AgencyId.PadLeft(3) & selectedSite.ServiceSiteId.PadLeft(3))
                Next
            End If

            Dim buildLength As Integer = sbItems.Length

            If buildLength = 0 Then
                Return String.Empty
            Else
                Return sbItems.ToString(1, buildLength - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' -1 when Infant is unchecked, 0 when blank, otherwise the entered count.
    ''' </summary>
    Public ReadOnly Property InfantMinCount() As Long
        Get
            If Not cbInfant.Checked Then
                Return -1
            Else
                Dim val As String = txtInfantMinNumber.Text
                If val.Length = 0 Then
                    Return 0
                Else
                    Return CLng(val)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for blank text and otherwise the CByte value of the box.
    ''' </summary>
    Public ReadOnly Property InfantMinPercent() As Byte
        Get
            Dim val As String = txtInfantMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

    ''' <summary>
    ''' -1 when Nonbreastfeeding is unchecked, 0 when blank, otherwise the entered count.
    ''' </summary>
    Public ReadOnly Property NonbreastfeedingMinCount() As Long
        Get
            If Not cbNonbreastfeeding.Checked Then
                Return -1
            Else
                Dim val As String = txtNonbreastfeedingMinNumber.Text
                If val.Length = 0 Then
                    Return 0
                Else
                    Return CLng(val)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for blank text and otherwise the CByte value of the box.
    ''' </summary>
    Public ReadOnly Property NonbreastfeedingMinPercent() As Byte
        Get
            Dim val As String = txtNonbreastfeedingMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

    ''' <summary>
    ''' -1 when Pregnant is unchecked, 0 when blank, otherwise the entered count.
    ''' </summary>
    Public ReadOnly Property PregnantMinCount() As Long
        Get
            If Not cbPregnant.Checked Then
                Return -1
            Else
                Dim val As String = txtPregnantMinNumber.Text
                If val.Length = 0 Then
                    Return 0
                Else
                    Return CLng(val)
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 for blank text and otherwise the CByte value of the box.
    ''' </summary>
    Public ReadOnly Property PregnantMinPercent() As Byte
        Get
            Dim val As String = txtPregnantMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Passes through the destination chosen in the embedded destination control.
    ''' </summary>
    Public ReadOnly Property ReportDestination() As OutputDestination
        Get
            Return Me.ctlReptDest.OutputDestination
        End Get
    End Property

    Public ReadOnly Property ReportFederalYear() As Integer
        Get
            Return CInt(Me.nudYear.Value)
        End Get
    End Property

    ''' <summary>
    ''' Shifts the current year's start date by the chosen offset; choosing the year before
    ''' mCurrFederalYear moves the start back one year, and choosing the next year moves it forward
    ''' one.
    ''' </summary>
    Public ReadOnly Property ReportPeriodStart() As Date
        Get
            Return mFedCurrYearStartDte.AddYears(CInt(Me.nudYear.Value) - mCurrFederalYear)
        End Get
    End Property

    ''' <summary>
    ''' The period always spans exactly one year from ReportPeriodStart.
    ''' </summary>
    Public ReadOnly Property ReportPeriodExpire() As Date
        Get
            Return Me.ReportPeriodStart.AddYears(1)
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 in percent mode; in count mode it converts the text directly, which Verify has
    ''' already checked to be between 1 and 999,999.
    ''' </summary>
    Public ReadOnly Property TotalMinCount() As Long
        Get
            If Not Me.radTotalCount.Checked Then
                Return 0
            Else
                Return CLng(Me.txtTotalMinCount.Text)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Does not check the mode; in count mode the box has been cleared by UpdateFields, so this
    ''' returns 0.
    ''' </summary>
    Public ReadOnly Property TotalMinPercent() As Byte
        Get
            Dim val As String = txtTotalMinPercent.Text
            If val.Length = 0 Then
                Return 0
            Else
                Return CByte(val)
            End If
        End Get
    End Property

#End Region

End Class
