''' <summary>
''' Food adjustment wizard, formula replacement, one formula: records how many cans of the old
''' formula the participant returns (at most what is available for return) and which formula of
''' the current prescription replaces it, then runs the replacement of the issued benefits
''' (frmEBTFoodAdjWiz_FormulaReplacement). Errors are not shown here: the caller reads Exception
''' after the constructor and after ShowDialog.
''' </summary>
Public Class frmEBTFoodAdjWiz_FormulaReturn

    Private mParticipant As WIC.Participant.Participant
    Private mOldFormula As WIC.FoodInstruments.FoodItem
    Private mOldFormulaPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem
    Private mCurrentPrescription As WIC.FoodInstruments.FoodPrescription
    Private mAvailableForReturn As Decimal
    Private mException As Exception = Nothing

    Public Sub New(ByVal participant As WIC.Participant.Participant, _
                   ByVal oldFormula As WIC.FoodInstruments.FoodItem, _
                   ByVal oldFormulaPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem, _
                   ByVal currentPrescription As WIC.FoodInstruments.FoodPrescription, _
                   ByVal availableForReturn As Decimal)
        InitializeComponent()
        ' Any failure here, including the exceptions thrown by LoadNewFormulas, is stored in
        ' mException rather than thrown, so the form is still created and the caller must check
        ' Exception before showing it.
        Try
            mParticipant = participant
            mOldFormula = oldFormula
            mOldFormulaPrescriptionItem = oldFormulaPrescriptionItem
            mCurrentPrescription = currentPrescription
            ' A negative amount such as -2 becomes 0, so the spinner's range is 0 to 0 and it is
            ' disabled below.
            mAvailableForReturn = Math.Max(0D, availableForReturn)

            lblOldFormulaDesc.Text = oldFormula.Description
            ' The "0.##" format shows 12.5 as "12.5" and 3 as "3".
            lblAvailableDesc.Text = mAvailableForReturn.ToString("0.##")
            nudReturned.Minimum = 0D
            nudReturned.Maximum = mAvailableForReturn
            ' Value is set after Maximum, so 0 always lies inside the range.
            nudReturned.Value = 0D
            nudReturned.Enabled = mAvailableForReturn > 0D

            LoadNewFormulas()
        Catch ex As Exception
            mException = ex
        End Try
    End Sub

    ''' <summary>
    ''' The error that stopped the wizard; Nothing when there was none.
    ''' </summary>
    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property

    ''' <summary>
    ''' The formulas on the current prescription other than the old one.
    ''' </summary>
    Private Sub LoadNewFormulas()
        ' This exception reaches the constructor's Catch and becomes the wizard's error.
        If mCurrentPrescription Is Nothing OrElse mCurrentPrescription.FoodPrescriptionItems Is Nothing Then
            Throw New Exception("There is no current food prescription for this participant.")
        End If

        Dim allFoodItems As New WIC.FoodInstruments.FoodItems
        Dim data As New WIC.LocalCache.LocalReferenceData
        ' All food items are loaded from the local reference data so that each prescription item's
        ' category can be looked up by id.
        data.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItem, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings, allFoodItems, Nothing, False)

        cboNewFormula.Items.Clear()
        For Each rxItem As WIC.FoodInstruments.FoodPrescriptionItem In mCurrentPrescription.FoodPrescriptionItems
            ' The old formula is skipped so it cannot be chosen as its own replacement.
            If rxItem.FoodItemId = mOldFormula.FoodItemId Then Continue For
            ' The search stops at the first item with a matching id. Prescription items missing
            ' from the reference data, or not in the formula category, add no choice.
            For Each item As WIC.FoodInstruments.FoodItem In allFoodItems
                If item.FoodItemId = rxItem.FoodItemId Then
                    If item.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then cboNewFormula.Items.Add(New FormulaChoice(item))
                    Exit For
                End If
            Next
        Next
        If cboNewFormula.Items.Count = 0 Then
            Throw New Exception("The current prescription has no other formula to replace " & mOldFormula.Description & " with. Change the food prescription first.")
        End If
        ' The first choice is preselected, so Next normally has a formula to pass on.
        cboNewFormula.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Wraps a food item so the combo box shows its Description while SelectedItem still carries
    ''' the whole item.
    ''' </summary>
    Private Class FormulaChoice
        Public ReadOnly Item As WIC.FoodInstruments.FoodItem
        Public Sub New(ByVal item As WIC.FoodInstruments.FoodItem)
            Me.Item = item
        End Sub
        Public Overrides Function ToString() As String
            Return Item.Description
        End Function
    End Class

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            Cursor = Cursors.WaitCursor
            ' TryCast yields Nothing when no item is selected.
            Dim choice As FormulaChoice = TryCast(cboNewFormula.SelectedItem, FormulaChoice)
            If choice Is Nothing Then
                MsgBox("You must select the new formula before you can continue.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Using replacement As New frmEBTFoodAdjWiz_FormulaReplacement(mParticipant, mOldFormula, mOldFormulaPrescriptionItem, choice.Item, nudReturned.Value)
                ' If the replacement form fails while being built, it is never shown and this form
                ' closes with Abort.
                If replacement.Exception IsNot Nothing Then
                    mException = replacement.Exception
                    Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                    Exit Sub
                End If
                ' This form is hidden while the replacement runs as a modal dialog.
                Me.Hide()
                Dim result As DialogResult = replacement.ShowDialog()
                If replacement.Exception IsNot Nothing Then mException = replacement.Exception
                ' Setting DialogResult closes this form. Any stored error turns the result into
                ' Abort; otherwise the replacement's own result is passed back.
                Me.DialogResult = If(mException Is Nothing, result, System.Windows.Forms.DialogResult.Abort)
            End Using
        Catch ex As Exception
            mException = ex
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        Finally
            ' Finally also restores the cursor on the Exit Sub paths above.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
