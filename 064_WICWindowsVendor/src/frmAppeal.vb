' Records a new appeal for an occurrence, or shows a stored one read-only. Load fills the appeal
' type list, and in read mode it fetches the appeal through the vendor service, hides OK and locks
' the fields; it then sets each control's Tag to its name. OK runs Verify, which throws when any
' rule fails; otherwise it sends the appeal as XML to the save service and replaces mOccurence
' with the returned follow-up activity.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.Windows.Common.frmUtilityBase
Imports WIC.LocalCache.Dictionary
Public Class frmAppeal
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region "Private Procecdures"

    ''' <summary>
    ''' Binds the appeal types sorted by description, with ExternalID as the value that btnOk later
    ''' saves. SelectedIndex -1 starts with nothing chosen, so Verify rejects the form until the
    ''' user picks a type. An empty list leaves the combo unbound.
    ''' </summary>
    Private Sub LoadAppealTypes()
        Dim items As WIC.LocalCache.DictionaryListItems
        Try
            items = GetList(DictionaryCategoryEnum.AppealTypes, False, False)
            If items.Count > 0 Then
                items.Sort("Description")
                With cboAppealType
                    ' A fresh BindingContext gives this combo its own position in the list,
                    ' separate from any other control bound to the same data.
                    .BindingContext = New System.Windows.Forms.BindingContext
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = items
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            Throw ex
        Finally
            items = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check rather than stopping at the first, and throws once in Finally
    ''' only if something was collected. An unexpected error is also turned into a rule. Each rule
    ''' carries the control's Tag, which is the control name set in Load.
    ''' </summary>
    Private Sub Verify()
        Dim col As New Rules
        Try
            ClearHalo()

            ' The missing or non-date check runs first, so the future check below only compares a
            ' real date: tomorrow fails as FutureDate, while today passes.
            If IsDBNull(uccDateAppealFiled.Value) OrElse Not IsDate(uccDateAppealFiled.Value) Then
                col.Add(Rule.LevelTypeEnum.Edit, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblDateAppealFiled.Text), , CType(uccDateAppealFiled.Tag, String))
            ElseIf uccDateAppealFiled.Value > Today.Date Then
                col.Add(Rule.LevelTypeEnum.Edit, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.FutureDate).Replace("{Control Label}", lblDateAppealFiled.Text), , CType(uccDateAppealFiled.Tag, String))
            End If

            If cboAppealType.SelectedValue Is Nothing Then
                col.Add(Rule.LevelTypeEnum.Edit, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldInvalid).Replace("{Control Label}", lblAppealType.Text), , CType(cboAppealType.Tag, String))
            End If

        Catch ex As Exception
            col.Add(Rule.LevelTypeEnum.Edit, ex.Message)
        Finally
            If col.Count > 0 Then Throw New FormVerificationException(col)
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmAppeal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        ' The help file is resolved from the application base directory, one folder up under help.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20800")

        Try
            LoadAppealTypes()
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Read Then
                btnOK.Visible = False
                btnCancel.Text = "Close"

                Dim translator As New Translator
                Dim appeal As New Appeal

                ' In read mode the stored appeal is fetched by the occurrence's ID and
                ' deserialized into the Appeal object.
                translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetAppeal(mOccurence.OccurenceID), appeal)
                cboAppealType.SelectedValue = appeal.AppealTypeCode.ToString
                uccDateAppealFiled.Value = appeal.FileDate
                ' Stored line feeds become CrLf so the text box shows the line breaks.
                txtComments.Text = appeal.Comments.Replace(ControlChars.Lf, ControlChars.CrLf)

                uccDateAppealFiled.ReadOnly = True
                cboAppealType.Enabled = False
                txtComments.ReadOnly = True

                translator = Nothing
            End If

            ' Tags are set only two levels deep, so controls nested further keep their existing
            ' Tag.
            Dim ctrl, itm As System.Windows.Forms.Control
            For Each ctrl In Me.Controls
                ctrl.Tag = ctrl.Name
                For Each itm In ctrl.Controls
                    itm.Tag = itm.Name
                Next
            Next

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            ' A verification failure throws here before anything is saved, and HandleException
            ' reports it while the dialog stays open.
            Verify()
            ' map values to value object
            Dim val As New Appeal
            With val
                .AppealTypeCode = CType(cboAppealType.SelectedValue, String)
                .FileDate = CType(uccDateAppealFiled.Value, Date)
                .VendorId = mOccurence.VendorId
                .Comments = txtComments.Text.Trim
            End With

            Dim xml As String = String.Empty
            Dim translator As New Translator
            translator.toXML(val, xml)
            Dim followup As New FollowupActivity
            ' The save service returns XML for the follow-up activity, which replaces mOccurence
            ' so the caller can read the saved result.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SaveAppeal(mOccurence.StartDate, mParentId, mParentIsAnEvent, xml), CType(followup, Object))
            mOccurence = followup
            translator = Nothing

            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


#End Region
End Class
