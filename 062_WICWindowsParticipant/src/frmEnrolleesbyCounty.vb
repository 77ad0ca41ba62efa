' Collects one or more clinics, a state and either one county or all counties, then has the
' participant service return enrollee data as XML, loads it into a typed dataset and sends the
' report to a printer, a PDF file or the on-screen viewer. On load, the state list comes from the
' local dictionary and the clinic list from local reference data filtered to the current staff
' member's agency. Changing the state or choosing the single-county option refills the county
' combo for that state. OK runs Verify first, which throws when input is incomplete, so no service
' call is made until every required choice is present.
Imports System.Text
Imports System.IO
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.LocalCache.Dictionary
Imports WIC.LocalCache.BusinessRules

Public Class frmEnrolleesbyCounty
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Declarations "

    ''' <summary>
    ''' Created in Load and dropped on Closing; Verify reads its message templates and Load reads
    ''' the form icon from it.
    ''' </summary>
    Private mResource As ResourceManager   'WIC.Common.ResourceManager
    ''' <summary>
    ''' Emptied at the start of every Verify run and handed to the thrown FormVerificationException
    ''' when any rule is broken.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Counties of the selected state only, bound to cboSingle by LoadCounty.
    ''' </summary>
    Private mCounties As Counties
    Private mStaffMemberName As String
    ''' <summary>
    ''' Replaced in LoadClinics by the subset whose AgencyId matches mAgencyid.
    ''' </summary>
    Private mServiceSites As ServiceSites
    Private mAgencyid As String
    ''' <summary>
    ''' Comma-separated clinic IDs built by GetSelectedClinics each time OK is pressed.
    ''' </summary>
    Dim mClinicId As String
    'CONST used as a delimitator When concatenating an item name and its corresponding ID
    'before adding the item to a listbox
    Const WindowTitle As String = "Generate Enrollees by County/Municipality Report"
    ''' <summary>
    ''' Separator placed between ID and name in each clinic list item, e.g. "12 - North";
    ''' GetSelectedClinics searches for it to cut the ID back out.
    ''' </summary>
    Const HyphenWithSpace As String = " - "


#End Region

#Region "Event Handlers"

