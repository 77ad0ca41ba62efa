' Shows a vendor reinstatement read-only or records a new one, depending on IsViewOnly. In view
' mode the load fetches the record by occurrence ID and deserializes it into mReinstate. In edit
' mode, OK (or Enter) runs Verify, fills mReinstate, serializes it to XML and sends it to
' SaveReinstate. The reply is deserialized into a follow-up activity that replaces mOccurence. A
' failed Verify throws a FormVerificationException that HandleException receives, so DialogResult
' stays unset.
Imports WIC.Vendor
Imports WIC.Common
Imports DRALENIA.BPDS

Public Class frmReinstate
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region "Constants"
    Private Const Title As String = "Reinstate Vendor and Vendor Stamp"
    'Keystrokes
    Private Const EnterKey = "13"
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' Filled from the service during a view-mode load, or from the form's controls when OK is
    ''' clicked.
    ''' </summary>
    Private mReinstate As Reinstate = New WIC.Vendor.Reinstate
    Private mTranslator As DataAccess.Translator = New DataAccess.Translator
    ''' <summary>
    ''' Reused by every Verify call, which clears it first so earlier failures are not reported
    ''' again.
    ''' </summary>
    Private mBrokenRules As Rules = New Rules
#End Region

#Region "Form Events"

    Private Sub frmReinstate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lResourceMgr As New WIC.Common.ResourceManager

        'Set help provider properties
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.POS, HelpIntegration.MainExecutableModeEnum.Windows)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "47001")

        Me.Icon = lResourceMgr.GetIcon(4101)

        Try
            Me.Text = Title

            'Load Reinstate record
            If Me.IsViewOnly Then
                Dim lReinstateData As String
                ' mOccurence must already be set before the form loads, because its OccurenceID
                ' selects the record.
                lReinstateData = ServiceAgents.ServiceInstance.VendorServices.GetReinstate(mOccurence.OccurenceID)
                mTranslator.fromXML(lReinstateData, mReinstate)
                Me.uccReinstateDate.Value = mReinstate.ReinstateDate
                Me.uccReinstateDate.Enabled = False
                Me.chkVendorStamp.Enabled = False
                Me.btnOK.Visible = False
                Me.btnCancel.Visible = False
                Me.btnClose.Visible = True
            Else
                'Set check box to true
                Me.chkVendorStamp.Checked = True
                Me.chkVendorStamp.Enabled = True
                Me.btnOK.Visible = True
                Me.btnCancel.Visible = True
                Me.btnClose.Visible = False
            End If

            ' In view mode, this makes Escape trigger btnClose, which returns Cancel.
            If Me.btnClose.Enabled And Me.IsViewOnly Then
                Me.CancelButton = Me.btnClose
            End If

        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lReinstateData As String = String.Empty

        Try
            Verify()
            mReinstate.ReinstateDate = CType(uccReinstateDate.Value, Date)
            mReinstate.VendorId = mOccurence.VendorId
            mReinstate.UpdateRecordCode = "N"

            mTranslator.toXML(mReinstate, lReinstateData)


            ' The same variable carries the reinstate XML out and is then overwritten with the
            ' service's reply.
            lReinstateData = ServiceAgents.ServiceInstance.VendorServices.SaveReinstate(mOccurence.StartDate, mParentId, mParentIsAnEvent, lReinstateData, chkVendorStamp.Checked)
            'Set occurence ID 
            Dim lFollowupAct As New FollowupActivity
            mTranslator.fromXML(lReinstateData, lFollowupAct)
            ' From here on, mOccurence holds the activity returned by the save, not the one the
            ' form started with.
            mOccurence = lFollowupAct

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmReinstate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is ignored in view mode, where OK is hidden.
        If Asc(e.KeyChar) = EnterKey AndAlso Not Me.IsViewOnly Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Methods"

    Private Sub Verify()
        Me.Cursor = Cursors.WaitCursor

        Dim lResourceMgt As New WIC.Common.ResourceManager

        Try
            'Clear any previous broken rules
            mBrokenRules.Clear()

            ClearHalo()

            'Check/set rules
            If uccReinstateDate.Value Is System.DBNull.Value Then
                ' The message's {Control Label} placeholder takes the label text, and the last
                ' argument names the control at fault.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, lResourceMgt.GetString(10024).Replace("{Control Label}", lblReinstate.Text), "", "uccReinstateDate")
            End If

            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The cursor is reset in Finally so the wait cursor is cleared even when verification
            ' throws.
            Me.Cursor = Cursors.Default
            lResourceMgt = Nothing
        End Try
    End Sub

#End Region

End Class
