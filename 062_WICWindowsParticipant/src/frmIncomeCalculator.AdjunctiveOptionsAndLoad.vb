' Fills the adjunctive eligibility area of the income calculator form and prepares the adjunctive
' data the form copies from the household. In the panel, each program appears as a check box
' followed directly by its proof combo box. Loading the options first clears every visible pair,
' then checks and locks the pairs for programs found on mAdjEligContact and shows each one's
' stored proof code. Copying builds fresh member and other-household adjunctive contacts for
' mCurrentIncomeContact from service data, then reads pending proof, household size and income
' items from the form's controls. On load, combo box events are detached, lists and defaults are
' set up, and the events are attached again so setup does not fire them.
Option Explicit On

Imports WIC.Participant
Imports WIC.Participant.Service
Imports WIC.Participant.Interface
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.Common
Imports System.Threading
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinGrid
Imports WIC.ServiceAgents

Partial Public Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Constants"

#End Region

#Region "Private Properties"

#End Region

#Region "Controls"

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Checks and locks the check box/proof pair for each program on mAdjEligContact, and Copy
    ''' selects the rules. When copying, an item is shown only if it is active and either the
    ''' current income contact is the selected member or the item is not individual-only; the user
    ''' is told why any other item is left off. When not copying, every item is shown and inactive
    ''' ones are recorded. The five named programs are handled first, then every row of the
    ''' eligibility view in ascending ADJUNCTIVEID order.
    ''' </summary>
    Private Sub LoadAdjunctiveEligibilityOptionValues(ByVal StateWICID As String, ByVal ScreenDate As Date, ByVal IncludeActive As Boolean, ByVal Today As Boolean, Optional ByVal Copy As Boolean = False)
        Try
            dim copyadjElig As Boolean = False
            
            ' Clearing first means a pair checked by an earlier load stays unchecked unless this
            ' call checks it again; only visible pairs are cleared.
            ClearAdjunctiveEligibilityOptions()
            Dim adjunctiveEligibilites As New DataView
            ' The view chosen here drives the final loop, and the IsActive checks below receive a
            ' copy of its whole underlying table rather than the sorted view itself.
            If IncludeActive Then
                adjunctiveEligibilites = mAdjunctiveEligibilty.ActiveAdjunctiveEligibilities
            Else

                adjunctiveEligibilites = mAdjunctiveEligibilty.AdjunctiveEligibilities("", "", True)

            End If

            ' The sort makes the final loop visit rows by ascending ADJUNCTIVEID, e.g. IDs 5, 1, 3
            ' are visited as 1, 3, 5; each row touches only its own pair, so the order affects
            ' only the order of entries in mInactiveAdjunctiveIds.
            adjunctiveEligibilites.Sort = "ADJUNCTIVEID asc"
            Dim chkAdjCheckBox As CheckBox
            Dim cboProof As ComboBox
            Dim curproofCode As String = ""
            'WIC-2016 Set initial value of mContainsInactiveAdjunctiveItems to false
            mContainsInactiveAdjunctiveItems = False
            ' A new list is made on each call, so IDs from a previous load do not carry over.
            mInactiveAdjunctiveIds = New ArrayList
            ' Each of the five named blocks has the same shape: copyadjElig is decided here, then
            ' the block after it applies that decision to the program's pair. If the contact lacks
            ' the program, copyadjElig stays False and the pair stays as cleared.
            If mAdjEligContact.HasAdjunctiveID(AdjunctiveEligibilty.FoodStamps) Then
                If Copy Then
                    ' VB's And and Or do not short-circuit, so IsActive and IsIndividualOnly are
                    ' both evaluated even when the result is already decided. Example: for the
                    ' selected member, an active item is copied whether or not it is
                    ' individual-only; for another member, an active individual-only item is
                    ' refused.
                    If (mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FoodStamps) And (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.FoodStamps)))) Then
                        copyadjElig = True
                    Else
                        ' Reaching here means the item is inactive, or it belongs to another
                        ' member and is individual-only. The second message covers the
                        ' individual-only item of another member.
                        If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FoodStamps) Then

                            ' Resource 10599 is shown for an inactive item and 10600 for another
                            ' member's individual-only item, with "{Description}" replaced by the
                            ' program's name. An item that is both inactive and individual-only
                            ' for another member produces both messages, one after the other.
                            MsgBox(mResourceManager.GetString(10599).Replace("{Description}", "Food Stamps"), MsgBoxStyle.Information, InitialWindowTitle)
                        End If
                        If (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.FoodStamps)) Then
                            MsgBox(mResourceManager.GetString(10600).Replace("{Description}", "Food Stamps"), MsgBoxStyle.Information, InitialWindowTitle)

                        End If


                    End If
                Else
                    ' Outside copy mode the item is always shown, even when inactive; the inactive
                    ' state is only noted. For example, an inactive Food Stamps item sets
                    ' mContainsInactiveAdjunctiveItems and adds its ID text to
                    ' mInactiveAdjunctiveIds.
                    If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FoodStamps) Then
                        mContainsInactiveAdjunctiveItems = True
                        mInactiveAdjunctiveIds.Add(AdjunctiveEligibilty.FoodStamps.ToString())
                    End If
                    copyadjElig = True

                End If

            End If
            If copyadjElig Then
                chkAdjCheckBox = GetCheckBoxForAdjunctiveID(AdjunctiveEligibilty.FoodStamps)
                cboProof = GetComboBoxForAdjunctiveID(AdjunctiveEligibilty.FoodStamps)
                ' The pair is looked up by ID and skipped when either control is missing, so an ID
                ' with no matching controls changes nothing on screen. The proof combo is
                ' disabled, so the shown proof is display-only here.
                If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                    chkAdjCheckBox.Checked = True
                    cboProof.Enabled = False
                    cboProof.Visible = True
                    chkAdjCheckBox.Visible = True
                    curproofCode = ""
                    ' Takes the proof code from the first contact row with this ID and trims it
                    ' before selecting it; if no row matches, the empty string is used.
                    For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        If iicar.ADJUNCTIVEID = AdjunctiveEligibilty.FoodStamps Then
                            curproofCode = iicar.PROOFCODE
                            Exit For
                        End If
                    Next
                    cboProof.SelectedValue = Trim(curproofCode)


                End If

            End If
            ' Reset before each program so one program's decision never carries into the next
            ' block.
            copyadjElig = False
            If mAdjEligContact.HasAdjunctiveID(AdjunctiveEligibilty.TANFAsstFood) Then
                If Copy Then
                    If (mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.TANFAsstFood) And (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.TANFAsstFood)))) Then
                        copyadjElig = True
                    Else
                        If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.TANFAsstFood) Then
                            MsgBox(mResourceManager.GetString(10599).Replace("{Description}", "TANF"), MsgBoxStyle.Information, InitialWindowTitle)
                        End If
                        If (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.TANFAsstFood)) Then
                            MsgBox(mResourceManager.GetString(10600).Replace("{Description}", "TANF"), MsgBoxStyle.Information, InitialWindowTitle)
                        End If


                    End If
                Else
                    If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.TANFAsstFood) Then
                        mContainsInactiveAdjunctiveItems = True
                        mInactiveAdjunctiveIds.Add(AdjunctiveEligibilty.TANFAsstFood.ToString())
                    End If
                    copyadjElig = True

                End If

            End If
            If copyadjElig Then
                chkAdjCheckBox = GetCheckBoxForAdjunctiveID(AdjunctiveEligibilty.TANFAsstFood)
                cboProof = GetComboBoxForAdjunctiveID(AdjunctiveEligibilty.TANFAsstFood)
                If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                    chkAdjCheckBox.Checked = True
                    cboProof.Enabled = False
                    cboProof.Visible = True
                    chkAdjCheckBox.Visible = True
                    curproofCode = ""
                    For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        If iicar.ADJUNCTIVEID = AdjunctiveEligibilty.TANFAsstFood Then
                            curproofCode = iicar.PROOFCODE
                            Exit For
                        End If
                    Next
                    cboProof.SelectedValue = Trim(curproofCode)

                End If

            End If
            copyadjElig = False
            If mAdjEligContact.HasAdjunctiveID(AdjunctiveEligibilty.Medicaid) Then
                If Copy Then
                    If (mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.Medicaid) And (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.Medicaid)))) Then
                        copyadjElig = True
                    Else
                        If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.Medicaid) Then
                            MsgBox(mResourceManager.GetString(10599).Replace("{Description}", Medicaid), MsgBoxStyle.Information, InitialWindowTitle)
                        End If
                        If (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.Medicaid)) Then
                            MsgBox(mResourceManager.GetString(10600).Replace("{Description}", Medicaid), MsgBoxStyle.Information, InitialWindowTitle)
                        End If

                    End If
                Else
                    If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.Medicaid) Then
                        mContainsInactiveAdjunctiveItems = True
                        mInactiveAdjunctiveIds.Add(AdjunctiveEligibilty.Medicaid.ToString())
                    End If
                    copyadjElig = True

                End If

            End If
            If copyadjElig Then
                chkAdjCheckBox = GetCheckBoxForAdjunctiveID(AdjunctiveEligibilty.Medicaid)
                cboProof = GetComboBoxForAdjunctiveID(AdjunctiveEligibilty.Medicaid)
                If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                    chkAdjCheckBox.Checked = True
                    cboProof.Enabled = False
                    cboProof.Visible = True
                    chkAdjCheckBox.Visible = True
                    curproofCode = ""
                    For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        If iicar.ADJUNCTIVEID = AdjunctiveEligibilty.Medicaid Then
                            curproofCode = iicar.PROOFCODE
                            Exit For
                        End If
                    Next
                    cboProof.SelectedValue = Trim(curproofCode)

                End If

            End If
            copyadjElig = False
            If mAdjEligContact.HasAdjunctiveID(AdjunctiveEligibilty.FDPIR) Then
                If Copy Then
                    If (mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FDPIR) And (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.FDPIR)))) Then
                        copyadjElig = True
                    Else
                        If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FDPIR) Then
                            MsgBox(mResourceManager.GetString(10599).Replace("{Description}", FDPIR), MsgBoxStyle.Information, InitialWindowTitle)
                        End If
                        If (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.FDPIR)) Then
                            MsgBox(mResourceManager.GetString(10600).Replace("{Description}", FDPIR), MsgBoxStyle.Information, InitialWindowTitle)
                        End If

                    End If
                Else
                    If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.FDPIR) Then
                        mContainsInactiveAdjunctiveItems = True
                        mInactiveAdjunctiveIds.Add(AdjunctiveEligibilty.FDPIR.ToString())
                    End If
                    copyadjElig = True

                End If

            End If
            If copyadjElig Then
                chkAdjCheckBox = GetCheckBoxForAdjunctiveID(AdjunctiveEligibilty.FDPIR)
                cboProof = GetComboBoxForAdjunctiveID(AdjunctiveEligibilty.FDPIR)
                If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                    chkAdjCheckBox.Checked = True
                    cboProof.Enabled = False
                    cboProof.Visible = True
                    chkAdjCheckBox.Visible = True
                    curproofCode = ""
                    For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        If iicar.ADJUNCTIVEID = AdjunctiveEligibilty.FDPIR Then
                            curproofCode = iicar.PROOFCODE
                            Exit For
                        End If
                    Next
                    cboProof.SelectedValue = Trim(curproofCode)

                End If

            End If
            copyadjElig = False
            If mAdjEligContact.HasAdjunctiveID(AdjunctiveEligibilty.OTHER) Then
                If Copy Then
                    If (mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.OTHER) And (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.OTHER)))) Then
                        copyadjElig = True
                    Else
                        If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.OTHER) Then
                            ' For OTHER the text " option" is appended to the name shown in both
                            ' messages.
                            MsgBox(mResourceManager.GetString(10599).Replace("{Description}", Other + " option"), MsgBoxStyle.Information, InitialWindowTitle)
                        End If
                        If (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And mAdjEligContact.IsIndividualOnly(AdjunctiveEligibilty.OTHER)) Then
                            MsgBox(mResourceManager.GetString(10600).Replace("{Description}", Other + " option"), MsgBoxStyle.Information, InitialWindowTitle)
                        End If

                    End If
                Else
                    If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), AdjunctiveEligibilty.OTHER) Then
                        mContainsInactiveAdjunctiveItems = True
                        mInactiveAdjunctiveIds.Add(AdjunctiveEligibilty.OTHER.ToString())
                    End If
                    copyadjElig = True


                End If


            End If
            If copyadjElig Then
                chkAdjCheckBox = GetCheckBoxForAdjunctiveID(AdjunctiveEligibilty.OTHER)
                cboProof = GetComboBoxForAdjunctiveID(AdjunctiveEligibilty.OTHER)
                If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                    chkAdjCheckBox.Checked = True
                    cboProof.Enabled = False
                    cboProof.Visible = True
                    chkAdjCheckBox.Visible = True
                    curproofCode = ""
                    For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                        If iicar.ADJUNCTIVEID = AdjunctiveEligibilty.OTHER Then
                            curproofCode = iicar.PROOFCODE
                            Exit For
                        End If
                    Next
                    cboProof.SelectedValue = Trim(curproofCode)


                End If


            End If

            copyadjElig = False
            ' Final pass over every row in the view, which may include the five programs handled
            ' above. Such a pair is simply checked again, and outside copy mode an inactive one is
            ' added to mInactiveAdjunctiveIds a second time.
            If adjunctiveEligibilites.Count > 0 Then
                For Each drv As DataRowView In adjunctiveEligibilites
                    Dim adjEligRow As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = Nothing
                    ' Each view row is cast to the typed ADJUNCTIVEINCOMEELIGIBILITYRow, so the
                    ' view must come from that typed table or the cast throws.
                    adjEligRow = CType(drv.Row, dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow)

                    If mAdjEligContact.HasAdjunctiveID(adjEligRow.ADJUNCTIVEID) Then
                        If Copy Then


                            ' In this pass, copy mode applies only the member test: activity is
                            ' not checked and no message is shown, so a row that is not
                            ' individual-only is copied whatever its active state.
                            If (mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) Or (Not mCurrentIncomeContact.StateWicId.Equals(mSelectedStateWICID) And Not mAdjEligContact.IsIndividualOnly(adjEligRow.ADJUNCTIVEID))) Then
                                copyadjElig = True
                            End If
                        Else
                            If Not mAdjEligContact.IsActive(adjunctiveEligibilites.Table.Copy(), adjEligRow.ADJUNCTIVEID) Then
                                mContainsInactiveAdjunctiveItems = True
                                mInactiveAdjunctiveIds.Add(adjEligRow.ADJUNCTIVEID.ToString())
                            End If
                            copyadjElig = True


                        End If


                    End If
                    If copyadjElig Then
                        chkAdjCheckBox = GetCheckBoxForAdjunctiveID(adjEligRow.ADJUNCTIVEID)
                        cboProof = GetComboBoxForAdjunctiveID(adjEligRow.ADJUNCTIVEID)
                        If Not chkAdjCheckBox Is Nothing AndAlso Not cboProof Is Nothing Then
                            chkAdjCheckBox.Checked = True
                            cboProof.Enabled = False
                            cboProof.Visible = True
                            chkAdjCheckBox.Visible = True
                            curproofCode = ""
                            For Each iicar As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                                If iicar.ADJUNCTIVEID = adjEligRow.ADJUNCTIVEID Then
                                    curproofCode = iicar.PROOFCODE
                                    Exit For
                                End If
                            Next
                            cboProof.SelectedValue = Trim(curproofCode)


                        End If


                    End If
                    ' Reset per row so a copied row does not cause the next row's pair to be
                    ' checked.
                    copyadjElig = False
                Next


            End If


        Catch ex As Exception
            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Pairs each check box with the control directly after it in the panel's Controls collection,
    ''' found by the check box's index plus one. A check box that is last in the collection, or is
    ''' followed by something other than a ComboBox, makes the lookup or cast throw, and the error
    ''' is passed to the caller.
    ''' </summary>
    Private Sub ClearAdjunctiveEligibilityOptions()
        Try
            Dim ctrl As Control
            Dim chkCtrl As CheckBox
            Dim cboCtrl As ComboBox

            For Each ctrl In pnlAdjunctiveEligibility.Controls
                ' Only visible controls whose runtime type exactly matches chkAdjElig1's are
                ' reset, so hidden pairs keep their checked state and selection. Each check box is
                ' re-enabled and unchecked, while its combo is disabled and its selection cleared
                ' with index -1.
                If ctrl.Visible AndAlso ctrl.GetType Is chkAdjElig1.GetType Then
                    chkCtrl = CType(ctrl, CheckBox)
                    cboCtrl = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(ctrl) + 1), ComboBox)
                    chkCtrl.Enabled = True
                    chkCtrl.Checked = False
                    cboCtrl.Enabled = False
                    cboCtrl.SelectedIndex = -1
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Shows or hides every check box/proof pair in the panel, whatever its current visibility,
    ''' using the same index-plus-one pairing as the clearing method. Because clearing skips hidden
    ''' pairs, pairs hidden here are left untouched by a later clear.
    ''' </summary>
    Private Sub MakeVisibleAdjucntiveControls(ByVal Visible As Boolean)
        Try
            Dim ctrl As Control
            Dim chkCtrl As CheckBox
            Dim cboCtrl As ComboBox

            For Each ctrl In pnlAdjunctiveEligibility.Controls


                If ctrl.GetType Is chkAdjElig1.GetType Then
                    chkCtrl = CType(ctrl, CheckBox)
                    cboCtrl = CType(pnlAdjunctiveEligibility.Controls(pnlAdjunctiveEligibility.Controls.IndexOf(ctrl) + 1), ComboBox)

                    chkCtrl.Visible = Visible
                    cboCtrl.Visible = Visible
                End If

            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds the adjunctive contacts that go with the current income contact when data is copied.
    ''' It fetches the household's adjunctive items for mSelectedScreenDate and sorts each active
    ''' item into MemberAdjEligibilityContact (rows credited to the current member) or
    ''' OtherHouseholdAdjContact (individual-only rows kept under their own member). Inactive items
    ''' are dropped. It then copies pending proof, household size and income items from the form,
    ''' and points mCopiedAdjunctiveItems at the member contact.
    ''' </summary>
    Private Sub GenerateCurrentContactCopiedDataObjects()

        Try
            Dim adjEligContacts As AdjunctiveEligibilityContact
            adjEligContacts = New AdjunctiveEligibilityContact
            Dim householdMembers As Members
            Dim pregnantOrInfantMember As Boolean
            Dim inEl As IEnumerator

            Dim originalProofCode As String = ""
            Dim hashAdjItems As New Hashtable
            pregnantOrInfantMember = False
            ' The service result sets a flag once for the household and screen date; later, that
            ' flag lets other members' active individual-only rows with ID 3 be credited to this
            ' member.
            If Instance.ParticipantServicesAgent().DoesPregnantOrInfantHasMedicaid(Me.Member.HouseholdId, Me.mSelectedScreenDate) Then
                pregnantOrInfantMember = True
            End If
            Dim householdMember As Member

            'Load the member object from the web service
            householdMembers = ServiceAgents.Instance.ParticipantServicesAgent().GetHouseholdMembers(Me.Member.HouseholdId)

            ' Both contacts are replaced with empty objects, so rows from any earlier copy are
            ' discarded before this pass adds new ones.
            mCurrentIncomeContact.MemberAdjEligibilityContact = New AdjunctiveEligibilityContact
            mCurrentIncomeContact.OtherHouseholdAdjContact = New AdjunctiveEligibilityContact
            adjEligContacts.DataSet = ServiceAgents.Instance.ParticipantServicesAgent().GetAdjEligContactForHousehold(Me.Member.HouseholdId, mSelectedScreenDate)
            ' Example with current member A and active items: B's row with INDIVIDUALONLY "N" goes
            ' to the member contact under A's ID, keeping B's screen date. A's own row goes there
            ' too, whatever its flag. B's "Y" row goes to the other-household contact under B's
            ' ID, dated with the current contact's screen date. A row from another member whose
            ' flag is neither "Y" nor "N" is added nowhere.
            For Each adjEligRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In adjEligContacts.DataSet.Tables(0).Rows

                If Not (adjEligRow.STATEWICID = mCurrentIncomeContact.StateWicId) And adjEligRow.INDIVIDUALONLY = "N" And mAdjunctiveEligibilty.IsAdjunctiveActive(adjEligRow.ADJUNCTIVEID) Then
                    mCurrentIncomeContact.MemberAdjEligibilityContact.AddAdjunctiveEligibilityContactRow(Me.CurrentIncomeContact.StateWicId, adjEligRow.SCREENDATE, adjEligRow.ADJUNCTIVEID, adjEligRow.PROOFCODE, adjEligRow.INDIVIDUALONLY, Thread.CurrentPrincipal.Identity.Name)
                    mCurrentIncomeContact.MemberAdjEligibilityContact.OriginalScreenDate = mOriginalScreenDate
                ElseIf (adjEligRow.STATEWICID = mCurrentIncomeContact.StateWicId) And mAdjunctiveEligibilty.IsAdjunctiveActive(adjEligRow.ADJUNCTIVEID) Then
                    mCurrentIncomeContact.MemberAdjEligibilityContact.AddAdjunctiveEligibilityContactRow(Me.CurrentIncomeContact.StateWicId, adjEligRow.SCREENDATE, adjEligRow.ADJUNCTIVEID, adjEligRow.PROOFCODE, adjEligRow.INDIVIDUALONLY, Thread.CurrentPrincipal.Identity.Name)
                    mCurrentIncomeContact.MemberAdjEligibilityContact.OriginalScreenDate = mOriginalScreenDate
                Else
                    If adjEligRow.INDIVIDUALONLY = "Y" And Not (adjEligRow.STATEWICID = mCurrentIncomeContact.StateWicId) And mAdjunctiveEligibilty.IsAdjunctiveActive(adjEligRow.ADJUNCTIVEID) Then
                        mCurrentIncomeContact.OtherHouseholdAdjContact.AddAdjunctiveEligibilityContactRow(adjEligRow.STATEWICID, mCurrentIncomeContact.ScreenDate.ToShortDateString(), adjEligRow.ADJUNCTIVEID, adjEligRow.PROOFCODE, adjEligRow.INDIVIDUALONLY, Thread.CurrentPrincipal.Identity.Name)
                        mCurrentIncomeContact.MemberAdjEligibilityContact.OriginalScreenDate = mOriginalScreenDate
                    End If
                    ' An extra case for ID 3 when the flag above is set: another member's active
                    ' individual-only ID 3 row is also credited to Me.Member's ID, and its proof
                    ' code is remembered. With several such rows, the last one's code is kept.
                    If adjEligRow.INDIVIDUALONLY = "Y" And pregnantOrInfantMember And Not (adjEligRow.STATEWICID = mCurrentIncomeContact.StateWicId) And mAdjunctiveEligibilty.IsAdjunctiveActive(adjEligRow.ADJUNCTIVEID) = True And adjEligRow.ADJUNCTIVEID = 3 Then
                        mCurrentIncomeContact.MemberAdjEligibilityContact.AddAdjunctiveEligibilityContactRow(Me.Member.StateWicId, mCurrentIncomeContact.ScreenDate.ToShortDateString(), adjEligRow.ADJUNCTIVEID, adjEligRow.PROOFCODE, adjEligRow.INDIVIDUALONLY, Thread.CurrentPrincipal.Identity.Name)
                        originalProofCode = adjEligRow.PROOFCODE


                    End If


                End If
            Next
            ' Each household member other than Me.Member gets an individual-only ID 3 row in the
            ' other-household contact. It uses the remembered proof code, or the empty string if
            ' no ID 3 row was seen in the loop.
            If pregnantOrInfantMember = True Then

                inEl = householdMembers.GetEnumerator()
                While (inEl.MoveNext())
                    householdMember = CType(inEl.Current, Member)
                    If Not (householdMember.StateWicId = Me.Member.StateWicId) Then
                        mCurrentIncomeContact.OtherHouseholdAdjContact.AddAdjunctiveEligibilityContactRow(householdMember.StateWicId, mCurrentIncomeContact.ScreenDate.ToShortDateString(), 3, originalProofCode, "Y", Thread.CurrentPrincipal.Identity.Name)


                    End If
                End While
            End If
            ' PresumptiveEligibilityDate gets the current date (VB Today) only while pending proof
            ' is checked; otherwise it is cleared to Nothing.
            Me.CurrentIncomeContact.IsPendingProof = chkPendingProofOfIncome.Checked
            If chkPendingProofOfIncome.Checked = True Then
                Me.CurrentIncomeContact.PresumptiveEligibilityDate = Today
            Else
                Me.CurrentIncomeContact.PresumptiveEligibilityDate = Nothing
            End If
            ' A non-numeric size leaves HouseholdSize at its earlier value. A numeric one goes
            ' through CInt, which rounds half to even, so "3.6" becomes 4 and "2.5" becomes 2.
            If IsNumeric((txtHouseHoldSize).Text.Trim) Then
                Me.CurrentIncomeContact.HouseholdSize = CInt((txtHouseHoldSize).Text.Trim)
            End If
            ' mHousehold is kept in step with the income contact's size, even when the text was
            ' not numeric and the old size was kept.
            mHousehold.HouseholdSize = Me.CurrentIncomeContact.HouseholdSize
            ' The grid's data source is cast to IncomeItems, and a different type makes CType
            ' throw. mCopiedAdjunctiveItems then refers to the same member contact object, so
            ' later changes through either field are seen by both.
            mIncomeItems = CType(dgCurrentIncome.DataSource, IncomeItems)
            mCopiedAdjunctiveItems = mCurrentIncomeContact.MemberAdjEligibilityContact


        Catch ExceptionError As Exception

            Throw ExceptionError

        End Try


    End Sub

    ''' <summary>
    ''' Returns the household's adjunctive contacts from the service, wrapped in an
    ''' AdjunctiveEligibilityContact. An unset ScreenDate (Date's default value) is sent as Nothing.
    ''' Otherwise the date goes through ToShortDateString and CDate, which drops the time, so 3:45
    ''' PM on a day is sent as midnight of that day.
    ''' </summary>
    Private Function LoadPreviousAdjEligContactsForHousehold(ByVal householdId As String, ByVal ScreenDate As Date) As AdjunctiveEligibilityContact
        Try
            Dim adjEligContacts As dsAdjEligibilityContact = New dsAdjEligibilityContact()
            If ScreenDate = Nothing Then
                adjEligContacts = Instance.ParticipantServicesAgent().GetAdjEligContactByHouseholdId(householdId, Nothing)
            Else
                adjEligContacts = Instance.ParticipantServicesAgent().GetAdjEligContactByHouseholdId(householdId, CDate(ScreenDate.ToShortDateString))
            End If
            Dim adjunctiveEligibilityContact As AdjunctiveEligibilityContact = New AdjunctiveEligibilityContact(adjEligContacts)
            Return adjunctiveEligibilityContact
        Catch ExceptionError As Exception
            Throw ExceptionError
        End Try
    End Function


#End Region

#Region "Associated events for the form"
    ''' <summary>
    ''' Object requires for the Income calculator.
    ''' </summary>
    ''' <param name="sender">The sender.</param>
    ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>

    Private Sub frmIncomeCalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Logger.Write("Load IC")
        ' The wait cursor is put back in Finally, so it is reset even when setup fails.
        Cursor = Cursors.WaitCursor
        Try
            'Removing all the attached event from the controls prior disabling the controls.  The event will not be triggered
            RemoveEventForComboBoxes()
            Text = InitialWindowTitle
            ' Help points at a file under the application's base directory, and F1 on the form
            ' opens topic ID 7425.
            HelpProvider1.HelpNamespace = String.Concat(AppDomain.CurrentDomain.BaseDirectory, HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WindowWIC, HelpIntegration.MainExecutableModeEnum.Activator))
            HelpProvider1.SetHelpKeyword(Me, "7425")
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetShowHelp(Me, True)

            LoadAdjunctiveEligibilties()


            PopulateAdjunctiveEligiblityList(True)

            Logger.Write("...IC 2")

            ' Controls are disabled when either Member or Household is set; when both are Nothing
            ' this step is skipped.
            If Not (Member Is Nothing) Or Not (Household Is Nothing) Then
                EnableDisableControls(False, Nothing, True)

            End If

            EnableDisableProofOfIncome()
            Logger.Write("...IC 1")


            SetDefaultValues()
            Logger.Write("...IC 3")
            ' mCurrentAdjEligContact refers to the same object as mAdjEligContact, not a copy, so
            ' edits through either field are shared.
            mCurrentAdjEligContact = mAdjEligContact
            'Assigning event for the Combo Boxes
            AddEventForComboBoxes()

        Catch ExceptionError As Exception
            ' Errors are reported through HandleException with the window title instead of being
            ' passed on. In that case AddEventForComboBoxes is skipped and the combo events stay
            ' detached.
            HandleException(ExceptionError, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try
        Logger.Write("Load done IC")
    End Sub


#End Region

End Class
