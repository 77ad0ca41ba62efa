' Lets staff lower the quantity of already issued EBT food benefits in one food category for a
' participant and put a replacement food in their place. The constructor groups the household's
' EBT food sets into one clsBenefit row per last date to use and distribution item. Each row
' carries issued and remaining quantities and limits from a FoodCalculator cached per prescription
' date, and the grid lets the user enter an amount to change per row. On OK, GetRemoveDatasets
' builds the void lists, a replacement food wizard picks the new item, and GetNewFoodAvailable
' converts the removed amounts into the replacement item's units per last date to use. DoSave then
' issues the new benefits, voids the old ones and rewrites the food prescription. These steps
' share the module fields and must run in that order, since each reads what the one before filled.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.FinancialManagement
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.EventTracking
Imports WIC.Inventory
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.CaseloadMgmt
Imports WIC.Participant

Public Class frmEBTFoodAdjWiz_ChangeFoodIssued

    ''' <summary>
    ''' Grid column names used to find cells and columns by name; each must equal the name of the
    ''' grid column bound to the clsBenefit property of the same name, or the lookups in SetupGrid,
    ''' the edit handlers and RowSelected fail.
    ''' </summary>
    Public Class DgvColumns
        Public Shared Benefit_Period As String = "Benefit_Period"
        Public Shared Amount_to_Change As String = "Amount_to_Change"
        Public Shared Total_Avail As String = "Total_Avail"
        Public Shared Amount_Remaining As String = "Amount_Remaining"
        Public Shared Amount_Issued As String = "Amount_Issued"
        Public Shared Food_Item As String = "Food_Item"
        Public Shared Max_Qty As String = "Max_Qty"
        Public Shared Min_Qty As String = "Min_Qty"
        Public Shared Inc_Qty As String = "Inc_Qty"
        Public Shared CategoryMax_Qty As String = "CategoryMax_Qty"
        Public Shared SpecialPrescription_Qty As String = "SpecialPrescription_Qty"
        Public Shared Prescription_Date As String = "Prescription_Date"
        Public Shared Foodset As String = "Foodset"
        Public Shared EBT_Qty As String = "EBT_Qty"
        Public Shared LastDateToUse As String = "LastDateToUse"
        Public Shared DistributionItemID As String = "DistributionItemID"
    End Class
#Region " Private Members "

    ''' <summary>
    ''' One entry per benefit period and distribution item, built by the constructor; it is the
    ''' grid's data source, so Amount_to_Change edits land on these objects and the save steps read
    ''' them back.
    ''' </summary>
    Private mList As List(Of clsBenefit) = New List(Of clsBenefit)
    Private mParticipant As WIC.Participant.Participant
    Private mFoodCategoryID As String
    ''' <summary>
    ''' Replacement item and purchase size chosen in the replacement wizard; they must be set before
    ''' GetNewFoodAvailable and DoSave read them.
    ''' </summary>
    Private mReplacementItem As FoodDistributionItem
    Private mReplacementItemPurchaseSize As ItemPurchaseSize
    Private mAgeCategoryId As Integer
    ''' <summary>
    ''' FoodCalculators keyed by prescription date, so food sets sharing a prescription reuse one
    ''' calculator.
    ''' </summary>
    Private mFoodCalculators As New Dictionary(Of DateTime, FoodCalculator)
    Private mAllFoodItems As FoodItems
    ''' <summary>
    ''' Holds a failure from the constructor or Load; callers read it through the Exception
    ''' property.
    ''' </summary>
    Private mException As Exception = Nothing
    ''' <summary>
    ''' Shared style objects: every read-only cell gets styGrey and each editable Amount_to_Change
    ''' cell gets styWhite, both set up in SetupGrid.
    ''' </summary>
    Private styWhite As New System.Windows.Forms.DataGridViewCellStyle
    Private styGrey As New System.Windows.Forms.DataGridViewCellStyle
    ''' <summary>
    ''' Void lists built by GetRemoveDatasets and passed to SendEBTVoid in DoSave: current rows for
    ''' the amounts being removed, future rows for whole benefit periods that get reissued.
    ''' </summary>
    Private mdsCurrentScriptItems As New dsQUALATIAScriptItem
    Private mdsFutureScriptItems As New dsQUALATIAScriptItem
    Private mEBTHouseHoldSFIets As EBTFoodSets
    Private mdsEBT_AccBal As dsEBTAccountBalance

    ''' <summary>
    ''' Maps each EBT issuance number to the last use date of the first food set seen with it;
    ''' balance rows are matched to food sets by this date.
    ''' </summary>
    Private mdicLastUseDates As New Dictionary(Of Integer, DateTime)
    ''' <summary>
    ''' Replacement food per last date to use, filled by GetNewFoodAvailable; its BaseQtyAvail ends
    ''' in replacement item units and drives DoSave and CreateNewFoodPrescription.
    ''' </summary>
    Private mdicNewFood_LDTU As New Dictionary(Of DateTime, NewFood)
    Private mdicNewFood_FDTU As New Dictionary(Of DateTime, NewFood)
    ''' <summary>
    ''' Last dates to use whose future benefits are voided in full and reissued in DoSave; filled by
    ''' GetRemoveDatasets.
    ''' </summary>
    Private mlstLDTUThatNeedToBeReissued As New List(Of DateTime)
    ''' <summary>
    ''' Polls while an Amount_to_Change cell is being edited so OK turns on as soon as the user
    ''' types or spins.
    ''' </summary>
    Private WithEvents mTimer As New System.Windows.Forms.Timer

    Private mAgencyID As String
    Private mClinicID As String
    ''' <summary>
    ''' Prescription rewriter created in CreateNewFoodPrescription; kept as a field so DoSave can
    ''' attach its DebugValue when that step fails.
    ''' </summary>
    Private clsRX As clsAlterPrescription
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Builds mList from the household food sets for the given issuance numbers, keeping only those
    ''' of this participant, with a known prescription and a category that matches FoodCategoryID.
    ''' The balance dataset is kept by reference and its rows for other issuances are removed, so
    ''' the caller sees the trimmed tables. Failures are caught into mException rather than thrown,
    ''' so callers must check Exception after construction.
    ''' </summary>
    Public Sub New(ByVal P As WIC.Participant.Participant, ByVal FoodCategoryID As String, ByRef ebtAccBalDataSet As dsEBTAccountBalance, ByRef issuanceNumbers() As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Try

            Me.mParticipant = P
            Me.mFoodCategoryID = FoodCategoryID
            Dim AgeCat As AgeCategory = ParticipantUtils.GetAgeCategory(mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth)
            ' With no age category the constructor stops here, leaving mList empty, so
            ' NumFoodCategoryItems reports 0.
            If AgeCat.AgeCategoryId = "" Then
                Exit Sub
            End If
            mAgeCategoryId = Val(AgeCat.AgeCategoryId)
            mdsEBT_AccBal = ebtAccBalDataSet
            mEBTHouseHoldSFIets = New EBTFoodSets()
            mEBTHouseHoldSFIets = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSetsByIssuanceNumbers(issuanceNumbers)

            mdicLastUseDates.Clear()
            For Each fs As EBTFoodSet In mEBTHouseHoldSFIets
                ' Only the first food set for an issuance number sets its date; later ones with
                ' the same number are ignored rather than throwing on a duplicate key.
                If mdicLastUseDates.Keys.Contains(fs.EBTISSUANCENBR) = False Then
                    mdicLastUseDates.Add(fs.EBTISSUANCENBR, fs.LASTUSEDATE)
                End If
            Next

            ' Ascending last use date makes mList rows, and so the grid, come out in benefit
            ' period order.
            mEBTHouseHoldSFIets.Sort("LASTUSEDATE", SortDirection.Ascending)

            'delete any current and/or future benefits records that aren't one of the foodsets loaded here
            For cri As Integer = mdsEBT_AccBal.CurrentRemainingBenefits.Count - 1 To 0 Step -1
                ' Indexes run downward so that removing a row does not shift the rows still to be
                ' checked.
                If Not mdicLastUseDates.Keys.Contains(CInt(mdsEBT_AccBal.CurrentRemainingBenefits.Item(cri).IssuanceNumber)) Then
                    mdsEBT_AccBal.CurrentRemainingBenefits.Rows.RemoveAt(cri)
                End If
            Next
            For cri As Integer = mdsEBT_AccBal.FutureRemainingBenefits.Count - 1 To 0 Step -1
                If Not mdicLastUseDates.Keys.Contains(CInt(mdsEBT_AccBal.FutureRemainingBenefits.Item(cri).IssuanceNumber)) Then
                    mdsEBT_AccBal.FutureRemainingBenefits.Rows.RemoveAt(cri)
                End If
            Next

            ' Each food set is folded into mList; the Continue For checks skip other household
            ' members, food sets without a matching prescription and other categories.
            For ndx As Integer = 0 To mEBTHouseHoldSFIets.Count - 1
                Dim curEBTFoodSet As EBTFoodSet = mEBTHouseHoldSFIets.Item(ndx)
                If curEBTFoodSet.STATEWICID <> mParticipant.StateWicId Then
                    Continue For
                End If
                Dim fp As FoodPrescription = GetFoodPrescription(curEBTFoodSet.PrescriptionDate)
                If fp Is Nothing Then
                    Continue For
                End If
                'always continue if the category doesn't match
                If categorymatch(curEBTFoodSet.BASEFOODCATEGORYID, mFoodCategoryID) = False Then
                    Continue For
                End If

                Dim availQty As Decimal = 0
                'find currentRemainingBenefits
                For Each crb As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                    ' A balance row counts when its issuance shares this food set's last use date
                    ' and its CatSubcat equals the category code followed by the subcategory code;
                    ' current and future balances are summed into the row's Amount Remaining.
                    If mdicLastUseDates.ContainsKey(crb.IssuanceNumber) AndAlso mdicLastUseDates.Item(crb.IssuanceNumber) = curEBTFoodSet.LASTUSEDATE AndAlso crb.CatSubcat = curEBTFoodSet.FOODCATEGORYCD + curEBTFoodSet.FOODSUBCATEGORYCD Then
                        availQty += crb.AvailQuantity
                    End If
                Next

                For Each frb As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                    If mdicLastUseDates.ContainsKey(frb.IssuanceNumber) AndAlso mdicLastUseDates.Item(frb.IssuanceNumber) = curEBTFoodSet.LASTUSEDATE AndAlso frb.CatSubcat = curEBTFoodSet.FOODCATEGORYCD + curEBTFoodSet.FOODSUBCATEGORYCD Then
                        availQty += frb.AvailQuantity
                    End If
                Next

                Dim fc As FoodCalculator

                If mFoodCalculators.ContainsKey(curEBTFoodSet.PrescriptionDate) Then

                    fc = mFoodCalculators.Item(curEBTFoodSet.PrescriptionDate)

                Else

                    ' A new calculator is seeded from the first cached one when any exists.
                    If mFoodCalculators.Values.Count > 0 Then
                        fc = New FoodCalculator(mParticipant, fp, mFoodCalculators.Values(0))
                    Else
                        fc = New FoodCalculator(mParticipant, fp)
                    End If
                    mFoodCalculators.Add(fp.PrescriptionDate, fc)
                End If

                ' Checking the item and running GetResults for the first use date fills
                ' fc.Results, which supplies the limits copied below.
                fc.CheckItem(curEBTFoodSet.FOODITEMID)
                fc.GetResults(curEBTFoodSet.FIRSTUSEDATE)

                Dim found As Boolean = False
                ' Food sets with the same last use date and distribution item fold into one
                ' benefit, adding their SumQty to Amount_Issued and joining its Foodset list.
                For Each b As clsBenefit In mList
                    If b.LastDateToUse = curEBTFoodSet.LASTUSEDATE AndAlso b.DistributionItemID = curEBTFoodSet.DISTRIBUTIONITEMID Then
                        found = True
                        b.Amount_Issued += curEBTFoodSet.SumQty
                        b.Foodset.Add(curEBTFoodSet) 'can't have multiple food sets with the same data so let us keep adding these
                        Exit For
                    End If
                Next

                ' A food set with zero SumQty starts no row, though it still joins an existing one
                ' above.
                If Not found AndAlso curEBTFoodSet.SumQty > 0 Then
                    Dim NewBenefit As clsBenefit = New clsBenefit

                    NewBenefit.FoodCalculator = fc
                    NewBenefit.Benefit_Period = Format(curEBTFoodSet.FIRSTUSEDATE, "MM/dd/yyyy") + " - " + Format(curEBTFoodSet.LASTUSEDATE, "MM/dd/yyyy")
                    NewBenefit.Food_Item = curEBTFoodSet.FOODSUBCATDESCRIPTION

                    NewBenefit.FoodItemID = curEBTFoodSet.FOODITEMID
                    ' Category code "19" quantities are stored in hundredths, so they are divided
                    ' by 100 for display: a SumQty of 1500 shows as 15.
                    NewBenefit.Amount_Issued = If(curEBTFoodSet.FOODCATEGORYCD = "19", curEBTFoodSet.SumQty / 100, curEBTFoodSet.SumQty)
                    NewBenefit.Amount_Remaining = availQty
                    NewBenefit.Min_Qty = fc.Results.MinimumQty
                    ' The increment is divided by ConversionQty: an IncrementQty of 8 with
                    ' ConversionQty 4 gives 2, and if the item has a purchase size of quantity 4
                    ' it becomes 8.
                    NewBenefit.Inc_Qty = If(curEBTFoodSet.FOODCATEGORYCD = "19", fc.Results.IncrementQty / 100, fc.Results.IncrementQty / curEBTFoodSet.ConversionQty)
                    If AggregateMilkToGallons(curEBTFoodSet.FOODITEMID) Then
                        NewBenefit.Inc_Qty = NewBenefit.Inc_Qty * 4
                    End If
                    NewBenefit.Max_Qty = If(curEBTFoodSet.FOODCATEGORYCD = "19", fc.Results.MaximumQty / 100, fc.Results.MaximumQty)
                    NewBenefit.LastDateToUse = curEBTFoodSet.LASTUSEDATE
                    NewBenefit.Foodset.Add(curEBTFoodSet)
                    NewBenefit.SpecialPrescription_Qty = fc.Results.SpecialPrescriptionRequiredQty
                    NewBenefit.CategoryMax_Qty = fc.Results.CategoryMaxQty
                    ' Prescription_Date ties the row back to the FoodPrescription its limits came
                    ' from.
                    NewBenefit.Prescription_Date = fp.PrescriptionDate
                    NewBenefit.DistributionItemID = curEBTFoodSet.DISTRIBUTIONITEMID
                    mList.Add(NewBenefit)
                End If

            Next

        Catch ex As Exception
            Me.mException = ex
            Me.Close()
        End Try

    End Sub

#End Region

#Region " Exposed Properties "

    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property

    ''' <summary>
    ''' 0 when no food set in the category could be changed or the constructor stopped early.
    ''' </summary>
    Public ReadOnly Property NumFoodCategoryItems() As Integer
        Get
            Return mList.Count
        End Get
    End Property

