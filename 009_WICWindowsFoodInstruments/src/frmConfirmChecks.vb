' Shows a confirmation dialog for a list of food instruments and, on OK, voids them through the
' food instrument service, optionally reprinting them through CheckProcess. The caller sets Mode,
' ReprintReason and FoodInstrumentListItems before showing it. Mode picks one of three paths:
' Insert voids, Delete marks lost or stolen, and Modify reprints for a custody change. Load sets
' captions, help topics and control visibility for the chosen mode and binds the list to the grid.
' OK then voids the items and either prints them (with optional address labels and a signature
' capture) or clears a participant's pending-proof flag when that participant has no unvoided
' benefits left. The checkbox states feed both the FI sets sent to the service and the printing
' options, so the handlers that keep them consistent matter.
Option Explicit On 

Imports WIC.Common


Public Class frmConfirmChecks
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Member Variables"
    ''' <summary>
    ''' Defaults to Insert in the constructor. It selects both the screen setup in Load and the
    ''' void/print branch in btnOK_Click.
    ''' </summary>
    Private mMode As WIC.Common.ModeEnum
    ''' <summary>
    ''' Only Delete mode reads this. Lost and Stolen are the only accepted values, and any other
    ''' value makes OK throw before anything is voided.
    ''' </summary>
    Private mReprintReason As WIC.Common.ReprintReasonEnum
    ''' <summary>
    ''' Must be set before the dialog is shown. The grid, GetSerialNumbers, GetFISets and the
    ''' participant loop in OK all read it, and several of them index item 0.
    ''' </summary>
    Private mFiListItems As WIC.FoodInstruments.FoodInstrumentListItems
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBenefitsReprintReason As WIC.Common.BenefitsRePrintReasonEnum
    ''' <summary>
    ''' Filled from the current staff member's location at the end of Load and passed to the
    ''' CheckProcess constructor in OK.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String


#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Without an explicit Mode from the caller, the dialog opens as the void screen.
        Me.mMode = WIC.Common.ModeEnum.Insert
    End Sub

#Region "Public Properties"

    Public Property Mode() As WIC.Common.ModeEnum
        Get
            Return Me.mMode
        End Get
        Set(ByVal Value As WIC.Common.ModeEnum)
            Me.mMode = Value
        End Set
    End Property

    Public Property ReprintReason() As WIC.Common.ReprintReasonEnum
        Get
            Return Me.mReprintReason
        End Get
        Set(ByVal Value As WIC.Common.ReprintReasonEnum)
            Me.mReprintReason = Value
        End Set
    End Property

    Public Property FoodInstrumentListItems() As WIC.FoodInstruments.FoodInstrumentListItems
        Get
            Return Me.mFiListItems
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FoodInstrumentListItems)
            Me.mFiListItems = Value
        End Set
    End Property

    Public Property BenefitsReprintReason() As WIC.Common.BenefitsRePrintReasonEnum
        Get
            Return Me.mBenefitsReprintReason
        End Get
        Set(ByVal Value As WIC.Common.BenefitsRePrintReasonEnum)
            Me.mBenefitsReprintReason = Value
        End Set
    End Property


#End Region

#Region "Private Functions and Subs"

    Private Sub frmConfirmChecks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is resolved relative to the application base directory, one folder up.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            Dim mprm As New WIC.Common.ResourceManager
            Me.Icon = mprm.GetIcon(4137)

            ' A Mode value other than these three leaves the designer defaults in place and skips
            ' loading the void reason list.
            If mMode = WIC.Common.ModeEnum.Modify Then
                ' set the text for modify mode
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Confirm_Checks_to_Reprint_for_Custody_Change_SCREEN.htm")
                Me.Text = "Confirm Benefits to Reprint for Custody Change"
                gbChecks.Text = "Benefits to be Reprinted"
                ' In Modify mode the reprint checkbox is hidden because OK always reprints in this
                ' mode. The void reason is hidden as well, so no reason is chosen.
                lblReprintReasonLabel.Visible = False
                lblReprintReasonValue.Visible = False
                lblVoidReaonLabel.Visible = False
                cboVoidReason.Visible = False
                cboVoidReason.Visible = False
                chkMailingChecks.Checked = False
                chkGenMailingLabel.Checked = False
                chkGenMailingLabel.Enabled = False
                chkReprintChecks.Visible = False
            ElseIf mMode = WIC.Common.ModeEnum.Delete Then
                ' set the text for delete mode
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Confirm_Checks_to_Mark_as_Lost_Stolen_and_Reprint_SCREEN.htm")
                Me.Text = "Confirm Benefits to Mark as Lost/Stolen and Reprint"
                gbChecks.Text = "Benefits to be Reported As Lost/Stolen"
                lblReprintReasonLabel.Visible = True
                lblReprintReasonValue.Visible = True

                ' Only Lost and Stolen get a caption; any other value leaves the label as
                ' designed.
                If mReprintReason = WIC.Common.ReprintReasonEnum.Lost Then
                    lblReprintReasonValue.Text = "Lost"
                ElseIf mReprintReason = WIC.Common.ReprintReasonEnum.Stolen Then
                    lblReprintReasonValue.Text = "Stolen"
                End If

                ' Mailing starts disabled here, but ticking chkReprintChecks enables it through
                ' chkReprintChecks_CheckedChanged.
                chkMailingChecks.Enabled = False
                chkMailingChecks.Checked = False
                lblVoidReaonLabel.Visible = False
                cboVoidReason.Visible = False
                cboVoidReason.Visible = False
                chkGenMailingLabel.Checked = False
                chkGenMailingLabel.Enabled = False

            ElseIf mMode = WIC.Common.ModeEnum.Insert Then
                ' set the text for Insert mode
                HelpProvider1.SetHelpKeyword(Me, "Clinic\Confirm_Checks_to_Void_SCREEN.htm")
                Me.Text = "Confirm Benefits to Void"
                gbChecks.Text = "Benefits to be Voided"
                lblReprintReasonLabel.Visible = False
                lblReprintReasonValue.Visible = False
                lblVoidReaonLabel.Visible = True
                cboVoidReason.Visible = True
                cboVoidReason.Visible = True
                chkMailingChecks.Checked = False
                chkGenMailingLabel.Checked = False
                chkGenMailingLabel.Enabled = False

                ' Only the void screen loads reasons, which matches Verify requiring a selection
                ' only in Insert mode.
                LoadReasonList()
            End If

            ' A null list shows an error and cancels the dialog. An empty list leaves the grid
            ' unbound but keeps the dialog open. After Close, execution still continues to the
            ' lines below.
            If Not mFiListItems Is Nothing Then
                If mFiListItems.Count > 0 Then
                    AddColumnsToChecksGrid()
                    dgChecks.DataSource = mFiListItems
                End If
            Else
                MsgBox("Error: FoodInstruments property must be set prior to invoking this dialog.", MsgBoxStyle.Critical, Me.Text)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If

            mAgencyID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
        Catch ex As System.Exception
            ' Any setup failure goes to the inherited HandleException, captioned with the window
            ' title.
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub chkMailingChecks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkMailingChecks.CheckedChanged

        ' Unticking mailing only disables the label option and does not clear it. Clearing it is
        ' left to chkReprintChecks_CheckedChanged.
        If chkMailingChecks.Checked Then
            chkGenMailingLabel.Enabled = True
        Else
            chkGenMailingLabel.Enabled = False
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The wait cursor is reset in Finally on every exit, including verification failures.
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim fiIssuanceList As New WIC.FoodInstruments.FoodInstrumentIssuanceList()

            ' Verify throws before any service call when the void reason is missing, so nothing is
            ' voided and the dialog stays open.
            Verify()

            Dim fiCheckProcess As New CheckProcess(mClinicID, mAgencyID)

            ' The first item's delivery type decides the issuance type for the whole batch. Any
            ' value other than "D" keeps the CheckProcess default.
            If Not mFiListItems Is Nothing AndAlso mFiListItems.Count > 0 Then
                If mFiListItems.Item(0).DeliverySystemType = "D" Then ' Direct Distribution
                    fiCheckProcess.IssuanceType = CheckProcess.IssuanceTypeEnum.DirectDistribution
                End If
            End If

            Dim bPrintSuccess As Boolean = False

            If Me.mMode = WIC.Common.ModeEnum.Delete Then
                'delete
                fiCheckProcess.BenefitsReprintReason = WIC.Common.BenefitsRePrintReasonEnum.Lost_Stolen_MarkedLostStolen
                ' The Lost and Stolen branches make the same calls. Only the ReprintReason value
                ' forwarded to the service differs.
                If Me.ReprintReason = WIC.Common.ReprintReasonEnum.Lost Then
                    ' reprint reason of "lost"
                    fiIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent().VoidFoodInstrument(GetSerialNumbers, Today, _
                                    CStr(cboVoidReason.SelectedValue), chkReprintChecks.Checked, _
                                    GetFISets(), Me.Mode, Me.ReprintReason, WIC.Common.BenefitsRePrintReasonEnum.Lost_Stolen_MarkedLostStolen)

                    ' Each printing branch sets Mailed, then passes the issuance list returned by
                    ' VoidFoodInstrument to PrepareForPrint, and only then calls
                    ' PrintFoodInstruments.
                    If chkReprintChecks.Checked Then

                        fiCheckProcess.Mailed = chkMailingChecks.Checked
                        fiCheckProcess.PrepareForPrint(fiIssuanceList)
                        fiCheckProcess.PrintFoodInstruments(False)
                        bPrintSuccess = True
                    End If

                ElseIf Me.ReprintReason = WIC.Common.ReprintReasonEnum.Stolen Then
                    ' reprint reason of "stolen"
                    fiIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent().VoidFoodInstrument(GetSerialNumbers, Today, _
                                    CStr(cboVoidReason.SelectedValue), chkReprintChecks.Checked, _
                                    GetFISets(), Me.Mode, Me.ReprintReason, WIC.Common.BenefitsRePrintReasonEnum.Lost_Stolen_MarkedLostStolen)
                    If chkReprintChecks.Checked Then

                        fiCheckProcess.Mailed = chkMailingChecks.Checked
                        fiCheckProcess.PrepareForPrint(fiIssuanceList)
                        fiCheckProcess.PrintFoodInstruments(False)
                        bPrintSuccess = True
                    End If
                Else
                    ' Reaches HandleException in the Catch block, so the dialog neither closes nor
                    ' reports OK.
                    Throw New System.Exception("unknown reprint reason.")
                End If
                ' When this business rule is on, Delete mode takes the label/signature path even
                ' if nothing was reprinted, and skips the pending-proof cleanup.
                If WIC.LocalCache.BusinessRules.ReprintStolenChecks() Then
                    bPrintSuccess = True
                End If

            ElseIf mMode = WIC.Common.ModeEnum.Modify Then               ' modify. Reprint
                ' Modify always passes True for reprint and always prints, regardless of the
                ' hidden reprint checkbox.
                fiIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent().VoidFoodInstrument(GetSerialNumbers, Today, _
                                   CStr(cboVoidReason.SelectedValue), True, _
                                   GetFISets(), Me.Mode, Me.ReprintReason, WIC.Common.BenefitsRePrintReasonEnum.Rewrite_CustodianChange_CorrectError)
                fiCheckProcess.BenefitsReprintReason = WIC.Common.BenefitsRePrintReasonEnum.Rewrite_CustodianChange_CorrectError

                fiCheckProcess.Mailed = chkMailingChecks.Checked
                fiCheckProcess.PrepareForPrint(fiIssuanceList)
                fiCheckProcess.PrintFoodInstruments(False)
                bPrintSuccess = True

            ElseIf mMode = WIC.Common.ModeEnum.Insert Then
                ' In void mode, printing happens only when the user ticked reprint.
                fiIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent().VoidFoodInstrument(GetSerialNumbers, Today, _
                            CStr(cboVoidReason.SelectedValue), chkReprintChecks.Checked, _
                                GetFISets(), Me.Mode, Me.ReprintReason, WIC.Common.BenefitsRePrintReasonEnum.Void_Reprint_PleaseVoidAndReprint)

                If chkReprintChecks.Checked Then
                    fiCheckProcess.BenefitsReprintReason = WIC.Common.BenefitsRePrintReasonEnum.Void_Reprint_PleaseVoidAndReprint
                    fiCheckProcess.Mailed = chkMailingChecks.Checked
                    fiCheckProcess.PrepareForPrint(fiIssuanceList)
                    fiCheckProcess.PrintFoodInstruments(False)
                    bPrintSuccess = True
                End If
            End If

            ' A print sends the flow to address labels and signature capture. No print sends it to
            ' the pending-proof check for each listed participant.
            If bPrintSuccess Then

                ' Labels are generated only for the HouseholdId of the first listed item.
                If chkGenMailingLabel.Checked AndAlso Me.mFiListItems.Count > 0 Then
                    fiCheckProcess.GenerateAddressLabels(mFiListItems(0).HouseholdId, False)
                End If

                ' capture signature on tab-2 of the receipt
                Dim FIList As New frmCaptureSignature
                ' The signature dialog receives the first item's StateWicId and the issuance list
                ' from the void call. Its result is not acted on, and it is disposed right after.
                FIList.StateWicId = Me.mFiListItems(0).StateWicId
                FIList.FoodInstrumentIssuanceList = fiIssuanceList
                If FIList.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                End If
                FIList.Dispose()

            Else

                ' Example: if one participant's two listed instruments were just voided and no
                ' other unvoided instruments come back for today's last-use date, the count stays
                ' 0. Their PendingProofBenefitIssued flag is then cleared and saved.
                Dim fi_count As Integer = 0
                Dim participant As WIC.Participant.Participant
                Dim prtFoodInstList As WIC.FoodInstruments.FoodInstrumentListItems
                ' A participant who appears on several items is looked up and checked once per
                ' item.
                For fi_count = 0 To mFiListItems.Count - 1
                    participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mFiListItems(fi_count).StateWicId)
                    prtFoodInstList = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFisByLastUseDate("", mFiListItems(fi_count).StateWicId, Today, WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId)
                    Dim fi_benefits_count As Integer = 0

                    Dim prtFoodInst As WIC.FoodInstruments.FoodInstrumentListItem
                    For Each prtFoodInst In prtFoodInstList
                        ' Instruments with no voided date count as still active benefits.
                        If prtFoodInst.VoidedDate = Nothing Then
                            fi_benefits_count = fi_benefits_count + 1
                        End If
                    Next prtFoodInst

                    ' Both conditions must hold before the flag is cleared, and the participant is
                    ' saved only in that case.
                    If participant.Member.PendingProofBenefitIssued And fi_benefits_count = 0 Then
                        participant.Member.PendingProofBenefitIssued = False
                        participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(participant)
                    End If
                Next fi_count
            End If
            ' Reached only when no exception occurred. Any failure above leaves the dialog open
            ' with its previous result.
            Me.DialogResult = DialogResult.OK
            Me.Close()

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub chkReprintChecks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkReprintChecks.CheckedChanged

        ' Ticking reprint enables mailing but keeps the label option disabled until mailing is
        ' ticked. Unticking clears both, so no stale mailing or label choice reaches GetFISets or
        ' OK.
        If chkReprintChecks.Checked = True Then
            chkMailingChecks.Visible = True
            chkMailingChecks.Enabled = True
            chkGenMailingLabel.Visible = True
            chkGenMailingLabel.Enabled = False
        Else
            chkMailingChecks.Checked = False
            chkMailingChecks.Visible = True
            chkMailingChecks.Enabled = False
            chkGenMailingLabel.Checked = False
            chkGenMailingLabel.Visible = True
            chkGenMailingLabel.Enabled = False
        End If

    End Sub

    ' add columns to the datagrid
    Private Sub AddColumnsToChecksGrid()
        ' Called only from Load, and only for a non-empty list. Each call adds another table
        ' style.
        Dim cboTS As System.Windows.Forms.DataGridTableStyle

        cboTS = New System.Windows.Forms.DataGridTableStyle

        cboTS.RowHeadersVisible = True
        ' A DataGrid applies a table style to a bound list only when MappingName equals the list's
        ' type name, so this string must match the bound collection's class.
        cboTS.MappingName = "FoodInstrumentListItems"
        cboTS.ReadOnly = True

        ' This overrides the earlier RowHeadersVisible = True, so row headers end up hidden.
        cboTS.RowHeadersVisible = False

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(cboTS, "SerialNumber", "Benefit Number", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(cboTS, "ParticipantName", "Participant Name", 250, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(cboTS, "FirstUseDate", "First Date To Use", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(cboTS, "LastUseDate", "Last DateTo Use", 100, "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(cboTS, "IssuedDate", "Date Issued", 150, "", HorizontalAlignment.Left, False)

        cboTS.AllowSorting = True
        cboTS.ReadOnly = True

        Me.dgChecks.TableStyles.Add(cboTS)

        Me.dgChecks.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Reasons come from the VoidBenefit dictionary category, sorted by SortValue. ExternalID
    ''' becomes the SelectedValue that OK sends to the service as the void reason.
    ''' </summary>
    Private Sub LoadReasonList()
        Try
            Dim voidReasonListItems As New WIC.LocalCache.DictionaryListItems
            voidReasonListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VoidBenefit, False, False)
            voidReasonListItems.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboVoidReason
                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = voidReasonListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            ' Starts with no selection so the user must choose; Verify rejects index -1.
            cboVoidReason.SelectedIndex = -1

        Catch ex As System.Exception
            ' When the form has no parent form, the error is handled here. Otherwise it goes to
            ' the parent's handler with the parent's caption.
            If Me.ParentForm Is Nothing Then
                HandleException(ex, Me.Text)
            Else
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds a comma-separated list with no trailing comma. For example, items A, B and C give
    ''' "A,B,C", and an empty list gives "".
    ''' </summary>
    Private Function GetSerialNumbers() As String
        Dim counter As Integer
        Dim fiListItem As WIC.FoodInstruments.FoodInstrumentListItem
        Dim sb As New System.Text.StringBuilder()
        For Each fiListItem In Me.mFiListItems
            sb.Append(fiListItem.SerialNumber)
            counter += 1
            If counter < mFiListItems.Count Then
                sb.Append(",")
            End If
        Next

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Only Insert mode is checked. Delete and Modify pass straight through to the service calls.
    ''' </summary>
    Private Sub Verify()
        ' verifications for void mode
        If mMode = WIC.Common.ModeEnum.Insert Then
            Dim voidRules As New DRALENIA.BPDS.Rules
            If cboVoidReason.SelectedIndex = -1 Then
                ' The message template comes from resource 10122 with "{Control Label}" replaced
                ' by the void reason label's text. The combo's Tag is passed as the last argument.
                voidRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                              mResourceManager.GetString(10122).Replace("{Control Label}", lblVoidReaonLabel.Text), _
                              "", CType(cboVoidReason.Tag, String)))
            End If

            If voidRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(voidRules)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns one FoodInstrumentSet for each distinct FoodInstrumentSetId, found by matching a
    ''' filter on that id with Contains. For example, items in sets 5, 5 and 7 yield two sets. Every
    ''' set gets the same Mailed flag, "Y" or "N", from the mailing checkbox.
    ''' </summary>
    Private Function GetFISets() As WIC.FoodInstruments.FoodInstrumentSets
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim fiSets As New WIC.FoodInstruments.FoodInstrumentSets
        Dim fiSet As WIC.FoodInstruments.FoodInstrumentSet
        Dim fiListItem As WIC.FoodInstruments.FoodInstrumentListItem

        ' build unique list of FI sets
        For Each fiListItem In mFiListItems
            filters = New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentSetId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, fiListItem.FoodInstrumentSetId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            If Not fiSets.Contains(filters) Then
                fiSet = New WIC.FoodInstruments.FoodInstrumentSet()
                fiSet.FoodInstrumentSetID = fiListItem.FoodInstrumentSetId

                If chkMailingChecks.Checked Then
                    fiSet.Mailed = "Y"
                Else
                    fiSet.Mailed = "N"
                End If
                fiSets.Add(fiSet)
            End If
        Next

        Return fiSets
    End Function


#End Region


End Class
