Option Explicit On
Option Strict On
#Region "References"

Imports Wic.Common
Imports Wic.ServiceAgents.FoodInstrumentServices
Imports Wic.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess

#End Region

Public Class frmFoodInstrumentSearch

#Region "Constants"

    Private Const MaxNumericDigits As String = "999999999999"
    Private Const MaxCharacterDigits As String = "aaaaaaaaaaaa"
    Private Const VendorIDLengthPaddingChar As String = "0"
    Private Const EnterKey As String = "13"

#End Region

#Region " Member Variables "
    Private mFIDispositionListItems As WIC.FoodInstruments.FIDispositionListItems
    Private mFoodInstrumentService As WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
    Private mUtils As WIC.Common.Utilities
    Private mBrokenRules As Rules = New Rules
    Private mLocationMode As Boolean

    Dim VendorIDLength As Integer

#End Region


#Region " Public Properties "

    ''' <summary>
    ''' FoodInstrumentSearch replaces this list on every search. It holds the matches after a
    ''' successful search.
    ''' </summary>
    Public Property FIDispositionListItems() As WIC.FoodInstruments.FIDispositionListItems
        Get
            Return Me.mFIDispositionListItems
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FIDispositionListItems)
            Me.mFIDispositionListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, a successful search returns its results to the caller instead of opening the
    ''' disposition screen.
    ''' </summary>
    Public Property LocationMode() As Boolean
        Get
            Return Me.mLocationMode
        End Get
        Set(ByVal Value As Boolean)
            Me.mLocationMode = Value
        End Set
    End Property

    Public mSelectionSearchBy As WIC.FoodInstruments.FIDispositionSearchByTypeEnum

#End Region

#Region " Methods "

