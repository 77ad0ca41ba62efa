' Builds and checks the report criteria dialog: an all-data or selected-data choice, a From/To
' date range, a report level (state, grantee or clinic) with cascading combo boxes, an output
' destination and a list of checkout machines. On load, the help link is set, the report level is
' reset to state, and grantees or agencies are bound depending on a cached business rule. Picking
' a grantee reloads agencies for it, and picking an agency reloads its clinics. Each combo's
' change handler is detached while its list is rebound and reattached in Finally. OK calls Verify,
' which throws a FormVerificationException, so DialogResult is set only when the rules pass.
#Region "Imports"
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

Imports WIC.ServiceAgents
Imports WIC.Utilities.Mapping
Imports WIC.Common
#End Region

Public Class frmMIMETOReportCriteria1
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declares"
    ''' <summary>
    ''' Read once when the form is created; decides whether the grantee level is shown and whether
    ''' choosing a grantee filters the agency list.
    ''' </summary>
    Private mIncludeGrantees As Boolean = WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled()

    Private mReportType As StateOfficeReportEnum
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Reused by Verify, which clears it at the start of each call.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New Rules

    ''' <summary>
    ''' Shared by all instances and named after this class's full type name; it traces construction
    ''' and the machine-list reload decisions.
    ''' </summary>
    Private Shared mTS As New System.Diagnostics.TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, System.Diagnostics.SourceLevels.All)
#End Region

#Region "Ctor"
    Public Sub New(ByVal pIcon As System.Drawing.Icon)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTS.TraceInformation("{0} New()", Now)
        'Set the icon of the form.
        Me.Icon = CType(pIcon.Clone, System.Drawing.Icon)
    End Sub
#End Region

