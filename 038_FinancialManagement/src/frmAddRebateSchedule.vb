''' <summary>
''' Creates a rebate schedule for a rebate agreement from an effective date the user enters, then
''' copies the template agreement items and their prescription links into that new schedule. The
''' caller supplies RebateAgreement, RebateSchedules and RebateScheduleInfo before showing the form.
''' OK validates the date and rejects a date already present in RebateSchedules. It then saves the
''' schedule through the financial service and uses the returned ScheduleId for every item and Rx
''' saved after it. DialogResult becomes OK only after the whole loop finishes; Cancel disposes the
''' form.
''' </summary>
Public Class frmAddRebateSchedule
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "   Class Constants  "
    ''' <summary>
    ''' Character code of Enter held as text; the KeyPress handler compares it with the Integer from
    ''' Asc, so VB converts it to the number 13 for that comparison.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region
#Region "   Class Variables  "

    ''' <summary>
    ''' btnOK_Click adds each newly saved schedule here, so a caller that passed in its own
    ''' collection sees the addition after the dialog closes.
    ''' </summary>
    Private mRebateSchedules As New WIC.FinancialManagement.RebateSchedules
    Private mRebateAgreement As New WIC.FinancialManagement.RebateAgreement
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' Not created by the form; btnOK_Click reads its RebateAgreementItems and
    ''' RebateAgreementItemRxs, so it must be set before OK is pressed.
    ''' </summary>
    Private mRebateScheduleInfo As WIC.FinancialManagement.RebateScheduleInfo
    Private mSelectedProductId As Integer
    Private mDistributionIds As Integer()
