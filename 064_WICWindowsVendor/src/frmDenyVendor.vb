' Records a vendor denial and shows the denial letter. On load the form fills the reason list from
' the local dictionary cache. For a new entry it then defaults both dates to today; in view-only
' mode it fetches the saved denial for the current occurrence as XML and shows its dates and
' reason descriptions in a read-only list. OK runs Verify, copies the controls into mDenial,
' serializes it and sends it to SaveDenial, and the returned follow-up becomes mOccurence before
' the letter dialog opens. Verify must pass before SetDenialValue runs, since a failed check
' throws and skips the save.
Partial Public Class frmDenyVendor
    Inherits frmDialogBase

#Region " Class Member Declarations "
    ''' <summary>
    ''' Holds the denial being shown or built: filled from service XML in view mode, and from the
    ''' controls in SetDenialValue before saving.
    ''' </summary>
    Private mDenial As New Wic.Vendor.Denial
    Protected mResourceManager As New WIC.Common.ResourceManager

    Const FormTitle As String = "Vendor Denial"
    Const DeniedCode As String = "6"
    Const LetterWindowTitle As String = "Send Vendor Denial Letter"
    Const EnterKey As String = "13"
#End Region

#Region " Constructors and Destructors "

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo

    End Sub

#End Region

#Region " Private Methods "

    Private Sub LoadDenialReason()

        Dim vdictList As WIC.LocalCache.DictionaryListItems

        Try

            ' Sorting ascending by SortValue makes the list order follow that field rather than
            ' the order the cache returns.
            vdictList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DenialReason, False, False)
            vdictList.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With lstDenialReasons
                .DataSource = vdictList
                ' ExternalID is the reason code saved by SetDenialValue; Description is the
                ' readable text that ShowLetter sends to the letter.
                .ValueMember = "ExternalID"

                .DisplayMember = "Description"

            End With
            ' Binding can leave an item selected, so the selection is cleared; Verify's
            ' SelectedIndex = -1 check then catches a save with no reason picked.
            lstDenialReasons.SelectedIndex = -1

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            vdictList = Nothing

        End Try

    End Sub
    ''' <summary>
    ''' Copies the vendor ID, both dates and each selected reason's ExternalID into mDenial. It does
    ''' nothing when mVendorInfo is Nothing.
    ''' </summary>
    Private Sub SetDenialValue()

        Dim deniedReason As WIC.Vendor.DenialReason
        Dim liItem As Object
        Try

            If mVendorInfo Is Nothing = False Then

                If mVendorInfo.Vendor Is Nothing = False Then
                    mDenial.VendorId = mVendorInfo.Vendor.VendorId
                End If
                ' Verify has already rejected empty dates, so these casts never see DBNull here.
                mDenial.FirstLetterSentDate = CType(uccDateFirstDenialLetterSent.Value, System.DateTime)
                mDenial.FinalDate = CType(uccDateDenialEffective.Value, System.DateTime)

                ' Add Denial Reasons 
                Dim value As String
                ' Clearing first keeps reasons from an earlier attempt, such as a save that failed
                ' after this ran, from being added twice.
                mDenial.Reasons.Clear()
                For Each liItem In Me.lstDenialReasons.SelectedItems
                    deniedReason = New WIC.Vendor.DenialReason
                    ' liItem is typed Object, so externalid is resolved by late binding on the
                    ' bound dictionary item.
                    value = CType(liItem.externalid, String)
                    deniedReason.Reason = value
                    mDenial.Reasons.Add(deniedReason)
                    deniedReason = Nothing
                Next

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Opens the letter dialog for the current occurrence, passing the selected reasons'
    ''' descriptions rather than their codes so the letter reads as text.
    ''' </summary>
    Private Sub ShowLetter(Optional ByVal fromPrint As Boolean = False)

        Dim denialReasons As New WIC.Vendor.DenialReasons
        Dim frmLetter As frmSendLetters
        Dim deniedReason As WIC.Vendor.DenialReason
        Dim liItem As Object

        Try
            frmLetter = New frmSendLetters(mOccurence, mVendorInfo, WIC.Vendor.VendorLetterTypeEnum.VendorDenial, LetterWindowTitle, Nothing)

            ' In view-only mode these selections come from Load, which sets SelectedValue for each
            ' saved reason.
            For Each liItem In Me.lstDenialReasons.SelectedItems
                deniedReason = New WIC.Vendor.DenialReason
                deniedReason.Reason = CType(liItem.Description, String)
                denialReasons.Add(deniedReason)
                deniedReason = Nothing
            Next

            ' From Print the letter opens in View mode; after a save it keeps the letter form's
            ' default mode.
            If fromPrint = True Then
                frmLetter.Mode = WIC.Windows.Common.FormModeTypeEnum.View
            End If
            frmLetter.DenialReasons = denialReasons
            frmLetter.ShowDialog()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Swaps buttons and controls between the view-only and add layouts. In any other mode nothing
    ''' changes.
    ''' </summary>
    Private Sub SetControls()
        'If form is in view only mode show denied values in form
        If IsViewOnly = True Then
            btnPrint.Visible = True
            btnClose.Visible = True
            btnOK.Visible = False
            btnCancel.Visible = False

            ' disable date control
            uccDateDenialEffective.Enabled = False
            uccDateFirstDenialLetterSent.Enabled = False
            lstDenialReasons.Visible = False
            lstDeniedReasonsReadOnly.BackColor = Me.BackColor
            lstDeniedReasonsReadOnly.ForeColor = Color.Gray
        ElseIf IsAdd = True Then
            'show save and default denial values
            btnOK.Visible = True
            btnCancel.Visible = True
            btnPrint.Visible = False
            btnClose.Visible = False
            ' Defaulting both dates to today lets them pass Verify's not-in-future checks without
            ' edits.
            uccDateDenialEffective.Value = Date.Today
            uccDateFirstDenialLetterSent.Value = Date.Today

            lstDeniedReasonsReadOnly.Visible = False


        End If
    End Sub
    ''' <summary>
    ''' Collects every failed check into one Rules set and throws a single FormVerificationException
    ''' from Finally, so all problems are reported at once.
    ''' </summary>
    Private Sub Verify()

        Dim rm As New WIC.Common.ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules()

        Try


            ' DateDenialEffective
            If Me.uccDateDenialEffective.Value Is DBNull.Value Then
                ' The message text has a {Control Label} placeholder, which is replaced with the
                ' label's text to name the field.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, rm.GetString(10032).Replace("{Control Label}", lblDateDenialEffective.Text), "", "DateDenialEffective")
            End If

            ' DateFirstDenialLetterSent
            If Me.uccDateFirstDenialLetterSent.Value Is DBNull.Value Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, rm.GetString(10032).Replace("{Control Label}", lblDateFirstDenialLetterSent.Text), "", "DateFirstDenialLetterSent")
            End If
            'Reason Denied Required
            If Me.lstDenialReasons.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, rm.GetString(10122).Replace("{Control Label}", lblDenialReasons.Text), "", "DenialReasons")
            End If

            ' DateDenialEffective cannot be in future
            If Me.uccDateDenialEffective.Value Is DBNull.Value = False Then
                ' For example, with today being the 10th, a plain date of the 11th adds an error,
                ' while the 10th passes.
                If Me.uccDateDenialEffective.Value > System.DateTime.Today Then
                    ' Turns the generic message's "Date " into "The <label> " so the error names
                    ' this field.
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, rm.GetString(10005).Replace("Date ", "The " & lblDateDenialEffective.Text & " "), "", "DateDenialEffective")
                End If
            End If

            ' DateFirstDenialLetterSent cannot be in future
            If Me.uccDateFirstDenialLetterSent.Value Is DBNull.Value = False Then
                If Me.uccDateFirstDenialLetterSent.Value > System.DateTime.Today Then
                    rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, rm.GetString(10005).Replace("Date ", "The " & lblDateFirstDenialLetterSent.Text & " "), "", "DateFirstDenialLetterSent")
                End If
            End If

        Catch ex As Exception
            ' An unexpected error during the checks becomes one more rule, so it reaches the user
            ' through the same exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ErrorSeverity, ex.Message, "", "")

        Finally

            rm = Nothing

            ' Because this throws inside Finally, the line that clears rules only runs when every
            ' check passed.
            If rules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If

            rules = Nothing

        End Try

    End Sub