#Region "Initialization"
    Private Sub Initialize()
        ' Runs first so every run starts at the state level, with all three combos cleared and
        ' disabled before any list is bound.
        radStateSetControls()

        If mIncludeGrantees Then
            LoadGrantee()
            radGrantee.Visible = True
            cboGrantee.Visible = True
            lblGrantee.Visible = True
            ' The label is cut to 50 characters, while the radio button gets the full name broken
            ' over two lines.
            lblGrantee.Text = Microsoft.VisualBasic.Left(WIC.LocalCache.BusinessRules.GetGranteesName(), 50)
            radGrantee.Text = Split2Lines(WIC.LocalCache.BusinessRules.GetGranteesName())
            ' An empty name stays empty after Split2Lines, so both captions fall back to the
            ' literal "Grantee".
            If radGrantee.Text = "" Then
                radGrantee.Text = "Grantee"
                lblGrantee.Text = "Grantee"
            End If
        Else
            LoadAgency()
            radGrantee.Visible = False
            cboGrantee.Visible = False
            lblGrantee.Visible = False
        End If

        ' Runs after the grantee controls have been shown or hidden.
        WIC.Windows.Common.WindowsFormUtilities.SpaceControlsEvenly(grpReportBy)

    End Sub

    ''' <summary>
    ''' Breaks names longer than 20 characters into two lines near the middle, preferring a space
    ''' within 3 characters of the center. Later loop passes overwrite earlier ones, and the left
    ''' check runs after the right one, so the farthest space wins, with the left side winning a
    ''' tie. Example: "North Region Grantee Office" (27 chars) has center 14; at i=2, index 12 is a
    ''' space, giving "North Region" and "Grantee Office".
    ''' </summary>
    Private Function Split2Lines(ByVal sInput As String) As String
        Dim sOutput As String

        sOutput = sInput

        If sInput.Length > 20 Then
            Dim center As Integer
            Dim spaceAt As Integer = -1

            ' CInt rounds halves to even, so a length of 21 gives center 10 and a length of 23
            ' gives center 12.
            center = CInt(sInput.Length / 2)
            For i As Integer = 0 To 3
                If sInput.Substring(center + i, 1) = " " Then
                    spaceAt = center + i
                End If
                If sInput.Substring(center - i, 1) = " " Then
                    spaceAt = center - i
                End If

            Next i

            If spaceAt = -1 Then
                ' With no nearby space, the text is cut exactly at the center and no character is
                ' dropped.
                sOutput = sInput.Substring(0, center) & vbCrLf & sInput.Substring(center)
            Else
                ' The space itself is left out, so neither line starts or ends with it.
                sOutput = sInput.Substring(0, spaceAt) & vbCrLf & sInput.Substring(spaceAt + 1)
            End If
        End If

        Return sOutput

    End Function


    Private Sub LoadGrantee()
        ' Detached so that binding the list does not fire the handler and trigger an agency load
        ' before the user has picked a grantee.
        RemoveHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged

        Dim oGrantee As New WIC.Utilities.Grantee(New WIC.Utilities.dsGrantee)

        Try
            Dim xmlGrantee As String = ServiceInstance.SystemServices.GetGrantee
            Dim dt As New DataSetTranslator

            ' Checked before parsing so that a returned error reaches the Catch instead of being
            ' read as grantee data.
            dt.CheckForException(xmlGrantee)

            Dim sr As New System.IO.StringReader(xmlGrantee)

            oGrantee.DataSet = New WIC.Utilities.dsGrantee
            oGrantee.DataSet.ReadXml(sr)
            If oGrantee.DataSet.Tables(0).Rows.Count > 0 Then

                ' A fresh BindingContext gives this combo its own position on the table, separate
                ' from other controls on the form.
                cboGrantee.BindingContext = New BindingContext

                cboGrantee.DataSource = oGrantee.DataSet.Tables(0)
                cboGrantee.DisplayMember = "NAME"
                cboGrantee.ValueMember = "GranteeID"

                ' Leaves no grantee selected, so nothing is loaded until the user chooses one.
                cboGrantee.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Reattached in Finally so that a failed load still leaves the combo responsive.
            AddHandler cboGrantee.SelectedIndexChanged, AddressOf cboGrantee_SelectedIndexChanged

            oGrantee = Nothing
        End Try
    End Sub

    Private Sub cboGrantee_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGrantee.SelectedIndexChanged
        Try
            If cboGrantee.SelectedIndex <> -1 Then
                ' SelectedIndex -1 is what the form sets when clearing, so clearing never loads
                ' agencies; SelectedValue is the GranteeID bound in LoadGrantee.
                If mIncludeGrantees Then LoadAgency(CInt(cboGrantee.SelectedValue))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Used when grantees are off: binds every agency whose HIDDENAGENCY flag is "N", sorted by
    ''' name. When none match, the combo is left as it was.
    ''' </summary>
    Private Sub LoadAgency()
        Dim oAgencies As New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
            Dim oAgenciesClass As WIC.Utilities.Agencies
            Dim oFilters As DRALENIA.BPDS.DataAccess.Filters

            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            oAgenciesClass = New WIC.Utilities.Agencies
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equals, "N"), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, CType(oAgenciesClass, DRALENIA.BPDS.BusinessObjectCollection), oFilters, False)
            oAgencies = CType(oAgenciesClass, WIC.Utilities.Agencies)
            oLocalReferenceData = Nothing
            oFilters = Nothing

            If oAgencies.Count > 0 Then
                oAgencies.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboAgency
                    .BindingContext = New BindingContext
                    .DataSource = oAgencies
                    .DisplayMember = "Name"
                    .ValueMember = "AgencyId"
                End With
                cboAgency.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            oAgencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Narrows the non-hidden agencies to those linked to GranteeID through the grantee-clinic
    ''' list. Unlike the parameterless overload, an empty result clears the combo. A failure in
    ''' LoadGranteeClinics is raised outside this Try, so it reaches the caller's handler.
    ''' </summary>
    Private Sub LoadAgency(ByVal GranteeID As Integer)
        Dim oAgencies As WIC.Utilities.Agencies
        Dim oGranteeClinics As WIC.Utilities.GranteeClinics
        Dim goodAgencyIDs As Generic.List(Of Integer) = New Generic.List(Of Integer)

        oGranteeClinics = LoadGranteeClinics()
        ' An agency linked through several clinics is added more than once; Contains below treats
        ' the duplicates as one.
        For Each oGranteeClinic As WIC.Utilities.GranteeClinic In oGranteeClinics
            If oGranteeClinic.GranteeID = GranteeID Then
                goodAgencyIDs.Add(CInt(oGranteeClinic.AgencyID))
            End If
        Next

        oAgencies = New WIC.Utilities.Agencies
        RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
        Try
            Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
            Dim oAgenciesClass As WIC.Utilities.Agencies
            Dim oFilters As DRALENIA.BPDS.DataAccess.Filters

            oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
            oAgenciesClass = New WIC.Utilities.Agencies
            oFilters = New DRALENIA.BPDS.DataAccess.Filters
            oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.Equals, "N"), DRALENIA.BPDS.DataAccess.ComparerType.Equals)
            oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, AgencyMapping.GetMappings, CType(oAgenciesClass, DRALENIA.BPDS.BusinessObjectCollection), oFilters, False)
            oAgencies = CType(oAgenciesClass, WIC.Utilities.Agencies)

            ' Walks backward so that RemoveAt does not shift items that have not yet been checked.
            For indexAgency As Integer = oAgencies.Count - 1 To 0 Step -1
                If Not goodAgencyIDs.Contains(CInt(oAgencies.Item(indexAgency).AgencyId)) Then
                    oAgencies.RemoveAt(indexAgency)
                End If
            Next


            oLocalReferenceData = Nothing
            oFilters = Nothing

            If oAgencies.Count > 0 Then
                oAgencies.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                cboAgency.BindingContext = New BindingContext
                cboAgency.DataSource = oAgencies
                cboAgency.DisplayMember = "Name"
                cboAgency.ValueMember = "AgencyId"
            Else
                ' The DataSource is dropped before Items.Clear, because a combo's items cannot be
                ' cleared while it is bound.
                cboAgency.DataSource = Nothing
                cboAgency.Items.Clear()
            End If
            ' Runs in both branches so that no agency is selected and no clinic load is triggered
            ' on rebind.
            cboAgency.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedIndexChanged
            oAgencies = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Loads the service sites of the chosen agency into the clinic combo. The clinic list is
    ''' emptied first, so an agency with no sites leaves the clinic combo empty.
    ''' </summary>
    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        If cboAgency.SelectedIndex <> -1 Then
            Dim oSiteServices As New WIC.Utilities.ServiceSites
            Dim oFilters As New DRALENIA.BPDS.DataAccess.Filters
            Try
                Me.cboClinic.DataSource = Nothing

                Dim oLocalReferenceData As WIC.LocalCache.LocalReferenceData
                Dim oServiceSite As WIC.Utilities.ServiceSite
                Dim sb As System.Text.StringBuilder

                oLocalReferenceData = New WIC.LocalCache.LocalReferenceData
                ' SelectedValue is the AgencyId set as ValueMember when the agency list was bound.
                oFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equals, Me.cboAgency.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.Equals)

                oLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, ServiceSiteMapping.GetMappings, CType(oSiteServices, DRALENIA.BPDS.BusinessObjectCollection), oFilters, False)
                oLocalReferenceData = Nothing
                oFilters = Nothing

                If oSiteServices.Count > 0 Then
                    For Each oServiceSite In oSiteServices
                        sb = New System.Text.StringBuilder
                        With sb
                            .Append(oServiceSite.ServiceSiteId)
                            .Append(" - ")
                            .Append(oServiceSite.Name)
                        End With
                        ' Overwrites the fetched object's Name, so site 12 named "Main" is shown
                        ' as "12 - Main"; the bound value stays the bare ServiceSiteId.
                        oServiceSite.Name = sb.ToString
                        sb = Nothing
                    Next

                    With Me.cboClinic
                        .BindingContext = New BindingContext
                        .DataSource = oSiteServices
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                    End With

                    cboClinic.SelectedIndex = -1
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                oSiteServices = Nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fetches every grantee-clinic link as XML and turns it into a collection. Errors are rethrown
    ''' to the caller, and the list is not cached, so each grantee change calls the service again.
    ''' </summary>
    Private Function LoadGranteeClinics() As WIC.Utilities.GranteeClinics
        Dim oGranteeClinics As WIC.Utilities.GranteeClinics
        Dim xml As String
        Dim translator As DRALENIA.BPDS.DataAccess.Translator

        Try
            oGranteeClinics = New WIC.Utilities.GranteeClinics

            xml = String.Empty
            xml = ServiceInstance.SystemServices.GetAllGranteeClinics

            translator = New DRALENIA.BPDS.DataAccess.Translator
            translator.fromXML(xml, CType(oGranteeClinics, DRALENIA.BPDS.BusinessObjectCollection))

            Return oGranteeClinics
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Function


    Private Sub frmMIMETOReportCriteria1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mResourceManager = New WIC.Common.ResourceManager
        Try
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & _
                WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.MGMT, HelpIntegration.MainExecutableModeEnum.Displayed)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' Topic keyword used by the help provider for F1 on this form.
            HelpProvider1.SetHelpKeyword(Me, "901800")

            Initialize()

            ' The date-range test window is attached only when modCommon.ShowTestWindow allows it.
            If modCommon.ShowTestWindow() Then LoadTester()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "Tester only for developers for testing the date range on the From/To fields"

    Private WithEvents mTester As modCommon.TestFromToReportDateRanges

    Private Sub LoadTester()
        mTester = New modCommon.TestFromToReportDateRanges
        mTester.ctlFrom = Me.uccFrom
        mTester.ctlTo = Me.uccTo
        mTester.BuildTestWindow(Me)
    End Sub

    Private Sub mTester_Verify() Handles mTester.Verify

    End Sub

