' A modal dialog that edits one high-risk criteria object supplied by the caller. On load it
' copies the object's fields into the controls and left-pads numeric text so decimal points line
' up in the masked boxes. On OK it validates the controls, writes them back into the same object
' and closes with DialogResult.OK. Validation failures are collected into a rules list and thrown
' as one verification exception, so writing back and closing are skipped. The Mode property
' switches between editable and display-only, and a row whose Tip is "TOT" shows little beyond its
' description.
Imports WIC.Vendor.HighRiskCriteria

Public Class frmHiRisk_CriteriaDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Private Members "
    ''' <summary>
    ''' The object being edited. PopulateClass writes into this reference, so the caller sees the
    ''' changes once OK passes Verify.
    ''' </summary>
    Private mCriteria As WIC.Vendor.HighRiskCriteria
    ''' <summary>
    ''' The description as it was at construction; btnRestore puts it back into the text box.
    ''' </summary>
    Private mOrigDesc As String
    Friend HelpProvider1 As New HelpProvider
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Upper bound that mtbSortOrder_KeyDown enforces on each typed digit.
    ''' </summary>
    Private mMaxSortOrder As Integer
    Private mMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Reused by every Verify call and cleared at its start, so only the current attempt's failures
    ''' are reported.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
#End Region

#Region " Public Properties "
    Public Property Mode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            ' AccessControl runs on every assignment, so setting Mode before the form is shown
            ' reconfigures the buttons right away.
            mMode = Value
            AccessControl()
        End Set
    End Property
#End Region

#Region " Private Functions "
    Private Sub AccessControl()
        'make efforts to create a compatible GUI based on the set mode 
        Select Case mMode
            ' In display-only mode Cancel becomes the accept button, so Enter closes the dialog
            ' with DialogResult.Cancel, and the text and masked boxes become read-only.
            Case Common.FormModeTypeEnum.DisplayOnly
                btnOK.Visible = False
                btnCancel.Text = "OK"
                Me.AcceptButton = btnCancel
                '4.9 8220 read only all fields
                txtDescription.ReadOnly = True
                mtbFactor.ReadOnly = True
                mtbSortOrder.ReadOnly = True
                mtbValue.ReadOnly = True
            Case Else
                btnOK.Visible = True
                btnCancel.Text = "Cancel"
                Me.AcceptButton = btnOK
        End Select
    End Sub
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Stores a reference to the criteria object and keeps its description for later restoring.
    ''' Field values are loaded into the controls later, in the Load handler.
    ''' </summary>
    Sub New(ByRef criteria As WIC.Vendor.HighRiskCriteria, ByVal maxSortOrder As Integer)

        Cursor = Cursors.WaitCursor

        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            mCriteria = criteria
            mOrigDesc = criteria.Description
            mMaxSortOrder = maxSortOrder

            ' The totals row keeps only its name and description editable; sort order, factor, tip
            ' and the check boxes are hidden.
            If criteria.Tip = "TOT" Then
                'do not show details about the TOT row
                'leave only description
                mtbSortOrder.Visible = False
                mtbFactor.Visible = False
                lblFactor.Visible = False
                lblSortOrder.Visible = False
                chkInclude.Visible = False
                chkAutoAssign.Visible = False
                lblTipValue.Visible = False
                lblTip.Visible = False
            End If



        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            ' The help file path is built from the application's base directory, and topic "31200"
            ' is bound to the whole form.
            HelpProvider1.HelpNamespace() = AppDomain.CurrentDomain.BaseDirectory() & _
                                            WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WorldVendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "31200")
            ' Runs after the help setup so the controls are filled before the form is shown.
            DisplayClass()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If btnOK.Visible = False Then btnCancel.PerformClick()

        Cursor = Cursors.WaitCursor

        Try
            ' Verify throws when any rule fails, which skips PopulateClass and Close, so the
            ' criteria object stays unchanged.
            Verify()
            PopulateClass()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        txtDescription.Text = mOrigDesc
    End Sub

    'MSSUP-232 4.7 Item5 Sort Order
    '4.9 #9996
    Private Sub mtbSortOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtbSortOrder.KeyDown
        Try
            ' Chr(KeyValue) gives the digit for top-row keys. Numpad keys have their own codes, so
            ' they are mapped to a digit by their offset from NumPad0; NumPad7 becomes "7".
            Dim keyChar As String = Chr(e.KeyValue)
            If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then keyChar = CStr(e.KeyCode - Keys.NumPad0)
            ' The check runs only when the box already has text, so the first digit in an empty
            ' box is always accepted.
            If keyChar >= "0" And keyChar <= "9" AndAlso mtbSortOrder.Text.Length > 0 Then
                Dim leftPart As String
                Dim rightPart As String
                Dim starting As Integer
                ' Builds the text as it would look after the key press: the part left of the
                ' selection, then the key, then the part right of it. Positions are clamped to the
                ' text length. Example: with "12" and the caret at 1, pressing 5 gives "152",
                ' which is rejected if the maximum is 100.
                starting = mtbSortOrder.SelectionStart
                If starting > mtbSortOrder.Text.Length Then
                    starting = mtbSortOrder.Text.Length
                End If
                leftPart = mtbSortOrder.Text.Substring(0, starting)
                starting = mtbSortOrder.SelectionStart + mtbSortOrder.SelectionLength
                If starting > mtbSortOrder.Text.Length Then
                    starting = mtbSortOrder.Text.Length
                End If
                rightPart = mtbSortOrder.Text.Substring(starting)
                Dim mySorOrder As String = leftPart + keyChar + rightPart
                ' A value too large for CInt throws, and the Catch below reports it through
                ' HandleException.
                If Not IsNumeric(mySorOrder) OrElse CInt(mySorOrder) > mMaxSortOrder _
                  Then
                    'MSSUP-257 4.9
                    e.Handled = True
                    e.SuppressKeyPress = True
                End If
                'MSSUP-247 4.9
            ElseIf e.KeyCode = Keys.Space Then
                ' Spaces are swallowed so the sort order cannot contain blanks.
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    'MSSUP-232 Remove any non-numeric characters                      
    Private Sub mtbSortOrder_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbSortOrder.Leave
        ' Spaces the mask leaves behind are dropped. Text that is still non-numeric is cleared, so
        ' Verify then reports the field as empty.
        Dim mySort As String = mtbSortOrder.Text.Replace(" ", "")
        If mySort.Length > 0 AndAlso Not IsNumeric(mySort) _
          Then
            mtbSortOrder.Text = ""
        Else
            mtbSortOrder.Text = mySort
        End If
    End Sub

    'MSSUP-232 4.7 Item5 Factor                  
    Private Sub mtbFactor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbFactor.Leave
        ' Strips "$" and spaces, then pads the left side so the integer part fills seven
        ' characters. Example: "12.5" has its point at 2, so five spaces are added in front.
        Dim myFactor As String = mtbFactor.Text.Replace("$", "").Replace(" ", "")
        If myFactor.Length > 0 AndAlso Not IsNumeric(myFactor) _
          Then
            mtbFactor.Text = ""
        Else
            Dim i As Integer = myFactor.IndexOf(".")
            If i < 0 Then
                i = myFactor.Length
            End If
            mtbFactor.Text = "       ".Substring(i) + myFactor
        End If
    End Sub

    Private Sub mtbValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbValue.Leave
        ' Re-aligns the typed value to the criteria's format each time focus leaves the box.
        mtbValue.Text = LeftPadString(mtbValue.Text, mCriteria.ValueFormat, "$%")


    End Sub

    ''' <summary>
    ''' Removes spaces and each character in CharsToIgnore from both the value and the pattern.
    ''' Non-numeric text returns "". Otherwise the value is padded with spaces so its decimal point
    ''' lines up with the pattern's. Example: pattern "$999.99" becomes "999.99" with the point at
    ''' 3; value "5.25" has it at 1, giving "  5.25".
    ''' </summary>
    Private Function LeftPadString(ByVal Value As String, ByVal Pattern As String, ByVal CharsToIgnore As String) As String

        Dim retVal As String = ""
        Dim workVal As String

        Try
            workVal = Value.Replace(" ", "")

            For CharacterIndex As Int16 = 0 To CharsToIgnore.Length - 1
                workVal = workVal.Replace(CharsToIgnore.Substring(CharacterIndex, 1), "")
                Pattern = Pattern.Replace(CharsToIgnore.Substring(CharacterIndex, 1), "")
            Next CharacterIndex

            If workVal.Length > 0 AndAlso Not IsNumeric(workVal) Then
                retVal = ""
                ' Leaves the Try early so the padding is skipped and "" is returned.
                Exit Try
            End If

            Dim PatternDecimal As Integer = Pattern.IndexOf(".")
            'remove code that makes 400 become 4,000
            If PatternDecimal = -1 Then 'no decimal portion defined, use entire string as length
                ' Without a point in the pattern, the whole pattern length counts as the integer
                ' width.
                PatternDecimal = Len(Pattern)
            End If

            Dim ValueDecimal As Integer = workVal.IndexOf(".")
            If ValueDecimal < 0 Then ValueDecimal = workVal.Length

            ' If the value has more integer digits than the pattern, the count is negative and
            ' Space throws; the Catch rethrows it to the caller.
            retVal = Space(PatternDecimal - ValueDecimal) & workVal

        Catch ex As Exception
            retVal = ""
            Throw
        End Try

        Return retVal

    End Function
#End Region

#Region " Private Methods "

    Private Sub DisplayClass()
        ' The mask is set before any text is assigned, so the padded value is laid into the right
        ' format.
        mtbValue.Mask = mCriteria.ValueFormat
        lblNameValue.Text = mCriteria.Name
        chkAutoAssign.Checked = mCriteria.AutoAssign
        lblOperatorValue.Text = mCriteria.Operator
        mtbValue.Text = LeftPadString(mCriteria.Value.ToString(), mCriteria.ValueFormat, "$%")
        lblTipValue.Text = mCriteria.Tip
        ' The factor is shown as integer part plus a two-place fraction. Example: 12.5 gives "12"
        ' and ".50", padded to five spaces plus "12.50".
        Dim myFactor As String = Format(Math.Floor(mCriteria.Factor), "General Number")
        Dim myDecimal As String = Format(mCriteria.Factor - CInt(myFactor), ".00")
        mtbFactor.Text = "       ".Substring(myFactor.Length) + myFactor + myDecimal
        chkInclude.Checked = mCriteria.Include
        mtbSortOrder.Text = mCriteria.SortOrder.ToString()
        txtDescription.Text = mCriteria.Description
        ' With no operator there is nothing to compare against, so AutoAssign and Value are
        ' disabled; Verify then skips the Value check because it tests Enabled.
        If mCriteria.Operator = "" Then
            Me.chkAutoAssign.Enabled = False
            Me.mtbValue.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs only after Verify succeeds, which is what makes the CDec and CInt conversions below
    ''' expected to succeed.
    ''' </summary>
    Private Sub PopulateClass()

        mCriteria.AutoAssign = chkAutoAssign.Checked
        ' The "%", "$" and the mask's currency sign are removed before Val. Val returns 0 for empty text.
        mCriteria.Value = Val(mtbValue.Text.Trim.Replace("%", "").Replace("$", "").Replace(mtbValue.Culture.NumberFormat.CurrencySymbol, ""))
        mCriteria.Factor = CDec(mtbFactor.Text)

        mCriteria.Include = chkInclude.Checked
        mCriteria.SortOrder = CInt(mtbSortOrder.Text)
        mCriteria.Description = txtDescription.Text

    End Sub

    Private Sub Verify()

        Try

            ' Clears earlier error highlights and rules before checking the controls again. Each
            ' rule carries the failing control's Tag.
            ClearHalo()
            mBrokenRules.Clear()
            Dim message As String

            ' "And" evaluates both sides. When the factor box is disabled but holds non-numeric
            ' text, the ElseIf's CDbl throws, and the Catch turns that into an error rule.
            If Not IsNumeric(mtbFactor.Text) And mtbFactor.Enabled Then
                message = mResourceManager.GetString(10024D).Replace("{Control Label}", lblFactor.Text)
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", mtbFactor.Tag.ToString))
                'MSSUP-247 4.9 
            ElseIf CDbl(mtbFactor.Text) > 9999999.99 Then
                message = "The Factor must be less than 10,000,000"
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", mtbFactor.Tag.ToString))
            End If

            If txtDescription.Text.Trim = "" And txtDescription.Enabled Then
                message = mResourceManager.GetString(10024D).Replace("{Control Label}", lblDescription.Text)
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", txtDescription.Tag.ToString))
            End If

            If mtbSortOrder.Text.Trim = "" And mtbSortOrder.Enabled Then
                message = mResourceManager.GetString(10024D).Replace("{Control Label}", lblSortOrder.Text)
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", mtbSortOrder.Tag.ToString))
            End If

            If mtbValue.Enabled Then
                If mtbValue.Text.Trim = "" And mtbValue.Enabled Then
                    message = mResourceManager.GetString(10024D).Replace("{Control Label}", lblValue.Text)

                    mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", mtbValue.Tag.ToString))
                End If
            End If

        Catch ex As Exception
            ' Any exception raised while checking becomes an error rule instead of escaping
            ' directly.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")

        Finally

            ' Runs whether or not the checks threw, so every failure reaches the caller as one
            ' FormVerificationException.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try

    End Sub

#End Region

End Class