#End Region
    Public Property RebateSchedules() As WIC.FinancialManagement.RebateSchedules
        Get
            Return mRebateSchedules
        End Get
        Set(ByVal Value As WIC.FinancialManagement.RebateSchedules)
            mRebateSchedules = Value
        End Set
    End Property
    Public Property RebateAgreement() As WIC.FinancialManagement.RebateAgreement
        Get
            Return mRebateAgreement
        End Get
        Set(ByVal Value As WIC.FinancialManagement.RebateAgreement)
            mRebateAgreement = Value
        End Set
    End Property
    Public Property RebateScheduleInfo() As WIC.FinancialManagement.RebateScheduleInfo
        Get
            Return mRebateScheduleInfo
        End Get
        Set(ByVal Value As WIC.FinancialManagement.RebateScheduleInfo)
            mRebateScheduleInfo = Value
        End Set
    End Property
    Public Property SelectedProductId() As Integer
        Get
            Return mSelectedProductId
        End Get
        Set(ByVal Value As Integer)
            mSelectedProductId = Value
        End Set
    End Property
    Public Property DistributionIds() As Integer()
        Get
            Return mDistributionIds
        End Get
        Set(ByVal Value As Integer())
            mDistributionIds = Value
        End Set
    End Property
    ''' <summary>
    ''' Collects every rule violation into lRules and throws a single FormVerificationException from
    ''' Finally, so all messages reach the caller together and btnOK_Click stops before any save.
    ''' </summary>
    Private Sub Verify()
        Dim lResourceManager As New WIC.Common.ResourceManager
        Dim lRules As New DRALENIA.BPDS.Rules
        Try
            lRules.Clear()
            ClearHalo()

            ' An empty date gets message 10024, with the control's Tag text filling the label
            ' placeholder.
            If uccRebateEffectiveDate.Value Is DBNull.Value Then
                lRules.Add(0, _
                           lResourceManager.GetString(10024).Replace("{Control Label}", CType(uccRebateEffectiveDate.Tag, String)), _
                           "", CType(uccRebateEffectiveDate.Tag, String))
            End If

            ' The expiration check runs only when a date exists, because comparing DBNull with a
            ' date would fail.
            If uccRebateEffectiveDate.Value IsNot DBNull.Value Then
                ' Equality also fails; for example, a date equal to ExpirationDate is rejected
                ' with message 10436.
                If uccRebateEffectiveDate.Value >= mRebateAgreement.ExpirationDate Then
                    lRules.Add(0, _
                        lResourceManager.GetString(10436), _
                        "", CType(uccRebateEffectiveDate.Tag, String))
                End If
            End If


        Catch ex As Exception
            ' An unexpected error inside the checks is turned into one more rule, so it surfaces
            ' as a verification failure rather than a separate exception.
            lRules.Add(0, ex.Message, "", "")
        Finally
            lResourceManager = Nothing
            If lRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lRules)
            End If
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim lNewRebateAgreementItem As WIC.FinancialManagement.RebateAgreementItem
        Dim lNewRebateAgreementItemRx As WIC.FinancialManagement.RebateAgreementItemRx
        Dim lNewRebateAgreementItemRxs As New WIC.FinancialManagement.RebateAgreementItemRxs
        Dim aSupplierId As Integer
        Dim aAgreementId As Integer
        Dim lNewRebateSchedule As New WIC.FinancialManagement.RebateSchedule
        Dim lContents As String = String.Empty
        Dim lResourceManager As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor
        Try
            ' A thrown verification exception jumps to the Catch below, so nothing is saved.
            Verify()
            If Not uccRebateEffectiveDate.Value Is DBNull.Value Then
                ' A date before today is allowed only after the user confirms; No is the default
                ' button, and exiting here still runs Finally to restore the cursor.
                If uccRebateEffectiveDate.Value < Now.Date Then
                    If (MsgBox(lResourceManager.GetString(10435), _
                                MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No) Then
                        Exit Sub
                    End If
                End If
            End If

            ' Equality filter on the chosen date, used to find an existing schedule with the same
            ' effective date.
            lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AdjustmentEffectiveDate", DRALENIA.BPDS.DataAccess.OperatorType.equal, uccRebateEffectiveDate.Value), DRALENIA.BPDS.DataAccess.ComparerType.And)

            aSupplierId = mRebateAgreement.SupplierId
            aAgreementId = mRebateAgreement.AgreementId

            If mRebateSchedules.Contains(lFilters) = False Then
                lNewRebateSchedule.AdjustmentEffectiveDate = CDate(uccRebateEffectiveDate.Value)
                lNewRebateSchedule.SupplierId = aSupplierId
                lNewRebateSchedule.AgreementId = aAgreementId
                mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                mTranslator.toXML(lNewRebateSchedule, lContents)

                ' The service's XML reply is read back into the same object, so the ScheduleId
                ' used for the items and Rxs below comes from the saved result.
                mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateSchedule(lContents), lNewRebateSchedule)

                mRebateSchedules.Add(lNewRebateSchedule)

                '---  Insert Agreement Item    -------------------
                For Each lRebateAgreementItem As WIC.FinancialManagement.RebateAgreementItem In RebateScheduleInfo.RebateAgreementItems

                    ' Create RebateAgreementItem 
                    lNewRebateAgreementItem = New WIC.FinancialManagement.RebateAgreementItem
                    With lNewRebateAgreementItem
                        .SupplierId = aSupplierId
                        .ProductId = lRebateAgreementItem.ProductId
                        .ScheduleId = lNewRebateSchedule.ScheduleId
                        .AgreementId = aAgreementId
                        .RebatePerUnit = lRebateAgreementItem.RebatePerUnit
                    End With
                    ' Each copied item is checked before its own save, so a failure stops the loop
                    ' with the schedule and earlier items already saved.
                    lNewRebateAgreementItem.Verify()

                    ' Save rebate rebateAgreementItems
                    mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    Dim contents As String = String.Empty
                    mTranslator.toXML(lNewRebateAgreementItem, contents)
                    WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreementItem(contents)

                    ' Save Prescription 
                    lNewRebateAgreementItemRxs = New WIC.FinancialManagement.RebateAgreementItemRxs
                    For Each lRAIRx As WIC.FinancialManagement.RebateAgreementItemRx In RebateScheduleInfo.RebateAgreementItemRxs
                        ' Only Rxs whose ProductId matches the current item are copied; for
                        ' example, with items for products 5 and 7 and one Rx for product 5, the
                        ' save for 7 sends an empty collection.
                        If lRebateAgreementItem.ProductId = lRAIRx.ProductId Then
                            ' Create RebateAgreementItemRx 
                            lNewRebateAgreementItemRx = New WIC.FinancialManagement.RebateAgreementItemRx
                            With lNewRebateAgreementItemRx
                                .SupplierId = aSupplierId
                                .ScheduleId = lNewRebateSchedule.ScheduleId
                                .AgreementId = aAgreementId
                                .ProductId = lRAIRx.ProductId
                                .DistributionItemId = lRAIRx.DistributionItemId
                            End With
                            lNewRebateAgreementItemRx.Verify()
                            lNewRebateAgreementItemRxs.Add(lNewRebateAgreementItemRx)
                        End If
                    Next
                    mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    contents = String.Empty
                    mTranslator.toXML(lNewRebateAgreementItemRxs, contents)
                    ' This save runs once per item, even when no Rx matched.
                    WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateAgreementItemRxs(contents)
                Next
                '---  End Insert Agreement Item    -------------------

                Me.DialogResult = DialogResult.OK
            Else
                ' A schedule with this date already exists, so nothing is saved and the dialog
                ' stays open.
                MsgBox(lResourceManager.GetString(10375).Replace("{Control Label}", "This Rebate Effective Date "), _
                    MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch lException As Exception
            ' Catches verification, validation and service errors alike; DialogResult is not set,
            ' so the dialog stays open.
            HandleException(lException, Me.Text)
        Finally
            lFilters = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closes by disposing the form without setting DialogResult.
            Me.Dispose()
        Catch lException As Exception
            HandleException(lException, Me.Text)
        End Try
    End Sub
    Private Sub frmAddRebateSchedule_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter runs the same path as clicking OK, including validation and the past-date prompt.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub frmAddRebateSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set the help file 
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FinancialManagement, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)

        Catch lException As Exception
            HandleException(lException, Me.Text)
        End Try
    End Sub
End Class
