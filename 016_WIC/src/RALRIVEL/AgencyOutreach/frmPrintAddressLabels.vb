Option Explicit On 


Imports System.ComponentModel
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Utilities
Imports WIC.Windows.Common

Namespace WIC.AgencyOutreach
Public Class frmPrintAddressLabels
	Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Class Level Declarations"

    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mCounties As Counties
    Private mResourceManager As Common.ResourceManager

    ''' <summary>
    ''' These placeholder names are compared against cboCounty.Text in Verify and btnOK_Click, so
    ''' any change here changes which branch runs.
    ''' </summary>
    Const NoneSelected As String = "{None Selected}"
    Const AllCounty As String = "{ALL}"
    Const WindowTitle As String = "Produce Outreach Database Labels"
    Const AddressLabelPrinter As String = "Address Label Printer"
    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"

	''' <summary>
	''' Custom numeric format: each # is filled by a digit counted from the right.
	''' </summary>
	Private TelephoneFormat As String = "(###) ### - ####"
    Const ZipFormat As String = "00000 - 0000"

#End Region

    ''' <summary>
    ''' Set during Load from LoadCounties, and replaced each time the form loads.
    ''' </summary>
    Public Property Counties() As Counties
        Get
            Return Me.mCounties
        End Get
        Set(ByVal Value As Counties)
            Me.mCounties = Value
        End Set
    End Property

