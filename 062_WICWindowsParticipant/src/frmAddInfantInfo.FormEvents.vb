Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Classes
Imports WIC.Utilities.Mapping
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents

Partial Public Class frmAddInfantInfo
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Controls "
#End Region

#Region " Attributes "

    ''' <summary>
    ''' A Structure held in a field: its members are assigned in place on mSelectedInfant. Copying
    ''' it into a local and changing the copy would leave the form's state unchanged.
    ''' </summary>
    Private Structure SelectedInfant
        Public Child As WIC.Participant.Child
        Public Member As WIC.Participant.Member
        Public ChildBfStopReasons As WIC.Participant.ChildBfStopReasons
    End Structure

#End Region
#Region "Properties"

#End Region

#Region "Constants"

#End Region

#Region " Form Events "

    Private Sub frmAddInfantInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim rm As New ResourceManager

        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.MainExecutable Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicWin30, HelpIntegration.MainExecutableModeEnum.ElectronicBenefitTransfer)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.PartControl Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicWin30, HelpIntegration.MainExecutableModeEnum.StateStaff)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.EBTTerminal Then
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicWin30, HelpIntegration.MainExecutableModeEnum.LocalAgency)
        End If

        HelpProvider1.SetHelpKeyword(Me, "common/infant_information_screen.htm")

        Try
            'set the icon to the new icon
            Me.Icon = rm.GetIcon(4006D)

            'mLoading is set to false when exiting the form load
            mLoading = True
            'Initialize ME

            'Load the cboInfantStatusAtBirth combobox with status
            LoadInfantStatusAtBirth()
            'Load the gender combobox
            LoadGender()
            'mode changed when user changes the breastfeed  anount
            RemoveHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
            ' Detached while items are loaded, so filling the list does not run the permission
            ' check and SetEnabledFlags. On the first Load it is not yet attached, and
            ' RemoveHandler then does nothing.
            LoadBreastfeedAmount()
            AddHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
            LoadBreastfeedReasonStopped()

            'if selected infant id is not changed then get the selected infant information
            If mSelectedInfantId <> -1 Then
                ' Load the object
                Infant = mParticipant.PostPartumInfants.Item(mSelectedInfantId)

                ' For a String, VB treats Nothing and "" as equal here, so a null or an empty
                ' StateWicId both skip the database reads.
                If Infant.StateWicId <> Nothing Then
                    'create the child object
                    If mSelectedInfant.Child Is Nothing Then
                        mSelectedInfant.Child = New WIC.Participant.Child
                    End If
                    'get child data from db
                    mSelectedInfant.Child = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetChild(Infant.StateWicId)

                    'GetChildBreastfeedStopReason information from the database
                    If mSelectedInfant.Child.StateWicId <> Nothing Then
                        mParticipant.ChildBfStoppedReasons = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetChildBfStopReasons(mSelectedInfant.Child.StateWicId)
                    End If

                End If
            End If
            'Initialize the user interface
            InitializeInterface()

            ' InitializeInterface has already run, so for a new entry it saw Infant as Nothing.
            If Infant Is Nothing Then
                Infant = New WIC.Participant.PostPartumInfant
            End If

            ' If after the above logic mParticipant.ChildBfStoppedReasons was not assigned, initialize it.
            If mParticipant.ChildBfStoppedReasons Is Nothing Then
                mParticipant.ChildBfStoppedReasons = New WIC.Participant.ChildBfStopReasons
            End If

            ' Get the required fields data
            Dim localReferenceDataObject As New LocalCache.LocalReferenceData
            localReferenceDataObject.GetData(LocalCache.LocalReferenceData.TableEnum.pk_Table_RequiredField, RequiredFieldMapping.GetMappings(), mRequiredFields, Nothing, False)
            mIsVocCertification = If(mParticipant.Certification IsNot Nothing AndAlso mParticipant.Certification.HasVocDocument, True, False)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'mLoading is set to false when exiting the form load
            mLoading = False
            rm = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub frmAddInfantInfo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Check for Enter Key and execute ok button click event
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub cboInfantStatusAtBirth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInfantStatusAtBirth.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Returns early until ValueMember is set, since SelectedIndexChanged can fire while
            ' the list is being bound.
            If cboInfantStatusAtBirth.ValueMember = "" Then Exit Sub

            'Set the Disabled flags
            If Not (cboInfantStatusAtBirth.SelectedValue Is Nothing) Then
                SetEnabledFlags()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkInfantOnWIC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInfantOnWIC.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            SetEnabledFlags()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SelectAllonClick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles umeBirthHeightIn.Click, umeBirthHeight8ths.Click, umeBirthWeightLbs.Click, umeBirthWeightOzs.Click

        CType(sender, UltraMaskedEditControl).SelectAll()

    End Sub

    Private Sub radioEverBreastFed_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles radEverBreastFedYes.CheckedChanged, radEverBreastFedNo.CheckedChanged, _
      radEverBreastFedUnknown.CheckedChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rbEvrBrstFed As RadioButton
            rbEvrBrstFed = CType(sender, RadioButton)
            'No Prescription permission
            If Infant Is Nothing = False Then
                If mLoading = False Then
                    If Infant.IsCurrentlyBreastfed = True Then
                        'Skip the check if the member is an inactive child or the mother is non breastfeeding
                        If (mSelectedInfant.Member Is Nothing OrElse mSelectedInfant.Member.WicStatusCode <> "C") _
                            AndAlso mParticipant.Member.WicStatusCode <> WIC.Common.Enums.WicStatusCode.NonBreastFeeding Then

                            ' Without permission the stored answer is checked again and the
                            ' exception reports mBrokenRules. Setting Checked raises
                            ' CheckedChanged and re-enters this handler, where the stored radio is
                            ' already checked, so the inner call throws nothing.
                            If HasFoodPrescriptionPermissions() = False Then
                                Select Case Infant.HasEverBeenBreastfed
                                    Case "Y"
                                        If radEverBreastFedYes.Checked = False Then
                                            radEverBreastFedYes.Checked = True
                                            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                                        End If
                                    Case "N"
                                        If radEverBreastFedNo.Checked = False Then
                                            radEverBreastFedNo.Checked = True
                                            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                                        End If
                                    Case "U"
                                        If radEverBreastFedUnknown.Checked = False Then
                                            radEverBreastFedUnknown.Checked = True
                                            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                                        End If
                                End Select

                                cboInfantStatusAtBirth.Focus()
                            End If
                        End If
                    End If
                End If
            End If

            'RemoveHandler to prevent SelectedIndexChanged event from firing
            RemoveHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
            RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged

            SetEnabledFlags()

            'AddHandler to fire SelectedIndexChanged event.
            AddHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
            AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ClearHalo()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    'Overridden so that the arrow keys cannot toggle the radiobuttons without food prescription permissions.
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
       ByVal keyData As System.Windows.Forms.Keys) _
       As Boolean

        ' Every arrow key on the form is consumed while the user lacks permission, not only those
        ' on the radio buttons. OnKeyDown still raises the form's KeyDown.
        If Not HasFoodPrescriptionPermissions() Then
            If keyData = Keys.Up OrElse keyData = Keys.Down OrElse keyData = Keys.Right OrElse keyData = Keys.Left Then
                Me.OnKeyDown(New KeyEventArgs(keyData))
                Return True
            End If
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub chkBreastfeedingNow_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles chkBreastfeedingNow.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If mLoading = False _
                AndAlso Infant Is Nothing = False Then
                If Not HasFoodPrescriptionPermissions() Then
                    RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged

                    ' The handler is detached while the box is flipped back, so the revert does
                    ' not re-enter this method and run the permission check a second time.
                    chkBreastfeedingNow.Checked = Not chkBreastfeedingNow.Checked
                    AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged
                    Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                End If
            End If

            ' Both dates are moved to the first of their month, so the day of the month never
            ' affects the month difference.
            Dim currentDate As Date = New DateTime(Year(Date.Today), Month(Date.Today), 1)

            Dim dob As Date

            If mSelectedInfant.Member Is Nothing = False Then
                dob = New DateTime(Year(mSelectedInfant.Member.DateOfBirth), Month(mSelectedInfant.Member.DateOfBirth), 1)
            Else
                dob = New DateTime(Year(ActualDeliveryDate), Month(ActualDeliveryDate), 1)
            End If

            Dim mDiff As Int16 = CShort(WIC.Common.Utilities.MonthDiff(dob, currentDate))
            If chkBreastfeedingNow.Checked = False Then
                If Infant Is Nothing = False Then
                    If mSelectedInfant.Member Is Nothing = False Then
                        ' A linked member more than 6 months past the birth month cannot have
                        ' breastfeeding turned off. The box and amount are restored with the
                        ' handler detached, and message 10683 is shown. Without a linked member
                        ' mDiff is not used.
                        If (mDiff > 6) Then
                            RemoveHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged
                            chkBreastfeedingNow.Checked = True
                            chkBreastfeedingNow.Enabled = True
                            If Infant Is Nothing = False Then
                                cboBreastfeedAmount.SelectedValue = Infant.AmountBreastfeedingCode
                            End If
                            AddHandler chkBreastfeedingNow.CheckedChanged, AddressOf chkBreastfeedingNow_CheckedChanged

                            'Create a new instance of ResourceManager Object
                            Dim rm As New ResourceManager()
                            mBrokenRules.Clear()
                            mBrokenRules.Add(Rule.LevelTypeEnum.Info, rm.GetString(10683D), "", CStr(chkBreastfeedingNow.Tag))

                            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                        End If
                    End If
                End If
            End If
            'RemoveHandler to prevent SelectedIndexChanged event from firing
            RemoveHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
            SetEnabledFlags()
            ' Runs while the amount handler is detached, so reloading the list does not trigger
            ' the permission check.
            LoadBreastfeedAmount()
            'CR1343
            'Checks if chkBreastfeedingNow is enabled, and if its checked, set the index to -1 twice
            'This is done to bring the focus back to combobox since the focus is on chkBreastfeedingNow.
            If chkBreastfeedingNow.Enabled = True AndAlso chkBreastfeedingNow.Checked = True Then
                cboBreastfeedAmount.SelectedIndex = -1
                cboBreastfeedAmount.SelectedIndex = -1
            End If

            'Checks if chkBreastfeedingNow is enabled, and if its not checked, set the index to the default value
            'This is done to bring the focus back to combobox since the focus is on chkBreastfeedingNow.
            If chkBreastfeedingNow.Enabled = True AndAlso chkBreastfeedingNow.Checked = False Then
                ' Index 3 requires LoadBreastfeedAmount to have loaded at least four items; a
                ' shorter list throws ArgumentOutOfRangeException.
                cboBreastfeedAmount.SelectedIndex = 3
                cboBreastfeedAmount.SelectedIndex = 3
                cboBreastfeedAmount.Enabled = False
            End If
            'AddHandler to fire SelectedIndexChanged event.
            AddHandler cboBreastfeedAmount.SelectedIndexChanged, AddressOf cboBreastfeedamount_SelectedIndexChanged
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ClearHalo()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'If varifacation fails the focus will be on the control'
            Me.Verify()

            Dim prevChild As WIC.Participant.Child
            Dim motherParticipant As WIC.Participant.Participant
            Dim selAmountChanged As clsAlterPrescription.AlterBfAmt

            ' An infant without a StateWicId is saved directly, with no prescription work.
            If Infant.StateWicId <> "" Then
                ' Only infants on WIC and not in foster care get the confirmation and the
                ' prescription rebuild; others are just saved.
                If chkInfantOnWIC.Checked = True AndAlso chkInfantInFosterCare.Checked = False Then
                    If Infant.AmountBreastfeedingCode <> _
                      cboBreastfeedAmount.SelectedValue Then
                        If MessageBox.Show("The Food Prescription will be changed as a result of the Breastfeeding " & _
                            "Status change.  Do you want to continue?", EditInfantInformation, _
                            MessageBoxButtons.YesNo) <> System.Windows.Forms.DialogResult.Yes Then
                            ' Answering No leaves the dialog open with nothing saved; the Finally
                            ' block still restores the cursor.
                            Exit Sub
                        End If
                    End If

                    'get a copy of the current child info
                    prevChild = CType(DirectCast(mSelectedInfant.Child, DRALENIA.BPDS.BusinessObject).Copy(), WIC.Participant.Child)

                    ' Once child BF amount updated in child table, Update the existing BF prescription for the child
                    SaveAddInfantInfo()

                    'get the mother's information from the database
                    motherParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mSelectedInfant.Child.MotherStateWicId)

                    ' Compares with prevChild, the copy taken before SaveAddInfantInfo.
                    ' Prescriptions are rebuilt and the mother updated only when the saved amount
                    ' differs from the child's earlier record; an unchanged amount just saves.
                    If Infant.AmountBreastfeedingCode <> prevChild.AmountBreastfeedingCode Then

                        ' Initialize food prescription variables
                        Dim foodPrescriptions As New WIC.FoodInstruments.FoodPrescriptions
                        Dim foodPrescription As New WIC.FoodInstruments.FoodPrescription

                        foodPrescriptions = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodPrescriptions(Infant.StateWicId, Date.Today, mSelectedInfant.Member.DateOfBirth)
                        ' Update BF prescription
                        If foodPrescriptions.Count > 0 Then

                            ' sort prescriptions in descending order to delete
                            foodPrescriptions.Sort("PrescriptionDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

                            ' Only delete prescriptions on today or later; the prescriptions are in descending order by prescription date, once an 
                            '   earlier date is encountered then get out of the loop
                            For Each foodPrescription In foodPrescriptions
                                If foodPrescription.PrescriptionDate < Today Then Exit For
                                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().DeleteFoodPrescription(Infant.StateWicId, foodPrescription.PrescriptionDate)
                            Next
                        End If

                        Dim infantParticipant As WIC.Participant.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(Infant.StateWicId)

                        Try
                            ' This inner Try reports errors from building or saving the default
                            ' prescription and then carries on, so the mother's update below and
                            ' DialogResult.OK still happen.
                            Dim defaultPrescription As New DefaultPrescripton(infantParticipant, Date.Today, Me.Text, False, True)
                            ' When the default prescription yields none, nothing is saved, so
                            ' after the deletions above the infant has no prescription dated today
                            ' or later.
                            If defaultPrescription.FoodPrescriptions IsNot Nothing AndAlso defaultPrescription.FoodPrescriptions.Count > 0 Then
                                defaultPrescription.AddToParticipantAndSave()
                            End If
                        Catch ex As Exception
                            ' Default prescription passes non-critical errors back to the caller to process as it sees appropriate.     
                            HandleException(ex, Me.Text)
                        End Try

                        ' The same infantParticipant given to DefaultPrescripton is passed here,
                        ' together with the mother as read after SaveAddInfantInfo.
                        selAmountChanged = New clsAlterPrescription.AlterBfAmt(infantParticipant, motherParticipant, IsInCGSMode)
                        selAmountChanged.UpdateMother()

                        ' Refresh mParticipant - this is here because mParticipant is passed to all kinds of places
                        mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mParticipant.StateWicId)
                    End If


                Else
                    SaveAddInfantInfo()
                End If
            Else
                SaveAddInfantInfo()
            End If

            ' Reached only when nothing above threw. An exception after SaveAddInfantInfo leaves
            ' the dialog open even though the save has already run.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeBirthHeightIn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles umeBirthHeightIn.GotFocus
        umeBirthHeightIn.SelectAll()
    End Sub

    Private Sub umeBirthHeight8ths_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles umeBirthHeight8ths.GotFocus
        umeBirthHeight8ths.SelectAll()
    End Sub

    Private Sub umeBirthWeightLbs_MaskChanged(ByVal sender As Object, ByVal e As MaskChangedEventArgs) _
      Handles umeBirthWeightLbs.MaskChanged

        ' Reset the weight in lbs. mask
        umeBirthWeightLbs.Select(0, 0)
    End Sub

    Private Sub umeBirthWeightOzs_MaskChanged(ByVal sender As Object, ByVal e As MaskChangedEventArgs) _
      Handles umeBirthWeightOzs.MaskChanged

        ' Reset the weight in ozs. mask
        umeBirthWeightOzs.Select(0, 0)
    End Sub

    Private Sub btnLinkedParticipant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkedParticipant.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            mDlgLinkedParticipant = New frmLinkedParticipant
            mDlgLinkedParticipant.Participant = mParticipant
            mDlgLinkedParticipant.DeliveryDate = mParticipant.Postpartum.ActualDeliveryDate
            mDlgLinkedParticipant.LinkType = frmLinkedParticipant.LinkTypeEnum.lteMotherToChild

            ' Load the participant link items collection
            mParticipantLinkItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetPossibleChildren(mParticipant.Postpartum.ActualDeliveryDate)

            If mDlgLinkedParticipant.ShowDialog() = DialogResult.OK Then
                'Fill the child fields with the information
                AddChildInformation()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If mDlgLinkedParticipant IsNot Nothing Then
                mDlgLinkedParticipant.Dispose()
            End If
            mDlgLinkedParticipant = Nothing
            mFlag = False
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause; it is attached only by AddHandler in Load. Every
    ''' RemoveHandler of it must be paired with an AddHandler, or the amount combo stops reacting
    ''' for as long as the form is open.
    ''' </summary>
    Private Sub cboBreastfeedamount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Don't allow the amount to be changed without food prescription permissions
            If (mLoading = False AndAlso Infant Is Nothing = False) Then
                If HasFoodPrescriptionPermissions() = False Then
                    ' A blank stored code leaves the new selection in place, but the exception is
                    ' still raised.
                    If Infant.AmountBreastfeedingCode.Trim <> String.Empty Then
                        cboBreastfeedAmount.SelectedValue = Infant.AmountBreastfeedingCode.Trim()
                    End If

                    Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                End If
            End If

            'Set the Disabled flags
            SetEnabledFlags()

            'BUG:CR000125:Reset the BreastFeed Now checkbox if other option is selected.
            If cboBreastfeedAmount.SelectedIndex <> -1 Then
                ' SelectedValue is an Object; the String check keeps the comparison with "4" to
                ' string values only.
                If cboBreastfeedAmount.SelectedValue.GetType Is GetType(String) Then
                    If cboBreastfeedAmount.SelectedValue = "4" AndAlso chkBreastfeedingNow.Checked Then
                        chkBreastfeedingNow.Checked = False
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ClearHalo()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmAddInfantInfo_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mParticipantLinkItems = Nothing
        mBrokenRules = Nothing
    End Sub

    Private Sub uccBreastfeedingVerifiedDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccBreastfeedingVerifiedDate.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try
            If uccBreastfeedingVerifiedDate.Value Is DBNull.Value _
                And (e.KeyData = Keys.Up _
                Or e.KeyData = Keys.Down) Then

                'Ignore all Up and Down Keys Pressed over the calender when it has a Blank Value.
                e.Handled = True

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uccDateOfSupplementalFeeding_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccDateOfSupplementalFeeding.KeyDown
        Me.Cursor = Cursors.WaitCursor
        Try

            If uccDateOfSupplementalFeeding.Value Is DBNull.Value _
                And (e.KeyData = Keys.Up _
                Or e.KeyData = Keys.Down) Then

                'Ignore all Up and Down Keys Pressed over the calender when it has a Blank Value.
                e.Handled = True

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uccBreastfeedingEndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccBreastfeedingEndDate.KeyDown
        If uccBreastfeedingEndDate.Value Is DBNull.Value _
            And (e.KeyData = Keys.Up _
            Or e.KeyData = Keys.Down) Then

            'Ignore all Up and Down Keys Pressed over the calender when it has a Blank Value.
            e.Handled = True
        End If
    End Sub

    Private Sub uccDateofSupplementalFeeding_AfterDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccDateOfSupplementalFeeding.AfterDropDown
        Try
            ' Only an empty date is filled, and only when the business rule asks for it. The value
            ' is the infant's date of birth (GetDateOfBirth), and any exception here is swallowed.
            If uccDateOfSupplementalFeeding.Value Is DBNull.Value _
               And LocalCache.BusinessRules.GetSetStartDateToDOB() Then
                uccDateOfSupplementalFeeding.Value = CDate(Format(GetDateOfBirth(), DateFormat))
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub uccBreastfeedStartDate_AfterDropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccBreastfeedingBeganDate.AfterDropDown
        Try
            If uccBreastfeedingBeganDate.Value Is DBNull.Value _
            And LocalCache.BusinessRules.GetSetStartDateToDOB() Then
                uccBreastfeedingBeganDate.Value = CDate(Format(GetDateOfBirth(), DateFormat))
            End If
        Catch ex As Exception
            ' Do nothing, since the error was thrown from the calendar combo, 
            ' when a user tried to increase or decrease the value without entering a valid date.
        End Try

    End Sub

    Private Sub lstBreastfeedReasonStopped_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBreastfeedReasonStopped.SelectedIndexChanged
        Dim i As Integer
        ' In view-only mode any selection change is undone by reselecting the saved indexes, so
        ' mBFReasonsStopped must not be Nothing then. With no saved reasons, the user's selection
        ' stands.
        If (mIsStateOfficeViewOnlyMode = True AndAlso mBFReasonsStopped.Count > 0) Then
            ' TopIndex is kept so that restoring the selection does not scroll the list.
            i = lstBreastfeedReasonStopped.TopIndex
            ' Detached so the SetSelected calls below do not re-enter this handler.
            RemoveHandler lstBreastfeedReasonStopped.SelectedIndexChanged, AddressOf lstBreastfeedReasonStopped_SelectedIndexChanged
            lstBreastfeedReasonStopped.ClearSelected()
            For Each value As Integer In mBFReasonsStopped
                lstBreastfeedReasonStopped.SetSelected(value, True)
            Next
            lstBreastfeedReasonStopped.TopIndex = i
            AddHandler lstBreastfeedReasonStopped.SelectedIndexChanged, AddressOf lstBreastfeedReasonStopped_SelectedIndexChanged
        End If
    End Sub


#End Region


End Class
