' Reads the agency list once from the system services as XML, sorts it by agency id and binds it
' to a read-only grid. Moving the grid's current cell copies that row's agency into the detail
' fields through ShowAgency, which also sets mSelectedAgency, the one piece of state Save and
' Delete act on. Save and Delete first check the Maintain permission, then exchange the agency as
' XML with the service and update the in-memory list. DisplayData then rebinds and reselects, so
' the grid and the details stay in step. When Verify throws, Save stops before any service call.
#Region "Imports"

Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

#End Region

''' <summary>
''' Lists the agencies by agency id; the selected agency's details show below the list, where it
''' is changed and saved, or a new agency entered (New, then Save). The agency id is the key, so it
''' can be typed only for a new agency. Saving and deleting need Maintain on agency maintenance.
''' </summary>
Public Class frmAgencies
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Bound to the grid; the grid's row number indexes it.
    ''' </summary>
    Private mAgencies As New Agencies
    ''' <summary>
    ''' The agency shown in the details; Nothing while a new one is entered.
    ''' </summary>
    Private mSelectedAgency As Agency
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Reused across saves; Verify clears it on each call, so rules broken by an earlier failed
    ''' save do not carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitle As String = "Agencies"
    ''' <summary>
    ''' Short ids are left-padded with zeros to this length, so "7" becomes "007". Save and Verify's
    ''' duplicate check pad the same way, so the id compared is the id stored. PadLeft never
    ''' shortens a longer id.
    ''' </summary>
    Private Const AgencyIdLength As Integer = 3
    Private Const Zero As Char = "0"c

#End Region

#Region "Form Event Procedures"

    Private Sub frmAgencies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        ' The help file is looked up in a help folder beside the application's base directory, one
        ' level up.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            dgAgencies.BindingContext = New BindingContext()
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' The table style must be in place before DisplayData binds the list. It applies only
            ' to a list whose mapping name is "Agencies".
            SetDataGridTableStyle()
            ' Passing Nothing loads the list and selects its first agency.
            DisplayData(Nothing)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub dgAgencies_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAgencies.CurrentCellChanged
        Try
            ' Guards the indexer: an empty grid, or a current row number at or past the end of the
            ' list, shows nothing.
            If dgAgencies.VisibleRowCount > 0 AndAlso dgAgencies.CurrentCell.RowNumber < mAgencies.Count Then
                ShowAgency(mAgencies(dgAgencies.CurrentCell.RowNumber))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            If Not CanMaintain("add") Then Exit Sub
            ' Clears the details and sets mSelectedAgency to Nothing, which tells Save to create a
            ' new agency rather than edit one.
            ShowAgency(Nothing)
            ' A new agency starts with the state office's state code.
            txtState.Text = GetStateCode()
            txtAgencyId.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Cursor = Cursors.WaitCursor
        Try
            If Not CanMaintain("save") Then Exit Sub
            ' Throws when a rule is broken; the catch below handles it, and nothing is saved.
            Verify()

            Dim agency As Agency = mSelectedAgency
            ' An existing agency is edited in place and keeps its id, because the id field is
            ' disabled for it. Only a new agency takes the padded id typed in.
            If agency Is Nothing Then
                agency = New Agency
                agency.AgencyId = txtAgencyId.Text.Trim.PadLeft(AgencyIdLength, Zero)
            End If
            With agency
                .Name = txtName.Text.Trim
                .Address = txtAddress.Text.Trim
                .City = txtCity.Text.Trim
                .StateCD = txtState.Text.Trim.ToUpper
                .Zip = txtZipCode.Text.Trim
                .Telephone = txtTelephone.Text.Trim
                .FairHearingOfficerName = txtFairHearingOfficerName.Text.Trim
                .FairHearingOfficerTelephone = txtFairHearingOfficerTelephone.Text.Trim
                .IsStatewide = chkStatewide.Checked
                .IsHiddenAgency = chkHiddenAgency.Checked
                .IsRequireClinic = chkRequireClinic.Checked
                .IsRequireProvider = chkRequireProvider.Checked
            End With

            Dim translator As New Translator
            Dim xml As String = String.Empty
            translator.toXML(agency, xml)
            ' The service returns the stored agency as XML. That copy replaces the local object,
            ' so the list holds what was saved.
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveAgency(xml)
            Dim saved As New Agency
            translator.fromXML(xml, saved)

            If mSelectedAgency Is Nothing Then
                mAgencies.Add(saved)
            Else
                ' The saved copy takes the edited agency's slot, so its position holds until
                ' DisplayData sorts the list again.
                CType(mAgencies, ArrayList)(mAgencies.IndexOf(mSelectedAgency)) = saved
            End If
            ' The saved object itself is in the list, so DisplayData's IndexOf finds it and
            ' selects its row.
            DisplayData(saved)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            If mSelectedAgency Is Nothing Then Exit Sub
            If Not CanMaintain("delete") Then Exit Sub
            ' The agency's name fills the confirmation text. DefaultButton2 makes No the default
            ' answer.
            If MsgBox(mResourceManager.GetString(5063D).Replace("<Agency Name>", mSelectedAgency.Name), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                Dim translator As New Translator
                Dim xml As String = String.Empty
                translator.toXML(mSelectedAgency, xml)
                xml = WIC.ServiceAgents.ServiceInstance.SystemServices().DeleteAgency(xml)
                ' A reply carrying an error is raised here, and the list is left as it was.
                If xml.Length > 0 Then
                    Dim dsTranslator As New DataSetTranslator
                    dsTranslator.CheckForException(xml)
                End If
                ' The agency leaves the list only after the service reply passed the check above.
                mAgencies.Remove(mSelectedAgency)
                DisplayData(Nothing)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtDigits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAgencyId.KeyPress, txtZipCode.KeyPress, txtFairHearingOfficerTelephone.KeyPress
        ' Only digits and control keys such as Backspace reach the id, zip code and hearing
        ' officer telephone fields.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

#Region "Private Methods"

    Private Sub SetDataGridTableStyle()
        Dim aGridTableStyle As New System.Windows.Forms.DataGridTableStyle()

        aGridTableStyle.MappingName = "Agencies"
        aGridTableStyle.RowHeadersVisible = False
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "AgencyId", "Agency", 60, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "Name", "Name", 250, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "City", "City", 120, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "Telephone", "Telephone", 100, "", HorizontalAlignment.Left, False)
        aGridTableStyle.AllowSorting = False
        ' The grid only selects an agency; all editing happens in the detail fields.
        aGridTableStyle.ReadOnly = True

        dgAgencies.TableStyles.Add(aGridTableStyle)
        dgAgencies.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Reads the agencies on the first call, binds them by agency id and selects the given agency
    ''' (the first one when Nothing).
    ''' </summary>
    Private Sub DisplayData(ByVal selectAgency As Agency)
        ' DataSource is Nothing only on the first call, since the rebind below always sets it
        ' again. The service is therefore read once, and later calls rebind the list in memory.
        If dgAgencies.DataSource Is Nothing Then
            Dim agencyInfo As New AgencyInfo
            Dim translator As New Translator
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetAgencyInfo(), agencyInfo)
            mAgencies = agencyInfo.Agencies
        End If
        If mAgencies.Count > 0 Then
            ' Ids are text, so the sort is by character. Zero padding keeps that in numeric order
            ' for three-digit ids: "009" comes before "010".
            mAgencies.Sort("AgencyId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        End If
        dgAgencies.DataSource = Nothing
        ' A fresh binding context drops the list's currency manager, which Mono leaves at its position past the end of
        ' the list after a delete ('list position' on the next position set).
        dgAgencies.BindingContext = New BindingContext()
        dgAgencies.DataSource = mAgencies
        dgAgencies.Refresh()

        Dim index As Integer = 0
        ' IndexOf returns -1 for an agency that is not listed; Math.Max turns that into the first
        ' row.
        If Not selectAgency Is Nothing Then index = Math.Max(0, mAgencies.IndexOf(selectAgency))
        If mAgencies.Count > 0 Then
            dgAgencies.Select(index)
            dgAgencies.CurrentRowIndex = index
            ' The details are shown directly, so they always match the selected row.
            ShowAgency(mAgencies(index))
        Else
            ShowAgency(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Shows an agency's details, or empty details for a new agency.
    ''' </summary>
    Private Sub ShowAgency(ByVal agency As Agency)
        ' Removes the error marks left by the previous Verify.
        ClearHalo()
        mSelectedAgency = agency
        If agency Is Nothing Then
            grpDetails.Text = "New Agency"
            txtAgencyId.Text = String.Empty
            txtName.Text = String.Empty
            txtAddress.Text = String.Empty
            txtCity.Text = String.Empty
            txtState.Text = String.Empty
            txtZipCode.Text = String.Empty
            txtTelephone.Text = String.Empty
            txtFairHearingOfficerName.Text = String.Empty
            txtFairHearingOfficerTelephone.Text = String.Empty
            chkStatewide.Checked = False
            chkHiddenAgency.Checked = False
            chkRequireClinic.Checked = False
            chkRequireProvider.Checked = False
        Else
            grpDetails.Text = "Agency"
            With agency
                txtAgencyId.Text = .AgencyId
                txtName.Text = .Name
                txtAddress.Text = .Address
                txtCity.Text = .City
                txtState.Text = .StateCD
                txtZipCode.Text = .Zip
                txtTelephone.Text = .Telephone
                txtFairHearingOfficerName.Text = .FairHearingOfficerName
                txtFairHearingOfficerTelephone.Text = .FairHearingOfficerTelephone
                chkStatewide.Checked = .IsStatewide
                chkHiddenAgency.Checked = .IsHiddenAgency
                chkRequireClinic.Checked = .IsRequireClinic
                chkRequireProvider.Checked = .IsRequireProvider
            End With
        End If
        ' The id is the key: it can be typed only for a new agency. Delete is off when no existing
        ' agency is shown, matching the early exit in btnDelete_Click.
        txtAgencyId.Enabled = agency Is Nothing
        btnDelete.Enabled = Not agency Is Nothing
    End Sub

    ''' <summary>
    ''' The agency id (new agencies only, and not one already listed) and the name are required.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' The id is checked only for a new agency, because an existing agency's id cannot change.
        If mSelectedAgency Is Nothing Then
            Dim agencyId As String = txtAgencyId.Text.Trim
            If agencyId.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblAgencyId.Text), "", CStr(txtAgencyId.Tag))
            Else
                agencyId = agencyId.PadLeft(AgencyIdLength, Zero)
                For Each listed As Agency In mAgencies
                    ' Listed ids are trimmed, and the typed id is padded first. A typed "12"
                    ' becomes "012" and is reported as a duplicate of a listed "012".
                    If listed.AgencyId.Trim = agencyId Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10375D).Replace("{Control Label}", lblAgencyId.Text.TrimEnd(":"c) & " " & agencyId), "", CStr(txtAgencyId.Tag))
                        Exit For
                    End If
                Next
            End If
        End If
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblName.Text), "", CStr(txtName.Tag))
        End If

        ' Every broken rule is collected before the single throw, so one exception carries all of
        ' them.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' True when the staff member may maintain agencies; otherwise the denial is shown.
    ''' </summary>
    Private Function CanMaintain(ByVal verb As String) As Boolean
        ' Saving, adding and deleting all need the Maintain level on the agency maintenance
        ' feature.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, CInt(FeatureTypeEnum.MaintAgencies)) Then
            Return True
        End If
        ' The verb and "Agency/Clinic" fill message 5109, for example "You do not have permission
        ' to save Agency/Clinic."
        MsgBox(ResourceManager.GetString(5109D, verb, "Agency/Clinic"), MsgBoxStyle.Exclamation, Me.Text)
        Return False
    End Function

    ''' <summary>
    ''' The state of the state office, from the first local state profile.
    ''' </summary>
    Private Shared Function GetStateCode() As String
        Dim states As New StateProfiles
        Dim localData As New WIC.LocalCache.LocalReferenceData
        ' Reads the state profiles from the local reference data cache, not from the service.
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.StateProfile, WIC.Common.Mapping.StateProfileMapping.GetMappings, states, Nothing, False)
        ' With no profile the state field is left empty for the user to fill in.
        If states.Count = 0 Then Return String.Empty
        Return states(0).StateCode
    End Function

#End Region

End Class
