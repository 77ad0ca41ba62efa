' Wizard page that records a vendor's ownership structure from a group of radio buttons, with an
' Other choice whose description comes from the cboOther combo box. OnSetControlValues turns the
' vendor's stored code into a checked radio button, and OnGetControlValues writes the checked
' button back as the enum's number text. For Other it also resolves the combo text to an id,
' saving a new description through the vendor service when no loaded entry matches. Verify rejects
' Other with empty combo text. In Add mode the combo's list loads when Other is checked, and the
' key-press and text handlers limit input to alphanumeric characters and upper case.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess

Public Class ctlOwnershipStructure
    Inherits AppWizUserControlBase
#Region " Member Variables - Add here "
    ''' <summary>
    ''' Kept in step with the checked radio button by the CheckedChanged handlers.
    ''' </summary>
    Private mOwnershipStructure As OwnershipStructureTypeEnum
    ''' <summary>
    ''' Descriptions bound to cboOther by LoadOtherOwnershipStructure, which
    ''' SetOtherOwnershipStructure searches for a match; Nothing until the list has been loaded.
    ''' </summary>
    Private mOtherOwnershipStructures As OtherOwnershipStructures
    ''' <summary>
    ''' Holds the first non-empty code seen by OnSetControlValues. While it is empty it is
    ''' overwritten on each call, so a vendor whose code is empty keeps it empty.
    ''' </summary>
    Public mStorePreviousOwnershipStructure As String = String.Empty
#End Region

#Region " Properties - Change as needed "
    Public Property OwnershipStructure() As OwnershipStructureTypeEnum
        Get
            Return mOwnershipStructure
        End Get
        Set(ByVal Value As OwnershipStructureTypeEnum)
            mOwnershipStructure = Value
        End Set
    End Property

#End Region

#Region " Methods - Add here "
    Protected Overrides Sub OnGetControlValues()
        Try
            ' Without vendor info nothing is written. If no radio button is checked, the existing
            ' code is left as it was.
            If Not mVendorInfo Is Nothing Then
                If radSoleOwnership.Checked = True Then
                    mVendorInfo.Vendor.OwnershipStructureCode = CStr(OwnershipStructureTypeEnum.SoleOwnership)
                ElseIf radPartnership.Checked = True Then
                    mVendorInfo.Vendor.OwnershipStructureCode = CStr(OwnershipStructureTypeEnum.Partnership)
                ElseIf radCorporation.Checked = True Then
                    mVendorInfo.Vendor.OwnershipStructureCode = CStr(OwnershipStructureTypeEnum.Corporation)
                ElseIf radCommissary.Checked = True Then
                    mVendorInfo.Vendor.OwnershipStructureCode = CStr(OwnershipStructureTypeEnum.Commissary)
                ElseIf radOther.Checked = True Then
                    mVendorInfo.Vendor.OwnershipStructureCode = CStr(OwnershipStructureTypeEnum.Other)
                    ' Runs after the code is set so OtherOwnershipStructureId is filled in only
                    ' when Other is the chosen structure.
                    SetOtherOwnershipStructure()
                End If

            End If

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Protected Overrides Sub OnSetControlValues()
        Try
            If Not mVendorInfo Is Nothing Then
                If Not mVendorInfo.Vendor Is Nothing Then
                    If mStorePreviousOwnershipStructure = String.Empty Then
                        mStorePreviousOwnershipStructure = mVendorInfo.Vendor.OwnershipStructureCode
                    End If
                    ' An empty code checks no button and leaves the page as it stands. A code that
                    ' CDbl cannot parse throws and goes to the form's exception handler.
                    If mVendorInfo.Vendor.OwnershipStructureCode <> String.Empty Then
                        If CDbl(mVendorInfo.Vendor.OwnershipStructureCode) = OwnershipStructureTypeEnum.SoleOwnership Then
                            radSoleOwnership.Checked = True
                        ElseIf CDbl(mVendorInfo.Vendor.OwnershipStructureCode) = OwnershipStructureTypeEnum.Partnership Then
                            radPartnership.Checked = True
                        ElseIf CDbl(mVendorInfo.Vendor.OwnershipStructureCode) = OwnershipStructureTypeEnum.Corporation Then
                            radCorporation.Checked = True
                        ElseIf CDbl(mVendorInfo.Vendor.OwnershipStructureCode) = OwnershipStructureTypeEnum.Commissary Then
                            radCommissary.Checked = True
                        ElseIf CDbl(mVendorInfo.Vendor.OwnershipStructureCode) = OwnershipStructureTypeEnum.Other Then
                            ' If Other is already checked, setting Checked again would not raise
                            ' CheckedChanged, so only the combo selection is refreshed.
                            If radOther.Checked Then
                                cboOther.SelectedValue = mVendorInfo.Vendor.OtherOwnershipStructureId
                            Else
                                ' This raises radOther_CheckedChanged, which in Add mode enables
                                ' the combo and loads its list.
                                radOther.Checked = True
                                If Me.WizardMode = FormModeTypeEnum.Add Then
                                    Me.cboOther.SelectedValue = -1
                                Else
                                    ' Outside Add mode the CheckedChanged handler does not load
                                    ' the list, so it is loaded here before the stored id is
                                    ' selected.
                                    LoadOtherOwnershipStructure()
                                    cboOther.SelectedValue = mVendorInfo.Vendor.OtherOwnershipStructureId
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' With no vendor info in Add mode, the combo starts with nothing selected.
                If Me.WizardMode = FormModeTypeEnum.Add Then
                    Me.cboOther.SelectedIndex = -1
                End If
            End If

        Catch ex As Exception

            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)

        End Try
    End Sub

    Public Overrides Sub Verify()

        Dim resourceMgr As New ResourceManager
        Dim rule As New Rules

        Try

            rule.Clear()
            ' The error text is resource 10032 with "{Control Label}" replaced by the Other
            ' button's caption and tied to the "Other" field.
            If radOther.Checked = True And cboOther.Text.Length = 0 Then
                rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, _
                         resourceMgr.GetString(10032D).Replace("{Control Label}", radOther.Text), _
                         String.Empty, "Other")
            End If
        Catch ex As Exception
            ' An unexpected failure becomes an error rule, so the caller sees it as a verification
            ' failure.
            rule.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Err, ex.Message, String.Empty, String.Empty)
        Finally
            resourceMgr = Nothing
            ' The throw happens in Finally, so a rule added by either the check or the Catch block
            ' reaches the caller as FormVerificationException.
            If rule.Count > 0 Then
                Throw New FormVerificationException(rule)
            End If
            rule = Nothing
        End Try

    End Sub

    Private Sub LoadOtherOwnershipStructure()
        Try
            Dim locRefData As New LocalCache.LocalReferenceData

            ' The handlers are detached so clearing and rebinding the combo does not trigger the
            ' upper-casing and key filtering. They are attached again at the end.
            RemoveHandler cboOther.TextChanged, AddressOf cboOther_TextChanged
            RemoveHandler cboOther.KeyPress, AddressOf cboOther_KeyPress

            'clear the combobox so the current entry doesn't carry over to other clients records
            cboOther.DataSource = Nothing
            cboOther.Items.Clear()

            ' A fresh collection is filled from local reference data on each load, replacing any
            ' list from an earlier load.
            mOtherOwnershipStructures = New OtherOwnershipStructures

            locRefData.GetData(LocalCache.LocalReferenceData.TableEnum.OtherOwnershipStructure, _
                        Mapping.OtherOwnershipStructureMapping.GetMappings(), mOtherOwnershipStructures, _
                        Nothing, False)

            locRefData = Nothing

            ' With an empty list the combo stays unbound and empty, though typing is still
            ' possible.
            If mOtherOwnershipStructures.Count > 0 Then
                With cboOther
                    ' A new BindingContext gives the combo its own position on the list instead of
                    ' one shared through the parent's context.
                    .BindingContext = New BindingContext()
                    .DataSource = mOtherOwnershipStructures
                    .ValueMember = "OtherOwnershipStructureId"
                    .DisplayMember = "Description"
                End With

                ' Binding would otherwise select the first entry, so selection is cleared and the
                ' user starts from blank text.
                cboOther.SelectedIndex = -1
            End If

            AddHandler cboOther.TextChanged, AddressOf cboOther_TextChanged
            AddHandler cboOther.KeyPress, AddressOf cboOther_KeyPress

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub SetOtherOwnershipStructure()

        Dim isDuplicate As Boolean
        Dim i As Integer
        Dim newOtherOwnershipStructure As New OtherOwnershipStructure
        Dim ouputXML As String = String.Empty
        Dim tempOtherOwnershipStructures As String
        Dim translator As New Translator

        Try

            tempOtherOwnershipStructures = cboOther.Text

            If Not mOtherOwnershipStructures Is Nothing Then
                ' On a match, Exit For leaves i at the matching index, which the Else branch below
                ' uses. For example, with entries "LLC" (id 7) and "TRUST" (id 9), typing "TRUST"
                ' gives i = 1 and id 9.
                For i = 0 To mOtherOwnershipStructures.Count - 1
                    If mOtherOwnershipStructures(i).Description = tempOtherOwnershipStructures Then
                        isDuplicate = True
                        Exit For
                    End If
                Next
            End If

            ' Text with no matching entry, or any text when no list was loaded, is saved as a new
            ' description.
            If Not isDuplicate Then

                newOtherOwnershipStructure.Description = tempOtherOwnershipStructures

                translator.toXML(newOtherOwnershipStructure, ouputXML)

                ' The service receives the object as XML and returns XML. Reading that back into
                ' the same object supplies the id it was assigned.
                ouputXML = ServiceInstance.VendorServices.SaveOtherOwnershipStructure(ouputXML)

                translator.fromXML(ouputXML, CType(newOtherOwnershipStructure, DRALENIA.BPDS.BusinessObject))

                mVendorInfo.Vendor.OtherOwnershipStructureId = newOtherOwnershipStructure.OtherOwnershipStructureId
            Else
                ' A matching description takes its id from the matching list entry.
                mVendorInfo.Vendor.OtherOwnershipStructureId = mOtherOwnershipStructures(i).OtherOwnershipStructureId
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Choosing any fixed structure clears and disables the Other combo so no stale description
    ''' stays on screen.
    ''' </summary>
    Private Sub radSoleOwnership_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSoleOwnership.CheckedChanged

        If radSoleOwnership.Checked Then
            mOwnershipStructure = OwnershipStructureTypeEnum.SoleOwnership
            cboOther.SelectedIndex = -1
            cboOther.Enabled = False
        End If
    End Sub

    Private Sub radPartnership_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPartnership.CheckedChanged

        If radPartnership.Checked Then
            mOwnershipStructure = OwnershipStructureTypeEnum.Partnership
            cboOther.SelectedIndex = -1
            cboOther.Enabled = False
        End If
    End Sub

    Private Sub radCorporation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCorporation.CheckedChanged
        If radCorporation.Checked Then
            mOwnershipStructure = OwnershipStructureTypeEnum.Corporation
            cboOther.SelectedIndex = -1
            cboOther.Enabled = False
        End If
    End Sub
    Private Sub radCommissary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCommissary.CheckedChanged

        If radCommissary.Checked Then
            mOwnershipStructure = OwnershipStructureTypeEnum.Commissary
            cboOther.SelectedIndex = -1
            cboOther.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs when Other becomes checked and also when it becomes unchecked. In Update mode the combo
    ''' is disabled whatever the state, so an existing Other description cannot be changed there.
    ''' </summary>
    Private Sub radOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOther.CheckedChanged
        mOwnershipStructure = OwnershipStructureTypeEnum.Other
        If radOther.Checked And Me.WizardMode = FormModeTypeEnum.Add Then
            cboOther.Enabled = True
            LoadOtherOwnershipStructure()
        ElseIf Me.WizardMode = FormModeTypeEnum.Update Then
            cboOther.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Keys that IsAlphanumeric rejects are marked handled, so they never reach the text.
    ''' TextChanged is detached while the key is judged.
    ''' </summary>
    Private Sub cboOther_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboOther.KeyPress
        If Me.WizardMode = FormModeTypeEnum.Add Then
            RemoveHandler cboOther.TextChanged, AddressOf cboOther_TextChanged
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
            AddHandler cboOther.TextChanged, AddressOf cboOther_TextChanged
        End If
    End Sub

    Private Sub cboOther_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOther.TextChanged
        If Me.WizardMode = FormModeTypeEnum.Add Then
            RemoveHandler cboOther.KeyPress, AddressOf cboOther_KeyPress
            ' Assigning Text moves the caret, so its position is saved and restored. For example,
            ' typing "llc" becomes "LLC" with the caret still at 3.
            Dim selStart As Integer = cboOther.SelectionStart
            cboOther.Text = cboOther.Text.ToUpper
            cboOther.SelectionStart = selStart
            AddHandler cboOther.KeyPress, AddressOf cboOther_KeyPress
        End If
    End Sub

#End Region
End Class
