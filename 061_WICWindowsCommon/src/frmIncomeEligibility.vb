' This form collects the filter choices for an income eligibility report: agency, clinic, WIC
' status, race or ethnicity, income proof and a report-by level. On Load it creates the resource
' manager and calls Initialize, which fills every combo box from local cache reference data and
' allows only PDF output. Choosing an agency reloads the clinic list, and the report-by radio
' buttons clear both selections and enable or disable the agency and clinic combos. OK runs
' Verify, which throws on any missing choice, then turns the selections into the public
' properties, using "*" for no restriction, and sets DialogResult so the caller can read them.
Imports WIC.Windows.Common.CtlReportDestination


Public Class frmIncomeEligibility
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Level Variables"
    Private mResourceManager As WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mClinicId As String
    Private mAgencyId As String
    Private mWicStatusCode As String
    Private mRaceEthencity As String
    Private mIncomeProofCode As String
    Private mReportBy As Integer
    ''' <summary>
    ''' Sentinel row inserted at index 0 of the WIC status and income proof lists; btnOk_Click
    ''' compares combo text against it and stores "*" instead of a code.
    ''' </summary>
    Private Const AllText As String = "(all)"
#End Region

#Region "Public Properties"
    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal value As String)
            Me.mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return Me.mClinicId
        End Get
        Set(ByVal value As String)
            Me.mClinicId = value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return Me.mWicStatusCode
        End Get
        Set(ByVal value As String)
            Me.mWicStatusCode = value
        End Set
    End Property
    Public Property RaceEthencity() As String
        Get
            Return Me.mRaceEthencity
        End Get
        Set(ByVal value As String)
            Me.mRaceEthencity = value
        End Set
    End Property
    Public Property IncomeProofCode() As String
        Get
            Return Me.mIncomeProofCode
        End Get
        Set(ByVal value As String)
            Me.mIncomeProofCode = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by btnOk_Click: 1 for clinic, 2 for agency, 3 for state, and 4 when none of those
    ''' three radio buttons is checked.
    ''' </summary>
    Public Property ReportBY() As Integer
        Get
            Return Me.mReportBy
        End Get
        Set(ByVal value As Integer)
            Me.mReportBy = value
        End Set
    End Property

#End Region