#End Region

#Region "Button Clicks"

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Verify throws when any rule is broken, so the next line is skipped and the dialog
            ' stays open while HandleException shows the error.
            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub Verify()
        Dim toValidation As Boolean = False
        Dim fromValidation As Boolean = False
        Dim BrokenRule As Rule
        Try
            ' Cleared on every call so that rules from an earlier OK press are not reported again;
            ' the early Return for all-data still runs Finally, which finds no rules and does not
            ' throw.
            mBrokenRules.Clear()
            ClearHalo()

            If radAllData.Checked Then Return

            '// From date
            If uccFrom.Enabled And uccFrom.Value Is DBNull.Value Then
                ' A value is required only while the control is enabled; a value that has been
                ' entered is checked against today whether the control is enabled or not.
                mBrokenRules.Add(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(10011D).Replace("{Control Label}", CType(uccFrom.Tag, String)), "", CType(uccFrom.Tag, String))
            ElseIf uccFrom.Value IsNot DBNull.Value Then
                If uccFrom.Value > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(10096D).Replace("{Control Label}", CType(uccFrom.Tag, String)), "", CType(uccFrom.Tag, String))
                Else
                    fromValidation = True
                End If
            End If


            '// To date
            If uccTo.Enabled And uccTo.Value Is DBNull.Value Then
                ' Same checks as the From date. The future-date message uses the fixed label "To
                ' Date" rather than the control's Tag.
                mBrokenRules.Add(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(10010D).Replace("{Control Label}", CType(uccTo.Tag, String)), "", CType(uccTo.Tag, String))
            ElseIf uccTo.Value IsNot DBNull.Value Then
                If uccTo.Value > Date.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(10096D).Replace("{Control Label}", "To Date"), "", CType(uccTo.Tag, String))
                Else
                    toValidation = True
                End If
            End If

            ' Ordering is compared only when both dates passed their own checks, so a missing or
            ' future date never adds a second, misleading order error.
            If (toValidation = True And fromValidation = True) AndAlso System.Convert.ToDateTime(uccFrom.Value) > System.Convert.ToDateTime(uccTo.Value) Then
                BrokenRule = New Rule(Rule.LevelTypeEnum.Rule, mResourceManager.GetString(10269D).Replace("{Control Label}", lblFrom.Text), "", CType(uccTo.Tag, String))
                mBrokenRules.Add(BrokenRule)
            End If

        Catch ex As Exception
            ' Any unexpected error becomes a rule, so the caller always gets a
            ' FormVerificationException rather than a raw exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Rule, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' When none of the four destination buttons is checked, no branch returns a value.
    ''' </summary>
    Public ReadOnly Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            If rdoDisplayOnScreen.Checked Then
                Return WIC.Reporting.OutputDestination.Screen
            ElseIf rdoSendToPrinter.Checked Then
                Return WIC.Reporting.OutputDestination.Printer
            ElseIf rdoSaveAsPDF.Checked Then
                Return WIC.Reporting.OutputDestination.PDF
            ElseIf rdoSaveAsExcel.Checked Then
                Return WIC.Reporting.OutputDestination.Excel
            End If
        End Get
    End Property
    ''' <summary>
    ''' Moves the To date to the last tick of its day so that a range ending on it covers the whole
    ''' day; for example, a To date of the 15th becomes 23:59:59.9999999 on the 15th. An empty
    ''' control gives the end of the fixed far-future day in the code.
    ''' </summary>
    Public Function GetToDateTimeFromControlFORSQL() As DateTime
        If IsDBNull(uccTo.Value) Then
            Return New DateTime(2199, 12, 31).AddDays(1).AddTicks(-1)
        Else
            ' Going through ToShortDateString drops any time part before the day is extended.
            Return CDate(uccTo.Value.ToShortDateString).AddDays(1).AddTicks(-1) 'to get the datetime to include midnight of toDate
        End If
    End Function

    ''' <summary>
    ''' Loads the checkout machines for a date range from the data sync service. bInitialLoad uses
    ''' the past year up to today; otherwise the From and To controls are used, with an empty From
    ''' replaced by a fixed early date. The Static locals keep the last range loaded per form
    ''' instance, so an unchanged range skips the service call.
    ''' </summary>
    Public Sub PopulateMachineList(ByVal bInitialLoad As Boolean)
        Dim sBeginDate As String
        Dim sEndDate As String
        Static prevBeginDate As String = ""
        Static prevEndDate As String = ""
        Dim dsCheckoutMachineList As System.Data.DataSet
        Dim oDataTable As System.Data.DataTable
        Dim oDACMAgent As WIC.ServiceAgents.DataSyncServicesMIMETOAgent
        If bInitialLoad Then
            sBeginDate = Date.Now.AddYears(-1).ToShortDateString
            sEndDate = Date.Now.ToShortDateString
        Else
            If IsDBNull(uccFrom.Value) Then
                sBeginDate = "01/01/1980"
            Else
                sBeginDate = uccFrom.Value.ToShortDateString
            End If
            sEndDate = GetToDateTimeFromControlFORSQL().ToShortDateString
        End If

        mTS.TraceInformation("sBeginDate:{0},sEndDate:{1},prevBeginDate:{2},prevEndDate:{3}", _
            sBeginDate, sEndDate, prevBeginDate, prevEndDate)
        ' Compared as formatted strings, so the same days typed again count as unchanged even if
        ' the time parts differ.
        If prevBeginDate = sBeginDate AndAlso prevEndDate = sEndDate Then
            mTS.TraceInformation("Skipping Load, Same Date Values")
            Return
        End If
        ' Parameters go to the agent as name/value rows; only the first column of the first table
        ' that comes back is shown.
        oDataTable = New System.Data.DataTable("DTParms", "nsDTParms")
        oDataTable.Columns.Add("Parameter", GetType(System.String))
        oDataTable.Columns.Add("Value", GetType(System.String))

        oDataTable.Rows.Add(New Object() {"BeginDate", sBeginDate})
        oDataTable.Rows.Add(New Object() {"EndDate", sEndDate})

        oDACMAgent = New WIC.ServiceAgents.DataSyncServicesMIMETOAgent(True)
        dsCheckoutMachineList = oDACMAgent.CheckoutMachineList(oDataTable)
        ' Recorded only after the service returns, so a failed call leaves the old range in place
        ' and the next attempt tries again.
        prevBeginDate = sBeginDate
        prevEndDate = sEndDate
        mTS.TraceInformation("Found CheckoutMachineList Rows:{0}", dsCheckoutMachineList.Tables(0).Rows.Count)
        lbMachines.Items.Clear()
        For Each oDataRow As System.Data.DataRow In dsCheckoutMachineList.Tables(0).Rows
            lbMachines.Items.Add(oDataRow.Item(0).ToString)
        Next
        If bInitialLoad = False Then
            If lbMachines.Items.Count > 0 Then
                ' Only a date-driven load preselects the first machine; the all-machines load
                ' leaves the list unselected.
                lbMachines.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub ClearOrPopulateMachineListAsNeeded()
        If chkAllMachines.Checked Then
            PopulateMachineList(True)
        Else
            PopulateMachineList(False)
        End If
    End Sub

    'MACHINES
    Private Sub chkAllMachines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllMachines.CheckedChanged
        ' Reloads before enabling or disabling, so a checked box shows the past year's machines in
        ' a disabled list.
        ClearOrPopulateMachineListAsNeeded()
        lbMachines.Enabled = Not chkAllMachines.Checked
    End Sub

    'REPORT BY
    Private Sub radState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radState.Click
        ' Also run by Initialize, so clicking State returns the form to its opening report-level
        ' state.
        Try
            radStateSetControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radStateSetControls()
        mReportType = StateOfficeReportEnum.State
        cboClinic.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboClinic.SelectedIndex = -1
        cboAgency.SelectedIndex = -1
        cboGrantee.SelectedIndex = -1
        cboAgency.Enabled = False
        cboClinic.Enabled = False
        cboGrantee.Enabled = False
    End Sub

    Private Sub radGrantee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radGrantee.Click
        Try
            ' At grantee level only the grantee combo is usable; agency and clinic stay cleared
            ' and disabled.
            mReportType = StateOfficeReportEnum.Grantee
            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1
            cboClinic.Enabled = False
            cboAgency.Enabled = False
            cboGrantee.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radClinic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radClinic.Click
        Try
            ' The clinic level enables all three combos so the user can drill from grantee to
            ' agency to clinic.
            mReportType = StateOfficeReportEnum.Row
            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1
            cboClinic.SelectedIndex = -1
            cboAgency.SelectedIndex = -1
            cboGrantee.SelectedIndex = -1
            cboClinic.Enabled = True
            cboAgency.Enabled = True
            cboGrantee.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    'REPORT PARAMETERS

    Private Sub radAllData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAllData.Click
        ' Wired to Click, despite the handler's name. Disabling the groups matches Verify, which
        ' skips every date check when all data is chosen.
        grpDateRange.Enabled = False
        grpReportBy.Enabled = False
        grpViewBySelectedData.Enabled = False
        cboAgency.Enabled = False
        cboClinic.Enabled = False
        cboGrantee.Enabled = False
    End Sub

    Private Sub radSelectedData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSelectedData.Click
        ' Re-enables all three combos whatever report level was chosen before.
        grpDateRange.Enabled = True
        grpReportBy.Enabled = True
        grpViewBySelectedData.Enabled = True
        cboAgency.Enabled = True
        cboClinic.Enabled = True
        cboGrantee.Enabled = True
    End Sub

#End Region

#Region "DateRange"
    ''' <summary>
    ''' Leaving either date box reloads the machine list, or reuses it when the range has not
    ''' changed.
    ''' </summary>
    Private Sub uccXXX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccFrom.Leave, uccTo.Leave
        ClearOrPopulateMachineListAsNeeded()
    End Sub
#End Region


End Class