#End Region

#Region " Event Procedures "

    Private Sub frmDenyVendor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'show help
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' help keyword 
        Me.HelpProvider1.SetHelpKeyword(Me, "13600")

        ' Load Page Icon
        Me.Icon = mResourceManager.GetIcon(4113)

        Dim denailXML As String
        Dim reason As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim denialReason As WIC.Vendor.DenialReason

        Try
            Me.Text = FormTitle

            LoadDenialReason()
            SetControls()
            'If close button is enabled set the close button as cancel button
            If btnClose.Enabled = True And btnClose.Visible = True Then
                Me.CancelButton = btnClose
            End If
            If Me.IsViewOnly = True Then

                ' Loads the saved denial for this occurrence and fills mDenial from its XML.
                denailXML = WIC.ServiceAgents.ServiceInstance.VendorServices.GetDenial(mOccurence.OccurenceID)
                translator.fromXML(denailXML, mDenial)

                ' A date is copied only when it parses; otherwise the control keeps its current
                ' value.
                If IsDate(mDenial.FinalDate) = True Then
                    uccDateDenialEffective.Value = mDenial.FinalDate
                End If
                If IsDate(mDenial.FirstLetterSentDate) = True Then
                    uccDateFirstDenialLetterSent.Value = mDenial.FirstLetterSentDate
                End If

                lstDeniedReasonsReadOnly.Items.Clear()

                ' Each saved code is looked up in the dictionary for its description. Selecting it
                ' in the hidden list as well lets Print build the letter from the same reasons.
                For Each denialReason In mDenial.Reasons
                    Me.lstDenialReasons.SelectedValue = denialReason.Reason
                    reason = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DenialReason, denialReason.Reason, False)
                    Me.lstDeniedReasonsReadOnly.Items.Add(reason)
                Next

                Me.lstDeniedReasonsReadOnly.Visible = True
                ' Raising the read-only list puts it in front, in place of the editable list.
                lstDeniedReasonsReadOnly.BringToFront()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default
        End Try


    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim followup As New WIC.Vendor.FollowupActivity
        Dim investigateXML As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator


        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws on any failed check, which jumps to HandleException and leaves the
            ' dialog open with nothing saved.
            Verify()

            SetDenialValue()
            ' investigateXML receives the serialized denial and is then reused to hold the
            ' service's reply.
            translator.toXML(mDenial, investigateXML)
            Dim isPending As Boolean

            If Not mVendorInfo Is Nothing Then
                ' Deny a vendor using an occurrence ID; the denial is pending when the vendor status is "N"
                isPending = (mVendorInfo.Vendor IsNot Nothing AndAlso mVendorInfo.Vendor.CurrentStatus = "N")
                ' The service returns a follow-up activity as XML; it replaces mOccurence so that
                ' the letter and the caller see the saved record.
                investigateXML = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveDenial(mOccurence.StartDate, ParentId, ParentIsAnEvent, investigateXML, isPending)
                translator.fromXML(investigateXML, followup)
                mOccurence = followup
                ShowLetter()
                ' The dialog result is set only after the letter dialog closes, and only when
                ' mVendorInfo exists; otherwise the form stays open.
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim fromPrint As Boolean = True
        ShowLetter(fromPrint)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Both Cancel and Close return Cancel without saving anything.
        DialogResult = System.Windows.Forms.DialogResult.Cancel


    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel


    End Sub

#End Region

End Class