#End Region

#Region " Form Set up "

    ''' <summary>
    ''' An enabled OK button is taken to mean unsaved edits, so closing asks first and No cancels
    ''' the close. A successful save and the void failure path both disable the button before
    ''' closing, which skips this prompt.
    ''' </summary>
    Private Sub frmEBTFoodAdjWiz_ChangeFoodIssued_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If btnOK.Enabled = True Then
            If MsgBox("There are changes to save.  Are you sure you want to close without saving?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the grid and the form icon, then starts with OK off until an amount is entered; a
    ''' failure is stored in mException and closes the form.
    ''' </summary>
    Private Sub frmEBTFoodAdjWiz_ChangeFoodItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor


            ' The staff member's agency and clinic are captured here for the CheckProcess that
            ' DoSave uses to send the void.
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            LoadGrid()
            Dim resources As New ResourceManager
            Me.Icon = resources.GetIcon(4128D)
            btnOK.Enabled = False
        Catch ex As Exception
            mException = ex
            Me.Close()
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' When any amount is entered, builds the void lists, asks for the replacement food, converts
    ''' the removed amounts into it, checks the replacement against maximums and saves; with no
    ''' amount entered it just closes with OK. Any exception stops the sequence and is shown,
    ''' leaving the form open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim ReplacementItemWiz As frmEBTFoodAdjWiz_ReplacementFood = Nothing
        Try

            If HasDataChanged() Then
                Me.Cursor = Cursors.WaitCursor
                ' Must run before DoSave, which reads the void lists and reissue dates built here.
                GetRemoveDatasets()

                ReplacementItemWiz = New frmEBTFoodAdjWiz_ReplacementFood(Me.mParticipant, Me.mFoodCategoryID)
                ' The wizard reports constructor failures through its Exception property instead
                ' of throwing.
                If ReplacementItemWiz.Exception IsNot Nothing Then
                    Throw ReplacementItemWiz.Exception
                End If

                ReplacementItemWiz.ShowDialog()
                If ReplacementItemWiz.Exception IsNot Nothing Then
                    Throw ReplacementItemWiz.Exception
                End If

                ' Cancelling the wizard leaves this form open with the entered amounts intact.
                If ReplacementItemWiz.DialogResult <> System.Windows.Forms.DialogResult.Cancel Then

                    Me.mReplacementItem = ReplacementItemWiz.ReplacementItem
                    Me.mReplacementItemPurchaseSize = ReplacementItemWiz.ReplacementItemPurchaseSize

                    ' Needs the replacement purchase size set just above, since it converts into
                    ' that item's units.
                    GetNewFoodAvailable()

                    Dim MaxQtyVerifier As clsVerifyMaxQty = New clsVerifyMaxQty(Me.Text, Me.mParticipant, Me.mReplacementItem, Me.mReplacementItemPurchaseSize, Me.mdicNewFood_LDTU, Me.mList)
                    ' An exception from the check skips the save and reaches the handler below.
                    MaxQtyVerifier.VerifyMaxQty()

                    ReplacementItemWiz.Dispose()

                    Me.DoSave()
                    ' Disabled first so the FormClosing prompt is not shown after a successful
                    ' save.
                    btnOK.Enabled = False
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    ReplacementItemWiz.Dispose()
                End If
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If ReplacementItemWiz IsNot Nothing Then
                ReplacementItemWiz.Dispose()
            End If
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets Cancel and closes; FormClosing still asks for confirmation when OK is enabled.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region " Methods "

    ''' <summary>
    ''' Treats categories as matching when equal or when they form one of the pairs Milk/Cheese or
    ''' InfantFruitAndVeg/CashValue, in either order.
    ''' </summary>
    Private Function categorymatch(ByVal catA As String, ByVal catB As String) As Boolean

        If catA = catB Then
            Return True
        ElseIf catB = Enums.BaseFoodCategory.Milk AndAlso catA = Enums.BaseFoodCategory.Cheese Then
            Return True
        ElseIf catA = Enums.BaseFoodCategory.Milk AndAlso catB = Enums.BaseFoodCategory.Cheese Then
            Return True
        ElseIf catA = Enums.BaseFoodCategory.InfantFruitAndVeg AndAlso catB = Enums.BaseFoodCategory.CashValue Then
            Return True
        ElseIf catB = Enums.BaseFoodCategory.InfantFruitAndVeg AndAlso catA = Enums.BaseFoodCategory.CashValue Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the participant's prescription with exactly this date, or Nothing, which makes the
    ''' constructor skip the food set.
    ''' </summary>
    Private Function GetFoodPrescription(ByVal PrescriptionDate As DateTime) As FoodPrescription

        For Each fp As FoodPrescription In mParticipant.FoodPrescriptions
            If fp.PrescriptionDate = PrescriptionDate Then
                Return fp
            End If
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Loads the whole food item table from the local cache once, keeps it in mAllFoodItems, then
    ''' returns the first item with the id or Nothing.
    ''' </summary>
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As FoodItem

        Try

            If mAllFoodItems Is Nothing Then
                mAllFoodItems = New FoodItems()
                Dim localData As New LocalCache.LocalReferenceData()
                localData.GetData(LocalCache.LocalReferenceData.TableEnum.FoodItem, Mapping.FoodItemMapping.GetMappings, mAllFoodItems, Nothing, False)
            End If

            Dim foodItems As New FoodItems()
            Dim fltr As New Filters
            fltr.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And)
            foodItems = mAllFoodItems.Search(fltr)

            If foodItems.Count > 0 Then
                Return foodItems.Item(0)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Works out, per last date to use, how much replacement food the removed amounts are worth.
    ''' For each benefit with an amount to change, current balance rows of its food sets are drawn
    ''' down in order until that amount is used up, each piece converted to base category units, and
    ''' every matching future row adds the full amount to change. Totals are then converted into the
    ''' replacement item's units.
    ''' </summary>
    Private Sub GetNewFoodAvailable()
        mdicNewFood_LDTU.Clear()
        Dim tmpQtyTillNow As Decimal
        For Each b As clsBenefit In mList
            If b.Amount_to_Change > 0 Then
                tmpQtyTillNow = b.Amount_to_Change
                For Each fs As EBTFoodSet In b.Foodset
                    For Each crb As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                        If crb.IssuanceNumber = fs.EBTISSUANCENBR AndAlso crb.CatSubcat = fs.FoodCatSubCat Then
                            Dim tmpOriginalEBTQty As Decimal = 0
                            ' Takes the smaller of the row's balance and what is still to remove:
                            ' with 3 to change and rows holding 2 and 5, the first gives 2 and the
                            ' second 1.
                            If crb.AvailQuantity >= tmpQtyTillNow Then
                                tmpOriginalEBTQty = tmpQtyTillNow
                            Else
                                tmpOriginalEBTQty = crb.AvailQuantity
                            End If

                            ' Moves to stored units, hundredths for category code "19", before
                            ' converting.
                            tmpOriginalEBTQty = tmpOriginalEBTQty * If(fs.FOODCATEGORYCD = "19", 100, 1)

                            'if last date to use not in new food dictionary so add it now.
                            If mdicNewFood_LDTU.ContainsKey(fs.LASTUSEDATE) = False Then
                                Dim nf As New NewFood
                                nf.LastDateToUse = fs.LASTUSEDATE
                                nf.FirstDateToUse = fs.FIRSTUSEDATE
                                nf.BaseQtyAvail = 0
                                mdicNewFood_LDTU.Add(nf.LastDateToUse, nf)
                            End If

                            Dim tmpInBaseCatUnits As Decimal = 0
                            ' The first food set's ConversionQty is used for every set in the
                            ' benefit.
                            tmpInBaseCatUnits = tmpOriginalEBTQty * b.Foodset.Item(0).ConversionQty
                            ' For a "B" item that has a purchase size of quantity 4, the
                            ' ConversionQty is replaced by 4: 2 units with ConversionQty 0.5 give
                            ' 1, then 8, before the category conversion.
                            If b.Foodset.Item(0).BASEFOODCATEGORYID = "B" AndAlso AggregateMilkToGallons(b.Foodset.Item(0).FOODITEMID) Then
                                tmpInBaseCatUnits = (tmpInBaseCatUnits * 4) / b.Foodset.Item(0).ConversionQty
                            End If
                            tmpInBaseCatUnits = b.FoodCalculator.ConvertFromItemUnitsToCategoryUnits(tmpInBaseCatUnits, b.FoodItemID)
                            mdicNewFood_LDTU.Item(fs.LASTUSEDATE).BaseQtyAvail += tmpInBaseCatUnits

                            ' What is still to remove is kept in displayed units, so the
                            ' hundredths scaling is undone.
                            tmpQtyTillNow = tmpQtyTillNow - tmpOriginalEBTQty / If(fs.FOODCATEGORYCD = "19", 100, 1)

                        End If
                        ' Stops scanning current rows once the amount is fully allocated; later
                        ' food sets then take 0 from current rows.
                        If tmpQtyTillNow = 0 Then
                            Exit For
                        End If
                    Next

                    For Each frb As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                        If frb.IssuanceNumber = fs.EBTISSUANCENBR AndAlso frb.CatSubcat = fs.FoodCatSubCat Then

                            'if last date to use not in new food dictionary so add it now
                            If mdicNewFood_LDTU.ContainsKey(fs.LASTUSEDATE) = False Then
                                Dim nf As New NewFood
                                nf.LastDateToUse = fs.LASTUSEDATE
                                nf.FirstDateToUse = fs.FIRSTUSEDATE
                                nf.BaseQtyAvail = 0
                                mdicNewFood_LDTU.Add(nf.LastDateToUse, nf)
                            End If

                            Dim tmpInBaseCatUnits As Decimal = 0
                            ' Future rows are not capped by what is left to remove: each match
                            ' adds the whole amount to change.
                            tmpInBaseCatUnits = b.Amount_to_Change * b.Foodset.Item(0).ConversionQty * If(fs.FOODCATEGORYCD = "19", 100, 1)
                            tmpInBaseCatUnits = b.FoodCalculator.ConvertFromItemUnitsToCategoryUnits(tmpInBaseCatUnits, b.FoodItemID)
                            mdicNewFood_LDTU.Item(fs.LASTUSEDATE).BaseQtyAvail += tmpInBaseCatUnits
                        End If

                    Next
                Next

            End If
        Next

        ' Each total is converted with a calculator for a new prescription dated at that period's
        ' first use date.
        For Each nf As NewFood In mdicNewFood_LDTU.Values
            Dim fp As New FoodPrescription
            fp.PrescriptionDate = nf.FirstDateToUse
            fp.StateWicId = mParticipant.StateWicId
            fp.WicStatusCode = mParticipant.Member.WicStatusCode
            Dim tmpFC As New FoodCalculator(mParticipant, fp)
            nf.BaseQtyAvail = tmpFC.ConvertFromCategoryUnitsToItemUnits(nf.BaseQtyAvail, mReplacementItemPurchaseSize.FoodItemId)

            ' For a "B" replacement the amount is rounded down to whole units, so 3.7 becomes 3.
            If mReplacementItem.BaseFoodCategoryId = "B" Then
                nf.BaseQtyAvail = Math.Floor(nf.BaseQtyAvail)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the void lists. Current script items follow the same capped allocation as
    ''' GetNewFoodAvailable, one row per balance row drawn on. Any future balance touched marks its
    ''' last date to use, and every food set of the participant at a marked date is then voided in
    ''' full as a future script item, whatever its category.
    ''' </summary>
    Private Sub GetRemoveDatasets()
        mlstLDTUThatNeedToBeReissued.Clear()
        mdsCurrentScriptItems = New dsQUALATIAScriptItem
        mdsFutureScriptItems = New dsQUALATIAScriptItem
        For Each b As clsBenefit In mList
            If b.Amount_to_Change > 0 Then
                Dim tmpQtyTillNow As Decimal
                tmpQtyTillNow = b.Amount_to_Change
                For Each fs As EBTFoodSet In b.Foodset
                    For Each crb As dsEBTAccountBalance.CurrentRemainingBenefitsRow In mdsEBT_AccBal.CurrentRemainingBenefits
                        If crb.IssuanceNumber = fs.EBTISSUANCENBR AndAlso crb.CatSubcat = fs.FoodCatSubCat Then
                            Dim tmpOriginalEBTQty As Decimal = 0
                            If crb.AvailQuantity >= tmpQtyTillNow Then
                                tmpOriginalEBTQty = tmpQtyTillNow
                            Else
                                tmpOriginalEBTQty = crb.AvailQuantity
                            End If

                            tmpOriginalEBTQty = tmpOriginalEBTQty * If(fs.FOODCATEGORYCD = "19", 100, 1)

                            Dim sir As dsQUALATIAScriptItem.ScriptItemsRow = mdsCurrentScriptItems.ScriptItems.NewScriptItemsRow()
                            sir.IssuanceNumber = crb.IssuanceNumber
                            ' CatSubcat is split into two characters of category and three of
                            ' subcategory, so "12345" gives "12" and "345".
                            sir.Category = Mid(crb.CatSubcat, 1, 2)
                            sir.Sub_Cat = Mid(crb.CatSubcat, 3, 3)
                            sir.DistributionItemId = fs.DISTRIBUTIONITEMID
                            sir.FoodInstrumentId = fs.FOODINSTRUMENTID
                            sir.FoodInstrumentSetId = fs.FOODINSTRUMENTSETID
                            ' Packed quantities are in displayed units, so hundredths are divided
                            ' back out for category code "19".
                            If sir.Category = "19" Then
                                sir.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(CDbl(tmpOriginalEBTQty / 100), "999v99")
                            Else
                                sir.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(CDbl(tmpOriginalEBTQty), "999v99")
                            End If
                            mdsCurrentScriptItems.ScriptItems.AddScriptItemsRow(sir)

                            tmpQtyTillNow = tmpQtyTillNow - tmpOriginalEBTQty / If(fs.FOODCATEGORYCD = "19", 100, 1)

                        End If
                        If tmpQtyTillNow = 0 Then
                            Exit For
                        End If
                    Next

                    'check LDTU for future benefits here
                    For Each frb As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                        If frb.IssuanceNumber = fs.EBTISSUANCENBR AndAlso frb.CatSubcat = fs.FoodCatSubCat Then
                            ' A date is recorded once even when several food sets touch it.
                            If Not mlstLDTUThatNeedToBeReissued.Contains(fs.LASTUSEDATE) Then
                                mlstLDTUThatNeedToBeReissued.Add(fs.LASTUSEDATE)
                            End If
                        End If
                    Next
                Next
            End If
        Next

        For Each fs As EBTFoodSet In mEBTHouseHoldSFIets
            If fs.STATEWICID <> mParticipant.StateWicId Then
                Continue For
            End If
            If mlstLDTUThatNeedToBeReissued.Contains(fs.LASTUSEDATE) = False Then
                Continue For
            End If

            For Each frb As dsEBTAccountBalance.FutureRemainingBenefitsRow In mdsEBT_AccBal.FutureRemainingBenefits
                If frb.IssuanceNumber = fs.EBTISSUANCENBR AndAlso frb.CatSubcat = fs.FoodCatSubCat Then
                    Dim sir As dsQUALATIAScriptItem.ScriptItemsRow = mdsFutureScriptItems.ScriptItems.NewScriptItemsRow()
                    sir.IssuanceNumber = frb.IssuanceNumber
                    sir.Category = Mid(frb.CatSubcat, 1, 2)
                    sir.Sub_Cat = Mid(frb.CatSubcat, 3, 3)
                    sir.DistributionItemId = fs.DISTRIBUTIONITEMID
                    sir.FoodInstrumentId = fs.FOODINSTRUMENTID
                    sir.FoodInstrumentSetId = fs.FOODINSTRUMENTSETID
                    If sir.Category = "19" Then
                        sir.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(CDbl(fs.ITEMQUANTITY / 100), "999v99")
                    Else
                        sir.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(CDbl(fs.ITEMQUANTITY), "999v99")

                    End If
                    mdsFutureScriptItems.ScriptItems.AddScriptItemsRow(sir)

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Sends the change to the EBT system and records it. The issuance dataset gets three kinds of
    ''' rows: what stays of each changed benefit in a reissued period, the replacement food per
    ''' period, and other categories' food sets in reissued periods at full quantity, since the
    ''' future void removes them. New benefits are issued first, and the old ones are voided only
    ''' after that succeeds.
    ''' </summary>
    Private Sub DoSave()

        Dim repCat As String = mReplacementItem.FoodCategoryCd
        Dim repSubCat As String = mReplacementItem.FoodSubcategoryCd

        ' The replacement item needs both EBT codes before anything is sent.
        If repCat = "" Then
            Throw New Exception("EBT Category not established for Distribution ID: " & mReplacementItem.DistributionItemId.ToString)
        End If

        If repSubCat = "" Then
            Throw New Exception("EBT Sub-Category not established for Distribution ID: " & mReplacementItem.DistributionItemId.ToString)
        End If

        Dim checkProcess As New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
        Dim ebtDataset As New dsEBTIssuance
        Dim lstUsed As New Dictionary(Of String, dsEBTIssuance.IssuanceListRow)
        For Each b As clsBenefit In mList
            ' Only periods whose future benefits are voided need their remaining quantity issued
            ' again.
            If mlstLDTUThatNeedToBeReissued.Contains(b.LastDateToUse) Then
                ' Issued less changed is what stays; for category code "19" it goes back to
                ' hundredths, so 5 issued and 2 changed sends 300.
                Dim amtIssueNewQty As Decimal = b.Amount_Issued - b.Amount_to_Change
                amtIssueNewQty = If(b.Foodset.Item(0).FOODCATEGORYCD = "19", amtIssueNewQty * 100, amtIssueNewQty)

                If amtIssueNewQty > 0 Then
                    Dim stdr As dsEBTIssuance.IssuanceListRow = ebtDataset.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, b.Foodset.Item(0).FIRSTUSEDATE, b.LastDateToUse, b.Foodset.Item(0).FOODCATEGORYCD, b.Foodset.Item(0).FOODSUBCATEGORYCD, amtIssueNewQty)
                    ' Keyed by last date to use and category plus subcategory, so a replacement
                    ' with the same codes in that period adds to this row; Dictionary.Add throws
                    ' if two benefits produce the same key.
                    lstUsed.Add(b.LastDateToUse & "|" & b.Foodset.Item(0).FOODCATEGORYCD & b.Foodset.Item(0).FOODSUBCATEGORYCD, stdr)
                End If

            End If
        Next

        For Each dte As DateTime In mdicNewFood_LDTU.Keys
            Dim tmpNF As NewFood = mdicNewFood_LDTU.Item(dte)
            ' BaseQtyAvail becomes issue units by dividing by the purchase size quantity: 12 with
            ' a size of 2 gives 6. For a "B" replacement that has a purchase size of 4, it is
            ' multiplied back and divided by 4, giving 3; for "E" it stays 12.
            Dim tmpQtyInIssueUnits As Decimal = mdicNewFood_LDTU.Item(dte).BaseQtyAvail / mReplacementItemPurchaseSize.Quantity
            If mReplacementItem.BaseFoodCategoryId = "B" Then
                If AggregateMilkToGallons(mReplacementItemPurchaseSize.FoodItemId) Then
                    tmpQtyInIssueUnits = tmpQtyInIssueUnits * mReplacementItemPurchaseSize.Quantity
                    tmpQtyInIssueUnits = tmpQtyInIssueUnits / 4
                End If
            ElseIf mReplacementItem.BaseFoodCategoryId = "E" Then
                tmpQtyInIssueUnits = tmpQtyInIssueUnits * mReplacementItemPurchaseSize.Quantity
            End If

            If tmpQtyInIssueUnits > 0 Then
                Dim keyval As String = tmpNF.LastDateToUse & "|" & mReplacementItem.FoodCategoryCd & mReplacementItem.FoodSubcategoryCd
                Dim stdr As dsEBTIssuance.IssuanceListRow
                ' Adds to an existing row with the same key rather than sending two rows for one
                ' code and period.
                If lstUsed.ContainsKey(keyval) Then
                    stdr = lstUsed.Item(keyval)
                    stdr.Quantity += tmpQtyInIssueUnits
                Else
                    stdr = ebtDataset.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, tmpNF.FirstDateToUse, tmpNF.LastDateToUse, mReplacementItem.FoodCategoryCd, mReplacementItem.FoodSubcategoryCd, tmpQtyInIssueUnits)
                End If
            End If
        Next

        For Each fs As EBTFoodSet In mEBTHouseHoldSFIets
            If fs.STATEWICID <> mParticipant.StateWicId Then
                Continue For
            End If
            ' Matching categories are skipped here because their quantities were issued from mList
            ' above.
            If categorymatch(fs.BASEFOODCATEGORYID, mFoodCategoryID) Then
                Continue For
            End If
            If mlstLDTUThatNeedToBeReissued.Contains(fs.LASTUSEDATE) = False Then
                Continue For
            End If

            Dim stdr As dsEBTIssuance.IssuanceListRow = ebtDataset.IssuanceList.AddIssuanceListRow(mParticipant.StateWicId, fs.FIRSTUSEDATE, fs.LASTUSEDATE, fs.FOODCATEGORYCD, fs.FOODSUBCATEGORYCD, fs.ITEMQUANTITY)

        Next

        Dim frmEBTIssue As New WIC.Windows.FoodInstruments.frmEBTIssuance
        Try
            Dim ebtIssuance As New EBTIssuance
            ebtIssuance.DataSet = ebtDataset
            frmEBTIssue.EBTIssuance = ebtIssuance
            frmEBTIssue.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.Replacement
            frmEBTIssue.SetUp()
            frmEBTIssue.Send()

            ' A failed issuance throws before the void, so the old benefits stay on the card.
            If frmEBTIssue.SendReturnCode <> WIC.Common.Utilities.EBTIssuanceReturnCode.Success Then
                Throw New Exception("Issuance failed, please try again.")
            End If

        Finally
            frmEBTIssue.Dispose()
        End Try

        ' Voids the current amounts and the whole future periods built by GetRemoveDatasets.
        Dim Void_return_code As WIC.Common.Utilities.EBTIssuanceReturnCode = checkProcess.SendEBTVoid(mParticipant.Member.ClinicId, mParticipant.Household.HouseholdId, mdsCurrentScriptItems, mdsFutureScriptItems, mParticipant.StateWicId, 0, False, False, WIC.Common.Utilities.EBTVoidReplacementType.FoodItemChangeVoid, False)
        If Void_return_code <> WIC.Common.Utilities.EBTIssuanceReturnCode.Success Then
            ' The new benefits are already on the card, so the dialog closes rather than let OK send
            ' them again.
            btnOK.Enabled = False
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Throw New Exception("The new benefits were issued, but the original benefits could not be voided.")
        End If
        MsgBox("Food was changed successfully.", MsgBoxStyle.OkOnly, Me.Text)

        ' The prescription update runs after the card change is complete, so its failure is logged
        ' and reported but does not undo the issuance or the void.
        Try
            CreateNewFoodPrescription()


        Catch ex As Exception
            HandleConnectionExceptionIfNecessary(ex, Me.Text, False)
            MsgBox("Error saving new prescription.  Please enter new prescription manually to complete replacement process.  " & vbCrLf, MsgBoxStyle.OkOnly, Me.Text)
            If clsRX IsNot Nothing Then
                ' The rewriter's DebugValue is attached to the logged exception when the rewriter
                ' was created.
                ex.Data.Add("Debugvalue", clsRX.DebugValue)
            End If
            ' errNum is the log code, or 0 when logging failed.
            Dim errNum As Integer = LogError(ex)
            MsgBox("Error saving new prescription.  Please enter new prescription manually to complete replacement process.  " & vbCrLf & ex.Message & vbCrLf & errNum, MsgBoxStyle.OkOnly, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the full item purchase size table from the local cache and returns the sizes for one
    ''' food item; each call reloads the table.
    ''' </summary>
    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes

        Dim foodPurchaseItems As New ItemPurchaseSizes
        Dim localData As New LocalCache.LocalReferenceData()
        localData.GetData(LocalCache.LocalReferenceData.TableEnum.ItemPurchaseSize, Mapping.ItemPurchaseSizeMapping.GetMappings, foodPurchaseItems, Nothing, False)
        Dim rtn As New ItemPurchaseSizes
        Dim fltr As New Filters
        fltr.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And)
        rtn = foodPurchaseItems.Search(fltr)
        Return rtn

    End Function

    ''' <summary>
    ''' True when the food item has at least one purchase size whose Quantity is 4; such items use 4
    ''' in place of their ConversionQty in this form's conversions.
    ''' </summary>
    Private Function AggregateMilkToGallons(ByVal FoodItemId As Integer) As Boolean

        Dim fipss As ItemPurchaseSizes = Nothing
        Dim retval As ItemPurchaseSize = Nothing
        fipss = GetItemPurchaseSizes(FoodItemId)

        If fipss.Count > 0 Then

            Dim fltr As New Filters
            fltr.Add(New Filter("Quantity", OperatorType.Equal, 4), ComparerType.And)

            If fipss.Contains(fltr) Then
                retval = fipss.Search(fltr).Item(0)
            End If

            fltr = Nothing

        End If

        Return Not retval Is Nothing

    End Function

    ''' <summary>
    ''' Saves the exception to the service log and returns its code; returns 0 if saving fails, so
    ''' error reporting cannot throw.
    ''' </summary>
    Private Function LogError(ByVal ex As Exception) As Integer
        'Ignore any service exceptions.
        Try
            Dim errorCode As Integer = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New ExceptionLog(ex))
            Return errorCode
        Catch e As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the participant's food prescription to match the change. Changed benefits in the
    ''' periods that received replacement food get their remaining quantity in item units, and the
    ''' replacement item gets its amount per period. Save is given the latest last date to use among
    ''' all benefits.
    ''' </summary>
    Private Sub CreateNewFoodPrescription()
        clsRX = New clsAlterPrescription(mParticipant.StateWicId)

        Dim LastDate As DateTime
        Dim lDatesCreatedForFoodSixFood As New List(Of DateTime)
        For Each lc As DateTime In mdicNewFood_LDTU.Keys
            lDatesCreatedForFoodSixFood.Add(lc)
        Next

        ' LastDate is taken over every benefit, not only the changed ones.
        LastDate = DateTime.MinValue
        For Each b As clsBenefit In mList
            If b.LastDateToUse > LastDate Then
                LastDate = b.LastDateToUse
            End If

            If lDatesCreatedForFoodSixFood.Contains(b.LastDateToUse) Then

                ' Remaining quantity in item units: 5 issued, 2 changed and ConversionQty 2 give
                ' 6; for a "B" item with a purchase size of 4 that becomes 6 × 4 / 2 = 12.
                Dim amtIssueNewQty As Decimal = b.Amount_Issued - b.Amount_to_Change
                amtIssueNewQty = If(b.Foodset.Item(0).FOODCATEGORYCD = "19", amtIssueNewQty * 100, amtIssueNewQty)
                amtIssueNewQty = amtIssueNewQty * b.Foodset.Item(0).ConversionQty
                If b.Foodset.Item(0).BASEFOODCATEGORYID = "B" AndAlso AggregateMilkToGallons(b.Foodset.Item(0).FOODITEMID) Then
                    amtIssueNewQty = CDec(amtIssueNewQty * (4 / b.Foodset.Item(0).ConversionQty))
                End If

                ' "E" quantities are rounded up to whole units.
                If b.Foodset.Item(0).BASEFOODCATEGORYID = "E" Then
                    amtIssueNewQty = Math.Ceiling(amtIssueNewQty)
                End If


                clsRX.ChangeFoodQty(b.LastDateToUse, b.Foodset.Item(0).FIRSTUSEDATE, b.Foodset.Item(0).FOODITEMID, amtIssueNewQty, b.Foodset.Item(0).PrescriptionDate)
            End If
        Next

        For Each ldtu As DateTime In mdicNewFood_LDTU.Keys
            Dim nf As NewFood = mdicNewFood_LDTU.Item(ldtu)
            Dim amtIssueNewQty As Decimal = mdicNewFood_LDTU.Item(ldtu).BaseQtyAvail

            If amtIssueNewQty > 0 Then
                If mReplacementItem.BaseFoodCategoryId = "E" Then
                    amtIssueNewQty = Math.Ceiling(amtIssueNewQty)
                End If

                ' The replacement item is passed with DateTime.MinValue for its first date and
                ' prescription date.
                clsRX.ChangeFoodQty(ldtu, DateTime.MinValue, mReplacementItemPurchaseSize.FoodItemId, amtIssueNewQty, DateTime.MinValue)
            End If
        Next

        clsRX.Save(LastDate)

    End Sub

    ''' <summary>
    ''' Exchange sort of the prescriptions by date in place, ascending or descending. Swaps go
    ''' through an ArrayList cast, so the cast succeeds only when the collection is an ArrayList;
    ''' lists under two items are left as they are.
    ''' </summary>
    Private Sub SortPrescriptions(ByRef FPs As FoodPrescriptions, ByVal bAscending As Boolean)

        If FPs.Count < 2 Then Exit Sub

        For i As Integer = 0 To FPs.Count - 2
            For j As Integer = i + 1 To FPs.Count - 1

                If (FPs.Item(j).PrescriptionDate < FPs.Item(i).PrescriptionDate) AndAlso bAscending = True Then

                    Dim c As FoodPrescription
                    c = FPs.Item(j)
                    CType(FPs, ArrayList)(j) = FPs.Item(i)
                    CType(FPs, ArrayList)(i) = c

                ElseIf (FPs.Item(j).PrescriptionDate > FPs.Item(i).PrescriptionDate) AndAlso bAscending = False Then

                    Dim c As FoodPrescription
                    c = FPs.Item(j)
                    CType(FPs, ArrayList)(j) = FPs.Item(i)
                    CType(FPs, ArrayList)(i) = c

                End If
            Next
        Next



    End Sub
#End Region

#Region "DataGridView"

    ''' <summary>
    ''' True when any row has a non-zero amount to change; the editor's minimum of 0 keeps amounts
    ''' non-negative.
    ''' </summary>
    Private Function HasDataChanged() As Boolean

        For Each b As clsBenefit In Me.mList
            If b.Amount_to_Change <> 0 Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub LoadGrid()

        Try
            ' A row is never lower than its text: a line that does not fit whole is not drawn under Mono.
            dgv.RowTemplate.Height = Math.Max(17, dgv.Font.Height + 6)
            ' The BindingList wraps mList itself, so grid edits update the same clsBenefit
            ' objects; AllowNew False stops the grid adding rows.
            dgv.DataSource = New System.ComponentModel.BindingList(Of clsBenefit)(Me.mList) With {.AllowNew = False}
            SetupGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the grid after binding. Row ndx is read from mList(ndx), which holds because a
    ''' BindingList does not sort.
    ''' </summary>
    Private Sub SetupGrid()

        styWhite.BackColor = Color.White
        styWhite.ForeColor = Color.Black
        styGrey.BackColor = Color.Gainsboro
        styGrey.ForeColor = Color.Black


        Dim dgvc As DataGridViewColumn
        For Each dgvc In Me.dgv.Columns
            ' Headers lose underscores, and every cell starts grey as read-only.
            dgvc.HeaderText = dgvc.HeaderText.Replace("_", " ")
            For ndx As Integer = 0 To dgv.Rows.Count - 1
                dgv.Rows(ndx).Cells(dgvc.Index).Style = styGrey
            Next
        Next

        Dim nudc As NumericUpDownCell
        For ndx As Integer = 0 To dgv.Rows.Count - 1
            nudc = New NumericUpDownCell

            ' Increments of 1 or more step by whole units of 1. Smaller ones step by the increment
            ' with matching decimals, so 0.25 gives two places and the format "0.00".
            If mList(ndx).Inc_Qty >= 1 Then
                nudc.DecimalPlaces = 0
                nudc.FormatString = "0"
                nudc.Increment = 1
            Else
                nudc.DecimalPlaces = GetDecimalPlaces(mList(ndx).Inc_Qty)
                nudc.Increment = mList(ndx).Inc_Qty
                nudc.FormatString = "0.".PadRight(nudc.DecimalPlaces + 2, "0"c)
            End If

            ' This maximum is replaced by Amount_Issued less Min_Qty when editing begins.
            nudc.Maxvalue = dgv.Rows(ndx).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_Remaining).Value
            dgv.Rows(ndx).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change) = nudc
            dgv.Rows(ndx).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change).Style = styWhite
        Next

        ' Limit and key columns stay bound for lookups but are hidden.
        dgv.Columns(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Min_Qty).Visible = False
        dgv.Columns(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Max_Qty).Visible = False
        dgv.Columns(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Inc_Qty).Visible = False

        dgv.Columns(DgvColumns.SpecialPrescription_Qty).Visible = False
        dgv.Columns(DgvColumns.Prescription_Date).Visible = False
        dgv.Columns(DgvColumns.CategoryMax_Qty).Visible = False
        dgv.Columns(DgvColumns.EBT_Qty).Visible = False
        dgv.Columns(DgvColumns.LastDateToUse).Visible = False
        dgv.Columns(DgvColumns.DistributionItemID).Visible = False

        dgv.Columns(DgvColumns.Amount_Remaining).HeaderText = "Amount Remaining for Household"
        dgv.Columns(DgvColumns.Total_Avail).HeaderText = "Total Units Available"

        dgv.Columns(DgvColumns.Amount_Issued).Width = 70
        dgv.Columns(DgvColumns.Amount_Remaining).Width = 100
        dgv.Columns(DgvColumns.Amount_to_Change).Width = 70
        dgv.Columns(DgvColumns.Benefit_Period).Width = 140
        dgv.Columns(DgvColumns.Food_Item).Width = 220
        dgv.Columns(DgvColumns.Total_Avail).Width = 70

        dgv.Columns(DgvColumns.Total_Avail).DefaultCellStyle.Format = "0.00"
        dgv.Columns(DgvColumns.Amount_to_Change).DefaultCellStyle.Format = "0.00"
        dgv.Columns(DgvColumns.Amount_Remaining).DefaultCellStyle.Format = "0.00"
        dgv.Columns(DgvColumns.Amount_Issued).DefaultCellStyle.Format = "0.00"

        dgv.MultiSelect = False
        dgv.AllowUserToResizeRows = False
        dgv.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Counts the digits after the point in the increment written with up to seven decimals: 0.25
    ''' becomes "0.25", giving 2.
    ''' </summary>
    Private Function GetDecimalPlaces(ByVal inc As Decimal) As Integer
        If inc >= 1 Then
            Return 0
        Else

            Dim s As String = Format(inc, "0.#######")
            Dim iLen As Integer = s.Length - 2
            Return iLen
        End If
    End Function

    ''' <summary>
    ''' Builds a zero-filled format as long as the increment's text: 0.125 gives "0.000".
    ''' </summary>
    Private Function GetFormatString(ByVal inc As Decimal) As String
        If inc >= 1 Then
            Return "0"
        Else

            Dim s As String = Format(inc, "0.#######")
            Dim fmt As String = "0.".PadRight(s.Length, "0"c)
            Return fmt
        End If
    End Function

    ''' <summary>
    ''' Only Amount_to_Change can be edited; any other column cancels the edit. The editor takes its
    ''' step from the row's increment and allows 0 to Amount_Issued less Min_Qty, so with 6 issued
    ''' and a minimum of 2, at most 4 can be removed. The timer is started to track typing.
    ''' </summary>
    Private Sub dgv_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
        Try

            Select Case e.ColumnIndex

                Case dgv.Columns(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change).Index
                    ' The current value is read first and put back after the increment and
                    ' decimals change.
                    Dim curVal As Decimal = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                    Dim nudc As NumericUpDownCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
                    nudc.DecimalPlaces = GetDecimalPlaces(dgv.Rows(e.RowIndex).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Inc_Qty).Value)
                    nudc.Increment = dgv.Rows(e.RowIndex).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Inc_Qty).Value
                    nudc.Value = curVal

                    nudc.Maxvalue = CDec(dgv.Rows(e.RowIndex).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_Issued).Value - dgv.Rows(e.RowIndex).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Min_Qty).Value)
                    nudc.Minvalue = 0
                    nudc.FormatString = GetFormatString(dgv.Rows(e.RowIndex).Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Inc_Qty).Value)
                    mTimer.Interval = 300
                    mTimer.Enabled = True
                Case Else
                    e.Cancel = True
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs every 300 ms while a cell is being edited.
    ''' </summary>
    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mTimer.Tick
        Try

            btnOK.Enabled = RowSelected()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick
        Try

            btnOK.Enabled = RowSelected()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Stops the timer and decides OK from the committed text.
    ''' </summary>
    Private Sub dgv_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        Try

            dgv.Refresh()
            mTimer.Enabled = False
            btnOK.Enabled = RowSelectedAfterEdit()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the formatted value the user last saw; Val takes the leading number, so "0.00" counts
    ''' as zero.
    ''' </summary>
    Private Function RowSelectedAfterEdit() As Boolean
        For Each row As DataGridViewRow In dgv.Rows
            If Val(row.Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change).EditedFormattedValue) > 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Besides a positive value, a changed or typed-into editor also counts, so OK can be on before
    ''' an edit is committed; HasDataChanged later decides whether anything is saved.
    ''' </summary>
    Private Function RowSelected() As Boolean
        For Each row As DataGridViewRow In dgv.Rows
            If Val(row.Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change).Value) > 0 Then
                Return True
            End If
            If CType(row.Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change), NumericUpDownCell).EditingControlValueChanged Then
                Return True
            End If
            If CType(row.Cells(frmEBTFoodAdjWiz_ChangeFoodIssued.DgvColumns.Amount_to_Change), NumericUpDownCell).HasTyped Then
                Return True
            End If

        Next
        Return False
    End Function

#End Region

End Class
