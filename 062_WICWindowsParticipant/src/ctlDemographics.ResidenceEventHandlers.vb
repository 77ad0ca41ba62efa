' Drives the residence and contact part of a participant demographics control. The residence
' inputs form a cascade: a valid two-letter state loads counties, a chosen county enables city and
' ZIP and reloads the municipality list, and a chosen city fills in the ZIP. The flags
' mUpdatingCounty, mUpdatingZIP and mLoadedDemo1 are shared across these handlers so that one
' change does not clear or recompute a field that another step is still setting. Key-press
' handlers filter what may be typed into name, initial, comment, address and email boxes by
' cancelling the keystroke. Other handlers track the residency verification date, copy residence
' to mailing address, confirm clinic transfers and open household history dialogs. Handler errors
' go to the parent form's HandleException, so ParentForm must be a
' DRALENIA.BPDS.Windows.Forms.Form or the cast in each Catch will itself throw.
Imports DRALENIA.BPDS.Windows.Forms

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

#Region " Controls "
#End Region

#Region " Member Variables "
#End Region

#Region " Methods "
    ''' <summary>
    ''' Fills the city combo with municipalities sorted by name and leaves nothing selected. The
    ''' county filter is householdCounty when one is given, otherwise the county combo's selected
    ''' value; when neither exists, no filter is added. For example, with householdCounty empty and
    ''' the county combo's value "05", only rows whose CountyCode is "05" are shown.
    ''' </summary>
    Private Sub LoadResidenceCity(Optional ByVal householdCounty As String = "")
        Dim municipalitiesToDisplay As WIC.Utilities.LocalMunicipalities = New WIC.Utilities.LocalMunicipalities
        Dim allMunicipalities As WIC.Utilities.LocalMunicipalities = New WIC.Utilities.LocalMunicipalities
        Dim localRef As New WIC.LocalCache.LocalReferenceData
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' Reads every row of the LocalMunicipality table from the local reference cache into
            ' allMunicipalities, using the mapping to fill its fields; filtering happens
            ' afterwards in memory.
            localRef.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LocalMunicipality, Utilities.Mapping.LocalMunicipalityMapping.GetMappings(), allMunicipalities, Nothing, False)


            If householdCounty = String.Empty Then
                If cboResidenceCounty.SelectedValue IsNot Nothing Then
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, CType(cboResidenceCounty.SelectedValue, String)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                End If
            Else
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, householdCounty), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If

            ' Sorting by Name puts the list in alphabetical order for display, whatever order the
            ' cache returned.
            municipalitiesToDisplay = allMunicipalities.Search(filters)
            municipalitiesToDisplay.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            localRef = Nothing
            filters = Nothing

            With cboResidenceCity
                'Force a new binding context
                .BindingContext = New BindingContext
                ' DataSource is bound before ValueMember and DisplayMember are set, and
                ' SelectedIndex is set to -1 last. This means the first municipality is not left
                ' preselected. The -1 also raises cboResidenceCity_SelectedIndexChanged, but that
                ' handler's index check keeps it from filling the ZIP.
                .DataSource = municipalitiesToDisplay
                .ValueMember = "LocalMunicipalityId"
                .DisplayMember = "Name"
                .SelectedIndex = -1
            End With


        Catch ex As Exception
            Throw ex
        Finally
            municipalitiesToDisplay = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enabled and Clear are independent, so a caller can lock the city without losing its value
    ''' (False, False) or lock and empty it (False, True). Clearing deselects the item and repaints
    ''' the combo.
    ''' </summary>
    Private Sub EnableCity(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        cboResidenceCity.Enabled = Enabled
        If Clear Then
            cboResidenceCity.SelectedIndex = -1
            cboResidenceCity.SelectedIndex = -1
            cboResidenceCity.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same contract as EnableCity, applied to the county combo.
    ''' </summary>
    Private Sub EnableCounty(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        cboResidenceCounty.Enabled = Enabled
        If Clear Then
            cboResidenceCounty.SelectedIndex = -1
            cboResidenceCounty.SelectedIndex = -1
            cboResidenceCounty.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same contract for the ZIP box; clearing empties its text instead of deselecting an item.
    ''' </summary>
    Private Sub EnableZIP(ByVal Enabled As Boolean, ByVal Clear As Boolean)
        umeResidenceZip.Enabled = Enabled
        If Clear Then
            umeResidenceZip.Text = ""
            umeResidenceZip.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when free text was entered (mFixedLocationTextEntered) and the trimmed
    ''' text equals the Description of an item in mFixedLocationListItems. It returns False when the
    ''' flag is off or the list is empty.
    ''' </summary>
    Private Function LocationEnteredIsExistingValue() As Boolean
        If Not mFixedLocationTextEntered Then Return False
        For Each FLI As WIC.Participant.FixedLocationListItem In mFixedLocationListItems
            If FLI.Description = cboFixedNighttimeLocation.Text.Trim Then
                Return True
            End If
        Next FLI
        Return False
    End Function

#End Region
#Region " Event Handlers "
    ''' <summary>
    ''' Ignored until mResidencyProofLoaded is set, so filling the list during load does not touch
    ''' the date. If the chosen proof matches the stored code, the stored verified date is restored;
    ''' otherwise the date becomes Now. Switching away and then back therefore brings back the
    ''' original date.
    ''' </summary>
    Private Sub ucboResidencyProof_ValueChanged(ByVal sender As System.Object, ByVal e As EventArgs) _
        Handles ucboResidencyProof.ValueChanged
        If Not mResidencyProofLoaded Then Exit Sub

        Try
            Dim residencyProofCode As String

            ' The other member's proof code and date are used only when both
            ' OtherMemberResidencyProofIsSelected and InvokedByCGS are true; the same test at the
            ' date step keeps code and date from the same source.
            If mParticipant.Member.OtherMemberResidencyProofIsSelected And mParticipant.Member.InvokedByCGS Then
                residencyProofCode = mParticipant.Member.OtherMemberResidencyProofCode.Trim
            Else
                residencyProofCode = mParticipant.Member.ResidencyProofCode.Trim
            End If

            ' String.Equals(Object) is True only when Value is a String with the same characters,
            ' so an empty selection (Nothing) counts as a change and stamps Now.
            If residencyProofCode.Equals(ucboResidencyProof.Value) Then
                If mParticipant.Member.OtherMemberResidencyProofIsSelected And mParticipant.Member.InvokedByCGS Then
                    mResidencyVerifiedDate = mParticipant.Member.OtherMemberResidencyVerifiedDate
                Else
                    mResidencyVerifiedDate = mParticipant.Member.ResidencyVerifiedDate
                End If
            Else
                mResidencyVerifiedDate = Now
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Suppresses any key that is neither alphabetic nor accepted by IsSpecialCharacters. One
    ''' handler serves the name boxes and the mailing city box, so changing it changes all of them.
    ''' </summary>
    Private Sub NameKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailCity.KeyPress, txtFirstName.KeyPress, txtLastName.KeyPress, txtAuthRepFirst.KeyPress, txtAuthRepLast.KeyPress, txtProxyFirst.KeyPress, txtProxyLast.KeyPress, txtAltAuthRepFirst.KeyPress, txtAltAuthRepLast.KeyPress, txtMaidenFirst.KeyPress, txtMaidenLast.KeyPress
        Try
            e.Handled = Not (WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or WIC.Common.Utilities.IsSpecialCharacters(AscW(e.KeyChar)))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Representative and proxy middle initials accept alphabetic keys only.
    ''' </summary>
    Private Sub MiddleInitialKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuthRepMI.KeyPress, txtProxyMI.KeyPress, txtAltAuthRepMI.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Telephone comment boxes accept only keys that IsSpecialChar approves.
    ''' </summary>
    Private Sub TelephoneCommentKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComment2.KeyPress, txtComment1.KeyPress
        Try

            e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Admits alphabetic keys and suppresses every other key for the middle initial and both state
    ''' boxes; the key passes through unchanged.
    ''' </summary>
    Private Sub MIKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress, txtMotherMI.KeyPress, umeResidenceState.KeyPress, umeMailState.KeyPress

        Try
            If WIC.Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Then
                Dim tempChar As Char
                tempChar = Char.ToUpper(e.KeyChar)
                e.Handled = False
            Else
                e.Handled = True
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Both address lines share the IsAddressValid character rule.
    ''' </summary>
    Private Sub AddressKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMailAddress.KeyPress, txtResidenceAddress.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Records the state text as it was when the box gained focus.
    ''' </summary>
    Private Sub umeResidenceState_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceState.Enter
        mResidenceState = umeResidenceState.Text
    End Sub

    ''' <summary>
    ''' Runs on every change to the state text. Counties are loaded and enabled only once the text
    ''' is exactly two characters and VerifyState agrees; any other value disables county and city.
    ''' Because And does not short-circuit, VerifyState is called even while fewer than two
    ''' characters are typed.
    ''' </summary>
    Private Sub umeResidenceState_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeResidenceState.ValueChanged
        Cursor = Cursors.WaitCursor
        Try
            If umeResidenceState.Text.Length = 2 And VerifyState() Then
                LoadCounty()
                EnableCounty(True, False)
            Else
                DisableCountyCity()
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' When the address is editable, choosing a county enables city and ZIP and reloads
    ''' municipalities, while clearing the county disables and empties both. Either way the city is
    ''' deselected and, unless a ZIP or county update is under way, the ZIP is emptied.
    ''' </summary>
    Protected Sub cboResidenceCounty_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            If txtResidenceAddress.Enabled Then
                If cboResidenceCounty.SelectedIndex > -1 Then
                    EnableCity(True, False)
                    EnableZIP(True, False)
                    ' Set while the city list is rebuilt, so that city selection events fired by
                    ' the rebind do not call PopulateResidenceZIP.
                    mUpdatingCounty = True
                    LoadLocalMunicipality()
                    mUpdatingCounty = False
                Else
                    EnableCity(False, True)
                    EnableZIP(False, True)
                End If
                ' Deselects any city left from the previous county, so a city from one county
                ' never stays paired with another.
                cboResidenceCity.SelectedIndex = -1
                ' The selected branch has already reset mUpdatingCounty, so in that path only
                ' mUpdatingZIP keeps the ZIP that was typed.
                If Not mUpdatingZIP And Not mUpdatingCounty Then
                    umeResidenceZip.Text = ""
                End If
            Else
                ' When the address is read-only, all three inputs are locked but keep their values
                ' so the stored address stays visible.
                EnableCounty(False, False)
                EnableCity(False, False)
                EnableZIP(False, False)
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Reset here too, so an exception during the reload cannot leave the flag stuck and
            ' block ZIP population afterwards.
            mUpdatingCounty = False
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the ZIP from the chosen city only when county and city are both selected, no county or
    ''' ZIP update is in progress, and mLoadedDemo1 shows the initial load is done. Otherwise the
    ''' ZIP loaded from the record is not overwritten.
    ''' </summary>
    Private Sub cboResidenceCity_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboResidenceCity.SelectedIndexChanged

        Cursor = Cursors.WaitCursor
        Try
            If txtResidenceAddress.Enabled Then
                If cboResidenceCounty.SelectedIndex > -1 And cboResidenceCity.SelectedIndex > -1 And Not mUpdatingZIP And Not mUpdatingCounty And mLoadedDemo1 Then
                    EnableZIP(True, False)
                    PopulateResidenceZIP()
                End If
            Else
                cboResidenceCounty.Enabled = False
                cboResidenceCity.Enabled = False
                umeResidenceZip.Enabled = False
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Validates the ZIP on leaving the box, but first exits when the user is leaving the screen.
    ''' Inside the certification step form, identified by Form.ToString's "type, Text: caption"
    ''' form, it exits if that form's OK or Cancel button has focus; elsewhere it exits if the
    ''' grandparent itself has focus.
    ''' </summary>
    Private Sub umeResidenceZip_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles umeResidenceZip.Leave
        Cursor = Cursors.WaitCursor
        Try
            If Not Me.Parent Is Nothing AndAlso Not Me.Parent.Parent Is Nothing Then
                If Me.Parent.Parent.ToString = "WIC.CertGuidedScript.frmCertificationStep, Text: Demographics Information" Then
                    Dim sControl As Control
                    For Each sControl In Me.Parent.Parent.Controls.Item(0).Controls
                        If sControl.Text = "Cancel" Or sControl.Text = "OK" Then
                            If sControl.Focused Then Exit Sub
                        End If
                    Next
                Else
                    If Me.Parent.Parent.Focused Then Exit Sub
                End If
            End If

            ' Raw mode gives the digits without mask characters. A length of 5 or 9 triggers
            ' OnZipCodeChange, 6 to 8 warns and returns focus, and 0 to 4 is let through silently.
            If Not mParticipant.Household Is Nothing Then
                If umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Or umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 9 Then
                    OnZipCodeChange()
                ElseIf umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length > 5 And umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 9 Then
                    MsgBox("The entry for ZIP code is invalid." & ControlChars.CrLf & "Please enter a complete ZIP code.", MsgBoxStyle.Exclamation, "Invalid ZIP code")
                    umeResidenceZip.Focus()
                End If

                ' Runs after OnZipCodeChange, so that call sees the five-digit form. The code then
                ' pads to nine digits, for example "12345" becomes "123450000", with zeros as the
                ' plus-four part.
                Dim zipCode As System.Text.StringBuilder
                If umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                    zipCode = New System.Text.StringBuilder()
                    With zipCode
                        .Append(umeResidenceZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                        .Append("0000")
                    End With
                    umeResidenceZip.Text = zipCode.ToString
                    zipCode = Nothing
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Allows only one "@": a typed "@" is suppressed when the text already contains one, because
    ''' the whole text is scanned. Any other key passes only if IsEmailCharacter accepts it.
    ''' </summary>
    Private Sub txtEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress
        Dim found As Boolean

        Try

            If e.KeyChar = "@"c Then
                For Each ch As Char In txtEmail.Text.ToCharArray
                    If ch = "@"c Then found = True : Exit For
                Next
            End If

            If Not found Then

                e.Handled = Not WIC.Common.Utilities.IsEmailCharacter(AscW(e.KeyChar))

            Else

                e.Handled = True

            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' mSelectedWICStatus is assigned after WicStatusChange, so during that call it still holds the
    ''' previous selection. Gender, maiden name and ID proof are then refreshed in that order. Any
    ''' broken rules are thrown as a FormVerificationException, which the Catch passes to
    ''' HandleException for display.
    ''' </summary>
    Private Sub cboWICStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            WicStatusChange()
            mSelectedWICStatus = cboWICStatus.SelectedValue
            SetGender()
            SetMaiden()
            LoadIdProof()
            If mBrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#Region "   Copy Button Functionality   "
    ''' <summary>
    ''' Copies residence fields into the mailing fields. The city copied is the combo's display text
    ''' (the municipality name), and the ZIP is copied as text, including mask formatting.
    ''' </summary>
    Protected Sub btnSameAsResidence_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSameAsResidence.Click
        Cursor = Cursors.WaitCursor
        Try
            txtMailAddress.Text = txtResidenceAddress.Text
            txtMailCity.Text = cboResidenceCity.Text
            umeMailState.Text = umeResidenceState.Text
            umeMailZip.Text = umeResidenceZip.Text
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Delegates the homeless switch to CheckHomeless; the wrapper only adds the wait cursor and
    ''' error routing.
    ''' </summary>
    Private Sub chkHomeless_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHomeless.CheckedChanged
        Cursor = Cursors.WaitCursor
        Try
            CheckHomeless()
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The read and spoken options for the second language are enabled only while a language is
    ''' chosen. Disabling them does not clear their checked state.
    ''' </summary>
    Private Sub ucboLanguage2_RowSelected(ByVal sender As Object, ByVal e As EventArgs) _
                                            Handles ucboLanguage2.RowSelected
        If ucboLanguage2.Value Is Nothing Then
            chkLanguage2Read.Enabled = False
            chkLanguage2Spoken.Enabled = False
        Else
            chkLanguage2Read.Enabled = True
            chkLanguage2Spoken.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Does nothing with no selection or the value "0". A clinic different from the member's
    ''' ClinicId needs the user's confirmation; the staff for that clinic is then loaded, and the
    ''' transfer happens only if the current staff member may edit StaffMemberStatus.
    ''' </summary>
    Private Sub cboClinicAssigned_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If cboClinicAssigned.SelectedIndex > -1 Then
            Cursor = Cursors.WaitCursor
            Dim rm As New WIC.Common.ResourceManager
            Try
                'Verify that the selected clinic is different from the assigned clinic
                If CStr(cboClinicAssigned.SelectedValue) <> "0" Then
                    If CStr(cboClinicAssigned.SelectedValue) <> mParticipant.Member.ClinicId Then
                        'User has to accept the message to change
                        If ShowParticipantTransferConfirmationDialog() Then
                            'Get the selected clinic
                            LoadStaffMember(CStr(cboClinicAssigned.SelectedValue))
                            'Determine if User has access to staff member
                            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.StaffMemberStatus) Then
                                'Save the change to clinic
                                TransferParticipant()
                            Else
                                ' Builds the denial message from resource string 5001 with its
                                ' #MSG# placeholder replaced by resource string 5014.
                                MsgBox(rm.GetString(5001).Replace("#MSG#", rm.GetString(5014)), _
                                       MsgBoxStyle.Exclamation, ParentForm.Text)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Finally
                rm = Nothing
                Cursor = Cursors.Default
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Reloads municipalities only when the chosen clinic differs from the member's current clinic.
    ''' </summary>
    Private Sub cboResource_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cboResource.Click
        Cursor = Cursors.WaitCursor
        Try
            If cboClinicAssigned.SelectedIndex > -1 Then
                If mParticipant.Member.ClinicId <> CType(cboClinicAssigned.SelectedValue, String) Then
                    LoadLocalMunicipality()
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#Region "History Button Functionality   "
    ''' <summary>
    ''' Shows the household's address history modally; the dialog result is not used. Disposal sits
    ''' in Finally because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub btnAddressHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddressHistory.Click
        Cursor = Cursors.WaitCursor
        Dim frmAddressHistory As New frmHouseholdHistory()
        Try
            frmAddressHistory.SelectedHouseholdId = mParticipant.Member.HouseholdId
            frmAddressHistory.Icon = ParentForm.Icon
            If frmAddressHistory.ShowDialog() = DialogResult.OK Then
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            frmAddressHistory.Dispose()
            frmAddressHistory = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the address history dialog, for the household's representative history.
    ''' </summary>
    Private Sub btnRepresentativeHistory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRepresentativeHistory.Click
        Cursor = Cursors.WaitCursor
        Dim frmRepresentativeHistory As New frmHouseholdHistoryRepresentative()
        Try
            frmRepresentativeHistory.SelectedHouseholdId = mParticipant.Member.HouseholdId
            frmRepresentativeHistory.Icon = ParentForm.Icon
            If frmRepresentativeHistory.ShowDialog() = DialogResult.OK Then
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            frmRepresentativeHistory.Dispose()
            frmRepresentativeHistory = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region
#End Region


End Class
