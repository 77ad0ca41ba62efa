' Searches for EBT food instrument dispositions by one of three identifiers: PAN, state WIC ID or
' household ID, each with an optional participation month and paid date. Load sets up the web
' service agent and selects PAN by default. OK runs Verify and then FoodInstrumentSearch. The
' search pads the identifier, calls the service, reads the returned XML into a disposition list
' and then either opens the disposition form or closes this one as OK when LocationMode is set.
' The three radio handlers keep exactly one identifier box enabled and clear the others, so only
' the chosen identifier is sent.
Imports System.Web
Imports _utils = WIC.Common.Utilities
Imports WIC.ServiceAgents.FoodInstrumentServices
Imports WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
Imports WIC.FoodInstruments.FIDispositionListItems
Imports System.Web.Services.Protocols
Public Class frmEBTFoodInstrumentSearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Field Varibles"
    ''' <summary>
    ''' Compared with the numeric character code in the form's KeyPress handler, so the string is
    ''' converted to a number there; 13 is the carriage return that Enter produces.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Replaced with a new empty list at the start of every search. After a LocationMode search it
    ''' holds the results the caller reads back through FIDispositionListItems.
    ''' </summary>
    Private mFIDispositionListItems As WIC.FoodInstruments.FIDispositionListItems
    Private mFoodInstrumentService As WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService
    Private mUtils As WIC.Common.Utilities
    ''' <summary>
    ''' Reused across OK clicks. Verify clears it first so rules from an earlier attempt are not
    ''' reported again.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' When True, a successful search ends this dialog with OK instead of opening the disposition
    ''' form.
    ''' </summary>
    Private mLocationMode As Boolean
    ''' <summary>
    ''' Set to the search type matching the checked radio button on each search and passed on to the
    ''' disposition form.
    ''' </summary>
    Public mSelectionSearchBy As WIC.FoodInstruments.FIDispositionSearchByTypeEnum
#End Region

#Region "Properties"
    Public Property FIDispositionListItems() As WIC.FoodInstruments.FIDispositionListItems
        Get
            Return mFIDispositionListItems
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FIDispositionListItems)
            mFIDispositionListItems = Value
        End Set
    End Property

    Public Property LocationMode() As Boolean
        Get
            Return mLocationMode
        End Get
        Set(ByVal Value As Boolean)
            mLocationMode = Value
        End Set
    End Property

#End Region

