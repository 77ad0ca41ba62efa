' A dialog that takes a county and an optional ZIP code, checks the address label print settings,
' and fetches the matching outreach agencies from the participant service. On load it sets the
' help file path unless a caller has set one, then fills the county list with a blank entry and an
' "(all)" entry ahead of the cached counties. On OK, Verify runs first and throws a
' FormVerificationException that holds every broken rule. Only when it passes is the service
' called and its XML translated into a new OutreachAgencyListItems, which the caller reads through
' the property once DialogResult is OK.
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinGrid

Public Class frmOutreachListingDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "   Class Level Variables   "

    ''' <summary>
    ''' Replaced with a new instance on each successful OK, so a caller holding the earlier
    ''' reference keeps the earlier list.
    ''' </summary>
    Private mOutreachAgencyListItems As New OutreachAgencyListItems
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    Private Const FormTitle As String = "Generate Outreach Listing Report"
    ''' <summary>
    ''' Used as both the display name and the code of the second county entry; btnOK_Click compares
    ''' the combo text with it to decide whether to send a county code.
    ''' </summary>
    Private Const AllRecords As String = "(all)"
    Private mHelpNameSpace As String

    ''' <summary>
    ''' Verify searches the selected label type text for the 5160 and 5163 codes to pick the sheet
    ''' size.
    ''' </summary>
    Public Const Avery4013 As String = "4013"
    Public Const Avery5160 As String = "5160"
    Public Const Avery5163 As String = "5163"

    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"
#End Region

#Region "   Public Interface   "
    Public Property OutreachAgencyListItems() As OutreachAgencyListItems
        Get
            Return mOutreachAgencyListItems
        End Get
        Set(ByVal Value As OutreachAgencyListItems)
            mOutreachAgencyListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets the help keyword for the form itself.
    ''' </summary>
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is relative to the application folder. Load keeps a value given before
            ' the form loads.
            mHelpNameSpace = Value
            ' Joined to the base directory by plain concatenation, with no separator added.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory _
                                            & Value
        End Set
    End Property
#End Region

#Region "   Private Methods   "

#Region "   Initialize   "

    ''' <summary>
    ''' Runs once from Load; checking "generate labels first" makes the label printer and label type
    ''' checks in Verify apply by default.
    ''' </summary>
    Private Sub Initialize()
        Me.Text = FormTitle
        LoadCounties()
        umeZIP.Text = ""
        CtlAddressLabels.chkGenerateLabelsFirst.Checked = True
    End Sub

    Private Sub LoadCounties()
        Dim cnty As Counties
        Dim county As WIC.Utilities.County
        Dim lrdCounties As LocalReferenceData

        cnty = New Counties
        lrdCounties = New LocalReferenceData
        ' Fills cnty from the locally cached county table through the county mapping.
        lrdCounties.GetData(LocalReferenceData.TableEnum.lrteCounty, Mapping.CountyMapping.GetMappings, cnty, Nothing, False)

        county = New WIC.Utilities.County()
        county.Name = ""
        county.CountyCode = ""
        ' The blank entry at index 0 lets Verify treat SelectedIndex <= 0 as no county chosen.
        cnty.Insert(0, county)

        county = New WIC.Utilities.County()
        county.Name = AllRecords
        county.CountyCode = AllRecords
        ' The "(all)" entry sits at index 1, so choosing it passes the county check in Verify.
        cnty.Insert(1, county)

        With cboCounty
            ' A separate BindingContext keeps this combo's position apart from any other control
            ' bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = cnty
            .ValueMember = "CountyCode"
            .DisplayMember = "Name"
            ' The dialog opens with "(all)" selected, so the county check passes unless the user
            ' picks the blank entry.
            .SelectedValue = AllRecords
        End With
    End Sub
#End Region

#Region "   Verification   "
    ''' <summary>
    ''' Collects every failure in mBrokenRules, turning unexpected errors into rules as well, and
    ''' throws once from Finally. btnOK_Click catches that exception, so the service call is
    ''' skipped.
    ''' </summary>
    Private Sub Verify()
        Dim sPrinterType As String = String.Empty
        Dim intMaxLablesPerSheet As Integer

        Try
            ' Cleared on each run so rules from an earlier click are not reported again.
            mBrokenRules.Clear()

            ClearHalo()

            'County is required
            If cboCounty.SelectedIndex <= 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                    mResourceManager.GetString(ResourceManager.eMessageTypes.iRequiredErrorMessage).Replace("{Control Label}", lblCounty.Text), _
                                        "", _
                                            cboCounty.Tag)
            End If

            If CtlAddressLabels.GenerateLabelsFirst Then
                'An address label printer is required
                If CtlAddressLabels.SelectedPrinter = String.Empty Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                        mResourceManager.GetString(ResourceManager.eMessageTypes.iComboItemNotSelectedErrorMessage).Replace("{Control Label}", AddressLabelPrinter), _
                                            "", _
                                                CtlAddressLabels.cboLabelPrinters.Tag)
                    ' Returning still runs Finally, so the county and printer rules are thrown,
                    ' but the label type and position checks are not made on this pass.
                    Return
                End If


                'A label type is required
                sPrinterType = CtlAddressLabels.LabelType

                If CtlAddressLabels.LabelType = String.Empty Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                        mResourceManager.GetString(ResourceManager.eMessageTypes.iComboItemNotSelectedErrorMessage).Replace("{Control Label}", LabelType), _
                                            "", _
                                                CtlAddressLabels.cboLabelType.Tag)


                End If
            End If

            ' sPrinterType is only set when labels are generated first; otherwise
            ' intMaxLablesPerSheet stays 0.
            If sPrinterType <> String.Empty Then
                Dim AddressLabels As New WIC.Common.AddressLabelSettings

                ' IndexOf must be greater than 0, so the code has to appear after the first
                ' character; for example "Avery 5160" gives 6 and matches. A type with neither
                ' code leaves the maximum at 0.
                If sPrinterType.IndexOf(Avery5160) > 0 Then
                    intMaxLablesPerSheet = AddressLabels.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                ElseIf sPrinterType.IndexOf(Avery5163) > 0 Then
                    intMaxLablesPerSheet = AddressLabels.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                End If
                AddressLabels = Nothing
            End If

            ' Only checked while the position box is enabled; the label control decides when it is
            ' enabled.
            If CtlAddressLabels.txtStartingLabelPosition.Text.Trim = String.Empty And CtlAddressLabels.txtStartingLabelPosition.Enabled Then
                ' A starting label position is required when selecting to generate labels forst and need to start in a position other than the first
                mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                    mResourceManager.GetString(ResourceManager.eMessageTypes.iComboItemNotSelectedErrorMessage).Replace("{Control Label}", StartingLabelPosition), _
                                        "", _
                                            CtlAddressLabels.txtStartingLabelPosition.Tag)
            End If

            ' The position must lie from 1 to the sheet maximum. For example, if
            ' GetMaxLablesPerSheet returned 30, a position of 31 fails and "xx" in the message
            ' becomes 30. With a maximum of 0, every enabled position fails.
            If (CtlAddressLabels.txtStartingLabelPosition.Enabled) AndAlso (CtlAddressLabels.StartingLabelPosition > intMaxLablesPerSheet Or CtlAddressLabels.StartingLabelPosition < 1) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                    mResourceManager.GetString(ResourceManager.eMessageTypes.iStartingLabelPositionInAddressLabelsErrorMessage).Replace("xx", intMaxLablesPerSheet.ToString), _
                                        "", _
                                            StartingLabelPosition)
            End If
        Catch ex As Exception
            ' Any unexpected error is reported the same way as a broken rule.
            mBrokenRules.Add(Rule.LevelTypeEnum.lteError, _
                                ex.Message, _
                                    "", _
                                        "")
        Finally
            If mBrokenRules.Count > 0 Then
                ' Throwing from Finally sends the rules to the caller even after an exception was
                ' caught above.
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
#End Region

