''' <summary>
''' Shows and edits one household's EBT account: on load it fetches the household, its EB account
''' and the active EBT card account through the participant service agent and fills the address,
''' proxy-name, benefit-day and card PAN fields. OK runs Verify, copies the edited fields into
''' mEBAHousehold and saves it with SaveEBAccount. Verify collects problems in the shared
''' mBrokenRules and throws them together. The card buttons change mEBTCardAccount and save it at
''' once, apart from OK. HouseholdID must be set before the form loads, since every fetch uses it.
''' </summary>
Public Class frmHHEBTAccount
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Declaration"
    ''' <summary>
    ''' Set first on load and read by GetLocalMunicipality and GetCounty, so those two must only run
    ''' after the fetch.
    ''' </summary>
    Private mHousehold As WIC.Participant.Household
    Private mHouseholdID As String
    ''' <summary>
    ''' Loaded on Load, edited and replaced by the saved result in cmdOk_Click; its EBAccountId
    ''' links any new card account to it.
    ''' </summary>
    Private mEBAHousehold As WIC.Participant.EBAccount
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Shared by Verify, AddValueRequiredBrokenRule and btnTerminateCard_Click; each flow clears it
    ''' before adding rules, so old problems never carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' The card currently shown in txtEBTPAN; assigning or terminating a card swaps it for a new
    ''' instance.
    ''' </summary>
    Private mEBTCardAccount As WIC.Participant.EBTCardAccount

#End Region

#Region "Class Properties"
    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property
#End Region

#Region "Event handlers"
    Private Sub frmHHEBTAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Must run before the With block, because the lookups below read mHousehold's codes.
            mHousehold = ServiceAgents.Instance.ParticipantServicesAgent.GetHousehold(mHouseholdID)

            With mHousehold
                txtAddress.Text = .Address
                txtCity.Text = GetLocalMunicipality()
                txtCounty.Text = GetCounty()
                ' Formats a nine-digit ZIP, so "123456789" becomes "12345-6789". Any other value
                ' is shown as stored.
                If .Zip.Trim.Length = 9 Then
                    txtZip.Text = .Zip.Trim.Substring(0, 5) & "-" & .Zip.Trim.Substring(5)
                Else
                    txtZip.Text = .Zip
                End If
                txtState.Text = .State
                ' A number such as "5551234567" shows as "555-123-4567"; a value CDbl cannot
                ' convert throws, the Catch reports it, and the fields after this one stay empty.
                If .Telephone1.Trim.Length > 0 Then
                    txtTelephone.Text = CDbl(.Telephone1).ToString("###-###-####")
                End If

            End With

            mEBAHousehold = ServiceAgents.Instance.ParticipantServicesAgent.GetEBAccount(mHouseholdID)
            With mEBAHousehold
                txtFirst1.Text = .AuthRepProxyFirstNameone
                txtFirst2.Text = .AuthRepProxyFirstNametwo
                txtLast1.Text = .AuthRepProxyLastNameone
                txtLast2.Text = .AuthRepProxyLastNametwo
                txtMI1.Text = .AuthRepProxyMiddleInitialone
                txtMI2.Text = .AuthRepProxyMiddleInitialtwo
                nudDay.Text = .BenefitPeriodStartDay
            End With

            ' Depends on the EBAccountId from the account loaded just above, so the two fetches
            ' cannot swap order.
            mEBTCardAccount = ServiceAgents.Instance.ParticipantServicesAgent.GetActiveEBTCardAccount(mEBAHousehold.EBAccountId)
            With mEBTCardAccount
                txtEBTPAN.Text = .EBTCardPanNbr
            End With


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the municipality table from the local cache, filters it on LocalMunicipalityId equal
    ''' to the household's code and returns the first match's Name. An empty code returns an empty
    ''' string. With no match, indexing (0) throws, the handler reports it, and the Finally still
    ''' returns the empty string.
    ''' </summary>
    Private Function GetLocalMunicipality() As String
        Dim objLocalMunicipality As New Utilities.LocalMunicipality
        Dim objLocalRefData As New LocalCache.LocalReferenceData
        Dim objLocalMunicipalities As New Utilities.LocalMunicipalities
        Dim strLocalMunicipality As String = String.Empty
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            objLocalRefData.GetData(LocalCache.LocalReferenceData.TableEnum.tblLocalMunicipality, Utilities.Mapping.LocalMunicipalityMapping.GetMappings, objLocalMunicipalities, Nothing, False)
            If mHousehold.LocalMunicipalityCode <> "" Then
                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocalMunicipalityId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mHousehold.LocalMunicipalityCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                objLocalMunicipality = DirectCast(objLocalMunicipalities.Search(objFilters)(0), Utilities.LocalMunicipality)
                objLocalRefData = Nothing
                objFilters = Nothing
                strLocalMunicipality = objLocalMunicipality.Name
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objLocalMunicipality = Nothing
            objLocalMunicipalities = Nothing
            GetLocalMunicipality = strLocalMunicipality
        End Try

    End Function
    ''' <summary>
    ''' Same pattern as GetLocalMunicipality, filtering the cached county table on CountyCode; an
    ''' empty code or a failed lookup returns an empty string.
    ''' </summary>
    Private Function GetCounty() As String
        Dim objCounty As New Utilities.County
        Dim objLocalRefData As New LocalCache.LocalReferenceData
        Dim objCounties As New Utilities.Counties
        Dim strCounty As String = String.Empty
        Dim objFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            objLocalRefData.GetData(LocalCache.LocalReferenceData.TableEnum.tblCounty, Utilities.Mapping.CountyMapping.GetMappings, objCounties, Nothing, False)
            If mHousehold.CountyCode <> "" Then
                objFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mHousehold.CountyCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                objCounty = DirectCast(objCounties.Search(objFilters)(0), Utilities.County)
                objLocalRefData = Nothing
                objFilters = Nothing
                strCounty = objCounty.Name
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            objCounty = Nothing
            objCounties = Nothing
            GetCounty = strCounty
        End Try

    End Function
    Private Sub btnCardHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCardHistory.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Using disposes the modal dialog once it closes; the Finally restores the cursor even
            ' if it fails.
            Using objEBTCardHistoryForm As New frmEBTCardHistory
                objEBTCardHistoryForm.ShowDialog()
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Clears earlier rules and halos, then checks every required field. A day of "0" counts as
    ''' missing. The household must also hold an active certification. All problems are thrown
    ''' together in one FormVerificationException, so the user sees them at once.
    ''' </summary>
    Protected Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        CheckforEmptyValue(txtFirst1)
        CheckforEmptyValue(txtFirst2)
        CheckforEmptyValue(txtLast1)
        CheckforEmptyValue(txtLast2)
        CheckforEmptyValue(txtMI1)
        CheckforEmptyValue(txtMI2)
        CheckforEmptyValue(txtEBTPAN)
        If nudDay.Text.Trim = "0" Then
            AddValueRequiredBrokenRule(nudDay)
        End If
        If Not ServiceAgents.Instance.ParticipantServicesAgent.HouseholdHasAnActiveCertification(mHouseholdID) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(10573, Decimal)), "", "")
        End If
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
    Public Sub CheckforEmptyValue(ByVal ControltoCheck As Control)
        ' Whitespace-only text counts as empty.
        If ControltoCheck.Text.Trim.Length = 0 Then
            AddValueRequiredBrokenRule(ControltoCheck)
        End If
    End Sub
    Public Sub AddValueRequiredBrokenRule(ByVal InValidControl As Control)

        ' The control's Tag supplies the label placed into the message and is also passed with the
        ' rule, so every checked control needs a Tag.
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(10032, Decimal)).Replace("{Control Label}", InValidControl.Tag), "", CType(InValidControl.Tag, String))

    End Sub
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try

            ' Throws before any field is copied, so a failed check leaves mEBAHousehold untouched
            ' and the form open.
            Verify()

            With mEBAHousehold
                .HouseholdId = mHouseholdID
                .AuthRepProxyFirstNameone = txtFirst1.Text
                .AuthRepProxyFirstNametwo = txtFirst2.Text
                .AuthRepProxyLastNameone = txtLast1.Text
                .AuthRepProxyLastNametwo = txtLast2.Text
                .AuthRepProxyMiddleInitialone = txtMI1.Text
                .AuthRepProxyMiddleInitialtwo = txtMI2.Text
                .BenefitPeriodStartDay = CInt(nudDay.Text)
            End With

            ' The returned account replaces the local copy, so the form keeps what the service
            ' stored.
            mEBAHousehold = ServiceAgents.Instance.ParticipantServicesAgent.SaveEBAccount(mEBAHousehold)

            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub NameKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirst1.KeyPress, txtLast1.KeyPress, txtFirst2.KeyPress, txtLast2.KeyPress
        Try
            ' Setting Handled to True drops any key that IsAlphaAndSpecialChar rejects.
            e.Handled = Not (WIC.Common.Utilities.IsAlphaAndSpecialChar(AscW(e.KeyChar)))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    Private Sub MiddleInitialKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMI1.KeyPress, txtMI2.KeyPress
        Try
            ' Middle initials take only characters that IsAlphaCharacter accepts.
            e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Asks for a PAN, offering the current one as default. A new, different number ends the
    ''' current card and saves a new active card linked to mEBAHousehold. Empty input, or a
    ''' cancelled prompt, changes nothing.
    ''' </summary>
    Private Sub btnAssignCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssignCard.Click

        Try
            Dim strTmp As String = mEBTCardAccount.EBTCardPanNbr
            strTmp = InputBox("Enter the PAN number to be assigned", DefaultResponse:=strTmp).Trim()
            ' Pads with leading zeros to 17 characters, so "12345" becomes "00000000000012345".
            If strTmp.Length > 0 Then strTmp = strTmp.PadLeft(17, "0"c)
            ' Compared after padding, so retyping the current number without its leading zeros
            ' counts as unchanged.
            If strTmp <> mEBTCardAccount.EBTCardPanNbr AndAlso strTmp.Length > 0 Then
                ' Only a card already saved gets the "T" status; a new unsaved one is just
                ' replaced.
                If Not mEBTCardAccount.IsNew Then
                    mEBTCardAccount.Status = "T"
                    mEBTCardAccount.StatusDate = Now
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveEBTCardAccount(mEBTCardAccount)
                End If
                mEBTCardAccount = New WIC.Participant.EBTCardAccount
                mEBTCardAccount.EBTCardPanNbr = strTmp
                mEBTCardAccount.EBAccountId = mEBAHousehold.EBAccountId
                mEBTCardAccount.Status = "A"
                mEBTCardAccount.StatusDate = Now
                ServiceAgents.Instance.ParticipantServicesAgent.SaveEBTCardAccount(mEBTCardAccount)
                txtEBTPAN.Text = strTmp
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub btnTerminateCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTerminateCard.Click
        Try
            mBrokenRules.Clear()
            ' With no saved card there is nothing to end, so this raises a verification error,
            ' which the Catch reports.
            If mEBTCardAccount.IsNew Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(CType(10574, Decimal)), "", "")
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            mEBTCardAccount.Status = "T"
            mEBTCardAccount.StatusDate = Now
            ServiceAgents.Instance.ParticipantServicesAgent.SaveEBTCardAccount(mEBTCardAccount)
            ' The blank new card lets a later assign see IsNew and skip ending the already ended
            ' card.
            mEBTCardAccount = New WIC.Participant.EBTCardAccount
            txtEBTPAN.Text = String.Empty


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


#End Region


End Class