#Region "Control Events"

    ''' <summary>
    ''' The agency ID must be read before LoadClinics runs, because the clinic filter compares
    ''' against mAgencyid; the Finally block restores the cursor even when loading fails.
    ''' </summary>
    Private Sub frmEnrolleesbyCounty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Production)
        Dim SecurityManager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New WIC.Security.UserProfile
        Try

            mServiceSites = New ServiceSites
            mAgencyid = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId

            mResource = New ResourceManager

            Me.Text = WindowTitle
            Me.Icon = mResource.GetIcon(4042D)

            LoadStates()
            LoadClinics()
            ' The report goes to the screen unless the user picks another destination.
            CtlReportDestination.OutputDestination = OutputDestination.Screen


        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmEnrolleesbyCounty_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try

            If Not mResource Is Nothing Then
                mResource = Nothing
            End If

            mBrokenRules = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cboSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            cboSingle.Enabled = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Verify that a county has been selected if user has selected 'single' county,
    ''' Otherwise print report for all counties
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Verify throws when input is incomplete, so control jumps straight to Catch, no data is
        ' fetched and DialogResult is left unset.
        Me.Cursor = Cursors.WaitCursor

        Dim CountyCode As String
        Dim EnrolleesReport As New ReportEngine     'WIC.Windows.Reporting.ReportEngine
        Dim PrintSettings As New PrintSettings      'WIC.Windows.Reporting.PrintSettings
        Dim x As New WIC.Reporting.ReportParameter
        Dim paramcount As Integer = 3
        Dim reportManager As New ReportManager
        Try

            ' The report definition is found in a Reports folder beside the application's base
            ' directory, reached through its parent.
            Dim ReportFile As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" & "EnrolleesByCounty.rpt"
            'Before querying the dataset, validate the form for input
            Verify()
            Dim mStateCode As String = cboState.SelectedValue
            'Print this report for a particular county or for all counties
            If rdoSingle.Checked = True Then
                CountyCode = CType(cboSingle.SelectedValue, String)
            Else
                ' "*" is sent in place of a county code when the all-counties option is chosen.
                CountyCode = "*"
            End If

            ' GetSelectedClinics already returns a string such as "12,7"; an empty selection
            ' cannot reach here because Verify rejects it.
            mClinicId = GetSelectedClinics.ToString

            Dim EnrolleesByCountyMunicipality As String = String.Empty
            EnrolleesByCountyMunicipality = WIC.ServiceAgents.ServiceInstance.
                                            ParticipantServices.LoadEnrolleesByCountyMunicipality(mAgencyid, mClinicId, mStateCode, CountyCode)

            ' Serialize the XML data into a dataset
            Dim dsTranslator As New DataSetTranslator
            ' The returned XML goes through CheckForException before it is parsed into the typed
            ' dataset.
            dsTranslator.CheckForException(EnrolleesByCountyMunicipality)
            Dim strReader As New StringReader(EnrolleesByCountyMunicipality)
            Dim dsEnrolleesByCountyMunicipality As New WIC.Participant.dsEnrolleesByCountyMunicipality
            dsEnrolleesByCountyMunicipality.ReadXml(strReader)

            ' The array length comes from paramcount, so adding a fourth report parameter below
            ' also needs paramcount raised to 4.
            Dim EnrolleesByCountyMunicipalityReportParameters() As WIC.Reporting.ReportParameter = CType(System.Array.CreateInstance(x.GetType, paramcount), WIC.Reporting.ReportParameter())
            EnrolleesByCountyMunicipalityReportParameters(0) = New WIC.Reporting.ReportParameter
            EnrolleesByCountyMunicipalityReportParameters(0).Name = "parReportName"
            EnrolleesByCountyMunicipalityReportParameters(0).Value = "Enrollees by County/Municipality"
            EnrolleesByCountyMunicipalityReportParameters(1) = New WIC.Reporting.ReportParameter
            EnrolleesByCountyMunicipalityReportParameters(1).Name = "parStaffMember"
            ' GetName returns an empty string if the profile lookup fails, so the report still
            ' runs without a staff name.
            EnrolleesByCountyMunicipalityReportParameters(1).Value = GetName()
            EnrolleesByCountyMunicipalityReportParameters(2) = New WIC.Reporting.ReportParameter()
            EnrolleesByCountyMunicipalityReportParameters(2).Name = "parReportHeading"
            EnrolleesByCountyMunicipalityReportParameters(2).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            ' Only the first checked destination is used; if none is checked, nothing is sent but
            ' DialogResult is still set to OK.
            If CtlReportDestination.rdoSendToPrinter.Checked Then
                ReportManager.SendReportToPrinter(dsEnrolleesByCountyMunicipality, EnrolleesByCountyMunicipalityReportParameters, ReportFile, _
                                                  WIC.Shared.Settings.PrinterType.Laser, 1, PaperOrientation.Landscape, _
                                                  DuplexSetting.Simplex)
            ElseIf CtlReportDestination.rdoSaveAsPDF.Checked Then
                reportManager.SendReportToFile(dsEnrolleesByCountyMunicipality, EnrolleesByCountyMunicipalityReportParameters, ReportFile, _
                                                  OutputFileFormat.PDF, "")
            ElseIf CtlReportDestination.rdoDisplayOnScreen.Checked Then
                ReportManager.SendReportToViewer( _
                dsEnrolleesByCountyMunicipality, _
                EnrolleesByCountyMunicipalityReportParameters, _
                ReportFile, _
                WIC.Shared.Settings.PrinterType.Laser, _
                "Enrollees by County/Municipality", _
                1, _
                PaperOrientation.Landscape, _
                False)
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            reportManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds "FirstName LastName" from the profile fetched for the current user's ID; on any
    ''' exception str stays empty, and the Finally block assigns it as the result.
    ''' </summary>
    Private Function GetName() As String
        Dim Name As New System.Text.StringBuilder
        Dim SecurityManager As New WIC.Shared.Security.AuthenticationManager
        Dim userProfile As New WIC.Security.UserProfile()
        Dim str As String = String.Empty

        Try
            userProfile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(SecurityManager.CurrentUser.UserId)

            With userProfile
                Name.Append(.FirstName)
                Name.Append(" ")
                Name.Append(.LastName)
            End With

            userProfile = Nothing
            str = Name.ToString

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            SecurityManager = Nothing
            userProfile = Nothing
            GetName = str

        End Try

    End Function

    Private Sub cboState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            rdoAllQuadrants.Checked = True
            cboSingle.Enabled = False
            LoadCounty()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Turning on the single-county option enables the county combo and fills it for the state
    ''' already chosen.
    ''' </summary>
    Private Sub rdoSingle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSingle.Click
        Try
            If rdoSingle.Checked Then
                cboSingle.Enabled = True
                LoadCounty()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel disposes the form directly instead of setting a DialogResult.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing and disabling the county combo makes Verify skip the county check and btnOK send
    ''' "*" for all counties.
    ''' </summary>
    Private Sub rdoAllQuadrants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAllQuadrants.Click
        Try
            cboSingle.BindingContext = New BindingContext
            cboSingle.SelectedIndex = -1
            cboSingle.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Does its work only while the single-county option is on and a state is selected; otherwise
    ''' it just clears the county selection. Each call reads the full county table from local
    ''' reference data and filters it again.
    ''' </summary>
    Private Sub LoadCounty()
        Try
            If rdoSingle.Checked = True Then
                If cboState.SelectedIndex <> -1 Then
                    Dim StateCode As String = cboState.SelectedValue

                    Dim AllCounties As New Counties

                    ' Instantiate LocalReferenceData object and use it to get County data
                    Dim oLocalReferenceData As LocalReferenceData = New LocalReferenceData

                    oLocalReferenceData.GetData(LocalReferenceData.TableEnum.County, _
                                                WIC.Utilities.Mapping.CountyMapping.GetMappings, AllCounties, Nothing, False)

                    Dim filters As New DRALENIA.BPDS.DataAccess.Filters
                    ' Only counties whose StateCode equals the selected state's value (the
                    ' dictionary ExternalID) are kept.
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, StateCode.ToString), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                    mCounties = CType(AllCounties.Search(filters), Counties)


                    ' CountyCode is the value btnOK later reads through SelectedValue.
                    cboSingle.DataSource = mCounties
                    cboSingle.DisplayMember = "Name"
                    cboSingle.ValueMember = "CountyCode"

                End If
            Else
                cboSingle.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' ExternalID is used as the value member, so it becomes the state code passed both to the
    ''' county filter and to the service.
    ''' </summary>
    Private Sub LoadStates()

        Dim mStateList As WIC.LocalCache.DictionaryListItems
        Try

            mStateList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.STATE, False, False)

            Dim mStateCbo As ComboBox
            mStateCbo = cboState
            mStateCbo.DataSource = mStateList
            mStateCbo.ValueMember = "ExternalID"
            mStateCbo.DisplayMember = "Description"
            ' No state is preselected, so Verify forces the user to choose one.
            mStateCbo.SelectedIndex = -1

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' List items are plain "ID - Name" strings, not the ServiceSite objects, so selected clinics
    ''' are recovered by text parsing in GetSelectedClinics.
    ''' </summary>
    Private Sub LoadClinics()

        Try

            ' Instantiate LocalReferenceData object and use it to get ServiceSite data
            Dim oLocalReferenceData As New LocalReferenceData
            Dim ServiceSites As New ServiceSites

            oLocalReferenceData.GetData(LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, ServiceSites, Nothing, False)

            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            ' Restricts clinics to the agency of the current staff member read in Load.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mAgencyid), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mServiceSites = CType(ServiceSites.Search(filters), ServiceSites)

            oLocalReferenceData = Nothing
            filters = Nothing

            For Each item As ServiceSite In mServiceSites

                lstClinics.Items.Add(item.ServiceSiteId.ToString & HyphenWithSpace & item.Name.ToString)

            Next

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    'Returns a comma-separated list of the IDs of the selected clinics
    Private Function GetSelectedClinics() As String

        Dim lst As String = String.Empty
        Dim selectedClinic As String = String.Empty

        Try

            For Each selectedClinic In Me.lstClinics.SelectedItems
                lst += Trim(Strings.Left(selectedClinic, InStr(selectedClinic, HyphenWithSpace))) + ","
            Next

            If lst <> String.Empty Then
                lst = lst.Substring(0, lst.Length - 1)
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

        Return lst

    End Function

    ''' <summary>
    ''' Collects every missing input as a broken rule rather than stopping at the first: clinics,
    ''' state, and the county when the single-county option is on.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()
        Try

            If lstClinics.SelectedItems.Count = 0 Then
                ' The {Control Label} placeholder in resource string 10041D is replaced with the
                ' list box's Tag, which is also passed as the rule's last argument.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Medium, mResource.GetString(10041D).Replace("{Control Label}", lstClinics.Tag), "", lstClinics.Tag)
            End If
            If cboState.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Medium, mResource.GetString(10041D).Replace("{Control Label}", "State"), "", "State")
            End If
            If rdoSingle.Checked Then
                If cboSingle.SelectedIndex = -1 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Medium, mResource.GetString(10203D).Replace("{Control Label}", rdoSingle.Text), "", "County")
                End If
            End If

        Catch ex As Exception

            ' An unexpected error during the checks is turned into a broken rule, so it surfaces
            ' through the same exception as the validation failures.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Medium, ex.Message, "", "")

        Finally
            ' Throwing from Finally is how Verify reports failure to btnOK; if it returns
            ' normally, every rule passed.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Any change of state refills the county combo, though LoadCounty only rebinds when the
    ''' single-county option is on.
    ''' </summary>
    Private Sub cboState_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.SelectedValueChanged
        Try
            LoadCounty()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region
End Class
