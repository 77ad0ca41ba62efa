' Captures the details of a payment collected on a claim in a dialog and checks them before
' accepting. On load, the form mode picks the path. In Update mode the entry controls are enabled,
' the summary grid is filled with the claim's violations looked up by ClaimID, and the monitoring
' date defaults to today. In ReadOnly mode the controls are disabled and OK is hidden. OK, or
' Enter while OK is visible, runs Verify, which gathers every failed check and raises them
' together. Only a clean pass sets DialogResult to OK, so ClaimID must be set before the form
' loads.
Option Strict Off
Option Explicit On

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.ServiceAgents
Imports Wic.Windows.Common

Public Class frmClaimCollection
    Inherits frmDialogBase
    Dim mTranslator As New Translator
    ''' <summary>
    ''' Collects the failed checks of one Verify pass; each rule carries the offending control's Tag
    ''' as its last argument.
    ''' </summary>
    Dim BrokenRules As New DRALENIA.BPDS.Rules

    Private mClaimID As Integer
    ''' <summary>
    ''' Character code of Enter, kept as text; the KeyPress handler compares it with the Integer
    ''' from Asc, which compiles because Option Strict is Off.
    ''' </summary>
    Private Const EnterKey As String = "13"

    Public Property ClaimID() As Integer
        Get
            Return mClaimID
        End Get
        Set(ByVal Value As Integer)
            mClaimID = Value
        End Set
    End Property


    Private Sub Initialize()
        Try
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, so the user sees all problems at
    ''' once, then reports them by throwing FormVerificationException from the Finally block.
    ''' </summary>
    Private Sub Verify()
        Dim ResourceManager As New Wic.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        BrokenRules.Clear()
        ClearHalo()
        Try

            ' An empty date is reported with the shared required-field message, whose {Control
            ' Label} placeholder is replaced by the label's caption.
            If Me.uccDateMonitoring.Value Is System.DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        ResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblDateMonitoring.Text), _
                                        "", CStr(Me.uccDateMonitoring.Tag))
            ElseIf Me.uccDateMonitoring.Value > System.DateTime.Today Then
                ' The comparison is strict, so a date equal to today passes and only a later date
                ' is rejected.
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        "Monitoring Date entered must be less than or equal to today’s date", "", CStr(Me.uccDateMonitoring.Tag))
            End If

            If Me.uccDateonCheck.Value Is System.DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        ResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblDateonCheck.Text), _
                                        "", CStr(Me.uccDateonCheck.Tag))
            ElseIf Me.uccDateonCheck.Value > System.DateTime.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        "Date on Check entered must be less than or equal to today’s date", "", CStr(Me.uccDateonCheck.Tag))
            End If

            If Me.uccDateReceived.Value Is System.DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        ResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblDateReceived.Text), _
                                        "", CStr(Me.uccDateReceived.Tag))
            ElseIf Me.uccDateReceived.Value > System.DateTime.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        "Received Date entered must be less than or equal to today’s date", "", CStr(Me.uccDateReceived.Tag))
            End If

            ' Zero and negative amounts both fail, and they get the required-field message rather
            ' than a range message.
            If Not (Me.umeAmount.Value > 0) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                       ResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblAmountCollected.Text), _
                                       "", CStr(Me.umeAmount.Tag))
            End If

            If Me.umeCheckNo.Value Is System.DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        ResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblCheckNo.Text), _
                                        "", CStr(Me.umeCheckNo.Tag))
            End If

            ' The payment type must be chosen; the rule is tied to the Full button's Tag for both
            ' options.
            If Not (Me.rdoFull.Checked) And Not (Me.rdoPartial.Checked) Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                       "A selection is required for the Payment", _
                                       "", CStr(Me.rdoFull.Tag))
            End If

        Catch exp As Exception
            ' An unexpected error during the checks becomes one more rule, so it reaches the
            ' caller through the same verification exception.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                        exp.Message, "", "")

        Finally
            ResourceManager = Nothing
            ' Raising from Finally means callers only ever see a FormVerificationException, and
            ' only when at least one rule failed.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(BrokenRules)
            Else
                BrokenRules = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Passing True makes the entry controls editable and False locks them. Radio buttons and check
    ''' boxes are toggled through Enabled, while the calendar, numeric and masked editors switch
    ''' ReadOnly, so they stay enabled but refuse edits.
    ''' </summary>
    Public Sub SetControlsReadOnly(ByVal Parent As System.Windows.Forms.Control, ByVal enabled As Boolean)
        Dim ctl As System.Windows.Forms.Control

        'Loop recursively through each control in the form
        For Each ctl In Parent.Controls
            ' Any control with children is treated as a container and recursed into; the container
            ' itself is never changed, and leaf types not listed below are left alone.
            If ctl.Controls.Count > 0 Then
                Call SetControlsReadOnly(ctl, enabled)
            Else
                If TypeOf ctl Is System.Windows.Forms.RadioButton Then
                    DirectCast(ctl, System.Windows.Forms.RadioButton).Enabled = enabled
                End If

                If TypeOf ctl Is System.Windows.Forms.CheckBox Then
                    DirectCast(ctl, System.Windows.Forms.CheckBox).Enabled = enabled
                End If

                If TypeOf ctl Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
                    DirectCast(ctl, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).ReadOnly = Not enabled
                End If

                If TypeOf ctl Is Wic.Windows.Common.UltraNumericEditorControl Then
                    DirectCast(ctl, Wic.Windows.Common.UltraNumericEditorControl).ReadOnly = Not enabled
                End If

                If TypeOf ctl Is Wic.Windows.Common.UltraMaskedEditControl Then
                    DirectCast(ctl, Wic.Windows.Common.UltraMaskedEditControl).ReadOnly = Not enabled
                End If
            End If
        Next
    End Sub

    Private Sub frmClaimCollection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter submits only while OK is visible, so it does nothing in ReadOnly mode.
        If (Asc(e.KeyChar) = EnterKey) AndAlso btnOK.Visible Then
            Call Me.btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub frmClaimCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is found relative to the application's base directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        Try
            Initialize()
            Dim VendorClaimItems As New WIC.Vendor.VendorClaimItems
            If (Me.Mode = Common.FormModeTypeEnum.Update) Then
                ' Update mode enables editing.
                SetControlsReadOnly(Me, True)

                Dim ds As New DataSet

                ' The first table returned drives the grid.
                ds = Wic.ServiceAgents.ServiceInstance.VendorServices.GetViolationsByClaimID(ClaimID)

                ' Clearing first keeps an earlier binding from showing when the claim has no
                ' violations.
                Me.dgvSummary.DataSource = Nothing
                If ds.Tables(0).Rows.Count > 0 Then
                    Me.dgvSummary.DataSource = ds.Tables(0)
                    ' The ID column stays bound but hidden.
                    dgvSummary.Columns("ViolationID").Visible = False
                End If

                ' Defaulting to today satisfies Verify's not-after-today check without user input.
                Me.uccDateMonitoring.Value = DateTime.Today
                Me.btnCancel.Text = "Cancel"
                Me.btnOK.Visible = True
            ElseIf (Me.Mode = Common.FormModeTypeEnum.ReadOnly) Then
                ' False locks the entry controls; modes other than Update and ReadOnly keep the
                ' designer's settings.
                Call SetControlsReadOnly(Me, False)
                Me.btnOK.Visible = False
                Me.btnCancel.Text = "Close"
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mTranslator As New Translator

        Try
            ' If Verify throws, HandleException reports the rules and DialogResult is not set, so
            ' the dialog stays open for correction.
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closing directly leaves the DialogResult at whatever the dialog's default is, not
            ' OK.
            Me.Close()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