#Region "Private Methods"

    ''' <summary>
    ''' Checks the selection and throws FormVerificationException if any rule is broken. Rules are
    ''' cleared first, so each call reports only the current state of the form.
    ''' </summary>
    Private Sub Verify()
        Try
            'Clear out any existing broken rules.
            Me.mBrokenRules.Clear()
            Me.ClearHalo()

            'instantiate resource manager service agent, which will retrieve message text (from database).
            Me.mResourceManager = New Common.ResourceManager()

            'Make sure one or the other is entered.
            If Me.cboCounty.Text.Trim = NoneSelected And _
                Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then

                ' The last argument is the control's Tag ("County", set in the designer), so the
                ' rule points at that control. The Tag and this call must stay in step.
                Me.mBrokenRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.BrokenRule, _
                    "Either a County or a ZIP must be selected.", _
                    String.Empty, _
                    CType(Me.cboCounty.Tag, String))
            End If
            ' A non-empty ZIP must be exactly 5 or 9 digits once trimmed. For example, "1234" (4)
            ' and "1234567" (7) add a broken rule, while "12345" passes.
            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty AndAlso _
                    (Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 5 Or _
                    (Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 5 And _
                    Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 9)) Then

                Me.mBrokenRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.BrokenRule, _
                    "Zip is invalid.", _
                    String.Empty, _
                    CType(Me.umeZip.Tag, String))
            End If

            'Make sure a Label Printer was selected.
            If CtlAddressLabels.SelectedPrinter = String.Empty Then

                'Get message text from resource table as defined in this chapter of the manual.
                Me.mBrokenRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.BrokenRule, _
                    mResourceManager.GetString(10032).Replace("{Control Label}", AddressLabelPrinter), _
                    String.Empty, _
                    CType(Me.CtlAddressLabels.cboLabelPrinters.Tag, String))
            End If

        Catch ex As Exception

            'In the case where there is a failure within the Rules Verification code 
            ' specifically (not a broken rule).
            Me.mBrokenRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.BrokenRule, _
                ex.Message, _
                String.Empty, _
                String.Empty)
        Finally
            ' The throw sits in Finally, so an exception caught above also ends up in the
            ' FormVerificationException. mResourceManager is cleared here, which is why
            ' btnOK_Click creates a new one after calling Verify.
            mResourceManager = Nothing
            'If there are broken rules at this point, throw the FormVerificationException.
            If Me.mBrokenRules.Count > 0 Then
                Throw (New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules))
            End If
        End Try

    End Sub

    Private Sub LoadCounties()
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim cachedCounties As New Counties
        Dim local As New WIC.LocalCache.LocalReferenceData
        Dim profile As WIC.Common.StateProfile = New WIC.Common.StateProfile

        Dim filterdCounties As New Counties

        Try
            'Get State Data
            profile = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetStateProfile()

            'Obtain Counties from Cache.
            local.GetData(LocalCache.LocalReferenceData.TableEnum.Counties, _
                WIC.Utilities.Mapping.CountyMapping.GetMappings, _
                CType(cachedCounties, DRALENIA.BPDS.BusinessObjectCollection), _
                Nothing, _
                False)

            ' Only counties whose StateCode equals the state profile's trimmed code are kept.
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
            "StateCode", _
            DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
            profile.StateCode.Trim), _
            DRALENIA.BPDS.DataAccess.ComparerType.And)

            'Assign to the mCounties.
            Me.mCounties = CType(cachedCounties.Search(filters), Utilities.Counties)

        Catch ex As Exception
            ' A failure here is reported but not rethrown. Load then goes on to BindCountyCombo
            ' with whatever mCounties holds.
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub BindCountyCombo()
        Try
            Dim allCountyEntry As New Utilities.County

            'Add additional entry for 'All County'.
            allCountyEntry.Name = AllCounty
            ' {ALL} goes at index 0 and {None Selected} at index 1, so index 0 is the default
            ' selection below.
            Me.mCounties.Insert(0, allCountyEntry)

            Dim county As New Utilities.County
            'Add additional entry for 'None Selected'.
            county.Name = NoneSelected
            Me.mCounties.Insert(1, county)

            'Set cboCounty datasource.
            Me.cboCounty.DataSource = Me.mCounties
            Me.cboCounty.DisplayMember = "Name"
            'Assign the Id(county code) as the ValueMember.
            Me.cboCounty.ValueMember = "CountyCode"
            'Set the index to ALL county.
            Me.cboCounty.SelectedIndex = 0

            ' After binding, both placeholder entries are removed, so mCounties again holds only
            ' real counties for the Counties property.
            Me.mCounties.Remove(allCountyEntry)
            Me.mCounties.Remove(county)
            allCountyEntry = Nothing

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Events"

    Private Sub frmPrintAddressLabels_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            'Set Window Title.
            Me.Text = WindowTitle

            'Load Counties.
            Me.LoadCounties()
            'Bind the County Combo.
            Me.BindCountyCombo()

            'User is selecting to produce outreach database labels.
            Me.CtlAddressLabels.lblAddressLabelPrinter.Enabled = True
            Me.CtlAddressLabels.cboLabelPrinters.Enabled = True
            ' Generating labels first is not offered on this dialog. Only the printer choice is
            ' enabled.
            Me.CtlAddressLabels.chkGenerateLabelsFirst.Enabled = False

            ' Printers are loaded after the enable flags are set, so the printer list is usable
            ' once Load finishes.
            CtlAddressLabels.LoadPrinters()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        ' Verify runs inside the Try, so a broken rule lands in HandleException and nothing is
        ' printed.
        Dim engine As New ReportEngine
        Dim printSettings As New PrintSettings

        Dim local As New WIC.LocalCache.LocalReferenceData
        Dim outreachAgencies As New OutreachAgencies
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim sortedOutreachAgencies As Utilities.OutreachAgencies

        Try
            'Obtain OutreachAgencies from Cache.
            local.GetData( _
                LocalCache.LocalReferenceData.TableEnum.OutreachAgency, _
                WIC.Utilities.Mapping.OutreachAgencyMapping.GetMappings, _
                CType(outreachAgencies, DRALENIA.BPDS.BusinessObjectCollection), _
                Nothing, _
                False)

            'Execute business rule verification here...
            Me.Verify()

            'instantiate resource manager service agent, which will retrieve message text (from database).
            Me.mResourceManager = New Common.ResourceManager()

            'UR 627 - 'All County' and no ZIP, filter by agency id.
            If Me.cboCounty.Text.Trim = AllCounty And _
                    Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then
                'UR 612 - Filter by agency id
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "AgencyId", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)

                'Return the outreachAgencies. 
                sortedOutreachAgencies = CType(outreachAgencies.Search(filters), Utilities.OutreachAgencies)

            ElseIf Me.cboCounty.Text.Trim = AllCounty And Not _
                Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then

                ' Every branch adds the AgencyId filter, so labels only ever list outreach
                ' agencies of the staff member's own agency.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "ZipCode", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)
                'UR 612 - Filter by agency id
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "AgencyId", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)

                'Return the outreachAgencies. 
                sortedOutreachAgencies = CType(outreachAgencies.Search(filters), Utilities.OutreachAgencies)


                'This looks for no county and ZIP entered.
            ElseIf Me.cboCounty.Text.Trim = NoneSelected And Not _
                Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "ZipCode", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)
                'UR 612 - Filter by agency id
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "AgencyId", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)

                'Return the outreachAgencies. 
                sortedOutreachAgencies = CType(outreachAgencies.Search(filters), Utilities.OutreachAgencies)
            Else
                'Filter by the ZIP if one was entered.
                If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> "" Then
                    ' This branch is reached with a specific county selected, and the ZIP filter
                    ' is added only when a ZIP was typed.
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                        "ZipCode", _
                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                        Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim), _
                    DRALENIA.BPDS.DataAccess.ComparerType.And)
                End If
                'UR 612 - Filter by agency id
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                    "AgencyId", _
                    DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                    WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), _
                DRALENIA.BPDS.DataAccess.ComparerType.And)

                'Look for a specific County.
                If CType(Me.cboCounty.Items(Me.cboCounty.SelectedIndex), Utilities.County).CountyCode Then
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter( _
                        "CountyCode", _
                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                        CType(Me.cboCounty.Items(Me.cboCounty.SelectedIndex), Utilities.County).CountyCode), _
                    DRALENIA.BPDS.DataAccess.ComparerType.And)
                End If

                'Return the outreachAgencies. 
                sortedOutreachAgencies = CType(outreachAgencies.Search(filters), Utilities.OutreachAgencies)
            End If

            'Check if total Outreach Agencies fetched from the 
            'database is greater than 0.
            If sortedOutreachAgencies.Count > 0 Then
                'Sort the Outreach Agencies
                sortedOutreachAgencies.Sort("OrganizationName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                'Format the telephone before it is put on the report.
                For Each outreachAgency As WIC.Utilities.OutreachAgency In sortedOutreachAgencies
                    'Format the telephone.
                    If IsNumeric(outreachAgency.Telephone) Then
                        ' Ten digits format as, for example, 5551234567 → "(555) 123 - 4567".
                        ' Values that are not numeric are left as they are.
                        outreachAgency.Telephone = CType(outreachAgency.Telephone, Double).ToString(Me.TelephoneFormat)
                    End If

                    'Format the Zip code.
                    If IsNumeric(outreachAgency.ZipCode) AndAlso outreachAgency.ZipCode.Length = 9 Then
                        ' Nine digits format as, for example, 123456789 → "12345 - 6789"; five stay as they are.
                        outreachAgency.ZipCode = CType(outreachAgency.ZipCode, Double).ToString(ZipFormat)
                    End If

                Next

                'Set the DefaultPrinterName
                printSettings.PrinterName = Me.CtlAddressLabels.cboLabelPrinters.Text()

                ' The printer chosen in the control is preselected. The report is only created if
                ' the user confirms the print dialog.
                If printSettings.ShowPrintDialog() = DialogResult.OK Then

                    'Display the report
                    engine.CreateReport( _
                        New AgencyLabelsReportDefintion(sortedOutreachAgencies), _
                        printSettings)
                End If

            Else
                'Show the no Data Retrieved from the Database message
                MsgBox(Me.mResourceManager.GetString(0010200), MsgBoxStyle.Information, Me.Text)
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' This runs on success, on failure and on cancel alike, and always restores the
            ' cursor.
            sortedOutreachAgencies = Nothing
            engine = Nothing
            mResourceManager = Nothing
            printSettings = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Dispose closes the form directly rather than relying on the button's DialogResult.
        Me.Dispose()
    End Sub

    Private Sub CtlAddressLabels_WaitingList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlAddressLabels.WaitingList_CheckedChanged

        ' When the waiting-list option changes, halos are cleared and the starting label position
        ' is forced back to disabled.
        Me.ClearHalo()
        'Keep the Starting Label Position textbox disabled.
        Me.CtlAddressLabels.txtStartingLabelPosition.Enabled = False

    End Sub

#End Region

    Private Sub umeZip_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeZip.Validating
        ' Leaving the ZIP box always moves focus to the label printer list, whatever control the
        ' user was heading for.
        Me.CtlAddressLabels.cboLabelPrinters.Focus()
    End Sub
End Class
End Namespace
