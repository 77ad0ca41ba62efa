' Lets a staff member print a listing of outreach agencies from their own location's agency,
' narrowed by county, zip code or both. On load, the state's counties are read from the local
' reference cache into mCounties and bound to the county combo, with {ALL} and {None Selected}
' entries at the top. On OK, Verify checks the county and zip choice and throws if any rule is
' broken. Otherwise the cached agencies are filtered, their phone, zip, county and user fields are
' rewritten for printing, and they are sorted and sent to the report engine. mCounties serves
' loading, binding and the county-name lookup alike.
Namespace WIC.AgencyOutreach

Partial Public Class frmPrintAgencyListing

#Region " Private Member Variables "

    ''' <summary>
    ''' Collects the rule failures found by Verify. It is cleared at the start of each check, so
    ''' only the latest check's failures are kept.
    ''' </summary>
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()
    ''' <summary>
    ''' Holds only the counties of the current state code. The {ALL} and {None Selected} entries are
    ''' taken out again after binding, so they are not in this list.
    ''' </summary>
    Private mCounties As Utilities.Counties
    Private mResourceManager As Common.ResourceManager
    Private mUserName As String

#End Region

#Region " Private Constants "

    ''' <summary>
    ''' Combo text that, with an empty zip, fails verification. With a zip, it selects an exact zip
    ''' match.
    ''' </summary>
    Private Const NoneSelected As String = "{None Selected}"
    Private Const WindowTitle As String = "Produce Outreach Database Listing Report"
    ''' <summary>
    ''' Combo text that drops the county filter. With a zip, it selects a starts-with zip match
    ''' instead of an exact one.
    ''' </summary>
    Private Const AllCounty As String = "{ALL}"
    Private TelephoneFormat As String = "(###) ### - ####"
    ''' <summary>
    ''' The "0" placeholders keep leading zeros, so 012345678 (read as the number 12345678) prints
    ''' as "01234 - 5678".
    ''' </summary>
    Private Const ZipFormat As String = "00000 - 0000"

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' A value set here before the form loads is replaced, because LoadCounties assigns mCounties
    ''' during Load.
    ''' </summary>
    Public Property Counties() As Utilities.Counties
        Get
            Return mCounties
        End Get
        Set(ByVal Value As Utilities.Counties)
            mCounties = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Builds mUserName as "LastName FirstName" from the signed-in user's profile. If the lookup
    ''' fails, the error is shown and mUserName keeps its previous value.
    ''' </summary>
    Private Sub GetName()

        Dim lbuffer As New System.Text.StringBuilder
        Dim lAuth As New [Shared].Security.AuthenticationManager
        Dim lUserProfile As New Security.UserProfile

        Try

            ' The profile is fetched from the system services agent, keyed by the current user's
            ' id.
            lUserProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(lAuth.CurrentUser.UserId)

            lbuffer.Append(lUserProfile.LastName)
            lbuffer.Append(" ")
            lbuffer.Append(lUserProfile.FirstName)
            lUserProfile = Nothing
            mUserName = lbuffer.ToString
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            lAuth = Nothing
            lUserProfile = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Any broken rule, including an unexpected exception turned into a rule, ends in a
    ''' FormVerificationException thrown from Finally. Callers learn of failure only through that
    ''' exception.
    ''' </summary>
    Private Sub Verify()

        Try
            ' Clearing first stops failures from an earlier click being reported again.
            mBrokenRules.Clear()
            'Clear all halo first
            Me.ClearHalo()
            mResourceManager = New Common.ResourceManager

            'Check code
            If (cboCounty.Text.Trim = NoneSelected And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty) Then
                ' A report needs at least a county choice or a zip. Both {ALL} and a real county
                ' pass here even when the zip is empty.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10201D), "", cboCounty.Tag)
            End If

            ' The raw zip may be empty, or 5 or more digits but not 6 to 8. For example, "1234"
            ' and "123456" fail, while "12345" and "123456789" pass.
            If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty AndAlso (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 5 Or (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 5 And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 9))) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10199D), "", Me.umeZip.Tag)
            End If

        Catch exc As Exception
            ' An error raised while checking becomes a rule with no control attached, so the
            ' Finally block below still throws.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, exc.Message, "", "")
        Finally
            mResourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Binds the combo to mCounties with two placeholder counties added and then removed. Only
    ''' their Name is set, so their other fields keep the County defaults.
    ''' </summary>
    Private Sub BindCountyCombo()

        Try
            Dim tempAll As New Utilities.County
            'add the All selection
            tempAll.Name = frmPrintAgencyListing.AllCounty
            ' Inserting at 0 and then 1 puts {ALL} first and {None Selected} second.
            mCounties.Insert(0, tempAll)

            Dim temp As New Utilities.County
            'add the None selection
            temp.Name = frmPrintAgencyListing.NoneSelected
            mCounties.Insert(1, temp)

            ' Each entry shows its Name, and CountyCode is its value.
            cboCounty.DataSource = mCounties
            cboCounty.DisplayMember = "Name"
            cboCounty.ValueMember = "CountyCode"
            ' Index 0 makes {ALL} the default choice.
            cboCounty.SelectedIndex = 0

            'Remove the added selection items
            mCounties.Remove(tempAll)
            mCounties.Remove(temp)
            tempAll = Nothing
        Catch exc As Exception
            Throw exc
        End Try

    End Sub

#End Region

#Region " Event Methods for Form "

    ''' <summary>
    ''' Verifies the input, filters and formats the agencies, then prints. Any failure, including a
    ''' verification exception, is reported by HandleException, and the cursor is always restored in
    ''' Finally.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Dim lAgency As Utilities.Agencies
        Dim tempAgency As Utilities.Agency
        Dim tempStr As String = String.Empty
        Dim agencies As Utilities.OutreachAgencies
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters
        Dim lkupData As LocalCache.LocalReferenceData
        Dim lAgencies As Utilities.OutreachAgencies
        Dim lAgancy As Utilities.OutreachAgency
        Dim engine As Windows.Reporting.ReportEngine = New Windows.Reporting.ReportEngine()
        Dim printSettings As Windows.Reporting.PrintSettings = New Windows.Reporting.PrintSettings
        lkupData = New LocalCache.LocalReferenceData
        agencies = New Utilities.OutreachAgencies
        Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try

            ' Verify runs before any data is read. If it throws, nothing below runs.
            Me.Verify()
            mResourceManager = New Common.ResourceManager()

            ' All outreach agencies are loaded from the local cache, and the filters below narrow
            ' them in memory.
            lkupData.GetData(LocalCache.LocalReferenceData.TableEnum.OutreachAgency, Utilities.Mapping.OutreachAgencyMapping.GetMappings, agencies, Nothing, False)
            If (cboCounty.Text.Trim = AllCounty And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty) Then
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                            [Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                lAgencies = agencies.Search(Filters)
            ElseIf (cboCounty.Text.Trim = AllCounty And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty) Then
                ' {ALL} with a zip uses StartsWith, so "12345" also matches a stored "123456789".
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.StartsWith, umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                            [Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                lAgencies = agencies.Search(Filters)
            ElseIf (cboCounty.Text.Trim = NoneSelected And umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty) Then
                ' {None Selected} with a zip needs an exact match, so "12345" does not match
                ' "123456789".
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim()), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                            [Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                lAgencies = agencies.Search(Filters)
            Else
                ' A real county is chosen here. The zip is an optional exact-match filter.
                If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> "" Then
                    Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim()), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                End If
                Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                            [Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                ' The county filter is added only when the selected entry has a non-empty
                ' CountyCode.
                If CType(cboCounty.Items.Item(cboCounty.SelectedIndex), Utilities.County).CountyCode <> "" Then
                    Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, _
                                CType(cboCounty.Items.Item(cboCounty.SelectedIndex), Utilities.County).CountyCode), DRALENIA.BPDS.DataAccess.ComparerType.[And])
                End If
                lAgencies = agencies.Search(Filters)
            End If

            ' Every search branch filters on the staff member's location AgencyId, so an empty
            ' result shows the "none found" message instead of a report.
            If lAgencies.Count > 0 Then

                'Get the user name
                Call GetName()

                ' Each matched agency is changed in place to carry print-ready values.
                For Each lAgancy In lAgencies
                    ' Nothing, not an empty text: the listing's AgencyName field is filled from
                    ' OrganizationName, and an AgencyName of its own would stop the report.
                    lAgancy.AgencyName = Nothing
                    If IsNumeric(lAgancy.Telephone) Then
                        ' Only numeric phone values are formatted. For example, 5551234567 becomes
                        ' "(555) 123 - 4567".
                        lAgancy.Telephone = CDbl(lAgancy.Telephone).ToString(TelephoneFormat)
                    End If
                    If IsNumeric(lAgancy.ZipCode) AndAlso lAgancy.ZipCode.Length = 9 Then
                        ' Only numeric 9-digit zips are split. For example, 123456789 becomes
                        ' "12345 - 6789", while 5-digit zips are left as they are.
                        lAgancy.ZipCode = CDbl(lAgancy.ZipCode).ToString(ZipFormat)
                    End If

                    ' This is a linear scan of the state's counties, and the last matching code
                    ' wins. An agency with no match keeps its existing County value.
                    For Each lCounty As Utilities.County In mCounties
                        If (lCounty.CountyCode = lAgancy.CountyCode) Then
                            lAgancy.County = lCounty.Name
                        End If
                    Next
                    'Add username to collection
                    lAgancy.CreateUserId = mUserName
                Next

                'Sort the collection
                lAgencies.Sort("OrganizationName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Cancelling the print dialog ends the click without producing a report.
                If printSettings.ShowPrintDialog() = DialogResult.OK Then
                    engine.CreateReport(New AgencyListingReportDefinition(lAgencies), printSettings)
                End If
            Else
                ' Shown when no agency passes the filters.
                MsgBox(mResourceManager.GetString(10200D), MsgBoxStyle.Information, Me.Text)
            End If

        Catch exc As Exception
            ' The FormVerificationException thrown by Verify is also handled here.
            Me.HandleException(exc, Me.Text)
        Finally
            lAgancy = Nothing
            lAgencies = Nothing
            engine = Nothing
            printSettings = Nothing
            mResourceManager = Nothing
            lAgency = Nothing
            tempAgency = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cancel disposes the form directly, without further checks.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the cached counties and keeps those whose StateCode equals the trimmed state profile
    ''' code. If this fails, the error is shown and mCounties keeps its prior value.
    ''' </summary>
    Private Sub LoadCounties()

        Dim lFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim lCounties As New Utilities.Counties
        Dim lkupData As New LocalCache.LocalReferenceData
        Dim temp As Utilities.Counties
        Dim lStateProfile As New Common.StateProfile
        temp = New Utilities.Counties

        Try
            lStateProfile = ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile()

            ' The full county table is read from the local reference cache into lCounties.
            lkupData.GetData(LocalCache.LocalReferenceData.TableEnum.County, Utilities.Mapping.CountyMapping.GetMappings, lCounties, Nothing, False)

            'Keep the counties of the state
            lFilters = New DRALENIA.BPDS.DataAccess.Filters
            lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, lStateProfile.StateCode.Trim()), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mCounties = lCounties.Search(lFilters)
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        End Try

    End Sub

    Private Sub frmPrintAgencyListing_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Releases the county list when the form closes.
        mCounties = Nothing
    End Sub

    ''' <summary>
    ''' Sets the title and icon, then loads and binds the counties, in that order.
    ''' </summary>
    Private Sub frmPrintAgencyListing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            mResourceManager = New Common.ResourceManager
            Me.Text = WindowTitle
            Me.Icon = mResourceManager.GetIcon(4038D)
            Call LoadCounties()
            ' BindCountyCombo inserts into mCounties, so it must run after LoadCounties has filled
            ' it.
            Call BindCountyCombo()
        Catch exc As Exception
            Me.HandleException(exc, Me.Text)
        Finally
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

End Class
End Namespace
