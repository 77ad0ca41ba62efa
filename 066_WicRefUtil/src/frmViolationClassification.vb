' Shows a modal editor for one violation classification record: a code, a description, a
' subsequent period, and for each of three occurrences either a fine amount or a disqualification
' length. The caller sets FormMode before the form loads. It also sets the record id for Edit or
' View, or the list of codes already in use for Add. Load then runs Initialize, which fetches the
' record from the vendor service as XML in Edit and View. OK runs Verify, which gathers every
' broken rule and throws them together; only when it passes does OK build a one-row dataset, send
' its XML to the save service and expose the returned id through ViolationClassification.
' CheckPreconditionsOK checks the current staff member's permissions for the requested mode.
#Region " Usings "

Imports System.Text.RegularExpressions
Imports WIC.Windows.Common
#End Region

Public Class frmViolationClassification
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Declarations "

    ''' <summary>
    ''' Set by the caller before the form loads; it drives Initialize, the duplicate check in
    ''' Verify, the save flag, and whether the radio handlers toggle fields.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Refilled on every Verify call; each rule carries the Tag, that is the control name, of the
    ''' field it concerns.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtil As wic.Common.Utilities
    ''' <summary>
    ''' Key of the record to load in Edit and View; after a successful save it holds the id returned
    ''' by the service.
    ''' </summary>
    Private mViolationClassificationId As String
    ''' <summary>
    ''' One-based VB Collection of codes already in use, read only by the Add-mode uniqueness check,
    ''' so it must be set before OK is pressed in Add mode.
    ''' </summary>
    Private mViolationclassificationIds As Collection
    ''' <summary>
    ''' Exposed only through the DataSet property; Initialize and OK each build their own local
    ''' dataset instead of using this one.
    ''' </summary>
    Private mdsViolationClassification As wic.Utilities.dsViolationClassification
    Private Const FormTitleAddMode As String = "Add Violation Classification"
    Private Const FormTitleEditMode As String = "Edit Violation Classification"
    Private Const FormTitleViewMode As String = "Violation Classifications"
    ''' <summary>
    ''' Held as text; the form KeyPress handler compares it with a character code through implicit
    ''' conversion, so code 13 (carriage return) triggers OK.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Property Procedures "

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only: the form reads the list in Verify but never hands it back.
    ''' </summary>
    Public WriteOnly Property ViolationclassificationIDs() As Collection
        Set(ByVal Value As Collection)
            mViolationclassificationIds = Value
        End Set
    End Property

    ''' <summary>
    ''' Carries a record id rather than the classification text: an input for loading and an output
    ''' after saving.
    ''' </summary>
    Public Property ViolationClassification() As String
        Get
            Return Me.mViolationClassificationId
        End Get
        Set(ByVal Value As String)
            Me.mViolationClassificationId = Value
        End Set
    End Property

    Public Property DataSet() As wic.Utilities.dsViolationClassification
        Get
            Return Me.mdsViolationClassification
        End Get
        Set(ByVal Value As wic.Utilities.dsViolationClassification)
            Me.mdsViolationClassification = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Runs from Load: sets the icon, tags controls for rule reporting, then either presets an
    ''' empty Add form or fills the fields from the service record and locks them as Edit or View
    ''' requires.
    ''' </summary>
    Private Sub Initialize()
        ' Set the Form Icon
        Me.Icon = wic.Common.ResourceManager.Icons(wic.Common.ResourceManager.IconResourceLocatorTypeEnum.ViolationClassification)

        ' Set Control Tag = Control Name for Input Validation
        Dim c As Control
        Dim child As Control
        ' Only top-level controls and their direct children are tagged; a control nested deeper
        ' keeps its designer Tag.
        For Each c In Controls
            c.Tag = c.Name
            For Each child In c.Controls
                child.Tag = child.Name
            Next
        Next
        If FormMode = FormModeTypeEnum.Add Then
            Me.Text = FormTitleAddMode

            ' Checking each fine-amount radio fires its CheckedChanged handler, which sets the
            ' disqualification box to 0 and disables it, so a new record starts with fines chosen
            ' for all three occurrences.
            Me.rb1stOccurrenceFineAmount.Checked = True

            Me.rb2ndOccurrenceFineAmount.Checked = True
            Me.rb3rdOccurrenceFineAmount.Checked = True
        ElseIf FormMode = FormModeTypeEnum.Edit Or FormMode = FormModeTypeEnum.View Then
            Dim dsViolationClassification As New wic.Utilities.dsViolationClassification
            Dim objtranslator As New DRALENIA.BPDS.DataAccess.Translator
            Dim drViolationClassificationRow As wic.Utilities.dsViolationClassification.dtViolationClassificationRow
            ' Edit and View have nothing to load without a key; this exception reaches
            ' HandleException in the Load handler.
            If mViolationClassificationId = String.Empty Then
                Throw New Exception("Please set the Violation Classification ID")
            End If
            ' The service returns the record as an XML string, which is read into a typed dataset.
            ' Only the first row is used, and an empty table makes Rows(0) throw into the Load
            ' handler.
            Dim strViolationClassification As String = wic.ServiceAgents.ServiceInstance.VendorServices.GetViolationClassification(mViolationClassificationId)
            Dim stringReader As New System.IO.StringReader(strViolationClassification)
            dsViolationClassification.ReadXml(stringReader)

            drViolationClassificationRow = CType(dsViolationClassification.dtViolationClassification.Rows(0), wic.Utilities.dsViolationClassification.dtViolationClassificationRow)

            Me.txtViolationClassification.Text = drViolationClassificationRow.violationClassification.ToString
            Me.txtDescription.Text = drViolationClassificationRow.Description.ToString
            ' A fine is shown when one is set or when no disqualification length is set. Fine 0
            ' with length 0 shows the fine radio with 0, and fine 0 with length 30 shows the
            ' length radio with 30. Checking a radio runs its handler, which zeroes the other
            ' field outside View mode.
            If drViolationClassificationRow.FirstOccuranceFineAmount > 0 Or drViolationClassificationRow.FirstOccuranceDisqLength = 0 Then
                ucc1stOccurrenceFineAmount.Value = drViolationClassificationRow.FirstOccuranceFineAmount
                rb1stOccurrenceFineAmount.Checked = True
            Else
                txt1stOccurrenceDisqlength.Text = CType(drViolationClassificationRow.FirstOccuranceDisqLength, String)
                rb1stOccurrenceDisqLength.Checked = True
            End If
            Me.txtSubsequentPeriod.Text = CType(drViolationClassificationRow.SubsequentPeriod, String)
            If drViolationClassificationRow.SecondOccuranceFineAmount > 0 Or drViolationClassificationRow.SecondOccuranceDisqLength = 0 Then
                ucc2ndOccurrenceFineAmount.Value = drViolationClassificationRow.SecondOccuranceFineAmount
                rb2ndOccurrenceFineAmount.Checked = True
            Else
                rb2ndOccurrenceDisqLength.Checked = True
                txt2ndOccurrenceDisqlength.Text = CType(drViolationClassificationRow.SecondOccuranceDisqLength, String)

            End If
            If drViolationClassificationRow.ThirdOccuranceFineAmount > 0 Or drViolationClassificationRow.ThirdOccuranceDisqLength = 0 Then
                ucc3rdOccurrenceFineAmount.Value = drViolationClassificationRow.ThirdOccuranceFineAmount
                rb3rdOccurrenceFineAmount.Checked = True
            Else
                txt3rdOccurrenceDisqlength.Text = CType(drViolationClassificationRow.ThirdOccuranceDisqLength, String)
                rb3rdOccurrenceDisqLength.Checked = True
            End If
            ' Edit keeps the code field read-only, so the existing code cannot be changed.
            If FormMode = FormModeTypeEnum.Edit Then
                Me.Text = FormTitleEditMode
                Me.txtViolationClassification.Enabled = False
            End If

            ' Only top-level TextBox and RadioButton controls are disabled here; the radio
            ' handlers skip View mode, so checking radios above does not re-enable any field.
            If FormMode = FormModeTypeEnum.View Then
                Me.Text = FormTitleViewMode
                Dim eachctrl As Control
                For Each eachctrl In Controls
                    If TypeOf eachctrl Is TextBox Or TypeOf eachctrl Is RadioButton Then
                        eachctrl.Enabled = False
                    End If
                Next

                Me.btnOK.Visible = False
                ' Assigning CancelButton maps the Escape key to btnCancel.
                Me.CancelButton = Me.btnCancel
                Me.btnCancel.Text = "Close"

            End If

        End If
    End Sub

    ''' <summary>
    ''' Checks every field, appending one rule per problem, and throws a single
    ''' FormVerificationException holding all of them if any were found; returning normally means
    ''' the input passed.
    ''' </summary>
    Private Sub Verify()
        ' IsMatch succeeds if any one character is A-Z or 0-9, so both A and B7 pass; the KeyPress
        ' filter and the upper-casing in TextChanged shape what can be typed.
        Dim rgx As Regex = New Regex("[A-Z0-9]")

        Try
            ' Rules and field highlights from an earlier attempt are cleared before rechecking.
            mBrokenRules.Clear()
            ClearHalo()

            If txtViolationClassification.Text.Trim = String.Empty Then
                mBrokenRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                    wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", Me.lblViolationClassification.Text), _
                    "", _
                    CType(Me.txtViolationClassification.Tag, String))
            ElseIf Not rgx.IsMatch(txtViolationClassification.Text) Then
                mBrokenRules.Add( _
                      DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                      "Violation Classification Valid Values are A-Z or 0-9", _
                      "", _
                      CType(Me.txtViolationClassification.Tag, String))
            ElseIf mFormMode = FormModeTypeEnum.Add Then
                ' The Int16 counter walks the one-based collection, and each matching entry adds
                ' its own rule.
                Dim count As Int16
                For count = 1 To Me.mViolationclassificationIds.Count
                    If txtViolationClassification.Text.Trim = mViolationclassificationIds(count) Then
                        mBrokenRules.Add( _
                        DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                         wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.UniqueValue).Replace("{Control Label}", Me.lblViolationClassification.Text), _
                        "", _
                        CType(Me.txtViolationClassification.Tag, String))
                    End If
                Next
            End If

            If txtDescription.Text.Trim = String.Empty Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                              wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", Me.lblDescription.Text), _
                              "", _
                               CType(Me.txtDescription.Tag, String))
            End If

            ' Only the field behind the selected radio is checked, because the radio handler has
            ' zeroed the other one.
            If rb1stOccurrenceFineAmount.Checked Then
                ' An empty currency control reports DBNull, which counts as a missing fine.
                If ucc1stOccurrenceFineAmount.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                           wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", "Fine Amount"), _
                                             "", _
                                              CType(Me.ucc1stOccurrenceFineAmount.Tag, String))

                ElseIf ucc1stOccurrenceFineAmount.Value < 0 Then

                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                    wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", "Fine Amount"), _
                                                    "", CType(Me.ucc1stOccurrenceFineAmount.Tag, String)))

                End If
            ElseIf rb1stOccurrenceDisqLength.Checked Then
                If Me.txt1stOccurrenceDisqlength.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                          wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", rb1stOccurrenceDisqLength.Text), _
                                            "", _
                                             CType(Me.txt1stOccurrenceDisqlength.Tag, String))
                ElseIf CType(Me.txt1stOccurrenceDisqlength.Text, Double) <= 0 Then
                    ' Zero is rejected along with negatives, and the word Quantity in the resource
                    ' text is replaced with the radio caption. Text that cannot convert to Double
                    ' throws out of Verify into the OK handler.
                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                   wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", rb1stOccurrenceDisqLength.Text), _
                                                   "", CType(Me.txt1stOccurrenceDisqlength.Tag, String)))
                End If
            End If
            ' The subsequent period is required whichever radios are checked.
            If (txtSubsequentPeriod.Text.Trim.Length = 0) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                           wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", Me.lblSubSequentPeriod.Text), _
                                             "", _
                                              CType(Me.txtSubsequentPeriod.Tag, String))

            ElseIf CType(Me.txtSubsequentPeriod.Text, Double) <= 0 Then
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", Me.lblSubSequentPeriod.Text), _
                                                "", CType(Me.txtSubsequentPeriod.Tag, String)))
            End If
            ' The second and third occurrences repeat the same two-branch check used for the
            ' first.
            If rb2ndOccurrenceFineAmount.Checked Then
                If ucc2ndOccurrenceFineAmount.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                           wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", "Fine Amount"), _
                                             "", _
                                              CType(Me.ucc2ndOccurrenceFineAmount.Tag, String))

                ElseIf ucc2ndOccurrenceFineAmount.Value < 0 Then

                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                    wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", "Fine Amount"), _
                                                    "", CType(Me.ucc2ndOccurrenceFineAmount.Tag, String)))

                End If
            ElseIf rb2ndOccurrenceDisqLength.Checked Then

                If Me.txt2ndOccurrenceDisqlength.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                               wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", rb2ndOccurrenceDisqLength.Text), _
                                                 "", _
                                                  CType(Me.txt2ndOccurrenceDisqlength.Tag, String))

                ElseIf CType(Me.txt2ndOccurrenceDisqlength.Text, Double) <= 0 Then
                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                    wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", rb2ndOccurrenceDisqLength.Text), _
                                                    "", CType(Me.txt2ndOccurrenceDisqlength.Tag, String)))
                End If
            End If
            If rb3rdOccurrenceFineAmount.Checked Then
                If ucc3rdOccurrenceFineAmount.Value Is DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                           wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", "Fine Amount"), _
                                             "", _
                                              CType(Me.ucc3rdOccurrenceFineAmount.Tag, String))

                ElseIf ucc3rdOccurrenceFineAmount.Value < 0 Then

                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                    wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", "Fine Amount"), _
                                                    "", CType(Me.ucc3rdOccurrenceFineAmount.Tag, String)))

                End If
            ElseIf rb3rdOccurrenceDisqLength.Checked Then
                If Me.txt3rdOccurrenceDisqlength.Text.Trim.Length = 0 Then

                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                              wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.ReqdField).Replace("{Control Label}", rb3rdOccurrenceDisqLength.Text), _
                                                "", _
                                                 CType(Me.txt3rdOccurrenceDisqlength.Tag, String))

                ElseIf CType(Me.txt3rdOccurrenceDisqlength.Text, Double) <= 0 Then
                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, _
                                                      wic.Common.ResourceManager.EditStrings(wic.Common.ResourceManager.EditErrorMessagesTypeEnum.CannotBeNegative).Replace("Quantity", rb3rdOccurrenceDisqLength.Text), _
                                                      "", CType(Me.txt3rdOccurrenceDisqlength.Tag, String)))
                End If
            End If
            ' Because all rules are collected before this point, the user sees every problem at
            ' once; btnOK_Click catches the exception.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Sets the wait cursor and help topic, then builds the form through Initialize; the Finally
    ''' block restores the cursor even when loading fails.
    ''' </summary>
    Private Sub frmViolationClassification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            HaloColor = Color.FromArgb(255, 128, 0)

            ' The help file path is the application base directory joined with the relative path
            ' returned for this executable.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & wic.Common.HelpIntegration.GetHelpPath(wic.Common.HelpIntegration.MainExecutableEnum.WicRefUtil, wic.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "400600") 'Product–Add/Edit Violation Classification popup

            ' Initialize runs inside the Try block, so a missing id or a failed service call is
            ' reported through HandleException.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel leaves ViolationClassification unchanged, so the caller sees the id it passed
            ' in, if any.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Validates, saves the record through the vendor service and closes the dialog with OK. Any
    ''' failure is shown to the user and leaves the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ok As Boolean = False
        Try
            ' A failed Verify throws, which skips the save and leaves DialogResult unset, so the
            ' dialog stays open for correction.
            Verify()

            Dim dsViolationClassification As New wic.Utilities.dsViolationClassification
            Dim drViolationClassificationRow As wic.Utilities.dsViolationClassification.dtViolationClassificationRow = dsViolationClassification.dtViolationClassification.NewdtViolationClassificationRow

            ' Both the fine and the length are written for each occurrence, and the radio handlers
            ' keep 0 in the one not chosen. The Int16 conversions throw for lengths or periods
            ' above 32767, and HandleException reports that.
            With drViolationClassificationRow
                .violationClassification = Me.txtViolationClassification.Text.Trim
                .Description = Me.txtDescription.Text.Trim
                .FirstOccuranceFineAmount = CType(Me.ucc1stOccurrenceFineAmount.Value, Double)
                .FirstOccuranceDisqLength = CType(Me.txt1stOccurrenceDisqlength.Text.Trim, Int16)
                .SubsequentPeriod = CType(Me.txtSubsequentPeriod.Text.Trim, Int16)
                .SecondOccuranceFineAmount = CType(Me.ucc2ndOccurrenceFineAmount.Value, Double)
                .SecondOccuranceDisqLength = CType(Me.txt2ndOccurrenceDisqlength.Text.Trim, Int16)
                .ThirdOccuranceFineAmount = CType(Me.ucc3rdOccurrenceFineAmount.Value, Double)
                .ThirdOccuranceDisqLength = CType(Me.txt3rdOccurrenceDisqlength.Text.Trim, Int16)
                ' View mode hides OK, so only Add and Edit reach this point and set a flag.
                If Me.FormMode = FormModeTypeEnum.Add Then
                    .Flag = "I"
                ElseIf Me.FormMode = FormModeTypeEnum.Edit Then
                    .Flag = "U"
                End If

            End With

            dsViolationClassification.dtViolationClassification.AdddtViolationClassificationRow(drViolationClassificationRow)
            ' The returned id becomes ViolationClassification, which the caller can read after the
            ' dialog closes with OK.
            Dim strViolationClassificationId As String = wic.ServiceAgents.ServiceInstance.VendorServices.SaveViolationClassification(dsViolationClassification.GetXml())
            Me.ViolationClassification = strViolationClassificationId
            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmViolationClassification_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' A carriage return anywhere on the form runs the same OK path, Verify included.
        If Asc(e.KeyChar) = EnterKey Then
            'OK Button
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region " Text Change and KeyDown Handlers "

    Private Sub txtViolationClassification_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtViolationClassification.KeyPress
        ' Keys that are not alphanumeric are swallowed by marking the event handled.
        e.Handled = Not wic.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub txtViolationClassification_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtViolationClassification.TextChanged
        'set UpperCase and cursor on the last character position
        txtViolationClassification.Text = UCase(txtViolationClassification.Text)
        ' Assigning Text raises TextChanged again, but the repeat call finds the text already
        ' upper-case. Replacing Text resets the caret, so it is moved back to the end.
        txtViolationClassification.SelectionStart = txtViolationClassification.Text.Trim.Length
    End Sub

    Private Sub rb1stOccurrenceFineAmount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1stOccurrenceFineAmount.CheckedChanged
        ' Outside View mode, choosing a fine enables the fine box, forces the length to 0 and
        ' disables it, so only one penalty per occurrence is kept.
        If rb1stOccurrenceFineAmount.Checked And Not mFormMode = FormModeTypeEnum.View Then
            ucc1stOccurrenceFineAmount.Enabled = True
            txt1stOccurrenceDisqlength.Text = 0
            txt1stOccurrenceDisqlength.Enabled = False
        End If
    End Sub

    Private Sub rb1stOccurrenceDisqLength_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1stOccurrenceDisqLength.CheckedChanged
        ' Choosing a length mirrors the fine case: the length box is enabled and the fine is set
        ' to 0.0 and disabled.
        If rb1stOccurrenceDisqLength.Checked And Not mFormMode = FormModeTypeEnum.View Then
            txt1stOccurrenceDisqlength.Enabled = True
            ucc1stOccurrenceFineAmount.Value = 0.0
            ucc1stOccurrenceFineAmount.Enabled = False
        End If
    End Sub
    Private Sub rb2ndOccurrenceFineAmount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2ndOccurrenceFineAmount.CheckedChanged
        If rb2ndOccurrenceFineAmount.Checked And Not mFormMode = FormModeTypeEnum.View Then
            ucc2ndOccurrenceFineAmount.Enabled = True
            txt2ndOccurrenceDisqlength.Text = 0

            txt2ndOccurrenceDisqlength.Enabled = False
        End If
    End Sub

    Private Sub rb2ndOccurrenceDisqLength_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2ndOccurrenceDisqLength.CheckedChanged
        If rb2ndOccurrenceDisqLength.Checked And Not mFormMode = FormModeTypeEnum.View Then
            txt2ndOccurrenceDisqlength.Enabled = True
            ucc2ndOccurrenceFineAmount.Value = 0.0
            ucc2ndOccurrenceFineAmount.Enabled = False
        End If
    End Sub

    Private Sub rb3rdOccurrenceFineAmount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3rdOccurrenceFineAmount.CheckedChanged
        ' Applies the same fine-or-length toggle to the third occurrence, skipped in View mode.
        If Not mFormMode = FormModeTypeEnum.View Then
            ucc3rdOccurrenceFineAmount.Enabled = True
            txt3rdOccurrenceDisqlength.Text = 0
            txt3rdOccurrenceDisqlength.Enabled = False
        End If
    End Sub

    Private Sub rb3rdOccurrenceDisqLength_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3rdOccurrenceDisqLength.CheckedChanged
        If Not mFormMode = FormModeTypeEnum.View Then
            txt3rdOccurrenceDisqlength.Enabled = True
            ucc3rdOccurrenceFineAmount.Value = 0.0
            ucc3rdOccurrenceFineAmount.Enabled = False
        End If
    End Sub

    Private Sub txt1stOccurrenceDisqlength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt1stOccurrenceDisqlength.KeyPress
        Try
            ' Keys rejected by IsNumericCharacter are swallowed; the text is still converted to
            ' Double in Verify and to Int16 on save.
            e.Handled = Not wic.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txt2ndOccurrenceDisqlength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt2ndOccurrenceDisqlength.KeyPress
        Try
            e.Handled = Not wic.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txt3rdOccurrenceDisqlength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt3rdOccurrenceDisqlength.KeyPress
        Try
            e.Handled = Not wic.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The subsequent period accepts keys under the same numeric filter as the length boxes.
    ''' </summary>
    Private Sub txtSubsequentPeriod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubsequentPeriod.KeyPress
        Try
            e.Handled = Not wic.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub ucc1stOccurrenceFineAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ucc1stOccurrenceFineAmount.KeyUp
        ' When a key leaves the control showing only its blank pattern, the value is set back to
        ' 0, so an emptied fine reads as zero.
        If Me.ucc1stOccurrenceFineAmount.Text = "$    .  " Then
            Me.ucc1stOccurrenceFineAmount.Value = 0
        End If
    End Sub
    Private Sub ucc2ndOccurrenceFineAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ucc2ndOccurrenceFineAmount.KeyUp
        If Me.ucc2ndOccurrenceFineAmount.Text = "$    .  " Then
            Me.ucc2ndOccurrenceFineAmount.Value = 0
        End If
    End Sub
    Private Sub ucc3rdOccurrenceFineAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ucc3rdOccurrenceFineAmount.KeyUp
        If Me.ucc3rdOccurrenceFineAmount.Text = "$    .  " Then
            Me.ucc3rdOccurrenceFineAmount.Value = 0
        End If
    End Sub
