' Lets the user pick a corporate parent, one of its stores and, optionally, a fiscal year, then
' fetches the matching corporate store records from the vendor services and sends a store listing
' report to the printer, an Excel file or the preview viewer. On load the parent combo is bound
' and the user's full name is stored in mUserName. Choosing a parent refills the store list, and
' the redemption history checkbox enables the year controls, whose spinner value is mirrored into
' umeYear. The OK button runs Verify before GenerateVendorStoreListing, so a failed check throws
' before any report is built, and every exception from either is shown through HandleException.
Imports Infragistics.Win
Imports WIC.Windows.Reporting

Public Class frmCorporateStoreListing
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' ****************************************
    ' *            Form-level Member         *
    ' ****************************************
    Private mReportmanager As New ReportManager
    ''' <summary>
    ''' Filled on load as first name, space, last name from the current staff member's profile, and
    ''' sent as the USERNAME report parameter; it stays Nothing if loading fails before that point.
    ''' </summary>
    Private mUserName As String

    ' ****************************************
    ' *            Form-level Constant       *
    ' ****************************************

    Private Const ALL As String = "{ALL}"
    ''' <summary>
    ''' Builds and dispatches the report. With history checked, only stores whose month of
    ''' redemption falls in the fiscal year window are kept, and the report is landscape with three
    ''' parameters and a heading flag. Without history, every fetched store is reported in portrait
    ''' with two parameters. Relies on Verify having already passed.
    ''' </summary>
    Private Sub GenerateVendorStoreListing()
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lsXml As String
        Dim lobjReportEngine As New ReportEngine
        Dim lobjPrintSettings As New PrintSettings
        Dim lobjResourceManager As New WIC.Common.ResourceManager
        Dim lobjAllCorporateStores As New WIC.Vendor.CorporateStores
        Dim lparmCorporateStoresHistory() As WIC.Reporting.ReportParameter
        Dim lobjCorporateStoreHistoryFromDateParameter As New WIC.Reporting.ReportParameter
        Dim lstrTodate As String
        Dim lstrFromDate As String
        Dim lstrCorporateStoreMonthOfRedemption As String
        ' Collects only the stores that pass the fiscal year filter; it stays empty when history
        ' is unchecked.
        Dim lobjCorporateStores As New WIC.Vendor.CorporateStores
        Dim lboolHeading As Boolean

        Try
            ' The list's selected value is a VendorId, which is 0 for the {ALL} row added when the
            ' parent changes.
            lsXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateStores _
                (cboCorporateParents.SelectedValue.ToString, _
                     CStr(Me.lstStoresOwnedByTheCorporateParents.SelectedValue))
            lobjTranslator.fromXML(lsXml, lobjAllCorporateStores)
            'Make sure that AllCorporateStores.PhysicalAddress2 is not nothing.
            'If it is, set it to empty string.
            For Each vobjCorporateStoreReportListitem As WIC.Vendor.CorporateStore In lobjAllCorporateStores
                ' Missing second address lines are turned into empty strings so that every record
                ' handed to the report carries a string there.
                If vobjCorporateStoreReportListitem.PhysicalAddress2 Is Nothing Then
                    vobjCorporateStoreReportListitem.PhysicalAddress2 = String.Empty
                End If
                'Returns stores where the month of redemption is between 10/01/YYYY-1 to 09/**/YYYY
                'Selected YYYY.
                If Me.chkIncludeRedemptionHistory.Checked = True Then
                    'Date range between the previous year 10/01 to YYYY 09/**.
                    lstrFromDate = "10/01/" & CInt(umeYear.Text) - 1
                    ' For a year of 2023 the window is 10/01/2022 through 09/01/2023. Months of
                    ' redemption are mapped to the first of their month, so the inclusive upper
                    ' bound still admits September. IsDate and CDate read these strings using the
                    ' current culture's date settings.
                    lstrTodate = "09/01/" & umeYear.Text
                    'Convert to date type.
                    If vobjCorporateStoreReportListitem.MonthOfRedemption <> "" AndAlso vobjCorporateStoreReportListitem.MonthOfRedemption.Length = 6 Then
                        ' MonthOfRedemption is read as six characters, month then year, so 032023
                        ' becomes 03/01/2023. Any other length, an empty value or Nothing (which
                        ' VB compares equal to "") yields "", which IsDate rejects, so that store
                        ' is dropped.
                        lstrCorporateStoreMonthOfRedemption = vobjCorporateStoreReportListitem.MonthOfRedemption.Substring(0, 2) & _
                                                                     "/01/" & _
                                                                     vobjCorporateStoreReportListitem.MonthOfRedemption.Substring(2, 4)
                    Else
                        lstrCorporateStoreMonthOfRedemption = ""
                    End If
                    ' The outer AndAlso makes sure CDate runs only on a string IsDate accepted.
                    If IsDate(lstrCorporateStoreMonthOfRedemption) AndAlso (CDate(lstrCorporateStoreMonthOfRedemption) >= CDate(lstrFromDate) And CDate(lstrCorporateStoreMonthOfRedemption) <= CDate(lstrTodate)) Then
                        lobjCorporateStores.Add(vobjCorporateStoreReportListitem)
                    End If
                End If
            Next

            ' Make collection of CorporateStoreHistory
            If Me.chkIncludeRedemptionHistory.Checked = True Then
                ' When any store passed the filter, the filtered list replaces the full list as
                ' the report data.
                If lobjCorporateStores.Count > 0 Then
                    lobjAllCorporateStores = New WIC.Vendor.CorporateStores
                    lobjAllCorporateStores = lobjCorporateStores
                End If
                'if corporate store redemption history year is out of range
                If lobjCorporateStores.Count = 0 Then
                    ' No store fell in the window, so the user is warned and no report is made.
                    ' Exit Sub returns normally, so btnOK carries on as if the report had been
                    ' produced.
                    MsgBox(lobjResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End If

                ' The heading flag is set only on the history path and is passed to every report
                ' definition built below.
                lboolHeading = True
                lobjPrintSettings.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape
                ' ReDim with 2 creates three slots, 0 to 2.
                ReDim lparmCorporateStoresHistory(2)
                lparmCorporateStoresHistory(0) = New WIC.Reporting.ReportParameter
                lparmCorporateStoresHistory(0).Name = "RPTHEADING"
                lparmCorporateStoresHistory(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
                lparmCorporateStoresHistory(1) = New WIC.Reporting.ReportParameter
                lparmCorporateStoresHistory(1).Name = "RPTFISCALYEAR"
                lparmCorporateStoresHistory(1).Value = umeYear.Text.Trim
                lparmCorporateStoresHistory(2) = New WIC.Reporting.ReportParameter
                lparmCorporateStoresHistory(2).Name = "USERNAME"
                lparmCorporateStoresHistory(2).Value = mUserName
            Else
                'set portrait printing
                lobjPrintSettings.PaperOrientation = WIC.Reporting.PaperOrientation.Portrait
                ' Two slots here, because no fiscal year parameter is sent without history.
                ReDim lparmCorporateStoresHistory(1)
                lparmCorporateStoresHistory(0) = New WIC.Reporting.ReportParameter
                lparmCorporateStoresHistory(0).Name = "RPTHEADING"
                lparmCorporateStoresHistory(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading
                lparmCorporateStoresHistory(1) = New WIC.Reporting.ReportParameter
                lparmCorporateStoresHistory(1).Name = "USERNAME"
                lparmCorporateStoresHistory(1).Value = mUserName
            End If

            ' Any destination other than these three produces nothing. The printer path builds the
            ' report only if the print dialog returns OK, and it uses the orientation already set
            ' on lobjPrintSettings.
            If CtlReportDestination.OutputDestination = _
            WIC.Reporting.OutputDestination.Printer Then
                If lobjPrintSettings.ShowPrintDialog = _
                DialogResult.OK Then
                    lobjReportEngine.CreateReport(New CorporateStoreListingReportDefinition(lobjAllCorporateStores, _
                                                                        lparmCorporateStoresHistory, _
                                                                        lboolHeading), _
                                                                        lobjPrintSettings)
                End If

            ElseIf CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.File Then

                ' The report is sent through the shared ReportManager methods, not through the
                ' mReportmanager field, and the file output is always Excel.
                ReportManager.SendReportToFile(New CorporateStoreListingReportDefinition(lobjAllCorporateStores, _
                                                                        lparmCorporateStoresHistory, _
                                                                        lboolHeading), _
                                                             WIC.Reporting.OutputFileFormat.Excel, Nothing)

            ElseIf CtlReportDestination.OutputDestination = WIC.Reporting.OutputDestination.Preview Then

                If chkIncludeRedemptionHistory.Checked = True Then
                    ' The preview takes its orientation as an argument, so it is chosen again here
                    ' to match the checkbox.
                    ReportManager.SendReportToViewer(New CorporateStoreListingReportDefinition(lobjAllCorporateStores, _
                                                                            lparmCorporateStoresHistory, _
                                                                            lboolHeading), _
                                                                 WIC.Shared.Settings.PrinterType.Laser, 1, _
                                                                 WIC.Reporting.PaperOrientation.Landscape, False)
                Else
                    ReportManager.SendReportToViewer(New CorporateStoreListingReportDefinition(lobjAllCorporateStores, _
                                                                            lparmCorporateStoresHistory, _
                                                                            lboolHeading), _
                                                                 WIC.Shared.Settings.PrinterType.Laser, 1, _
                                                                 WIC.Reporting.PaperOrientation.Portrait, False)
                End If
            End If

        Catch ex As Exception

            ' The exception goes back to btnOK, which shows it to the user.
            Throw ex

        Finally
            lobjReportEngine = Nothing
            lobjPrintSettings = Nothing
            lobjCorporateStoreHistoryFromDateParameter = Nothing
            lobjAllCorporateStores = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Checks all inputs in one pass and collects every failure as a rule, then throws a single
    ''' FormVerificationException from Finally if any rule exists. The year is checked only while
    ''' umeYear is enabled, that is, while redemption history is checked.
    ''' </summary>
    Private Sub Verify()
        Dim loResourceManager As New WIC.Common.ResourceManager
        Dim loRules As New DRALENIA.BPDS.Rules

        Try
            loRules.Clear()

            'Corporate Parent
            If cboCorporateParents.Text = String.Empty Then
                loRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                loResourceManager.GetString(10041D). _
                                  Replace("{Control Label}", Me.lblCorporateParents.Text), _
                                  "", _
                                  Me.cboCorporateParents.Tag)
            End If
            'Stores owned by the Corporate Parents
            If lstStoresOwnedByTheCorporateParents.SelectedItems.Count <= 0 Then
                ' Fails when no store at all is selected, including the {ALL} row.
                loRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                loResourceManager.GetString(10041D). _
                                  Replace("{Control Label}", Me.grpStoresOwnedByTheCorporateParents.Text), _
                                  "", _
                                  Me.lstStoresOwnedByTheCorporateParents.Tag)
                ' Only this check moves focus to its control.
                lstStoresOwnedByTheCorporateParents.Focus()

            End If
            'Fiscal year
            If umeYear.Enabled And (umeYear.Value Is Nothing Or Convert.ToString(umeYear.Value).Trim.Length = 0) Then
                ' With history checked, an empty year gives this error; otherwise the year must
                ' lie between 1900 and the current year, so 1899 or next year fails.
                loRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                loResourceManager.GetString(10024D). _
                                  Replace("{Control Label}", Me.lblFiscalYear.Text), _
                                  "", _
                                  "Year")
            ElseIf umeYear.Enabled Then
                If Not (umeYear.Value <= Date.Today.Year And umeYear.Value >= 1900) Then
                    loRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, loResourceManager.GetString(10423D), "", "Year")
                End If
            End If

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so it is reported through the same
            ' verification exception.
            loRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally

            loResourceManager = Nothing

            ' The exception is thrown after the checks finish, so the user sees all failed rules
            ' together.
            If loRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(loRules)
            End If

            ' Reached only when no rule failed.
            loRules = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Fills the parent combo with the services' parents sorted by name, plus a leading ALL row
    ''' with id 0. The change handler is detached while binding so that setting the data source and
    ''' selection does not fetch stores, and it is reattached in Finally even when loading fails.
    ''' </summary>
    Private Sub BindCorporateParents()

        Dim lsCorpoCorporateParentsXml As String
        Dim lobjCorporateParents As New WIC.Vendor.CorporateParents
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lobjCorporateParent As New WIC.Vendor.CorporateParent

        Try
            ' Remove SelectedIndexChanged event
            RemoveHandler cboCorporateParents.SelectedIndexChanged, AddressOf cboCorporateParents_SelectedIndexChanged

            lsCorpoCorporateParentsXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateParents()
            lobjCorporateParents = WIC.Common.Utilities.FromXMLToObject(lsCorpoCorporateParentsXml, lobjCorporateParents.GetType)

            'Add the ALL value
            lobjCorporateParent.Name = "ALL"
            lobjCorporateParent.CorporateParentId = 0
            ' Sorting happens before the insert, so the ALL row stays at index 0.
            lobjCorporateParents.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            lobjCorporateParents.Insert(0, lobjCorporateParent)


            With cboCorporateParents
                ' A fresh BindingContext gives the combo its own currency manager for this list.
                .BindingContext = New BindingContext
                .DataSource = lobjCorporateParents
                .ValueMember = "CorporateParentId"
                .DisplayMember = "Name"
                ' No parent starts selected, so Verify rejects the form until the user picks one.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex

        Finally
            lobjCorporateParents = Nothing
            lobjCorporateParent = Nothing
            lobjTranslator = Nothing

            ' Add SelectedIndexChanged event
            AddHandler cboCorporateParents.SelectedIndexChanged, AddressOf cboCorporateParents_SelectedIndexChanged

        End Try

    End Sub

    ''' <summary>
    ''' Verify runs first, so no report is built from invalid input. DialogResult is set only when
    ''' both steps return without throwing; any exception, including a verification failure, is
    ''' shown instead.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            GenerateVendorStoreListing()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Binds the parents, leaves the year disabled and empty until history is checked, loads the
    ''' user's name and starts the spinner at the current year.
    ''' </summary>
    Private Sub frmCorporateStoreListing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setup form object
        Dim lobjUserProfile As New WIC.Security.UserProfile
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Cursor = Cursors.WaitCursor
        'Setup the help file
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"

        Try
            ' Errors here are caught below and shown, and the form stays open.
            BindCorporateParents()

            umeYear.Text = String.Empty
            umeYear.Enabled = False

            ' The profile is looked up by the identity name of the current staff member's
            ' principal.
            lobjTranslator.fromXML( _
                  WIC.ServiceAgents.ServiceInstance.SystemServices.GetUserProfile( _
                            CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name), lobjUserProfile)
            mUserName = lobjUserProfile.FirstName + " " + lobjUserProfile.LastName
            nudYear.Enabled = False
            nudYear.Value = Date.Now.Year
            ' Makes the current year the highest year the spinner allows.
            nudYear.Maximum = Date.Now.Year
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the vendors of the chosen parent into the store list, sorted by trade name, with a
    ''' leading {ALL} row whose VendorId is 0.
    ''' </summary>
    Private Sub cboCorporateParents_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboCorporateParents.SelectedIndexChanged
        Dim lsVendorsXml As String
        Dim lobjVendors As New WIC.Vendor.Vendors_App
        Dim lobjVendor As New WIC.Vendor.Vendor_App
        Dim lobjTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Cursor = Cursors.WaitCursor

        Try
            ' An index of -1 means no parent is chosen, so the store list is left as it is.
            If cboCorporateParents.SelectedIndex <> -1 Then
                lsVendorsXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateVendors _
                    (cboCorporateParents.SelectedValue.ToString)

                lobjVendors = WIC.Common.Utilities.FromXMLToObject(lsVendorsXml, lobjVendors.GetType)

                ' The old source is detached before the new vendor list is bound.
                lstStoresOwnedByTheCorporateParents.DataSource = Nothing

                'Set ALL value
                lobjVendor.TradeName = ALL
                lobjVendor.VendorId = 0
                lobjVendors.Sort("TradeName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                lobjVendors.Insert(0, lobjVendor)

                If lobjVendors.Count > 0 Then
                    With lstStoresOwnedByTheCorporateParents
                        .BindingContext = New BindingContext
                        .DataSource = lobjVendors
                        .ValueMember = "VendorId"
                        .DisplayMember = "TradeName"
                        ' No store starts selected, so the user must pick one before Verify
                        ' passes.
                        .SelectedIndex = -1
                    End With
                End If
            End If

        Catch ex As Exception
            Throw ex

        Finally
            lobjVendors = Nothing
            lobjVendor = Nothing
            lobjTranslator = Nothing
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turning history on enables both year controls and resets them to the current year. Turning
    ''' it off empties and disables umeYear, which makes Verify skip the year checks and sends the
    ''' report down the portrait path.
    ''' </summary>
    Private Sub chkIncludeRedemptionHistory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeRedemptionHistory.CheckedChanged
        Cursor = Cursors.WaitCursor
        If Me.chkIncludeRedemptionHistory.Checked = True Then
            nudYear.Enabled = True
            nudYear.Value = Date.Now.Year
            umeYear.Enabled = True
            ' Copied here as well, because setting nudYear to a value it already holds raises no
            ' ValueChanged event.
            umeYear.Text = nudYear.Value.ToString
        Else
            nudYear.Enabled = False
            umeYear.Text = String.Empty
            umeYear.Enabled = False
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps umeYear in step with the spinner, because umeYear is the value that Verify checks and
    ''' the report reads.
    ''' </summary>
    Private Sub nudYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged
        Cursor = Cursors.WaitCursor
        Try
            umeYear.Text = nudYear.Value.ToString
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub
End Class
