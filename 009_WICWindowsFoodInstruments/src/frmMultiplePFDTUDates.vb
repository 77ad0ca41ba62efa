' A dialog that asks the user to pick one of two PFDTU dates for a participant's benefit: the
' caller's PFDTU or the new certification's effective date. The caller sets ParticipantDisplay,
' PFDTU and CertEffectiveDate before showing it. Load builds the message and a two-item list from
' those values. OK validates, parses the chosen item into NewPFDTU and closes with
' DialogResult.OK. Any other close asks the user to confirm stopping issuance.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows

Public Class frmMultiplePFDTUDates : Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private FormCaption As String = "Multiple PFDTU Dates Available"
    Private mParticipantDisplay As String
    Private mCertEffectiveDate As DateTime
    Private mPFDTU As DateTime
    Private mNewPFDTU As DateTime
    ''' <summary>
    ''' Cleared and refilled by each Verify call; btnOK_Click reads its count afterwards.
    ''' </summary>
    Private mBrokenRules As New Rules

    Public Property ParticipantDisplay() As String
        Get
            Return mParticipantDisplay
        End Get
        Set(ByVal Value As String)
            mParticipantDisplay = Value
        End Set
    End Property

    Public Property CertEffectiveDate() As DateTime
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            mCertEffectiveDate = Value
        End Set
    End Property

    Public Property PFDTU() As DateTime
        Get
            Return mPFDTU
        End Get
        Set(ByVal Value As DateTime)
            mPFDTU = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds a chosen date only after OK. Load resets it to Nothing, which is DateTime.MinValue.
    ''' </summary>
    Public Property NewPFDTU() As DateTime
        Get
            Return mNewPFDTU
        End Get
        Set(ByVal Value As DateTime)
            mNewPFDTU = Value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' Verify throws FormVerificationException when a rule is broken, so control jumps to
            ' the Catch and the dialog stays open.
            Verify()
            If mBrokenRules.Count = 0 Then

                ' Load wrote the items with the same "MM/dd/yyyy" format and current culture, so
                ' the text parses back to the same date.
                mNewPFDTU = DateTime.ParseExact(CStr(lstPFDTU.SelectedItems(0)), "MM/dd/yyyy", System.Globalization.CultureInfo.CurrentCulture)
                ' Setting DialogResult closes the modal form, and the Closing handler then skips
                ' its prompt because the result is OK.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            End If

        Catch ex As Exception
            HandleException(ex, FormCaption)
        End Try
    End Sub

    Private Sub frmSpecialPrescriptionItem_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Every close other than a successful OK, such as the title-bar close button, reaches this
        ' confirmation.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then

            If MessageBox.Show("Cancelling without choosing a PFDTU will stop benefits issuance for the entire household." & ControlChars.NewLine & ControlChars.NewLine & "Are you sure you want to cancel benefits issuance?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Else
                ' Answering No cancels the close and leaves the user in the dialog to choose a
                ' date.
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub frmMultiplePFDTUDates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "500400")

        Dim oResMgr As New WIC.Common.ResourceManager

        Cursor = Cursors.WaitCursor

        Try

            Me.Icon = oResMgr.GetIcon(4001D)
            Me.Text = FormCaption

            lblPFDTUMessage.Text = "The benefit for " & mParticipantDisplay & " could either have a PFDTU of:" & ControlChars.NewLine & ControlChars.NewLine & mPFDTU.ToString("MM/dd/yyyy") & " (late issuance for previous certification)" & ControlChars.NewLine & "OR" & ControlChars.NewLine & mCertEffectiveDate.ToString("MM/dd/yyyy") & " (based on the new certification)" & ControlChars.NewLine & ControlChars.NewLine & "What PFDTU should the benefit have?"

            Me.lstPFDTU.Items.Add(mPFDTU.ToString("MM/dd/yyyy"))
            Me.lstPFDTU.Items.Add(mCertEffectiveDate.ToString("MM/dd/yyyy"))
            ' The first item is preselected, so Verify only fails if nothing is selected.
            Me.lstPFDTU.SelectedIndex = 0

            mNewPFDTU = Nothing

        Catch ex As Exception
            HandleException(ex, FormCaption)
        Finally
            oResMgr = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub Verify()

        Dim oResMgr As New WIC.Common.ResourceManager

        mBrokenRules.Clear()
        ClearHalo()

        If Me.lstPFDTU.SelectedItems.Count <= 0 Then

            ' The resource string's "{Control Label}" placeholder is replaced so the message names
            ' the PFDTU list.
            mBrokenRules.Add(Rule.LevelTypeEnum.Normal, oResMgr.GetString(10041D).Replace("{Control Label}", "PFDTU"), "", "PFDTU")

        End If

        oResMgr = Nothing

        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

End Class
