' Handles the events of the prescreen applicant dialog. It normalizes entered phone numbers and
' ZIP codes, keeps the certificate-end-date controls and the initial-contact button mutually
' exclusive, and picks a WIC category from the birth date. It also opens child dialogs (income
' calculator, race/ethnicity, initial contact) and keeps their results in the fields mTribalCode,
' mRacialCode and mInitialContact until the form saves. Pressing Enter anywhere routes to
' btnOK_Click, and closing the form drops its cached references.
Option Explicit On
Imports WIC.Participant
Imports WIC.Common

Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Private Class-Wide Fields"

#End Region

#Region "Private Form Events"
    '*** Click Events ***
    Private Sub btnSameAsResidence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSameAsResidence.Click
        ' The Finally block puts back the default cursor whatever the outcome, even though this
        ' handler never sets a wait cursor.
        Try
            'Just copy the residence address to the mailing address
            txtMailingAddress.Text = txtResidenceAddress.Text
            ' The residence city is a combo, so its displayed text is copied into the mailing text
            ' box, not its selected value.
            txtMailingCity.Text = cboResidenceCity.Text
            umeMailingState.Text = umeResidenceState.Text
            umeMailingZip.Text = umeResidenceZip.Text
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is set before Close so the caller's ShowDialog returns Cancel.
        Try
            'Don't save anything
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            'Close the form
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub chkAppHasVOCDoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppHasVOCDoc.CheckedChanged
        Try
            'Disable the ultra date if this person doesn't have a voc doc
            If chkAppHasVOCDoc.Checked Then
                ' A checked VOC document enables the certificate end date and disables the
                ' initial-contact button; unchecking reverses this, so only one of the two paths
                ' is open at a time.
                uccVOCCertEndDate.Enabled = True
                lblCertEndDate.Enabled = True
                btnInitialContact.Enabled = False
            Else
                uccVOCCertEndDate.Enabled = False
                lblCertEndDate.Enabled = False
                ' Unchecking also clears the end date, so a date entered earlier is not left
                ' behind.
                uccVOCCertEndDate.Value = String.Empty
                btnInitialContact.Enabled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub umeIncomeCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeIncomeCalculator.Click
        ' The wait cursor is shown while the calculator form is built, and the Finally block
        ' resets it.
        Cursor = Cursors.WaitCursor

        Dim incomeCalculator As New WIC.Windows.Participant.frmIncomeCalculator()
        Try
            ' The calculator runs with SaveData off. An OK result only records one IncomeRecorded
            ' staff task; nothing from the calculator is copied back into this form.
            incomeCalculator.SaveData = False
            If incomeCalculator.ShowDialog() = DialogResult.OK Then
                WIC.ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(WIC.Utilities.StaffTask.IncomeRecorded, 1)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Forms shown with ShowDialog are not disposed on close, so the dialog is disposed
            ' here on every path.
            incomeCalculator.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmPrescreenApplicant_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The form releases its references once it has closed.
        mBrokenRules = Nothing
        mStateProfile = Nothing
        mHousehold = Nothing
        mMember = Nothing
    End Sub
    Private Sub uccDateOfBirth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccDateOfBirth.KeyDown
        ' While the date is empty (DBNull), a bare Up or Down key is swallowed, so arrow keys do
        ' nothing until a date is typed. KeyData must match exactly, so Shift+Up is not caught.
        If uccDateOfBirth.Value Is DBNull.Value AndAlso (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub
    Private Sub uccVOCCertEndDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccVOCCertEndDate.KeyDown
        If uccVOCCertEndDate.Value Is DBNull.Value AndAlso (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub
    Private Sub umeTelephone1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone1.LostFocus
        Cursor = Cursors.WaitCursor
        Try
            ' The test uses Or, not OrElse, so GetText runs even when Text is empty. The raw text
            ' has the mask literals removed, so fewer than 10 digits clears the field; for
            ' example, a seven-digit local number is wiped.
            If umeTelephone1.Text = "" Or umeTelephone1.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                umeTelephone1.Text = String.Empty
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub umeTelephone2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeTelephone2.LostFocus
        Cursor = Cursors.WaitCursor
        Try
            If umeTelephone2.Text = "" Or umeTelephone2.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                umeTelephone2.Text = String.Empty
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeMailingZip_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMailingZip.LostFocus
        ' A five-digit raw ZIP is padded with four zeros, so 12345 becomes 123450000 and fills the
        ' nine-digit mask. Other lengths are left as typed.
        If umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
            Dim builder As New System.Text.StringBuilder
            With builder
                .Append(umeMailingZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                .Append("0000")
            End With
            umeMailingZip.Text = builder.ToString
            builder = Nothing
        End If
    End Sub
    Private Sub frmPrescreenApplicant_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The character code is compared with EnterKey, and the KeyPress arguments are passed on
        ' to btnOK_Click as its EventArgs.
        If Asc(e.KeyChar) = EnterKey Then
            'we are catching the enter key press event which will start the Prescreen Applicant return
            btnOK_Click(sender, e)
        End If
    End Sub
    Private Sub btnRaceEthnicity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaceEthnicity.Click
        Dim raceEthnicity As New WIC.Windows.Participant.frmSelectRaceEthnicity
        Try
            ' The dialog starts from the current codes, and they are written back only on OK, so a
            ' cancel keeps the earlier choice.
            raceEthnicity.SelectedTribeCode = mTribalCode
            raceEthnicity.SelectedRaceEthnicityCode = mRacialCode

            If raceEthnicity.ShowDialog() = Windows.Forms.DialogResult.OK Then
                mTribalCode = raceEthnicity.SelectedTribeCode
                mRacialCode = raceEthnicity.SelectedRaceEthnicityCode
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            raceEthnicity.Dispose()
            raceEthnicity = Nothing
        End Try
    End Sub
    Private Sub uccDateOfBirth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccDateOfBirth.ValueChanged
        'automatically select the WICStatus based off date of birth
        Try
            ' The test uses And, not AndAlso, so GetAutoWICCategory is evaluated even when no date
            ' is set. A category is chosen only when that rule returns True.
            If Not uccDateOfBirth.Value Is DBNull.Value And WIC.LocalCache.BusinessRules.GetAutoWICCategory = True Then

                Dim dob As Date = CType(uccDateOfBirth.Value, Date)

                ' DayOfYear counts whole days between the birth date and today. At 200 days the
                ' category becomes Infant, at 400 days Child, and at 1826 days or more the
                ' selection is left unchanged. A future date gives a negative count, which selects
                ' Infant.
                Dim dob_Diff As Long = DateDiff(DateInterval.DayOfYear, dob, Date.Today)

                If dob_Diff < 365 Then
                    cboWICCategory.SelectedValue = WIC.Common.Enums.WicStatusCode.Infant
                ElseIf dob_Diff >= 365 And dob_Diff < 1826 Then
                    cboWICCategory.SelectedValue = WIC.Common.Enums.WicStatusCode.Child
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' One handler styles the dropdowns of five UltraCombos alike. Each is expected to have a
    ''' "Description" column in band 0.
    ''' </summary>
    Private Sub InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
            Handles ucboRelationshipRepresentative.InitializeLayout _
            , ucboMaritalStatus.InitializeLayout _
            , ucboEducationLevel.InitializeLayout _
            , ucboHeardAboutWIC.InitializeLayout _
            , ucboRegisterToVote.InitializeLayout
        Dim cbo As Infragistics.Win.UltraWinGrid.UltraCombo = Nothing
        Dim state As Infragistics.Win.UltraWinGrid.UltraGridOverride = Nothing
        Try
            ' The cast relies on the handler being wired only to UltraCombo controls.
            cbo = CType(sender, Infragistics.Win.UltraWinGrid.UltraCombo)
            With cbo.DisplayLayout
                .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
                .CaptionVisible = Infragistics.Win.DefaultableBoolean.False
                .BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
            End With

            With e.Layout.Bands(0)
                .Columns("Description").Hidden = False
                .ColHeadersVisible = False
                .GroupHeadersVisible = False
                state = .Override
            End With

            With state
                .BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.None
                .BorderStyleRow = Infragistics.Win.UIElementBorderStyle.None
                .MinRowHeight = 15
                .DefaultRowHeight = 15
            End With
        Catch ex As Exception
            ' Errors are rethrown to the caller instead of being reported through HandleException
            ' as in the click handlers.
            Throw ex
        Finally
            If state IsNot Nothing Then state = Nothing
            If cbo IsNot Nothing Then cbo = Nothing
        End Try
    End Sub

    Private Sub btnInitialContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitialContact.Click
        'open the initial contact form for entry of initial contact data
        Dim ic As New WIC.Windows.Common.frmInitialContact
        Try
            'Initialize the data for the Initial Contact form
            If txtFirstName.Text.Trim <> "" Then
                ic.FirstName = txtFirstName.Text.Trim
            End If
            If txtLastName.Text.Trim <> "" Then
                ic.LastName = txtLastName.Text.Trim()
            End If
            If txtMiddleInitial.Text.Trim <> "" Then
                ic.MiddleName = txtMiddleInitial.Text.Trim()
            End If
            ' SelectedIndex is -1 when no category is chosen; in that case WicStatus is not set.
            If Me.cboWICCategory.SelectedIndex >= 0 Then
                ic.WicStatus = CStr(Me.cboWICCategory.SelectedValue)
            End If

            ' The previously stored contact is handed back in, so reopening the dialog shows
            ' earlier edits rather than starting over.
            ic.CurrentInitialContact = mInitialContact

            'Updates to the Initial Contact data should not be saved to the database
            ic.IsNotToSaveToDatabase = True

            'indicate that the initial contact is being called from the prescreen form
            ic.CallingForm = WIC.Common.FormTypes.Prescreen

            ' Only an OK result replaces mInitialContact, so cancelling keeps what was stored
            ' before.
            If ic.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'store the initial contact results until they can be saved to the database
                mInitialContact = ic.CurrentInitialContact

            End If
        Catch ex As Exception
            ' As in InitializeLayout, failures propagate instead of being handled locally, and the
            ' dialog is still disposed in Finally.
            Throw ex
        Finally
            ic.Dispose()
        End Try
    End Sub

    Private Sub txtAuthRepMI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMI.KeyPress
        ' The keystroke is suppressed whenever IsAlphaCharacter returns False for its character
        ' code.
        e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
    End Sub
#End Region


End Class