#End Region

#Region "   Event Handlers   "

#Region "   Form"

    Private Sub frmOutreachListingDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            ' A value given through HelpNameSpace before load is kept; otherwise the default help
            ' path for the main data executable in standard mode is used.
            If mHelpNameSpace Is Nothing Then
                HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory _
                                            & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.meWICData, _
                                                                                        WIC.Common.HelpIntegration.MainExecutableModeEnum.memStandardMode)
            End If
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "   ZIP   "

    Private Sub umeZip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZIP.Click
        Try
            umeZIP.SelectAll()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "   OK"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strCountyCode As String
        Dim strZIP As String
        Dim strOutreachAgencies As String
        Dim dte As Translator

        Me.Cursor = Cursors.WaitCursor
        Try
            ' On failure the exception goes to the Catch below, so DialogResult is not set and the
            ' dialog stays open for correction.
            Verify()

            ' Both filters default to empty, which is what the service receives for "(all)" or a
            ' blank ZIP.
            strCountyCode = String.Empty
            strZIP = ""

            If cboCounty.Text <> AllRecords Then
                strCountyCode = cboCounty.SelectedValue
            End If

            ' Raw mode returns only the typed characters, without the mask's literals.
            If umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 0 Then
                strZIP = umeZIP.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            End If

            strOutreachAgencies = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetOutreachAgencies(strCountyCode, strZIP)

            dte = New Translator
            ' A fresh list is made before translation fills it, so results from an earlier OK are
            ' not merged in.
            mOutreachAgencyListItems = New OutreachAgencyListItems
            dte.fromXML(strOutreachAgencies, mOutreachAgencyListItems)

            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "   Cancel"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves OutreachAgencyListItems as it was before the dialog opened.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

#Region " Form Closing "
    Private Sub frmOutreachListingDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Drops the references when the form closes.
            mBrokenRules = Nothing
            mResourceManager = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#End Region

End Class