#End Region

#Region " Security "
    ''' <summary>
    ''' Turns every input on the form on or off together; CheckPreconditionsOK calls it for View
    ''' mode.
    ''' </summary>
    Private Sub EnableFields(ByVal Enabled As Boolean)
        Me.txtViolationClassification.Enabled = Enabled
        Me.txtDescription.Enabled = Enabled
        Me.rb1stOccurrenceFineAmount.Enabled = Enabled
        Me.rb1stOccurrenceDisqLength.Enabled = Enabled
        Me.ucc1stOccurrenceFineAmount.Enabled = Enabled
        Me.txt1stOccurrenceDisqlength.Enabled = Enabled
        Me.txtSubsequentPeriod.Enabled = Enabled
        Me.rb2ndOccurrenceFineAmount.Enabled = Enabled
        Me.rb2ndOccurrenceDisqLength.Enabled = Enabled
        Me.ucc2ndOccurrenceFineAmount.Enabled = Enabled
        Me.txt2ndOccurrenceDisqlength.Enabled = Enabled
        Me.rb3rdOccurrenceFineAmount.Enabled = Enabled
        Me.rb3rdOccurrenceDisqLength.Enabled = Enabled
        Me.ucc3rdOccurrenceFineAmount.Enabled = Enabled
        Me.txt3rdOccurrenceDisqlength.Enabled = Enabled
    End Sub
    ''' <summary>
    ''' Supplies the verb for the permission-denied message; any mode outside the three gives
    ''' access.
    ''' </summary>
    Private Function RequestedAccessVerb() As String
        Select Case Me.mFormMode
            Case wic.Windows.Common.FormModeTypeEnum.Add : Return "add"
            Case wic.Windows.Common.FormModeTypeEnum.Edit : Return "edit"
            Case wic.Windows.Common.FormModeTypeEnum.View : Return "view"
            Case Else : Return "access"
        End Select
    End Function
    ''' <summary>
    ''' Denies the form unless the staff member has Write on ReferenceVendor and, in Add or Edit,
    ''' also Create; Write without Create is therefore enough for View only. On denial it formats a
    ''' resource message with the verb and the form title and passes it to RaiseBusinessException,
    ''' returning False if control comes back. Otherwise it returns True, and in View mode it also
    ''' disables all inputs and hides OK.
    ''' </summary>
    Public Function CheckPreconditionsOK() As Boolean
        Dim PreconditionsOK As Boolean = False
        Try

            If Not wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(wic.Security.AccessLevelTypeEnum.Write, wic.Security.FeatureTypeEnum.ReferenceVendor) Or _
                (Not wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(wic.Security.AccessLevelTypeEnum.Create, wic.Security.FeatureTypeEnum.ReferenceVendor) And (mFormMode = FormModeTypeEnum.Add Or mFormMode = FormModeTypeEnum.Edit)) Then
                Dim resourceMgr As New wic.Common.ResourceManager
                Dim message As String = String.Format(resourceMgr.GetString(5112), RequestedAccessVerb, Me.Text)
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Msg, message, "", "")
                Exit Try
            End If

            If mFormMode = FormModeTypeEnum.View Then
                'Disable all field and enable cancel button 
                EnableFields(False)
                btnOK.Visible = False
                btnCancel.Text = "Close"

                PreconditionsOK = True
                Exit Try
            End If
            'all other conditions pass, return ok
            PreconditionsOK = True
        Catch ex As Exception
            ' A bare Throw keeps the original stack trace.
            Throw
        End Try
        Return PreconditionsOK
    End Function

#End Region

End Class
