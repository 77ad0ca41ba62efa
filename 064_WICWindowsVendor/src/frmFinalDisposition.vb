' A dialog that records or shows an administrative review outcome for an occurrence. On load it
' fills the outcome combo from the FINALDISPOSITION dictionary list. In view-only mode it then
' fetches the saved record by occurrence ID and locks every input; otherwise it defaults the date
' to today. On OK, Verify collects every validation failure into one FormVerificationException.
' Only when nothing is raised is the form copied into a FinalDisposition, serialized to XML and
' saved, and the returned FollowupActivity replaces mOccurence.
Imports Infragistics.Win.UltraWinGrid
Imports WIC.Common.ResourceManager
Imports System.Text
Imports Wic.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS
Imports Wic.Utilities
Imports Wic.ServiceAgents


Public Class frmFinalDisposition
    Inherits WIC.Windows.Vendor.frmDialogBase

    Private Const Title As String = "Final Disposition"
    Private Const CloseCaption As String = "Close"
    Private Const EnterKey As String = "13"
    Const FinalDispositionText As String = "FINALDISPOSITION"
    ''' <summary>
    ''' Upper bound for the points a user may remove, supplied by the caller; for example, with a
    ''' bound of 5, entering 6 fails validation.
    ''' </summary>
    Private mMaxSanctionPoints As Integer


    Public Sub New(ByVal maxSanctionPnts As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mMaxSanctionPoints = maxSanctionPnts
    End Sub


    Private Sub LoadOutcomes()
        Dim lst As DictionaryListItems
        Try
            lst = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FINALDISPOSITION, True, False)

            If lst.Count > 0 Then
                lst.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection is not tied to other controls bound to the same list object.
                With cboOutcomeType
                    .BindingContext = New BindingContext
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .DataSource = lst
                    ' Clearing the selection after binding leaves SelectedValue as Nothing until
                    ' the user picks an outcome, which Verify reports as missing.
                    .SelectedIndex = -1
                End With
            End If

        Catch ex As Exception
            Throw ex
        Finally
            lst = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Each check adds a rule instead of throwing, so the user sees all problems at once. An
    ''' unexpected exception also becomes a rule. The exception is raised in Finally, so any rule
    ''' stops btnOk_Click before the save.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As New Rules
        Dim oResourceManager As New ResourceManager
        Try
            ClearHalo()
            ' The DBNull test comes first, so the future-date comparison only runs on a real
            ' value.
            If uccFinalDispositionDate.Value Is DBNull.Value Then
                oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10032D).Replace("{Control Label}", lblDateAppealFiled.Text), "", uccFinalDispositionDate.Tag)
            ElseIf uccFinalDispositionDate.Value > Today.Date Then
                oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10126D), "", uccFinalDispositionDate.Tag)
            End If

            If cboOutcomeType.SelectedValue Is Nothing Then
                oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10041D).Replace("{Control Label}", lblOutcome.Text), "", cboOutcomeType.Tag)
            End If

            ' Points are validated only when removal is requested. The three cases, in order, are
            ' no value, blank text, and a value above the bound.
            If chkRemoveSanctionPoints.Checked Then
                If umePointsToRemove.Value Is DBNull.Value Then
                    oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10032D).Replace("{Control Label}", lblPointsToRemove.Text), "", umePointsToRemove.Tag)
                ElseIf CStr(umePointsToRemove.Value).Trim.Equals(String.Empty) Then
                    oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10032D).Replace("{Control Label}", lblPointsToRemove.Text), "", umePointsToRemove.Tag)
                ElseIf Val(umePointsToRemove.Value) > mMaxSanctionPoints Then
                    oRules.Add(Rule.LevelTypeEnum.ValidationError, oResourceManager.GetString(10336D).Replace("{0}", mMaxSanctionPoints.ToString), "", umePointsToRemove.Tag)
                End If
            End If

        Catch ex As Exception
            oRules.Add(Rule.LevelTypeEnum.ValidationError, ex.Message, "", "")
        Finally
            oResourceManager = Nothing
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
        End Try
    End Sub

    Private Sub frmFinalDisposition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim rm As New ResourceManager
        Me.Icon = rm.GetIcon(4086D)

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20700")
        Try
            Me.Text = Title
            Me.Text = "Administrative Review Decision"

            LoadOutcomes()

            ' In view-only mode nothing can be saved: OK is hidden and Cancel becomes Close.
            If IsViewOnly Then
                btnOK.Visible = False

                btnCancel.Text = CloseCaption

                Dim translator = New DRALENIA.BPDS.DataAccess.Translator
                Dim objFinalDisposition As New WIC.Vendor.FinalDisposition
                translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices().GetFinalDisposition(mOccurence.OccurenceID), objFinalDisposition)

                With objFinalDisposition
                    uccFinalDispositionDate.Value = .FinalDispositionDate
                    cboOutcomeType.SelectedValue = .OutcomeCode
                    chkRemoveSanctionPoints.Checked = .IsSanctionPointsRemoved
                    umePointsToRemove.Value = .SanctionPointsRemoved
                    ' Comments are stored with literal "\n" markers, which are turned back into
                    ' line breaks for display; btnOk_Click does the reverse.
                    txtComments.Text = .Comments.Replace("\n", vbCrLf)
                End With


                uccFinalDispositionDate.Enabled = False
                cboOutcomeType.Enabled = False
                umePointsToRemove.Enabled = False

                txtComments.ReadOnly = True

                grpRemoveSanctionPoints.Enabled = False
                chkRemoveSanctionPoints.Enabled = False
                ' With OK hidden, Close takes first focus.
                btnCancel.TabIndex = 0

                translator = Nothing
            Else

                ' A new entry defaults to today, which passes the not-in-the-future check.
                uccFinalDispositionDate.Value = Today.Date
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A failed check throws here, so nothing is built or saved. HandleException reports
            ' the rules, and DialogResult is left unset.
            Verify()

            Dim objFinalDisposition As New WIC.Vendor.FinalDisposition
            With objFinalDisposition

                .FinalDispositionDate = uccFinalDispositionDate.Value
                .OutcomeCode = cboOutcomeType.SelectedValue
                .IsSanctionPointsRemoved = chkRemoveSanctionPoints.Checked
                ' When removal is not requested, SanctionPointsRemoved is left at the object's
                ' default.
                If chkRemoveSanctionPoints.Checked Then
                    ' CInt rounds a fractional entry to the nearest integer, e.g. 2.5 becomes 2
                    ' under banker's rounding.
                    .SanctionPointsRemoved = CInt(umePointsToRemove.Value)
                End If
                .UpdateRecordCode = mOccurence.UpdateRecordCode
                .VendorId = mOccurence.VendorId
                ' Line breaks are flattened to "\n" markers so the comment survives XML
                ' serialization as one text value.
                .Comments = txtComments.Text.Trim.Replace(vbCrLf, "\n")
            End With

            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim xmlObject As String = String.Empty
            translator.toXML(objFinalDisposition, xmlObject)

            Dim objActivity As New WIC.Vendor.FollowupActivity
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices().SaveFinalDisposition(mOccurence.StartDate, mParentId, mParentIsAnEvent, 0, "", xmlObject), objActivity)
            ' The saved activity returned by the service replaces mOccurence, so the caller can
            ' read the updated record after DialogResult OK.
            mOccurence = objActivity
            translator = Nothing

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkRemoveSanctionPoints_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveSanctionPoints.CheckedChanged
        ' Unchecking empties the points field, so no stale value is shown and Verify skips the
        ' points checks.
        umePointsToRemove.Enabled = chkRemoveSanctionPoints.Checked
        If Not chkRemoveSanctionPoints.Checked Then
            umePointsToRemove.Text = ""
        End If

    End Sub

    Private Sub uccFinalDispositionDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccFinalDispositionDate.KeyPress
        ' Asc returns the character code, which VB compares with the string constant by converting
        ' it to a number, so pressing Enter in the date field submits the form like OK.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Setting DialogResult to Cancel closes the modal dialog without saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