#Region "mdi tool bar buttons code"
    ''' <summary>
    ''' Turns "MM/YYYY" into "MM/01/YYYY" so a month-only entry can be checked as a full date. Input
    ''' longer than 7 characters after trimming, or without a "/", returns an empty string.
    ''' </summary>
    Public Shared Function ConvertDate(ByVal dateInput As String) As String
        Dim dateOutput As String = ""
        If dateInput.Trim.Length <= 7 AndAlso dateInput.Contains("/") Then
            Dim month As String
            Dim day As String
            Dim year As String

            Dim vwQuote() As String
            vwQuote = Split(dateInput, "/")

            month = vwQuote(0)
            year = vwQuote(1)
            day = "01"
            dateOutput = month + "/" + day + "/" + year

        End If

        Return dateOutput

    End Function

    Private Sub Verify()

        ' Variables to store references to the Resource Manager and Errors Collection of the base object.
        Dim resourceMgr As WIC.Common.ResourceManager
        Dim brokenRuleMessageStr As String
        Dim brokenRuleIndication As Boolean

        ' Instantiate Resource Manager
        resourceMgr = New WIC.Common.ResourceManager

        'Clear the broken rules collection for a new round of rules processing.
        mBrokenRules.Clear()

        ' Halos from the previous round are removed before new rules are checked.
        ClearHalo()

        ' Any exception raised while checking is added as a broken rule, so a failed conversion is
        ' reported as a rule message rather than escaping.
        Try

            ' At least one search type must be chosen. The group box Tag ties the message to the
            ' criteria group.
            If (Not (rdoSerialNumber.Checked) And Not (rdoWICID.Checked) And Not (rdoHouseHoldID.Checked) And Not (rdoVendorID.Checked)) Then
                'Replace the parameter of the rule message with current control's label  
                brokenRuleMessageStr = resourceMgr.GetString(10032D).Replace("{Control Label}", "Search Criteria")
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Commit, brokenRuleMessageStr, "", CType(Me.grpSearchCriteria.Tag, String))
            End If

            'if Vendor id is selected check the value has data 
            If (rdoVendorID.Checked) Then
                If (txtVendorID.Text = String.Empty) Then
                    brokenRuleMessageStr = resourceMgr.GetString(10032D).Replace("{Control Label}", rdoVendorID.Text)
                    mBrokenRules.Add(Rule.LevelTypeEnum.Commit, brokenRuleMessageStr, "", CType(txtVendorID.Tag, String))
                End If

                ' A vendor search needs a participation month, a paid date, or both. A paid date
                ' alone skips the month checks.
                If (umeParticipationDate.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty) And uccPaidDate.Value Is DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Commit, resourceMgr.GetString(10510D), "", CType(Me.umeParticipationDate.Tag, String))
                    Me.umeParticipationDate.Focus()
                ElseIf umeParticipationDate.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty Then
                Else
                    ' Only month and year are typed, so day 01 is added before the date check.
                    If Not (WIC.Common.Utilities.IsDate(ConvertDate(CStr(umeParticipationDate.Value)))) Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Commit, resourceMgr.GetString(10004D), "", CType(Me.umeParticipationDate.Tag, String))
                        Me.umeParticipationDate.Focus()
                    Else
                        ' Set only when the month parses, so the future-date check below never
                        ' converts empty or invalid text.
                        brokenRuleIndication = True
                    End If
                End If

                If (brokenRuleIndication) Then
                    Dim participationDate As String = umeParticipationDate.Text.Trim
                    If CType(participationDate, Date) > System.DateTime.Today Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Commit, resourceMgr.GetString(10126D).Replace("{Control Label}", "Participation Date"), "", CType(Me.umeParticipationDate.Tag, String))
                    End If
                End If

            End If


            'serial number has value 
            If (rdoSerialNumber.Checked = True) Then
                If txtSerialNumber.Text = String.Empty Then
                    brokenRuleMessageStr = resourceMgr.GetString(10032D).Replace("{Control Label}", rdoSerialNumber.Text)
                    mBrokenRules.Add(Rule.LevelTypeEnum.Commit, brokenRuleMessageStr, "", CType(txtSerialNumber.Tag, String))

                End If
            End If


            'WIC ID has value 
            If (rdoWICID.Checked) Then
                If txtStateWICID.Text = String.Empty Then
                    brokenRuleMessageStr = resourceMgr.GetString(10032D).Replace("{Control Label}", rdoWICID.Text)
                    mBrokenRules.Add(Rule.LevelTypeEnum.Commit, brokenRuleMessageStr, "", CType(txtStateWICID.Tag, String))

                End If
            End If


            'Household has value 
            If (rdoHouseHoldID.Checked) Then
                If txtHouseholdID.Text = String.Empty Then
                    brokenRuleMessageStr = resourceMgr.GetString(10032D).Replace("{Control Label}", rdoHouseHoldID.Text)
                    mBrokenRules.Add(Rule.LevelTypeEnum.Commit, brokenRuleMessageStr, "", CType(txtHouseholdID.Tag, String))


                End If
            End If

        Catch exp As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Commit, exp.Message, "", "")
        End Try


        ' If we have at least one error, throw a verfication exception.  This type of exception is handled by the base
        ' classes exception handler in the UI, which in turn displays the errors raised here.  By capturing the errors
        ' on the error collection, the message 'bubbles' up to the UI and are automatically added to its report of
        ' rule violations.
        If Me.mBrokenRules.Count > 0 Then
            ' btnOK_Click catches this and passes it to HandleException, so FoodInstrumentSearch
            ' never runs when a rule is broken.
            Throw (New FormVerificationException(Me.mBrokenRules))
        End If


    End Sub

    ''' <summary>
    ''' Triggers the food instrument search. 
    ''' Sends the search criteria to the FI search screen for display.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FoodInstrumentSearch()

        Dim resourceMgr As WIC.Common.ResourceManager
        resourceMgr = New WIC.Common.ResourceManager

        Dim fiTranslator As New DRALENIA.BPDS.DataAccess.Translator
        ' A new list is created on every search so results from an earlier search never carry
        ' over.
        mFIDispositionListItems = New WIC.FoodInstruments.FIDispositionListItems
        Dim strXMLReturn As String = ""

        Dim objFoodInstrumentDisposition As New frmFoodInstrumentDisposition

        Dim objectD As Object = New Object
        Dim eventE As EventArgs = New EventArgs

        Try

            If rdoSerialNumber.Checked Then

                ' The LostFocus handler is called directly so the number is zero-padded even when
                ' Enter is pressed without leaving the box (for example "42" becomes "00000042").
                ' The dummy sender and args are not read by the handler.
                txtSerialNumber_LostFocus(objectD, eventE)
                ' Call FIDispositionService
                strXMLReturn = mFoodInstrumentService.GetFoodInstrumentDisposition(FIDispositionSearchByTypeEnum.SerialNumber, txtSerialNumber.Text.Trim(), CStr(DateTime.MinValue), DateTime.MinValue, 1)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.SerialNumber
                ' Added so that the caller of this form should be able to get which type of search is done
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.SerialNumber

            ElseIf rdoWICID.Checked Then


                txtStateWICID_LostFocus(objectD, eventE)
                ' Call FIDispositionService
                strXMLReturn = mFoodInstrumentService.GetFoodInstrumentDisposition(FIDispositionSearchByTypeEnum.WicId, txtStateWICID.Text.Trim(), CStr(DateTime.MinValue), DateTime.MinValue, 1)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.WicId
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.WicId

            ElseIf rdoHouseHoldID.Checked Then

                txtHouseholdID_LostFocus(objectD, eventE)
                ' Call FIDispositionService
                strXMLReturn = mFoodInstrumentService.GetFoodInstrumentDisposition(FIDispositionSearchByTypeEnum.HouseholdId, txtHouseholdID.Text.Trim(), CStr(DateTime.MinValue), DateTime.MinValue, 1)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.HouseholdId
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.HouseholdId

            ElseIf rdoVendorID.Checked Then

                Dim participationDate As String = String.Empty
                Dim paidDate As DateTime

                ' Raw mode drops the mask's "/" literal, so an untouched month box reads as empty
                ' and no participation month is sent.
                If umeParticipationDate.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty Then
                    ' The month is sent as year then two-digit month: year Y with month 3 gives Y
                    ' followed by 03, and month 11 gives Y followed by 11.
                    Dim monthNumber As Integer = Month(CDate(umeParticipationDate.Value))

                    If monthNumber < 10 Then
                        participationDate = Year(CDate(umeParticipationDate.Value)) & "0" & monthNumber.ToString
                    Else
                        participationDate = Year(CDate(umeParticipationDate.Value)) & monthNumber.ToString
                    End If
                End If

                If Not uccPaidDate.Value Is DBNull.Value Then
                    paidDate = CDate(uccPaidDate.Value)
                Else
                    ' When no paid date is picked, DateTime.MinValue is sent in its place. The
                    ' participation month stays an empty string when not entered.
                    paidDate = DateTime.MinValue
                End If


                ' Call FIDispositionService
                strXMLReturn = mFoodInstrumentService.GetFoodInstrumentDisposition(FIDispositionSearchByTypeEnum.VendorId, txtVendorID.Text.Trim(), participationDate, paidDate, 1)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.VendorId
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.VendorId

            End If

            ' Translates XML data to Business Object
            fiTranslator.fromXML(strXMLReturn, CType(Me.mFIDispositionListItems, DRALENIA.BPDS.BusinessObjectCollection))

            ' With no matches the message is shown and the dialog stays open for another search.
            ' Finally still disposes the disposition form.
            If mFIDispositionListItems.Count = 0 Then

                MsgBox(resourceMgr.GetString(5085D), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub

            Else

                ' In location mode the results are not displayed here. DialogResult OK hands
                ' FIDispositionListItems and mSelectionSearchBy back to the calling screen.
                If Me.mLocationMode = False Then
                    objFoodInstrumentDisposition.FIDispositionListItems = mFIDispositionListItems
                    ' This dialog is hidden while the disposition screen is shown modally.
                    Me.Hide()
                    objFoodInstrumentDisposition.ShowDialog()
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If

        Catch ex As Exception

            Throw ex

        Finally
            fiTranslator = Nothing
            resourceMgr = Nothing
            ' The disposition form is disposed on every path, whether or not it was shown.
            objFoodInstrumentDisposition.Dispose()
        End Try
 
    End Sub

#End Region

#End Region



#Region " New "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub FoodInstrumentServices()

        Dim settings As New WIC.Common.SessionSettings

        settings = WIC.Common.SessionSettings.Load()

        ' The proxy is created only once per form. Later calls keep the existing URL and
        ' credentials.
        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService()
            ' The base address comes from session settings, while the proxy's own file name is
            ' kept, so only the server location changes between environments.
            mFoodInstrumentService.Url = System.IO.Path.Combine(settings.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentService.Url))
            ' Credentials are sent with the first request instead of waiting for an authentication
            ' challenge.
            mFoodInstrumentService.PreAuthenticate = True
            ' The current thread identity must implement WIC.Security.IUser, or this cast throws.
            mFoodInstrumentService.Credentials = WIC.Security.CredentialProvider.GetCredentials(CType(System.Threading.Thread.CurrentPrincipal.Identity, WIC.Security.IUser))
        End If

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Sets up the screen and set the focus to the sreial number textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmFoodInstrumentSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'Load help namespace
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.WICOffice Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.DTHelp, HelpIntegration.MainExecutableModeEnum.DSNSAAdmin)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Office Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.DTHelp, HelpIntegration.MainExecutableModeEnum.LocalAgency)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.DTHelp, HelpIntegration.MainExecutableModeEnum.Clinic)
        End If

        Dim resourceMgr As WIC.Common.ResourceManager
        resourceMgr = New WIC.Common.ResourceManager
        Try
            Me.Icon = resourceMgr.GetIcon(4108D)
            ' The service proxy must exist before OK can search. A failure here goes to
            ' HandleException and the form still opens.
            FoodInstrumentServices()
            txtSerialNumber.Focus()

            ' The vendor ID pattern comes from the local business-rule cache.
            txtVendorID.Pattern = CStr(WIC.LocalCache.BusinessRules.GetVendorIDPattern())
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
        End Try

        Me.Cursor = Cursors.Default

    End Sub


#Region "Buttons Region"
    ''' <summary>
    ''' Closes the screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnCancel.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Calls the Search and navigates through the screens depending on the search parameter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim resourceMgr As WIC.Common.ResourceManager
        resourceMgr = New WIC.Common.ResourceManager
        Try
            ' Checks for any data entry problems
            Verify()

            ' food instrument search
            FoodInstrumentSearch()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Radio Button Changed Region"
    ''' <summary>
    ''' The radio buttons for the search enable or disable the input fields based on the search 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rdoWICID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoWICID.CheckedChanged
        'Enable the State WIC ID textbox, if State WIC ID radio button is checked   
        If (rdoWICID.Checked = True) Then

            ' Fields of the other search types are disabled and cleared so a stale value from
            ' another mode is never sent.
            txtStateWICID.Enabled = True
            txtSerialNumber.Enabled = False
            txtHouseholdID.Enabled = False
            txtVendorID.Enabled = False
            umeParticipationDate.Enabled = False
            uccPaidDate.Enabled = False

            'set the text to "" 
            txtSerialNumber.Text = String.Empty
            txtHouseholdID.Text = String.Empty
            txtVendorID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty

        End If
    End Sub

    Private Sub rdoSerialNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSerialNumber.CheckedChanged
        'Enable the Serial Number textbox, if Serial Number radio button is checked   
        If (rdoSerialNumber.Checked = True) Then

            ' Fields of the other search types are disabled and cleared so a stale value from
            ' another mode is never sent.
            txtSerialNumber.Enabled = True
            txtStateWICID.Enabled = False
            txtHouseholdID.Enabled = False
            txtVendorID.Enabled = False
            umeParticipationDate.Enabled = False
            uccPaidDate.Enabled = False

            txtStateWICID.Text = String.Empty
            txtHouseholdID.Text = String.Empty
            txtVendorID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty

        End If

    End Sub

    Private Sub rdoHouseHoldID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHouseHoldID.CheckedChanged
        'Enable the Household ID textbox if HouseHoldID radio button is checked   
        If (rdoHouseHoldID.Checked = True) Then

            ' Fields of the other search types are disabled and cleared so a stale value from
            ' another mode is never sent.
            txtHouseholdID.Enabled = True
            txtSerialNumber.Enabled = False
            txtStateWICID.Enabled = False
            txtVendorID.Enabled = False
            umeParticipationDate.Enabled = False
            uccPaidDate.Enabled = False

            txtSerialNumber.Text = String.Empty
            txtStateWICID.Text = String.Empty
            txtVendorID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty
        End If

    End Sub

    Private Sub rdoVendorID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoVendorID.CheckedChanged
        ' enable the following fields if Vendor id radio button is checked
        If (rdoVendorID.Checked = True) Then

            ' The vendor search uses both date fields. Only the ID boxes of the other modes are
            ' cleared.
            txtSerialNumber.Enabled = False
            txtStateWICID.Enabled = False
            txtHouseholdID.Enabled = False
            txtVendorID.Enabled = True
            umeParticipationDate.Enabled = True
            uccPaidDate.Enabled = True

            txtSerialNumber.Text = String.Empty
            txtStateWICID.Text = String.Empty
            txtHouseholdID.Text = String.Empty
 
        End If
    End Sub

#End Region

#Region "Text Box KeyPress/ LostFocus / GotFocus EventHandlers "

    'Moves the cursor to the start of the serial number textbox when it gets focus   
    Private Sub txtSerialNumber_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.GotFocus

        txtSerialNumber.Select(0, 0)

    End Sub

    Private Sub txtSerialNumber_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerialNumber.LostFocus
        If (txtSerialNumber.Text.Trim <> "") Then
            ' MaxLength is 8, so a non-blank serial number always ends up exactly 8 characters
            ' long.
            Me.txtSerialNumber.Text = Me.txtSerialNumber.Text.PadLeft(8, CType("0", Char))
        End If
    End Sub

    Private Sub txtSerialNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtSerialNumber.KeyPress
        ' Setting Handled to True swallows any key the utility rejects, so it never reaches the
        ' text box.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar()))
    End Sub

    'Adds zeros in front of the State WIC ID
    Private Sub txtStateWICID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStateWICID.LostFocus

        If (txtStateWICID.Text.Trim <> "") Then
            ' Padding to 8 characters matches MaxLength 8. For example, "123" becomes "00000123".
            Me.txtStateWICID.Text = Me.txtStateWICID.Text.PadLeft(8, CType("0", Char))
        End If

    End Sub

    Private Sub txtStateWICID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtStateWICID.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumericId(AscW(e.KeyChar))
    End Sub

    'Adds zeros in front of the Household ID
    Private Sub txtHouseholdID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHouseholdID.LostFocus

        If (txtHouseholdID.Text.Trim <> "") Then
            ' Padding to 8 characters matches MaxLength 8. For example, "123" becomes "00000123".
            Me.txtHouseholdID.Text = Me.txtHouseholdID.Text.PadLeft(8, CType("0", Char))
        End If

    End Sub

    Private Sub txtHouseholdID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtHouseholdID.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumericId(AscW(e.KeyChar))
    End Sub

#End Region

#Region "Frm Food Instrument Search "

    'If you press the enter key, do the OK button
    Private Sub frmFoodInstrumentSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'If you press the enter key, do the OK button
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            ' KeyPreview is set on the form, so Enter typed in any child control reaches this
            ' handler.
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

    Private Sub rdoPaidDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPaidDate.Click, rdoSerialNumber.Click, rdoHouseHoldID.Click, rdoVendorID.Click
        ' Error halos from a failed verification are cleared when the search choice is clicked.
        ClearHalo()
    End Sub

#End Region

End Class
