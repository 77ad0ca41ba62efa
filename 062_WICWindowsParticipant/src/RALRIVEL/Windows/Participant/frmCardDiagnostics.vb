' Shows a household's current EBT card number and status, and lets staff send a PIN reset or
' unlock the card. On load it checks for a primary cardholder, loads the household account from
' the participant service, then fetches card history and fills the labels from the last history
' row. Both buttons repeat the account load before calling the service. Participant must be set
' before the form loads, because every handler reads its Household without a null check, and each
' service call also carries the agency and clinic IDs taken from the current staff member's
' location.
Imports WIC.Windows.Participant
Imports WIC.Common
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms

Namespace Global.WIC.Windows.Participant
Public Class frmCardDiagnostics

    ''' <summary>
    ''' Assigned through the Participant property; Load and both button handlers dereference it
    ''' directly.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Replaced on every GetCardHistory call and read only by Load to fill the card labels.
    ''' </summary>
    Private mCardHistory As WIC.Participant.EBTCardHistory
    ''' <summary>
    ''' Field initializers run when the form is constructed, so both IDs reflect the staff member's
    ''' location at that moment, not at click time.
    ''' </summary>
    Private mAgencyID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
    Private mClinicID As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return (mParticipant)
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property
    ''' <summary>
    ''' Reloads the account and passes the raw account XML string, not the parsed dataset, to
    ''' EBTResetPin.
    ''' </summary>
    Private Sub btnResetPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetPin.Click
        ' Length is tested without Trim, so a whitespace-only primary ID passes this guard, unlike
        ' the alternate ID checks below.
        If mParticipant.Household.EbtPrimaryCardholderID.Length = 0 Then
            MsgBox("Account does not have a Primary Cardholder.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        Dim res As MsgBoxResult = MsgBox("This will Reset PIN on the current card assigned to this Participant. Are you sure?", MsgBoxStyle.OkCancel, "Reset PIN")
        ' With OkCancel, only Cancel aborts; closing the dialog also yields Cancel.
        If res = MsgBoxResult.Cancel Then Return

        ' Restored in the Finally block whether the calls succeed or throw.
        Me.Cursor = Cursors.WaitCursor
        Dim dsEBTHouseholdAccount As dsEBTHouseholdAccount
        Dim translator As New DataSetTranslator
        Dim strError As String = String.Empty
        Dim xmlResult As String
        Dim strAcctLoadXML As String

        'Create new dataset
        dsEBTHouseholdAccount = New dsEBTHouseholdAccount
        Try
            Dim isAlternate As Boolean = False
            ' A whitespace-only alternate ID counts as no alternate here. GetCardHistory also
            ' tests Length after Trim, so there the same ID counts as no alternate too.
            If mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0 Then
                isAlternate = True
            End If
            'first load account then request pin reset
            strAcctLoadXML = ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId.ToString(), Environment.MachineName(), isAlternate, mClinicID, mAgencyID)
            Try
                ' If this throws, the reset request is never sent and the outer Catch reports the
                ' error.
                translator.CheckForException(strAcctLoadXML)
                'Read XML result into dataset
                Dim objXML As New System.IO.StringReader(strAcctLoadXML)
                dsEBTHouseholdAccount.ReadXml(objXML)
                objXML.Dispose()
            Catch ex As Exception
                ' Rethrowing hands the error to the outer Catch, which shows it through
                ' HandleException.
                Throw
            End Try

            xmlResult = ServiceInstance.ParticipantServices.EBTResetPin(strAcctLoadXML, mClinicID, mAgencyID, False, True)
            translator.CheckForException(xmlResult)
            ' Reached only when the reset response passed CheckForException.
            MsgBox("Reset PIN message has been successfully sent.", MsgBoxStyle.OkOnly, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same load-then-act sequence as btnResetPin_Click, but parses the account to find
    ''' the card number first.
    ''' </summary>
    Private Sub btnUnlockCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlockCard.Click
        If mParticipant.Household.EbtPrimaryCardholderID.Length = 0 Then
            MsgBox("Account does not have a Primary Cardholder.", MsgBoxStyle.Exclamation, Me.Text)
            Return
        End If
        Dim res As MsgBoxResult = MsgBox("This will Unlock the current card assigned to this Participant. Are you sure?", MsgBoxStyle.OkCancel, "Unlock Card")
        If res = MsgBoxResult.Cancel Then Return

        Me.Cursor = Cursors.WaitCursor
        Dim dsEBTHouseholdAccount As dsEBTHouseholdAccount
        Dim translator As New DataSetTranslator
        Dim strError As String = String.Empty
        Dim xmlResult As String
        Dim strAcctLoadXML As String

        'Create new dataset
        dsEBTHouseholdAccount = New dsEBTHouseholdAccount
        Try
            Dim isAlternate As Boolean = False
            If mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0 Then
                isAlternate = True
            End If
            'first load account then request the unlock
            strAcctLoadXML = ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId.ToString(), Environment.MachineName(), isAlternate, mClinicID, mAgencyID)
            Try
                translator.CheckForException(strAcctLoadXML)
                'Read XML result into dataset
                Dim objXML As New System.IO.StringReader(strAcctLoadXML)
                dsEBTHouseholdAccount.ReadXml(objXML)
                objXML.Dispose()
            Catch ex As Exception
                Throw
            End Try

            ' The parsed account object supplies the primary card number, because the bad-PIN
            ' reset is addressed by card number rather than by household.
            Dim objHouholdAcct As New EBTHouseholdAccount(dsEBTHouseholdAccount, Environment.MachineName())
            Dim primaryCardNumber As String = objHouholdAcct.GetPrimaryCardNumber()

            xmlResult = ServiceInstance.ParticipantServices.EbtResetBadPinCount(primaryCardNumber, Environment.MachineName, mClinicID, mAgencyID)
            translator.CheckForException(xmlResult)
            ' Shown only after the unlock response passes CheckForException; any failure skips it
            ' and goes to HandleException.
            MsgBox("Unlock card message has been successfully sent.", MsgBoxStyle.OkOnly, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form; other keys are ignored.
    ''' </summary>
    Private Sub frmCardDiagnostics_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCardDiagnostics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.EBTFunctionIcon)
        ' Same primary-cardholder guard as the buttons; failing it closes the form before any
        ' service call is made.
        If mParticipant.Household.EbtPrimaryCardholderID.Length = 0 Then
            MsgBox("Account does not have a Primary Cardholder.", MsgBoxStyle.Exclamation, Me.Text)
            Me.Close()
            ' Return stops the help setup and service calls after Close has been requested.
            Return
        End If

        'Show Help
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ralrivelWin, HelpIntegration.MainExecutableModeEnum.None)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' Help opens by topic ID, so this keyword must match a topic in the help file.
        HelpProvider1.SetHelpKeyword(Me, "501100")

        Dim dsEBTHouseholdAccount As dsEBTHouseholdAccount
        Dim translator As New DataSetTranslator
        Dim strXML As String

        'Create new dataset
        dsEBTHouseholdAccount = New dsEBTHouseholdAccount
        Try
            Dim isAlternate As Boolean = False
            If mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0 Then
                isAlternate = True
            End If
            'Get XML result list
            strXML = ServiceInstance.ParticipantServices().LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId.ToString(), Environment.MachineName(), isAlternate, mClinicID, mAgencyID)
            Try
                translator.CheckForException(strXML)
                'Read XML result into dataset
                Dim objXML As New System.IO.StringReader(strXML)
                dsEBTHouseholdAccount.ReadXml(objXML)
                objXML.Dispose()
            Catch ex As Exception
                ' Closes the form before rethrowing; the outer Catch then reports the error and
                ' calls Close again.
                Me.Close()
                Throw
            End Try

            Dim objHouholdAcct As New EBTHouseholdAccount(dsEBTHouseholdAccount, Environment.MachineName())
            Dim primaryCardNumber As String = objHouholdAcct.GetPrimaryCardNumber()
            ' Exceptions from the history request also land in the outer Catch, which reports them
            ' and closes the form.
            GetCardHistory()
            ' The last history row is treated as the current card: with rows for cards A then B,
            ' B's number is shown; with no rows or a null number the label keeps its previous
            ' text.
            If mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault IsNot Nothing AndAlso Not mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault.IsCardNumberNull Then
                lblCardNumber.Text = mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault.CardNumber
            End If
            If mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault IsNot Nothing AndAlso Not mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault.IsCardStatusNull Then
                ' Only the exact text "Activated" counts as active; any other status, say "Lost",
                ' shows Inactive with "Lost" as the reason.
                If mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault.CardStatus = "Activated" Then
                    lblCardStatus.Text = "Active"
                    lblCardStatusReason.Text = ""
                Else
                    lblCardStatus.Text = "Inactive"
                    lblCardStatusReason.Text = mCardHistory.CardHistoryDataset.CardHistory.LastOrDefault.CardStatus
                End If
            Else
                ' No rows or a null status both fall back to Inactive with reason Unknown.
                lblCardStatus.Text = "Inactive"
                lblCardStatusReason.Text = "Unknown"
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            Me.Close()
        Finally
            ' Load never sets WaitCursor itself, so this only guarantees the default cursor.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Builds a fresh history object keyed on the household ID, asks the service for that
    ''' household's history and reads the result into its dataset; any service error propagates to
    ''' the caller.
    ''' </summary>
    Private Sub GetCardHistory()
        Dim translator As New DataSetTranslator
        mCardHistory = New EBTCardHistory(New dsEBTCardHistory, mParticipant.Household.HouseholdId.ToString())

        ' The alternate flag uses the same trimmed-length test as the other handlers, so both
        ' calls agree on whether an alternate cardholder exists.
        Dim xml As String = ServiceInstance.ParticipantServices.GetEBTCardHistory(mCardHistory.UserID, Environment.MachineName, mParticipant.Household.HouseholdId, (mParticipant.Household.EbtAlternateCardholderID.Trim().Length > 0), mClinicID, mAgencyID)
        translator.CheckForException(xml)

        Dim objXML As New System.IO.StringReader(xml)
        mCardHistory.CardHistoryDataset.ReadXml(objXML)
        objXML.Dispose()
        ' Marks the loaded rows as Unchanged so they are not seen as pending additions.
        mCardHistory.CardHistoryDataset.AcceptChanges()
    End Sub

End Class
End Namespace