#Region " Public Shared Functions "

    ''' <summary>
    ''' This function will convert users input into database date format
    ''' </summary>
    Public Shared Function ConvertDate(ByVal dateInput As String) As String
        Dim dateOutput As String = ""
        'validate input length
        If dateInput.Trim().Length <= 7 AndAlso dateInput.Contains("/") Then
            Dim arrData() As String
            Dim mm As String
            Dim yyyy As String
            arrData = Split(dateInput, "/")
            mm = arrData(0)
            yyyy = arrData(1)
            Dim dd As String = "01"
            dateOutput = mm + "/" + dd + "/" + yyyy
        End If
        Return dateOutput
    End Function

#End Region

    ''' <summary>
    ''' Collects a rule for each missing entry and throws FormVerificationException if any rule was
    ''' added. btnOK_Click catches that exception and reports it, so the search is skipped. Any
    ''' unexpected error during the checks is also recorded as a rule rather than escaping directly.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        mBrokenRules.Clear()
        ClearHalo()

        Try
            ' Guards against the case where no identifier radio button is checked. The rule is
            ' tied to the group box through its Tag.
            If Not (rdoPAN.Checked) And Not (rdoWICID.Checked) And Not (rdoHouseHoldID.Checked) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                      rm.GetString(10032D).Replace("{Control Label}", "Search Criteria"), "", CStr(grpSearchCriteria.Tag))

            End If
            ' Only the identifier of the checked option is required. The message template has its
            ' placeholder replaced with that radio button's caption, and the rule points at the
            ' text box's Tag.
            If rdoPAN.Checked AndAlso txtPAN.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                                  rm.GetString(10032D).Replace("{Control Label}", rdoPAN.Text), "", CStr(txtPAN.Tag))
            End If
            If rdoWICID.Checked AndAlso txtStateWICID.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                                   rm.GetString(10032D).Replace("{Control Label}", rdoWICID.Text), "", CStr(txtStateWICID.Tag))
            End If
            If rdoHouseHoldID.Checked AndAlso txtHouseholdID.Text = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, _
                                   rm.GetString(10032D).Replace("{Control Label}", rdoHouseHoldID.Text), "", CStr(txtHouseholdID.Tag))
            End If
        Catch ex As Exception
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ex.Message, "", "")
        End Try

        If (mBrokenRules.Count > 0) Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' Callers must run Verify first, because nothing here checks for an empty identifier. Errors
    ''' are rethrown to btnOK_Click for display.
    ''' </summary>
    Private Sub FoodInstrumentSearch()
        Dim objTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim objFoodInstrumentDisposition As New frmEBTFoodInstrumentDisposition
        Dim strDispositionResults As String = ""
        Dim dtPaidDate As DateTime
        Dim strParticipantDate As String
        Dim strConvertedParticipantDate As String
        Dim arrInputDate() As String
        Dim resourceManager As WIC.Common.ResourceManager
        resourceManager = New WIC.Common.ResourceManager()
        mFIDispositionListItems = New WIC.FoodInstruments.FIDispositionListItems()
        ' Placeholder event arguments used only to call the LostFocus handlers directly below.
        Dim e As System.EventArgs = New System.EventArgs()
        Dim sender As Object = Nothing


        Try
            'get the participant date

            If umeParticipationDate.Text <> String.Empty Then
                strParticipantDate = umeParticipationDate.Text
                arrInputDate = umeParticipationDate.Text.Split("/"c)
                ' Swaps the parts of the "month/year" entry and drops the slash, so "mm/yyyy"
                ' becomes "yyyymm". An empty mask sends an empty string instead.
                strConvertedParticipantDate = arrInputDate(1) & arrInputDate(0)
            Else
                strConvertedParticipantDate = String.Empty
            End If


            'get the paid date
            If uccPaidDate.Value IsNot DBNull.Value Then
                dtPaidDate = CDate(uccPaidDate.Value)
            Else
                ' Assigning Nothing to a DateTime gives DateTime.MinValue, which is what the
                ' service receives when no paid date is chosen.
                dtPaidDate = Nothing
            End If


            If rdoPAN.Checked Then
                ' Applies the zero padding even when focus never left the box, for example when
                ' Enter triggers the search, so the service always gets the padded value.
                Call txtPAN_LostFocus(sender, e)
                strDispositionResults = mFoodInstrumentService.GetFoodInstrumentEBTDisposition(WIC.ServiceAgents.FoodInstrumentServices.FIDispositionSearchByTypeEnum.EBTPAN, CStr(Me.txtPAN.Text.Trim), strConvertedParticipantDate, dtPaidDate)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.EBTPAN
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.EBTPAN
            ElseIf rdoWICID.Checked Then
                Call txtStateWICID_LostFocus(sender, e)
                strDispositionResults = mFoodInstrumentService.GetFoodInstrumentEBTDisposition(WIC.ServiceAgents.FoodInstrumentServices.FIDispositionSearchByTypeEnum.STATEWICID, CStr(Me.txtStateWICID.Text.Trim), strConvertedParticipantDate, dtPaidDate)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.STATEWICID
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.STATEWICID
            ElseIf rdoHouseHoldID.Checked Then
                Call txtHouseholdID_LostFocus(sender, e)
                strDispositionResults = mFoodInstrumentService.GetFoodInstrumentEBTDisposition(WIC.ServiceAgents.FoodInstrumentServices.FIDispositionSearchByTypeEnum.PARTICIPANTID, CStr(Me.txtHouseholdID.Text.Trim), strConvertedParticipantDate, dtPaidDate)
                objFoodInstrumentDisposition.SelectedSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.PARTICIPANTID
                mSelectionSearchBy = WIC.FoodInstruments.FIDispositionSearchByTypeEnum.PARTICIPANTID
            End If

            ' Fills the freshly created list from the service's XML. An empty result stops here
            ' with a message, leaving this form open for another search.
            objTranslator.fromXML(strDispositionResults, CObj(mFIDispositionListItems))
            If mFIDispositionListItems.Count = 0 Then
                MsgBox(resourceManager.GetString(5085D), MsgBoxStyle.Exclamation, Me.Text)
                Return
            End If

            ' Hides this form while the disposition form is shown modally. In LocationMode,
            ' setting DialogResult closes this dialog so the caller can read
            ' FIDispositionListItems.
            If Not mLocationMode Then
                objFoodInstrumentDisposition.FIDispositionListItems = mFIDispositionListItems
                objFoodInstrumentDisposition.SelectedSearchBy = mSelectionSearchBy
                Me.Hide()
                objFoodInstrumentDisposition.ShowDialog()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            Throw ex
        Finally
            objTranslator = Nothing
            resourceManager = Nothing
            ' Runs after ShowDialog has returned, or when an early exit or error means the form
            ' was never shown.
            objFoodInstrumentDisposition.Dispose()
        End Try

    End Sub

#Region " Service Agent Instances "
    ''' <summary>
    ''' Creates the service agent only once, so repeated calls reuse it. The agent keeps the file
    ''' name of its built-in URL but takes the base address from the session settings. It sends the
    ''' current thread identity's credentials on the first request through PreAuthenticate.
    ''' </summary>
    Public Sub FoodInstrumentServices()
        Dim session As New WIC.Common.SessionSettings
        session = WIC.Common.SessionSettings.Load
        If mFoodInstrumentService Is Nothing Then
            mFoodInstrumentService = New WIC.ServiceAgents.FoodInstrumentServices.FoodInstrumentService()
            'fixing the path of the web services
            mFoodInstrumentService.Url = System.IO.Path.Combine(session.WicServicesURL, System.IO.Path.GetFileName(mFoodInstrumentService.Url))
            'Credentials information is added in order to pass the mid-tier
            'form the Smart Clinic to Web Services
            mFoodInstrumentService.PreAuthenticate = True
            mFoodInstrumentService.Credentials = WIC.Security.CredentialProvider.GetCredentials(System.Threading.Thread.CurrentPrincipal.Identity())
        End If
    End Sub
