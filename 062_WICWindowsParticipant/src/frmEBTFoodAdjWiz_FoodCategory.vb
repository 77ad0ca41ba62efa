' Lets the user pick which food category to adjust on a participant's EBT benefits, then hands off
' to the matching wizard step. The constructor gathers the base food categories found in the
' participant's food prescriptions, the Load event turns them into the combo box choices, and OK
' opens either the formula replacement form or the change-food-issued form. Errors in the
' constructor or Load are not shown; they are kept in the Exception property and the form closes,
' so the caller should check Exception both after construction and after ShowDialog. The EBT
' balance dataset and issuance numbers are only passed through to the change-food-issued step.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
Imports WIC.ServiceAgents

Public Class frmEBTFoodAdjWiz_FoodCategory
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class Level Variables "
    Private mParticipant As WIC.Participant.Participant
    Private mBaseFoodCategories As WIC.FoodInstruments.BaseFoodCategories
    Private wicStatusCode As String
    Private mAgeCategory As AgeCategory
    ''' <summary>
    ''' Holds the first error from construction or loading so the caller can rethrow it; stays
    ''' Nothing on success.
    ''' </summary>
    Private mException As Exception = Nothing
    Private mListOfAgeCategories As New Dictionary(Of DateTime, AgeCategory)
    Private mAgeCategories As New AgeCategories
    ''' <summary>
    ''' Distinct BaseFoodCategoryId values from the participant's prescription items.
    ''' GetBaseFoodCategories also adds B or E to it so that those two always appear together.
    ''' </summary>
    Private mlstHave As New List(Of String)
    ''' <summary>
    ''' First-column values of the first table returned by GetValidBaseFoodCategoryLimits.
    ''' </summary>
    Private mlstActive As List(Of String)
    ''' <summary>
    ''' Categories that are both active and held; only these pass the generic branch in
    ''' GetBaseFoodCategories.
    ''' </summary>
    Private mlstInt As List(Of String)
    Private mEbtAccBalDataSet As WIC.Participant.dsEBTAccountBalance
    Private mIssuanceNumbers() As Integer
    ''' <summary>
    ''' Full FoodItem table from the local cache, loaded on first use by LoadFoodItem and reused for
    ''' every later lookup.
    ''' </summary>
    Private mAllFoodItems As WIC.FoodInstruments.FoodItems
#End Region

#Region " Public Properties "
    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property
#End Region

#Region " Constructor "
    Public Sub New(ByVal p As WIC.Participant.Participant, ByRef ebtAccBalDataSet As WIC.Participant.dsEBTAccountBalance, _
                   ByRef issuanceNumbers() As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try

            ' Keep reference to WIC participant
            mParticipant = p

            ' Assign class variables
            wicStatusCode = mParticipant.Member.WicStatusCode
            ' Any failure from here to the end of the Try goes to mException, and the form closes
            ' instead of raising the error.
            mAgeCategory = WIC.Participant.ParticipantUtils.GetAgeCategory(mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth)

            If Not mParticipant.FoodPrescriptions Is Nothing Then
                For Each FoodPres As WIC.FoodInstruments.FoodPrescription In mParticipant.FoodPrescriptions
                    If Not FoodPres.FoodPrescriptionItems Is Nothing Then
                        Dim Fooditem As WIC.FoodInstruments.FoodItem
                        For Each FoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem In FoodPres.FoodPrescriptionItems
                            Fooditem = LoadFoodItem(FoodPrescriptionItem.FoodItemId)

                            ' Several prescription items can share a category, so a category is
                            ' added only the first time it is seen.
                            If mlstHave.Contains(Fooditem.BaseFoodCategoryId) Then
                                Continue For
                            Else
                                mlstHave.Add(Fooditem.BaseFoodCategoryId)
                            End If
                        Next
                    End If

                Next
            End If
            ' Both values are stored only so btnOK_Click can pass them to
            ' frmEBTFoodAdjWiz_ChangeFoodIssued.
            mEbtAccBalDataSet = ebtAccBalDataSet
            mIssuanceNumbers = issuanceNumbers

        Catch ex As Exception

            mException = ex
            Me.Close()

        End Try

    End Sub

#End Region

#Region " Form Events "
    Private Sub frmFoodAdjustmentWizard_FoodCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = Cursors.WaitCursor

            mBaseFoodCategories = GetBaseFoodCategories()

            If Not mBaseFoodCategories Is Nothing Then


                If mBaseFoodCategories.Count > 1 Then
                    ' Sorting by SortValue sets the order in the drop-down; a list with one entry
                    ' or none is left as is.
                    mBaseFoodCategories.Sort("SortValue", SortDirection.Ascending)
                End If

                With cboFoodCategory

                    ' A new BindingContext gives this combo box its own currency manager, so its
                    ' selection is not tied to other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = mBaseFoodCategories
                    .ValueMember = "BaseFoodCategoryID"
                    .DisplayMember = "Description"
                    ' Starts with nothing selected, so Verify will reject OK until the user
                    ' chooses a category.
                    .SelectedIndex = -1

                End With

            End If

            Dim rm As New ResourceManager
            Me.Icon = rm.GetIcon(4128D)

            If cboFoodCategory.Items.Count = 0 Then
                ' An empty list means nothing can be adjusted; the Catch below stores this error
                ' and closes the form.
                Throw New Exception("No prescription items were found.")
            End If

            ' With only one choice it is picked for the user.
            If cboFoodCategory.Items.Count = 1 Then
                cboFoodCategory.SelectedIndex = 0
            End If
            cboFoodCategory.DropDownStyle = ComboBoxStyle.DropDownList

        Catch ex As Exception
            mException = ex
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

#Region " Form Controls "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Close form with an OK
        Dim pass As Boolean = True
        Try
            ' Verify throws a FormVerificationException when nothing is selected; HandleException
            ' then reports it and the form stays open.
            Verify()
            Me.Cursor = Cursors.WaitCursor
            Dim SelectedFoodCat As String = CType(cboFoodCategory.SelectedValue, String)
            'Proceed to next step.
            Select Case SelectedFoodCat
                ' Formula gets its own replacement workflow, which needs only the participant;
                ' every other category goes to the change-food-issued step.
                Case WIC.Common.Enums.BaseFoodCategory.Formula
                    Using frmEBTFoodAdjWiz_FormulaReplaceStart As New frmEBTFoodAdjWiz_FormulaReplaceStart(mParticipant)
                    ' A child form's constructor can fail quietly and store its error in
                    ' Exception, so the error is checked before and after ShowDialog and rethrown
                    ' here.
                    If frmEBTFoodAdjWiz_FormulaReplaceStart.Exception IsNot Nothing Then
                        Throw frmEBTFoodAdjWiz_FormulaReplaceStart.Exception
                    End If
                    frmEBTFoodAdjWiz_FormulaReplaceStart.ShowDialog()
                    If frmEBTFoodAdjWiz_FormulaReplaceStart.Exception IsNot Nothing Then
                        Throw frmEBTFoodAdjWiz_FormulaReplaceStart.Exception
                    End If
                    ' If the child form is cancelled, Exit Sub leaves this form open so another
                    ' category can be chosen. The Using block still disposes the child, and
                    ' Finally resets the cursor.
                    If frmEBTFoodAdjWiz_FormulaReplaceStart.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                    End Using

                Case Else
                    Using frmEBTFoodAdjWiz_ChangeFoodIssued As New frmEBTFoodAdjWiz_ChangeFoodIssued(mParticipant, CType(cboFoodCategory.SelectedValue, String), _
                                                                                                   mEbtAccBalDataSet, mIssuanceNumbers)
                    If frmEBTFoodAdjWiz_ChangeFoodIssued.Exception IsNot Nothing Then
                        Throw frmEBTFoodAdjWiz_ChangeFoodIssued.Exception
                    End If
                    ' When the household account has no items in the chosen category, the child is
                    ' never shown and pass is set to False, so this form stays open.
                    If frmEBTFoodAdjWiz_ChangeFoodIssued.NumFoodCategoryItems = 0 Then
                        MessageBox.Show("There are no benefits to change on the household account for food category " & cboFoodCategory.SelectedItem.Description & ".", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        pass = False
                    Else
                        frmEBTFoodAdjWiz_ChangeFoodIssued.ShowDialog()
                        If frmEBTFoodAdjWiz_ChangeFoodIssued.Exception IsNot Nothing Then
                            Throw frmEBTFoodAdjWiz_ChangeFoodIssued.Exception
                        End If
                        If frmEBTFoodAdjWiz_ChangeFoodIssued.DialogResult = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                    End If

                    End Using
            End Select
            ' The form closes with OK only when a child step finished without Cancel.
            If pass Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Data Load "
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem

        Try

            ' The whole table is read from the local cache only once per form instance; the filter
            ' below then runs in memory on that cached list.
            If mAllFoodItems Is Nothing Then

                mAllFoodItems = New WIC.FoodInstruments.FoodItems
                ' LOAD LOCAL REFERENCE DATA
                Dim objLookUp As New LocalReferenceData
                objLookUp.GetData(LocalReferenceData.TableEnum.FoodItem, FoodItemMapping.GetMappings, mAllFoodItems, Nothing, False)

            End If

            Dim loadedFoodItems As New WIC.FoodInstruments.FoodItems
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            loadedFoodItems = mAllFoodItems.Search(filters)

            ' Returns the first item whose FoodItemId matches, or Nothing if the id is not in the
            ' local reference data.
            If loadedFoodItems.Count > 0 Then
                Return loadedFoodItems.Item(0)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Function

    Private Function GetBaseFoodCategories() As WIC.FoodInstruments.BaseFoodCategories

        Try
            Dim ActiveBaseFoodCategoriesDataSet As New DataSet

            ActiveBaseFoodCategoriesDataSet = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetValidBaseFoodCategoryLimits()

            ' Takes the first column of every row in the first table as the set of active category
            ' ids.
            mlstActive = (From tab In ActiveBaseFoodCategoriesDataSet.Tables(0)
                          Select s = tab.Item(0).ToString()).ToList()

            ' Computed before the B/E pairing below, so it holds only categories that were
            ' actually prescribed and are also active.
            mlstInt = (From x In mlstActive
                       Select x).Intersect(From y In mlstHave
                                           Select y).ToList()

            ' B and E are offered as one combined choice, so having either one counts as having
            ' both. Example: {"E","X"} becomes {"E","X","B"}.
            If mlstHave.Contains("E") AndAlso Not mlstHave.Contains("B") Then
                mlstHave.Add("B")
            End If
            If mlstHave.Contains("B") AndAlso Not mlstHave.Contains("E") Then
                mlstHave.Add("E")
            End If

            Dim objLookUp As New LocalReferenceData
            Dim AllPriceType As New BaseFoodCategories

            objLookUp.GetData(LocalReferenceData.TableEnum.BaseFoodCategory, BaseFoodCategoryMapping.GetMappings, AllPriceType, Nothing, False)

            Dim Choose As WIC.FoodInstruments.BaseFoodCategory = Nothing
            Dim Cheese As String = ""
            Dim BaseFoodCategoriesAllowed As New BaseFoodCategories
            Dim CashValueDescription As String = ""
            Dim InfantFruitDescription As String = ""
            Dim objCashValue As WIC.FoodInstruments.BaseFoodCategory = Nothing
            Dim objInfantFruit As WIC.FoodInstruments.BaseFoodCategory = Nothing

            ' E, B, the cash value category and the infant fruit and vegetable category are set
            ' aside to be combined later. Every other category is included only if it is in
            ' mlstInt.
            For Each obj As WIC.FoodInstruments.BaseFoodCategory In AllPriceType
                Select Case obj.BaseFoodCategoryId
                    Case "E"
                        Cheese = obj.Description
                    Case "B"
                        Choose = obj
                    Case WIC.Common.Enums.BaseFoodCategory.CashValue
                        CashValueDescription = obj.Description
                        objCashValue = obj
                    Case WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg
                        InfantFruitDescription = obj.Description
                        objInfantFruit = obj
                    Case Else
                        If mlstInt.Contains(obj.BaseFoodCategoryId) Then
                            BaseFoodCategoriesAllowed.Add(obj)
                        End If
                End Select
            Next

            ' After the pairing above, this is true whenever B or E was prescribed. The single
            ' entry keeps the B id and is shown as "<B description>/<E description>". It is added
            ' without checking mlstInt.
            If mlstHave.Contains("E") AndAlso Choose IsNot Nothing Then
                With Choose
                    .Description = .Description + "/" + Cheese
                End With
                BaseFoodCategoriesAllowed.Add(Choose)
            End If
            ' When both L and M are held, only the infant fruit object is added, so the drop-down
            ' shows one combined cash value/infant fruit entry instead of two. If only one of them
            ' is held, that object gets the same combined description.
            If mlstHave.Contains("L") AndAlso mlstHave.Contains("M") Then
                If objInfantFruit IsNot Nothing Then
                    objInfantFruit.Description = CashValueDescription + "/" + InfantFruitDescription
                    BaseFoodCategoriesAllowed.Add(objInfantFruit)
                End If
            Else
                If (mlstHave.Contains("L")) Then
                    objCashValue.Description = CashValueDescription + "/" + InfantFruitDescription
                    BaseFoodCategoriesAllowed.Add(objCashValue)
                End If
                If (mlstHave.Contains("M")) Then
                    objInfantFruit.Description = CashValueDescription + "/" + InfantFruitDescription
                    BaseFoodCategoriesAllowed.Add(objInfantFruit)
                End If
            End If
            Return BaseFoodCategoriesAllowed
        Catch ex As Exception
            Throw (ex)
        Finally

        End Try
    End Function
#End Region

#Region "Verification"
    Private Sub Verify()
        ' Clears broken rules and highlights left from an earlier OK click, so only the current
        ' check is reported.
        mRulesBroken.Clear()
        ClearHalo()

        'Make sure that a food category is selected otherwise throw error.
        If cboFoodCategory.SelectedIndex = -1 Then
            Dim messageText As String
            Dim rm As New ResourceManager
            ' Resource message 10041 has a {Control Label} placeholder, which is filled with
            ' "drop-down" to name the control.
            messageText = rm.GetString(10041D)
            messageText = messageText.Replace("{Control Label}", "drop-down")
            ' The combo box Tag is passed along with the rule so the error can be linked to that
            ' control.
            mRulesBroken.Add(Rule.LevelTypeEnum.Error, messageText, "", cboFoodCategory.Tag)
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If

    End Sub
#End Region

End Class
