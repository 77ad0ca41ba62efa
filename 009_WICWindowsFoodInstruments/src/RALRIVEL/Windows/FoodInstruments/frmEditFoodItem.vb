' Runs a dialog for editing one food prescription item's quantity and, where allowed, its special
' prescription start and end dates. The caller must set FoodPrescriptionItem, the minimum, maximum
' and increment values and optionally CertEndDate before the form loads. The Load handler looks up
' the catalog item, sets up the quantity spinner and decides whether the date controls are
' enabled. OK, or Enter pressed on the form, runs Verify. Verify throws FormVerificationException
' with the broken rules on failure. On success the quantity and dates are written back into the
' same FoodPrescriptionItem object and DialogResult becomes OK.
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Utilities
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports DRALENIA.BPDS
Imports WIC.Windows.Common

Namespace Global.WIC.Windows.FoodInstruments
Public Class frmEditFoodItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Constants "

    ''' <summary>
    ''' Compared with the catalog item's BaseFoodCategoryId to route formula items through the
    ''' formula lookup in Load.
    ''' </summary>
    Private Const BaseFoodCategoryFormula = "A"
    ''' <summary>
    ''' Compared with the formula record's FormulaType; only formulas of this type enable the
    ''' special prescription date controls.
    ''' </summary>
    Private Const FormulaTypeSpecial = "S"

    ''' <summary>
    ''' Held as a string but compared with the integer from Asc, so VB converts it; 13 is the
    ''' carriage return character.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Private Members "

    ''' <summary>
    ''' Both read and written: Load and Verify read the item, and OK writes the edited quantity and
    ''' dates back into it, so the caller sees the changes through its own reference.
    ''' </summary>
    Private mFoodItem As FoodPrescriptionItem
    ''' <summary>
    ''' Date.MinValue means no certification limit, so Verify skips the start-after-cert-end check.
    ''' </summary>
    Private mCertEndDate As Date
    Private mMaximumValue As Integer
    Private mMinimumValue As Integer
    Private mIncrementValue As Integer
    ''' <summary>
    ''' Reused on every Verify call and cleared first, so rules never carry over between OK
    ''' attempts.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBreastfeedingAmount As String
    Private mFoodInfo As New FoodInfo
#End Region

#Region " Public Properties "

    Public Property FoodPrescriptionItem() As FoodPrescriptionItem
        Get
            Return mFoodItem
        End Get
        Set(ByVal Value As FoodPrescriptionItem)
            mFoodItem = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property

    Public Property MaximumValue() As Integer
        Get
            Return mMaximumValue
        End Get
        Set(ByVal Value As Integer)
            mMaximumValue = Value
        End Set
    End Property

    Public Property MinimumValue() As Integer
        Get
            Return mMinimumValue
        End Get
        Set(ByVal Value As Integer)
            mMinimumValue = Value
        End Set
    End Property

    Public Property IncrementValue() As Integer
        Get
            Return mIncrementValue
        End Get
        Set(ByVal Value As Integer)
            mIncrementValue = Value
        End Set
    End Property

    Public Property BreastfeedingAmount() As String
        Get
            Return mBreastfeedingAmount
        End Get
        Set(ByVal Value As String)
            mBreastfeedingAmount = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '**********************************************************************
        '  DESCRIPTION:  Process the Cancel button click event
        '**********************************************************************
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEditFoodItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '**********************************************************************
        '  DESCRIPTION:  Form load event
        '**********************************************************************
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim objFoodItem As FoodItem
            Dim objFormula As FoodItemFormula

            ' FoodPrescriptionItem must already be set; if it is Nothing the resulting exception
            ' goes to HandleException and the controls keep their designer defaults.
            objFoodItem = mFoodInfo.GetFoodItem(FoodPrescriptionItem.FoodItemId)

            ' set the icon for the form
            Me.Icon = mResourceManager.GetIcon(4026)

            ' setup the quantity numeric updown component
            nupQuantity.Minimum = MinimumValue
            nupQuantity.Maximum = MaximumValue
            nupQuantity.Increment = IncrementValue

            lblItemDescriptionVal.Text = objFoodItem.Description
            lblItemDescriptionVal.ForeColor = SystemColors.Highlight

            'get the prescription item quantity, this value should have been set by the calling form
            nupQuantity.Text = FoodPrescriptionItem.ItemQuantity

            nupQuantity.Focus()
            ' Puts the caret after the last digit, e.g. a value of 12 gives "12", length 2, so
            ' Select(2, 1) starts just past the "2".
            nupQuantity.Select(CType(nupQuantity.Value.ToString.Length, Integer), 1)
            ' Formula items enable the dates only when a special formula record exists. Other
            ' items enable them only when the caller passed both dates.
            If objFoodItem.BaseFoodCategoryId = BaseFoodCategoryFormula Then
                'get the formula for the food item
                objFormula = mFoodInfo.GetFoodItemFormula(FoodPrescriptionItem.FoodItemId)
                ' When no formula record is found, the date controls are disabled.
                If Not objFormula Is Nothing Then
                    If objFormula.FormulaType = FormulaTypeSpecial Then
                        'enable the controls for entering special prescriptions
                        uccStartDate.Enabled = True
                        uccEndDate.Enabled = True
                        'set any values passed into the form
                        If FoodPrescriptionItem.SpecialRxStartDate <> Date.MinValue Then
                            uccStartDate.Value = FoodPrescriptionItem.SpecialRxStartDate
                        End If
                        If FoodPrescriptionItem.SpecialRxEndDate <> Date.MinValue Then
                            uccEndDate.Value = FoodPrescriptionItem.SpecialRxEndDate
                        End If
                    Else
                        'disable the controls for entering special prescriptions
                        uccStartDate.Enabled = False
                        uccEndDate.Enabled = False
                    End If
                Else
                    'disable the controls for entering special prescriptions
                    uccStartDate.Enabled = False
                    uccEndDate.Enabled = False
                End If
            Else
                ' Both dates must be set; a single set date leaves both controls disabled.
                If FoodPrescriptionItem.SpecialRxStartDate <> Date.MinValue AndAlso FoodPrescriptionItem.SpecialRxEndDate <> Date.MinValue Then
                    uccStartDate.Enabled = True
                    uccEndDate.Enabled = True
                    'set any values passed into the form
                    uccStartDate.Value = FoodPrescriptionItem.SpecialRxStartDate
                    uccEndDate.Value = FoodPrescriptionItem.SpecialRxEndDate

                Else
                    'disable the controls for entering special prescriptions
                    uccStartDate.Enabled = False
                    uccEndDate.Enabled = False
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '**********************************************************************
        '  DESCRIPTION:  Verify data and close form
        '**********************************************************************
        Me.Cursor = Cursors.WaitCursor
        Try
            ' verify the forms data
            Verify()
            'set the returned quantity so the calling form can access it
            FoodPrescriptionItem.ItemQuantity = CType(nupQuantity.Text, Decimal)
            ' Verify has already copied the dates when both controls are enabled. This repeats the
            ' copy for non-null values only, so an empty control does not overwrite the stored
            ' date here.
            If uccStartDate.Enabled And uccEndDate.Enabled Then
                If Not uccStartDate.Value Is System.DBNull.Value Then
                    FoodPrescriptionItem.SpecialRxStartDate = uccStartDate.Value
                End If
                If Not uccEndDate.Value Is System.DBNull.Value Then
                    FoodPrescriptionItem.SpecialRxEndDate = uccEndDate.Value
                End If
            End If
            ' Not reached when Verify throws, so DialogResult stays unset and the error is
            ' reported through HandleException.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmEditFoodItem_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '**********************************************************************
        '  DESCRIPTION:  Form closing event
        '**********************************************************************
        mBrokenRules = Nothing
        mResourceManager = Nothing

    End Sub

    ' The keydown event is changing the date from null to a valid date so we will trap for this event
    ' and cancel if necessary.  There may be a different event to use for this purpose.
    Private Sub uccStartDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccEndDate.KeyDown, uccStartDate.KeyDown
        Try
            ' Both calendar combos share this handler, so sender tells which one to check. Up and
            ' Down are blocked only while the control is empty; when a date is present the arrow
            ' keys still step it.
            If CType(sender, Infragistics.Win.UltraWinSchedule.UltraCalendarCombo).Value Is System.DBNull.Value And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
                e.Handled = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEditFoodItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '**********************************************************************
        '  DESCRIPTION:  Trap for enter key and do appropriate action
        '**********************************************************************

        If Asc(e.KeyChar) = EnterKey Then

            ' user pressed the enter key, dipsatch it to the correct function
            Me.btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region " Private Methods "

    Private Sub nupQuantity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nupQuantity.KeyUp
        '**********************************************************************
        '  DESCRIPTION:  Control what can be typed as the quantity
        '**********************************************************************

        'allow only numeric key values
        If (e.KeyValue < 48 Or e.KeyValue > 57) Then
            e.Handled = True
        Else
            e.Handled = False
        End If

        'if the value is larger than the maximum set, mark the key as handled
        If (nupQuantity.Value > nupQuantity.Maximum) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the rule list from every check, then throws once at the end. Callers therefore get
    ''' all broken rules together, and no exception means the input passed.
    ''' </summary>
    Public Sub Verify()
        '**********************************************************************
        '  DESCRIPTION:  Processes a Verification Audit
        '**********************************************************************

        ' reset any halo effects
        ClearHalo()

        ' clear any previous rules
        mBrokenRules.Clear()

        ' An empty quantity gets the required-field message (resource 10032) with the quantity
        ' label put in for the placeholder.
        If nupQuantity.Text.Trim.Trim.Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", lblItemQuantity.Text), "", "Quantity")
        Else
            If (nupQuantity.Text.Trim.Trim.Length = 0 Or Val(nupQuantity.Text.Trim.Trim = 0)) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", lblItemQuantity.Text), "", "Quantity")
            End If
            ' Only the upper bound is tested here, though the message quotes both bounds; e.g.
            ' with range 1 to 6, typing 9 adds "… range is 1 to 6".
            If nupQuantity.Text.Trim.Length > 0 AndAlso Val(nupQuantity.Text.Trim) > MaximumValue Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, lblItemQuantity.Text & " range is " & MinimumValue & " to " & MaximumValue, "", "Quantity")
            End If
        End If

        ' Date rules apply only when Load enabled both controls; disabled dates are never checked
        ' or written.
        If uccStartDate.Enabled And uccEndDate.Enabled Then
            ' The ElseIf chain records at most one start-date rule, the first that fails. A start
            ' date that is both before today and after the certification end reports only the
            ' before-today rule.
            If uccStartDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", lblSpecialStartDate.Text), "", CType(uccStartDate.Tag, String))
            ElseIf uccStartDate.Value < Date.Today() Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10135), "", CType(uccStartDate.Tag, String))
            ElseIf (Not mFoodItem Is Nothing AndAlso (uccStartDate.Value) < mFoodItem.PrescriptionDate) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, "Start date must be equal to or greater than the prescription date.", "", CType(uccStartDate.Tag, String))
            ElseIf mCertEndDate <> Date.MinValue AndAlso uccStartDate.Value > mCertEndDate Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10136), "", CType(uccStartDate.Tag, String))
            End If

            If (uccEndDate.Value Is System.DBNull.Value) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10032).Replace("{Control Label}", lblSpecialEndDate.Text), "", CType(uccEndDate.Tag, String))
            End If
            ' Start-after-end is checked only when both dates are present. It reuses the message
            ' (resource 10136) used for the certification end date check.
            If Not (uccStartDate.Value Is System.DBNull.Value) And Not (uccEndDate.Value Is System.DBNull.Value) Then
                If (uccStartDate.Value > uccEndDate.Value) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Halt, mResourceManager.GetString(10136), "", CType(uccStartDate.Tag, String))
                End If

            End If

            ' Counts quantity rules too, so a bad quantity stops the dates from being written even
            ' if the dates are valid.
            If mBrokenRules.Count = 0 Then
                If (uccStartDate.Value Is System.DBNull.Value) Then
                    ' An empty control is stored back as Date.MinValue, the same unset marker Load
                    ' checks for.
                    FoodPrescriptionItem.SpecialRxStartDate = Date.MinValue
                Else
                    FoodPrescriptionItem.SpecialRxStartDate = CType(uccStartDate.Value, Date)
                End If
                If (uccEndDate.Value Is System.DBNull.Value) Then
                    FoodPrescriptionItem.SpecialRxEndDate = Date.MinValue
                Else
                    FoodPrescriptionItem.SpecialRxEndDate = CType(uccEndDate.Value, Date)
                End If
            End If
        End If


        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

End Class
End Namespace