#End Region

#Region " Form Control Events "

    Private Sub frmFoodInstrumentSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is found relative to the application's base directory, one folder up, in
        ' the help folder.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Dim resourceManager As WIC.Common.ResourceManager
        resourceManager = New WIC.Common.ResourceManager()
        Try
            Me.Icon = resourceManager.GetIcon(4108D)
            FoodInstrumentServices()
            txtPAN.Focus()
            ' Checking PAN fires rdoPAN_CheckedChanged when the state changes, which enables the
            ' PAN box and clears the other fields.
            rdoPAN.Checked = True
            txtPAN.Enabled = True
        Catch ex As Exception
            ' Load errors, including a failure to create the service agent, are shown to the user
            ' instead of stopping the form from opening.
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposing the form closes it without setting an OK result.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim resourceManager As WIC.Common.ResourceManager
        resourceManager = New WIC.Common.ResourceManager()
        Try
            ' A verification failure throws before FoodInstrumentSearch runs. All errors are shown
            ' by HandleException, and the cursor is reset afterwards.
            Verify()
            FoodInstrumentSearch()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceManager = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rdoWICID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoWICID.CheckedChanged
        ' Acts only for the button being checked, not the one being unchecked. The other
        ' identifier boxes and both date fields are cleared, but the State WIC ID box keeps its
        ' text.
        If rdoWICID.Checked = True Then
            txtStateWICID.Enabled = True
            txtStateWICID.Focus()
            txtPAN.Enabled = False
            txtHouseholdID.Enabled = False
            umeParticipationDate.Enabled = True
            uccPaidDate.Enabled = True
            txtPAN.Text = String.Empty
            txtHouseholdID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty
        End If
    End Sub

    Private Sub rdoPAN_CheckedChanged(sender As Object, e As EventArgs) Handles rdoPAN.CheckedChanged
        ' Same pattern for PAN: enable its box, disable the other two identifier boxes, and clear
        ' their text and both dates.
        If rdoPAN.Checked = True Then
            txtPAN.Enabled = True
            txtPAN.Focus()
            txtStateWICID.Enabled = False
            txtHouseholdID.Enabled = False
            umeParticipationDate.Enabled = True
            uccPaidDate.Enabled = True
            txtStateWICID.Text = String.Empty
            txtHouseholdID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty
        End If
    End Sub

    Private Sub rdoHouseHoldID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHouseHoldID.CheckedChanged
        ' Same pattern for household ID, which the search sends as the PARTICIPANTID search type.
        If rdoHouseHoldID.Checked = True Then
            txtHouseholdID.Enabled = True
            txtHouseholdID.Focus()
            txtPAN.Enabled = False
            txtStateWICID.Enabled = False
            umeParticipationDate.Enabled = True
            uccPaidDate.Enabled = True
            txtPAN.Text = String.Empty
            txtStateWICID.Text = String.Empty
            umeParticipationDate.Text = String.Empty
            uccPaidDate.Text = String.Empty
        End If
    End Sub

    Private Sub txtPAN_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPAN.LostFocus
        ' Left-pads a non-blank PAN with zeros to 20 characters. Text of 20 or more characters is
        ' left as it is.
        If (Me.txtPAN.Text.Trim() <> "") Then
            Me.txtPAN.Text = txtPAN.Text.PadLeft(20, "0"c)
        End If
    End Sub

    Private Sub txtStateWICID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStateWICID.LostFocus
        If (Me.txtStateWICID.Text.Trim() <> "") Then
            ' Pads the State WIC ID to eight characters, so "123" becomes "00000123".
            Me.txtStateWICID.Text = txtStateWICID.Text.PadLeft(8, "0"c)
        End If
    End Sub

    Private Sub txtStateWICID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStateWICID.KeyPress
        'This event handler allows only the appropriate caracters to be entered for searching.
        e.Handled = (Not _utils.IsAlphanumeric(AscW(e.KeyChar)))
    End Sub

    Private Sub txtHouseholdID_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHouseholdID.LostFocus
        If (Me.txtHouseholdID.Text.Trim() <> "") Then
            ' Pads the household ID to eight characters in the same way as the State WIC ID.
            Me.txtHouseholdID.Text = txtHouseholdID.Text.PadLeft(8, "0"c)
        End If
    End Sub

    Private Sub txtHouseholdID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHouseholdID.KeyPress
        'This event handler allows only the appropriate caracters to be entered for searching.
        e.Handled = (Not _utils.IsAlphanumeric(AscW(e.KeyChar)))
    End Sub

    Private Sub frmFoodInstrumentSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Runs the same validation and search as the OK button. The key press arguments are passed
        ' on as the click's EventArgs.
        If Asc(e.KeyChar) = EnterKey Then
            Call btnOK_Click(sender, e)
        End If
    End Sub

#End Region

End Class
