' Lets the user pick a formula, infant meat or infant fruit-and-vegetable item for a participant's
' food prescription from contract, non-contract or special lists, and reports the choice through
' FoodItemID, Qty, MaxQty and SPecRX. The constructor loads the participant's food limits for the
' category. On Load, those limits become per-item calculators, the service's formula items are
' filtered against them and sorted into three lists, and the radio buttons decide which list is
' enabled and bound. On OK, a selection is required in the enabled list, and a special
' prescription may have to be copied from an existing one or entered in a dialog before the result
' fields are set and the form closes. PrescriptionDate is only read during Load, so it must be set
' before the form is shown for the date filter to apply.
Imports WIC.FoodInstruments
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents


Public Class frmFoodPrescriptionSelectFormula
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region " Declarations and Initialization "

    Private mIsComplianceBuy As Boolean = False
    Private mFormulaQty As Decimal
    Private mHasBabyFood As Boolean
    Private mCalcInput As CalculatorInputData
    Private mPreSelectedbaseFoodCategoryId As String = ""

    ''' <summary>
    ''' Calculators keyed by food item ID, kept only for items whose MaxQty or MaxRX is positive; it
    ''' is rebuilt on Load and acts as the allow-list for which formula items appear at all.
    ''' </summary>
    Private dicFIC As Dictionary(Of Integer, FoodItemCalculator2) = New Dictionary(Of Integer, FoodItemCalculator2)

    ''' <summary>
    ''' Formula items whose type is the ContactFlag value; they are shown in the contract list with
    ''' their quantity.
    ''' </summary>
    Private mContactSelectFormulas As New List(Of Formula)
    Private mNonContactSelectFormulas As New List(Of Formula)
    ''' <summary>
    ''' Special items are built with showQty False, so their list shows the description alone.
    ''' </summary>
    Private mSpecialSelectFormulas As New List(Of Formula)

    Private mFoodItem As FoodPrescriptionItem
    Private mCertEndDate As Date
    Private mCertStartDate As Date
    Private mFoodPackage3 As Boolean
    Private mParticipant As Participant.Participant
    Private mFoodInfo As New FoodInfo
    ''' <summary>
    ''' Holds the special prescription details: it is passed to the special Rx dialog to be filled,
    ''' or overwritten from an existing special prescription when the user chooses to reuse one.
    ''' </summary>
    Public SPecRX As New SpecialRXInfo
    Private mFoodItemID As Integer
    Private mQty As Decimal
    Private mMaxQty As Decimal
    Private mPrescriptionDate As Date
    ''' <summary>
    ''' Set while the radio handler is unchecking other radio buttons, because each change raises
    ''' CheckedChanged again and would otherwise re-enter the handler.
    ''' </summary>
    Dim blocking As Boolean = False

    ''' <summary>
    ''' Read when the items are filtered on Load; left at its default, no effective or expiration
    ''' date filter is applied.
    ''' </summary>
    Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal Value As Date)
            mPrescriptionDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only when OK succeeds, to the ID of the selected item.
    ''' </summary>
    Property FoodItemID() As Integer
        Get
            Return mFoodItemID
        End Get
        Set(ByVal Value As Integer)
            mFoodItemID = Value
        End Set
    End Property

    ''' <summary>
    ''' Set from the selected item's calculator InitialQty on OK; it keeps its earlier value if the
    ''' item carries no quantity.
    ''' </summary>
    Property Qty() As Decimal
        Get
            Return mQty
        End Get
        Set(ByVal Value As Decimal)
            mQty = Value
        End Set
    End Property
    ReadOnly Property MaxQty() As Decimal
        Get
            Return mMaxQty
        End Get
    End Property


    Public Sub New(ByVal icon As Drawing.Icon, _
                ByVal participant As Participant.Participant, _
                ByVal rXDate As Date, _
                ByVal dt As DataTable, _
                ByVal formulaQty As Decimal, _
                ByVal HasBabyFood As Boolean, _
                Optional ByVal selectedbaseFoodCategoryId As String = "")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mPreSelectedbaseFoodCategoryId = selectedbaseFoodCategoryId

        ' An empty category argument means the form selects formula.
        If mPreSelectedbaseFoodCategoryId = "" Then
            mPreSelectedbaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula
        End If

        mParticipant = participant
        mFormulaQty = formulaQty
        mHasBabyFood = HasBabyFood
        ''Determine the status code by calling the calculator input data
        mCalcInput = New CalculatorInputData(mParticipant, rXDate, Nothing, Nothing)
        ' Fills mCalcInput.Limits with the rows that LoadFoodDictionaryWithValidFoods later turns
        ' into calculators, so it must run before the form loads.
        mCalcInput.LoadFoodLimits(mPreSelectedbaseFoodCategoryId, 0)

        If Not icon Is Nothing Then
            Me.Icon = icon
        Else
            Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Prescription)
        End If

    End Sub