#Region " Methods "
    Private Sub LoadAgencies()
        ' Binding a new DataSource and resetting SelectedIndex can raise SelectedIndexChanged,
        ' which would reload clinics during setup, so the handler is detached here and reattached
        ' in Finally, even if loading throws.
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim Agencies As WIC.Utilities.Agencies
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            Filters = New DRALENIA.BPDS.DataAccess.Filters
            Agencies = New WIC.Utilities.Agencies
            LocalReferenceData = New WIC.LocalCache.LocalReferenceData

            ' Only agencies whose HIDDENAGENCY flag equals "N" are offered.
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.And)

            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, WIC.Utilities.Mapping.AgencyMapping.GetMappings, Agencies, Filters, False)

            With Me.cboAgency
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not shared through the form's context with other controls bound to the same
                ' list.
                .BindingContext = New BindingContext
                .DataSource = Agencies
                .ValueMember = "AgencyId"
                .DisplayMember = "Name"
                ' Nothing is preselected, so Verify forces an explicit choice when the report
                ' level needs an agency.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            Filters = Nothing
            Agencies = Nothing
            LocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub LoadServicesites()
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim ServiceSites As WIC.Utilities.ServiceSites
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            Me.cboClinic.Enabled = True
            ' Clearing the old list first means an agency with no service sites leaves the clinic
            ' combo empty instead of still showing the previous agency's clinics.
            cboClinic.DataSource = Nothing

            Filters = New DRALENIA.BPDS.DataAccess.Filters
            ServiceSites = New WIC.Utilities.ServiceSites
            LocalReferenceData = New WIC.LocalCache.LocalReferenceData

            ' The selected agency's AgencyId limits the service sites to that agency.
            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cboAgency.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And)

            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, ServiceSites, Filters, False)

            ' The list is bound only when at least one site came back, sorted ascending by
            ' ServiceSiteId.
            If ServiceSites.Count > 0 Then
                ServiceSites.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.ASC)

                With Me.cboClinic
                    .BindingContext = New BindingContext
                    .DataSource = ServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            ServiceSites = Nothing
            LocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub Initialize()
        Try
            ' The help file path is the application base directory joined with the path
            ' HelpIntegration returns, and the keyword opens this screen's topic.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.SO, WIC.Common.HelpIntegration.MainExecutableModeEnum.Release)
            Me.HelpProvider1.SetHelpKeyword(Me, "SO/Generate_Income_Eligibility_Report_SCREEN.htm")

            LoadAgencies()
            LoadWicStatuses()
            LoadRaceEthnicity(True)
            LoadIncomeProof()
            ' With radAll hidden and disabled, a report-by value of 4 can occur only when no other
            ' report-by button is checked.
            Me.radAll.Enabled = False
            Me.radAll.Visible = False
            ' The remaining report-by buttons are re-spaced to close the gap left by hiding
            ' radAll.
            WindowsFormUtilities.SpaceControlsEvenly(Me.grpReportBy)
            ' Printing and on-screen display are disabled and save-as-PDF is checked, so PDF is
            ' the only destination offered.
            Me.CtlReportDestination1.rdoSendToPrinter.Enabled = False
            Me.CtlReportDestination1.rdoDisplayOnScreen.Enabled = False
            Me.CtlReportDestination1.rdoSaveAsPDF.Checked = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadWicStatuses()
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim WicStatuses As WIC.Common.WicStatuses
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            Filters = New DRALENIA.BPDS.DataAccess.Filters
            WicStatuses = New WIC.Common.WicStatuses
            LocalReferenceData = New WIC.LocalCache.LocalReferenceData

            ' No filter is passed, so every WIC status row is loaded.
            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, WicStatuses, Nothing, False)

            WicStatuses.Insert(0, AllText)
            With Me.cboWicStatus
                .BindingContext = New BindingContext
                .DataSource = WicStatuses
                .ValueMember = "WicStatusCode"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            WicStatuses = Nothing
            LocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' When IsAllEthnitic is True the filter list stays empty and all race rows load; otherwise
    ''' only rows whose ETHNICITYCD equals ethnicCD are loaded. The radio handlers pass "1"c for
    ''' radHispanic and "2"c for radNotHispanic. Unlike the status and income lists, no "(all)" row
    ''' is added; ChkAllEthnicity stands for all.
    ''' </summary>
    Private Sub LoadRaceEthnicity(ByVal IsAllEthnitic As Boolean, Optional ByVal ethnicCD As Char = Chr(0))
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim racelist As WIC.Common.RaceEthnicityListItems
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            Filters = New DRALENIA.BPDS.DataAccess.Filters
            racelist = New WIC.Common.RaceEthnicityListItems
            LocalReferenceData = New WIC.LocalCache.LocalReferenceData

            If IsAllEthnitic = True Then

            Else
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ETHNICITYCD", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ethnicCD), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If
            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Race_Ethnicity, WIC.Common.Mapping.RaceEthnicityListItemMapping.GetMappings, racelist, Filters, False)

            With Me.cboRace
                .BindingContext = New BindingContext
                .DataSource = racelist
                .ValueMember = "WicRaceEthnicityCode"
                .DisplayMember = "WicRaceDescription"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            racelist = Nothing
            LocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every missing choice into one Rules list and throws a FormVerificationException
    ''' from Finally when any exist, so all errors are reported together. An exception during the
    ''' checks becomes a HardError rule as well. Each message is resource string 10041 with
    ''' "{Control Label}" replaced by the control's label.
    ''' </summary>
    Private Sub Verify()
        Dim brokenRules As New DRALENIA.BPDS.Rules
        Dim errors As Boolean = False
        Try
            Me.ClearHalo()
            ' An agency is required for both clinic and agency reports; a state report requires
            ' neither agency nor clinic.
            If Me.radClinic.Checked Or Me.radAgency.Checked Then
                If Me.cboAgency.SelectedIndex = -1 Then
                    brokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", "Agency"), "", CType(Me.cboAgency.Tag, String)))
                End If
            End If

            If Me.radClinic.Checked Then
                If Me.cboClinic.SelectedIndex = -1 Then
                    brokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", "Clinic"), "", CType(Me.cboClinic.Tag, String)))
                End If
            End If

            If Me.cboWicStatus.SelectedIndex = -1 Then
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblWicStatus.Text), "", CType(Me.cboWicStatus.Tag, String))
            End If

            ' Race is required only while ChkAllEthnicity is unchecked.
            If Me.cboRace.SelectedIndex = -1 And Me.ChkAllEthnicity.Checked = False Then
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblRace.Text), "", CType(Me.cboRace.Tag, String))
            End If

            If Me.cboIncomeProof.SelectedIndex = -1 Then
                brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, Me.mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblIncome.Text), "", CType(Me.cboIncomeProof.Tag, String))
            End If

        Catch ex As Exception
            brokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HardError, ex.Message, "", "")
        Finally
            If brokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(brokenRules)
            End If
        End Try
    End Sub

    Private Sub LoadIncomeProof()
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim incomeProofitems As WIC.LocalCache.DictionaryListItems
        Try
            Filters = New DRALENIA.BPDS.DataAccess.Filters
            incomeProofitems = New WIC.LocalCache.DictionaryListItems
            ' The newly created list is replaced by the IncomeVerificationType dictionary list,
            ' which is bound with ExternalID as the value.
            incomeProofitems = CType(WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.IncomeVerificationType, False, False), WIC.LocalCache.DictionaryListItems)
            incomeProofitems.Insert(0, AllText)
            With Me.cboIncomeProof
                .BindingContext = New BindingContext
                .DataSource = incomeProofitems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            Filters = Nothing
            incomeProofitems = Nothing
        End Try
    End Sub
