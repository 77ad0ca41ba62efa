''' <summary>
''' Voids the benefits of one batch issue: the whole batch, which is then marked voided, or the
''' benefits checked on the batch detail. The user picks the void reason. Benefits that are already
''' voided or already paid are left as they are.
''' </summary>
Public Class frmBatchIssueVoid

    Private mBatchIssueID As Integer
    Private mNumberOfBenefits As Integer
    Private mVoidEntireBatch As Boolean
    ''' <summary>Nothing when the entire batch is voided.</summary>
    Private mFoodInstrumentIds() As Integer

    Public Sub New(ByVal batchIssueID As Integer, ByVal numberOfBenefits As Integer, ByVal voidEntireBatch As Boolean, ByVal foodInstrumentIds() As Integer)
        InitializeComponent()
        mBatchIssueID = batchIssueID
        mNumberOfBenefits = numberOfBenefits
        mVoidEntireBatch = voidEntireBatch
        mFoodInstrumentIds = foodInstrumentIds
    End Sub

    Private Sub frmBatchIssueVoid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If mVoidEntireBatch Then
                lblMessage.Text = String.Format("All {0} benefit(s) of batch {1} will be voided.", mNumberOfBenefits, mBatchIssueID)
            Else
                lblMessage.Text = String.Format("{0} checked benefit(s) of batch {1} will be voided.", mNumberOfBenefits, mBatchIssueID)
            End If

            With cboVoidReason
                .DataSource = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcVoidReason, False, False)
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboVoidReason.SelectedValue Is Nothing Then
            MsgBox("Please select a Void Reason.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim reasonCode As String = CStr(cboVoidReason.SelectedValue)
            Dim benefits As WIC.FoodInstruments.FoodInstrumentBatchListItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsInBatch(mBatchIssueID, "", mFoodInstrumentIds)

            For Each benefit As WIC.FoodInstruments.FoodInstrumentBatchListItem In benefits
                If benefit.VoidedDate = Nothing AndAlso benefit.PaidDate = Nothing Then
                    WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.VoidFoodInstrument(benefit.SerialNumber, Today, reasonCode, False, Nothing, WIC.Common.ModeEnum.Void, WIC.Common.ReprintReasonEnum.None)
                End If
            Next

            ' Only a void of the entire batch marks the batch itself as voided.
            If mVoidEntireBatch Then
                Dim userId As String = WIC.Common.Utilities.GetModifyUserID
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssue(mBatchIssueID, Today, userId, reasonCode, userId, Now)
            End If

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