#End Region

#Region " Control Event Handlers "

    ''' <summary>
    ''' Handles CheckedChanged for all three radio buttons, keeping only one checked and re-enabling
    ''' and rebinding the lists to match.
    ''' </summary>
    Private Sub rdoContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSpecial.CheckedChanged, rdoNonContract.CheckedChanged, rdoContract.CheckedChanged
        Try
            If blocking Then
                Return
            Else
                blocking = True
            End If
            Dim rdo As RadioButton = sender
            Select Case rdo.Name
                Case rdoContract.Name
                    If rdo.Checked Then
                        rdoNonContract.Checked = False
                        rdoSpecial.Checked = False
                    End If
                Case rdoNonContract.Name
                    If rdo.Checked Then
                        rdoContract.Checked = False
                        rdoSpecial.Checked = False
                    End If
                Case rdoSpecial.Name
                    If rdo.Checked Then
                        ' A special prescription needs Food Package III; without it the radio
                        ' button is unchecked again, and the flag stops that change from
                        ' re-entering.
                        If mCalcInput.HasFoodPackageIII Then
                            rdoNonContract.Checked = False
                            rdoContract.Checked = False
                        Else
                            MsgBox("The participant must have Food Package III to select a special prescription.", , Me.Text)
                            rdoSpecial.Checked = False
                        End If
                    End If
            End Select
            ControlEnable()
            blocking = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Verify throws a FormVerificationException when a list is missing a selection, so the form
    ''' only stays open when the catch handles it.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click



        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            Verify()
            If mRulesBroken.Count = 0 Then
                ' A False result, from a cancelled special Rx dialog or from an exception in the
                ' check, keeps the form open with no DialogResult set.
                If UpdateFoodPrescriptionItemOKToContinue() Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    Exit Sub
                End If
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub


    Private Sub frmSelectFormula_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim resMgr As New WIC.Common.ResourceManager()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' Items must be sorted into their lists before any radio button is checked, because
            ' checking one binds its list.
            GetFormulaItemsByType()
            ' Checking the contract radio button runs the CheckedChanged handler, which enables
            ' and binds the contract list.
            rdoContract.Checked = True
            Select Case mPreSelectedbaseFoodCategoryId
                Case WIC.Common.Enums.BaseFoodCategory.InfantMeat
                    Me.Text = "Select Infant Meat"
                Case WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg
                    Me.Text = "Select Infant Fruit and Vegetable"
                Case Else
                    Me.Text = "Select Formula"
                    ' Special is checked by default for infants (Infant status, or IsInfant6to12)
                    ' with Food Package III, but only when special items exist.
                    If mCalcInput.HasFoodPackageIII AndAlso mSpecialSelectFormulas.Count > 0 Then
                        pnlSpecial.Enabled = True
                        If mCalcInput.IsInfant6to12 And mSpecialSelectFormulas IsNot Nothing AndAlso mSpecialSelectFormulas.Count > 0 Then
                            rdoSpecial.Checked = True
                            ControlEnable()
                        End If
                        If mCalcInput.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant Then rdoSpecial.Checked = True
                    End If

                    ' With no contract items, the selection falls back to non-contract; when that
                    ' list is empty too, only the special radio button is enabled, and it is left
                    ' unchecked.
                    If rdoContract.Checked AndAlso mContactSelectFormulas.Count = 0 Then
                        If mNonContactSelectFormulas.Count > 0 Then
                            rdoNonContract.Checked = True
                        ElseIf pnlSpecial.Enabled Then
                            rdoSpecial.Enabled = True
                        End If
                        ControlEnable()
                    End If
            End Select

            ' A blank or missing middle initial gives "Last, First"; otherwise the name reads
            ' "Last, First M. ".
            If mParticipant.Member.MiddleInitial IsNot Nothing Then
                If mParticipant.Member.MiddleInitial.ToString.Trim() <> "" Then
                    lblNameValue.Text = mParticipant.Member.LastName + ", " + mParticipant.Member.FirstName + " " + mParticipant.Member.MiddleInitial + ". "
                Else
                    lblNameValue.Text = mParticipant.Member.LastName + ", " + mParticipant.Member.FirstName
                End If
            Else
                lblNameValue.Text = mParticipant.Member.LastName + ", " + mParticipant.Member.FirstName
            End If
            lblStateWicIdValue.Text = mParticipant.StateWicId
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub SplitContainer2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer2.Resize
        Try
            ' Any exception from setting the distance, such as a value out of range when the
            ' container is very small, is swallowed, and the splitter keeps its old position.
            SplitContainer2.SplitterDistance = SplitContainer2.Height / 2
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SplitContainer1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitContainer1.Resize
        Try
            SplitContainer1.SplitterDistance = SplitContainer1.Height / 3
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Only the list whose radio button is checked is enabled, which is also what Verify and the OK
    ''' checks test, because they act on enabled lists only.
    ''' </summary>
    Private Sub ControlEnable()
        Try
            lstContract.Enabled = rdoContract.Checked
            lstNonContract.Enabled = rdoNonContract.Checked
            lstSpecial.Enabled = rdoSpecial.Checked
            lstSpecial.SelectedIndex = -1
            lstSpecial.SelectedIndex = -1
            BindSelectFormulaItem()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Items are filtered to active ones in the chosen category and, when a prescription date is
    ''' set, to those whose effective and expiration dates span it; they are then sorted by
    ''' SortOrder, so earlier items win when IDs repeat.
    ''' </summary>
    Private Sub GetFormulaItemsByType()
        Try
            LoadFoodDictionaryWithValidFoods()

            Dim formulaItems As New FormulaItems
            Dim f As WIC.FoodInstruments.FormulaItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFormulaItems()
            Dim s As New DRALENIA.BPDS.DataAccess.Filters

            If f.Count > 0 Then
                s.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", OperatorType.Equal, True), ComparerType.[And])
                s.Add(New DRALENIA.BPDS.DataAccess.Filter("BaseFoodCategoryID", OperatorType.Equal, mPreSelectedbaseFoodCategoryId), ComparerType.[And])

                If mPrescriptionDate <> CDate(Nothing) Then
                    s.Add(New DRALENIA.BPDS.DataAccess.Filter("EffectiveDate", OperatorType.LessOrEqual, mPrescriptionDate), ComparerType.[And])
                    s.Add(New DRALENIA.BPDS.DataAccess.Filter("ExpirationDate", OperatorType.GreaterOrEqual, mPrescriptionDate), ComparerType.[And])
                End If

                formulaItems = f.Search(s)
                formulaItems.Sort("SortOrder", SortDirection.Ascending)
            End If
            ' With no matching items, the form is given an Abort result and closed; the loop below
            ' then has nothing to add.
            If formulaItems.Count = 0 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
                Me.Close()
            End If
            'This list keeps track of which items are inserted into the items collection so we do not allow duplicates
            Dim addedList As New List(Of Integer)

            For Each aFormulaItem As FormulaItem In formulaItems
                If addedList.Contains(aFormulaItem.FoodItemId) Then
                    Continue For
                End If

                addedList.Add(aFormulaItem.FoodItemId)

                ' Items with no calculator in dicFIC, meaning no positive MaxQty or MaxRX, are
                ' dropped. Kept items carry the calculator's InitialQty and MaxQty.
                If dicFIC.ContainsKey(aFormulaItem.FoodItemId) Then
                    Select Case aFormulaItem.FormulaType
                        Case WIC.Common.Enums.FormulaTypeEnum.ContactFlag
                            mContactSelectFormulas.Add(New Formula(aFormulaItem, _
                                        dicFIC.Item(aFormulaItem.FoodItemId).InitialQty, True, dicFIC.Item(aFormulaItem.FoodItemId).MaxQty))

                        Case WIC.Common.Enums.FormulaTypeEnum.NonContactFlag
                            mNonContactSelectFormulas.Add(New Formula(aFormulaItem, _
                                                        dicFIC.Item(aFormulaItem.FoodItemId).InitialQty, True, dicFIC.Item(aFormulaItem.FoodItemId).MaxQty))

                            ' Enabling a panel only when it gets an item leaves non-contract and
                            ' special panels in their designer state when they have none.
                            pnlNonContract.Enabled = True
                        Case WIC.Common.Enums.FormulaTypeEnum.SpecialFlag
                            mSpecialSelectFormulas.Add(New Formula(aFormulaItem, _
                                                  dicFIC.Item(aFormulaItem.FoodItemId).InitialQty, False, dicFIC.Item(aFormulaItem.FoodItemId).MaxQty))

                            pnlSpecial.Enabled = True

                    End Select
                End If


            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a calculator for every limit row from the constructor and keeps it when either limit
    ''' is positive; for example, MaxQty 0 with MaxRX 4 is still kept. Duplicate FOODITEMID rows
    ''' would make Add throw.
    ''' </summary>
    Private Sub LoadFoodDictionaryWithValidFoods()
        Dim Category As String = WIC.Common.Enums.BaseFoodCategory.Formula

        Dim dicValidFoods As New Dictionary(Of Integer, FoodItemCalculator2)

        Dim sql_dic As New SortedDictionary(Of Integer, Integer)

        dicFIC = New Dictionary(Of Integer, FoodItemCalculator2)

        For Each row As WIC.FoodInstruments.dsuspGetFoodItemLimitInfo.FoodLimitsRow In mCalcInput.Limits.Rows

            Dim fic = New FoodItemCalculator2(mCalcInput, row, mFormulaQty, mHasBabyFood)
            If fic.MaxQty > 0 Or fic.MaxRX > 0 Then
                dicFIC.Add(row.FOODITEMID, fic)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Select Case True binds the list of the first checked radio button, in contract,
    ''' non-contract, special order; with none checked, nothing is bound.
    ''' </summary>
    Private Sub BindSelectFormulaItem()
        Dim fi As WIC.FoodInstruments.FormulaItem
        Dim imgs As New ImageList
        Dim resMgr As New WIC.Common.ResourceManager()

        Try

            Select Case True
                Case rdoContract.Checked
                    BindList(lstContract, mContactSelectFormulas)

                Case rdoNonContract.Checked
                    BindList(lstNonContract, mNonContactSelectFormulas)

                Case rdoSpecial.Checked
                    BindList(lstSpecial, mSpecialSelectFormulas)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            fi = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' A new BindingContext gives the list box its own currency manager, so binding starts fresh
    ''' rather than sharing the form's position for that list.
    ''' </summary>
    Private Sub BindList(ByVal LB As ListBox, ByVal lst As List(Of Formula))
        LB.BindingContext = New BindingContext
        LB.DataSource = (lst)

    End Sub
#End Region

#Region " Save "

    ''' <summary>
    ''' The rule list is cleared and its error markers removed first, so only problems from this
    ''' attempt are reported.
    ''' </summary>
    Private Sub Verify()
        mRulesBroken.Clear()

        ClearHalo()
        CheckListBoxSelectedIfNeeded(lstContract)
        CheckListBoxSelectedIfNeeded(lstNonContract)
        CheckListBoxSelectedIfNeeded(lstSpecial)

        If mRulesBroken.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If
    End Sub

    ''' <summary>
    ''' Each list box's Tag must be set, because it names the field in the error and is read with
    ''' ToString.
    ''' </summary>
    Private Sub CheckListBoxSelectedIfNeeded(ByVal LB As ListBox)
        If LB.Enabled AndAlso LB.SelectedIndex < 0 Then
            AddRuleForEditing(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ReasonCodeRequaired, LB.Tag.ToString, "", "", "")
        End If
    End Sub
    ''' <summary>
    ''' Passed ByRef and never reset, a True value set earlier stays True. Otherwise a special
    ''' prescription is required when the food item needs a medical Rx, when the pick is from the
    ''' special list, or when the calculator's InitialQty after FloorCent exceeds MaxQty; for
    ''' example, 10 against a MaxQty of 8 requires one.
    ''' </summary>
    Private Sub CheckListBoxItemForRequired(ByVal LB As ListBox, ByRef SRXRequired As Boolean)
        If Not SRXRequired Then
            Dim fi As FoodItem = mFoodInfo.GetFoodItem(CType(LB.SelectedItem, Formula).ID)
            If Not fi Is Nothing AndAlso fi.RequiresMedicalRx Then
                SRXRequired = True
            Else
                If LB.Name = lstSpecial.Name Then
                    SRXRequired = True
                Else
                    Dim calc As FoodItemCalculator2 = dicFIC.Item(fi.FoodItemId)
                    If FloorCent(calc.InitialQty) > calc.MaxQty Then SRXRequired = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Food Package III status is combined with And, not AndAlso, so the status rule is
    ''' evaluated either way. The same starting flag goes to each list, and only an enabled list
    ''' with a selection acts on it. An exception reaches the function's end and returns False.
    ''' </summary>
    Private Function UpdateFoodPrescriptionItemOKToContinue() As Boolean
        Try
            Dim specialRxNeeded As Boolean

            mFoodPackage3 = mCalcInput.HasFoodPackageIII
            specialRxNeeded = mFoodPackage3 And DoesFoodPackage3RuleRequireMedialDocumentation()
            If Not GetUpdateFromListboxOKToContinue(lstContract, specialRxNeeded) Then Return False
            If Not GetUpdateFromListboxOKToContinue(lstNonContract, specialRxNeeded) Then Return False
            If Not GetUpdateFromListboxOKToContinue(lstSpecial, specialRxNeeded) Then Return False

            Return True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' The flag is ByVal here, so CheckListBoxItemForRequired only changes this call's copy and not
    ''' the value the next list receives.
    ''' </summary>
    Private Function GetUpdateFromListboxOKToContinue(ByVal LB As ListBox, ByVal SRXRequired As Boolean) As Boolean
        If LB.Enabled AndAlso LB.SelectedIndex >= 0 Then
            Dim selectFormula As Formula = CType(LB.SelectedItem, Formula)
            CheckListBoxItemForRequired(LB, SRXRequired)
            If SRXRequired Then
                Dim f As FoodPrescriptionItem

                Dim useExisting As Boolean = False
                f = CheckProcess.GetExistingSpecialRxItem(mParticipant, mPrescriptionDate, selectFormula.ID)
                If Not f Is Nothing Then
                    Dim reply As MsgBoxResult = MsgBox("A special prescription exists for this food item valid " & _
                        f.SpecialRxStartDate.ToString("MM/dd/yyyy") & " - " & f.SpecialRxEndDate.ToString("MM/dd/yyyy") & _
                        ".  Do you want to use this special prescription?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Text)
                    ' Answering Yes sets useExisting False, which goes to the branch that copies
                    ' the existing prescription's dates, reasons and physician into SPecRX.
                    ' Answering No, or having no existing prescription, opens the special Rx
                    ' dialog instead.
                    If reply = MsgBoxResult.Yes Then useExisting = False Else useExisting = True
                Else
                    useExisting = True
                End If

                If useExisting Then
                    ' The dialog's end-date limit comes from the certification if one is loaded;
                    ' otherwise DetermineCertEndDate fills mCertEndDate.
                    If mParticipant.Certification Is Nothing Then
                        mParticipant.DetermineCertEndDate(mCertEndDate, False)
                    Else
                        mCertEndDate = mParticipant.Certification.EndDate
                    End If
                    Dim frmSrx As New frmFoodPrescriptionItemSpecRX(SPecRX, mCertEndDate, mCalcInput.targetDate)
                    Dim res As DialogResult = frmSrx.ShowDialog
                    frmSrx.Dispose()

                    If res = System.Windows.Forms.DialogResult.OK Then
                        mFoodItemID = selectFormula.ID
                        If selectFormula.Qty.HasValue Then
                            Me.Qty = selectFormula.Qty
                        End If
                        mMaxQty = selectFormula.MaxQty
                        Return True
                    Else
                        ' A cancelled special Rx dialog leaves the result fields unchanged and
                        ' keeps this form open.
                        Return False
                    End If

                Else
                    SPecRX.StartDate = f.SpecialRxStartDate
                    SPecRX.EndDate = f.SpecialRxEndDate
                    SPecRX.ReasonCodes = f.ReasonCodes
                    SPecRX.ReasonGivenVerbally = f.ReasonGivenVerbally
                    SPecRX.PhysicansName = f.PhysicansName
                End If

            End If
            ' Reached without a required special prescription or after copying an existing one;
            ' the selection is then recorded and the call succeeds.
            mFoodItemID = selectFormula.ID
            mMaxQty = selectFormula.MaxQty
            If selectFormula.Qty.HasValue Then
                mQty = selectFormula.Qty
            End If
        End If
        Return True

    End Function
    ''' <summary>
    ''' Breastfeeding, non-breastfeeding, pregnant and child statuses always need medical
    ''' documentation under Food Package III. Infants need it only when a special item is selected,
    ''' and any other status reaches the function's end and returns False.
    ''' </summary>
    Private Function DoesFoodPackage3RuleRequireMedialDocumentation() As Boolean


        Select Case mCalcInput.WicStatusCodeAdjusted
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding, WIC.Common.Enums.WicStatusCode.NonBreastFeeding, WIC.Common.Enums.WicStatusCode.Pregnant, WIC.Common.Enums.WicStatusCode.Child
                Return True
            Case WIC.Common.Enums.WicStatusCode.Infant
                If lstSpecial.Enabled AndAlso lstSpecial.SelectedIndex >= 0 Then
                    Return True
                Else
                    Return False
                End If
        End Select

    End Function
#End Region
#Region "Class Formulas"
    ''' <summary>
    ''' The item wrapper the list boxes bind to. ToString returns DescriptionWithQty, which is what
    ''' a list box shows for an item when no DisplayMember is set.
    ''' </summary>
    Public Class Formula
        Private mShowQty As Boolean = False
        Private mDescription As String
        Public ID As Integer
        Public Qty As Decimal? = Nothing
        Public MaxQty As Decimal

        ''' <summary>
        ''' Leaves Qty Nothing and mShowQty False, so the display never reads the missing quantity.
        ''' </summary>
        Public Sub New(ByVal Fi As FormulaItem)
            mDescription = Fi.Description
            ID = Fi.FoodItemId

        End Sub

        Public Sub New(ByVal Fi As FormulaItem, ByVal qty As Decimal, ByVal showQty As Boolean, ByVal maxQty As Decimal)
            mDescription = Fi.Description
            ID = Fi.FoodItemId
            Me.Qty = qty
            mShowQty = showQty
            Me.MaxQty = maxQty
        End Sub

        Property Description() As String
            Get
                Return mDescription
            End Get
            Set(ByVal Value As String)
                mDescription = Value
            End Set
        End Property

        ''' <summary>
        ''' With showQty, the quantity is rounded to two places using banker's rounding, so a Qty of
        ''' 12.345 with description "Formula" shows "12.34 - Formula".
        ''' </summary>
        ReadOnly Property DescriptionWithQty() As String
            Get
                If mShowQty Then
                    Return Math.Round(Me.Qty.Value, 2) & " - " & Description
                Else
                    Return Description
                End If
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return DescriptionWithQty
        End Function

    End Class
#End Region
End Class