#End Region


#Region " Event Handlers "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closes without setting DialogResult, so the caller gets no OK result.
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmIncomeEligibility_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The resource manager must exist before Verify runs, since Verify builds its messages
            ' from it; it also supplies the window icon.
            Me.mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = Me.mResourceManager.GetIcon(4042D)
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        ' Returns when the selection was cleared, as the report-by handlers do, or when reporting
        ' by agency, where no clinic list is needed. In clinic mode each new agency reloads the
        ' clinics.
        If Me.cboAgency.SelectedIndex = -1 Or Me.radAgency.Checked = True Then
            Return
        End If
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim ServiceSites As WIC.Utilities.ServiceSites
        Dim LocalReferenceData As WIC.LocalCache.LocalReferenceData
        Try
            Me.cboClinic.Enabled = True
            cboClinic.DataSource = Nothing

            Filters = New DRALENIA.BPDS.DataAccess.Filters
            ServiceSites = New WIC.Utilities.ServiceSites
            LocalReferenceData = New WIC.LocalCache.LocalReferenceData

            Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cboAgency.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And)

            LocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, ServiceSites, Filters, False)

            If ServiceSites.Count > 0 Then
                ServiceSites.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.ASC)

                With Me.cboClinic
                    .BindingContext = New BindingContext
                    .DataSource = ServiceSites
                    .ValueMember = "ServiceSiteId"
                    .DisplayMember = "Name"
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            ' Errors are reported here instead of rethrown because this runs as an event handler
            ' with no caller to catch them.
            HandleException(ex, Me.Text)
        Finally
            Filters = Nothing
            ServiceSites = Nothing
            LocalReferenceData = Nothing
        End Try
    End Sub

    Private Sub radClinic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClinic.Click
        ' Each report-by handler clears both selections first so an agency or clinic chosen for
        ' another level does not carry over into the next OK.
        Me.cboClinic.SelectedIndex = -1
        Me.cboAgency.SelectedIndex = -1

        Me.cboClinic.Enabled = True
        Me.cboAgency.Enabled = True
    End Sub
    Private Sub radAgency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAgency.Click
        Me.cboClinic.SelectedIndex = -1
        Me.cboAgency.SelectedIndex = -1

        ' An agency report needs only an agency, so the clinic combo is disabled.
        Me.cboClinic.Enabled = False
        Me.cboAgency.Enabled = True
    End Sub
    Private Sub radState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radState.Click
        Me.cboClinic.SelectedIndex = -1
        Me.cboAgency.SelectedIndex = -1

        ' State level needs neither combo; btnOk_Click then stores "*" for both ids.
        Me.cboClinic.Enabled = False
        Me.cboAgency.Enabled = False
    End Sub
    Private Sub radAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAll.Click
        Me.cboClinic.SelectedIndex = -1
        Me.cboAgency.SelectedIndex = -1

        Me.cboClinic.Enabled = False
        Me.cboAgency.Enabled = False
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Verify()
            ' AgencyId becomes "*" when the text is "(all)" or when nothing is selected, as in a
            ' state report; otherwise it is the selected AgencyId.
            If Me.cboAgency.Text = AllText Then
                Me.AgencyId = "*"
            Else
                If Me.cboAgency.SelectedIndex > -1 Then
                    Me.AgencyId = cboAgency.SelectedValue
                Else
                    Me.AgencyId = "*"
                End If
            End If
            ' ClinicId uses the same rule, so an agency report with no clinic chosen sends "*".
            If Me.cboClinic.Text = AllText Then
                Me.ClinicId = "*"
            Else
                If Me.cboClinic.SelectedIndex > -1 Then
                    Me.ClinicId = cboClinic.SelectedValue
                Else
                    Me.ClinicId = "*"
                End If
            End If
            ' Verify has already ensured a status row is selected, so the else branch always has a
            ' SelectedValue; picking the "(all)" row gives "*".
            If Me.cboWicStatus.Text = AllText Then
                Me.WicStatusCode = "*"
            Else
                Me.WicStatusCode = cboWicStatus.SelectedValue
            End If
            ' With the checkbox checked the race combo is ignored and "*" is sent; otherwise the
            ' selected race code is sent.
            If Me.ChkAllEthnicity.Checked Then
                Me.RaceEthencity = "*"
            Else
                Me.RaceEthencity = cboRace.SelectedValue
            End If
            If Me.cboIncomeProof.Text = AllText Then
                Me.IncomeProofCode = "*"
            Else
                Me.IncomeProofCode = cboIncomeProof.SelectedValue
            End If

            ' Example: agency report with agency selected and clinic empty gives ReportBY 2,
            ' ClinicId "*".
            If Me.radClinic.Checked Then
                Me.mReportBy = 1
            ElseIf Me.radAgency.Checked Then
                Me.mReportBy = 2
            Else
                If Me.radState.Checked Then
                    Me.mReportBy = 3
                Else
                    Me.mReportBy = 4
                End If

            End If

            ' Setting DialogResult closes a modal dialog with OK; if Verify threw, this line is
            ' skipped and the form stays open after HandleException reports the problems.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ChkAllEthnicity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAllEthnicity.CheckedChanged
        Try
            ' Checked means all races, so the ethnicity radios and race combo are disabled and
            ' their values ignored.
            If Me.ChkAllEthnicity.Checked Then
                Me.radHispanic.Enabled = False
                Me.radNotHispanic.Enabled = False
                Me.cboRace.Enabled = False
            Else
                Me.radHispanic.Enabled = True
                ' Setting Checked in code does not raise the radio's Click event, so the Hispanic
                ' race list is loaded explicitly with the same "1"c filter radHispanic_Click uses.
                Me.radHispanic.Checked = True
                Me.radNotHispanic.Enabled = True
                Me.cboRace.Enabled = True
                LoadRaceEthnicity(False, "1"c)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub radHispanic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radHispanic.Click
        Try
            ' DataSource is cleared before Items.Clear because WinForms does not allow changing
            ' Items while a DataSource is bound.
            Me.cboRace.DataSource = Nothing
            Me.cboRace.Items.Clear()
            Me.cboRace.Enabled = True
            LoadRaceEthnicity(False, "1"c)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub radNotHispanic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNotHispanic.Click
        Try
            Me.cboRace.DataSource = Nothing
            Me.cboRace.Items.Clear()
            Me.cboRace.Enabled = True
            ' Same reload as radHispanic_Click, filtered by ethnicity code "2"c.
            LoadRaceEthnicity(False, "2"c)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region


End Class
