' Adds or edits a participant's food prescription as a grid with one row per food item. Hidden
' columns on each row carry the FoodItem, the existing prescription item, its special prescription
' info and its quantity converted to base units. Limits come from a CalculatorInputData built for
' the effective date in LoadData. RefreshMilkDisplay must rerun after every grid change, because
' it rebuilds the per-category totals that FormulaQty, HasBabyFood, the add-item filter and the
' category limit checks read. Add, edit, delete and Use Default change only the grid; OK then runs
' CheckQuantitiesOK, Verify and SaveGrid, which saves the prescription and pushes formula changes
' into later prescriptions.
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.Enums
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Shared
Imports DRALENIA.BPDS.DataAccess

Public Class frmFoodPrescription2

    ''' <summary>
    ''' Set once in the constructor. AddMode allows Use Default and starts at today's date; EditMode
    ''' locks the effective date and loads the existing items into the grid.
    ''' </summary>
    Private mDialogMode As DialogMode
    Private mFirstDatetoUse As Date
    ''' <summary>
    ''' Exposed through IsFoodPrescriptionChanged. Adds, quantity edits, deletes and baby-food
    ''' removal set it to True, and nothing in this form sets it back to False.
    ''' </summary>
    Private mIsFoodPrescriptionChanged As Boolean
    ''' <summary>
    ''' Replaced by the default prescription in Use Default and by the object the save service
    ''' returns in SaveGrid, so callers should read the property after the dialog closes rather than
    ''' keep the instance they passed in.
    ''' </summary>
    Private mFoodPrescription As FoodPrescription
    Private mParticipant As WIC.Participant.Participant
    Private mBaseFoodCategories As BaseFoodCategories
    ''' <summary>
    ''' The constructor reads this before any caller can set the property, so that check sees the
    ''' initializer value False; afterwards it is only passed on to the distribution dialog.
    ''' </summary>
    Private mIsInvokedFromIssueChecks As Boolean = False
    Private mAgeCategoryId As String
    Private mAgeCategory As AgeCategory
    Private mWicStatusCode As String

    ''' <summary>
    ''' Certification end date given to every LimitComparer and to the edit and distribution
    ''' dialogs. It keeps its default date when the constructor skips the certification branch for a
    ''' compliance buy.
    ''' </summary>
    Public mCertEndDate As Date
    Private mIsComplianceBuy As Boolean = False
    Private mResourceManager As New ResourceManager
    Private mFoodInfo As New FoodInfo
    ''' <summary>
    ''' Limits and adjusted participant status for the date in the date control. LoadData rebuilds
    ''' it, and CheckQuantitiesOK rebuilds it again when its target date no longer matches the
    ''' control.
    ''' </summary>
    Private mCalcInput As CalculatorInputData
    ''' <summary>
    ''' Base category maximums indexed by category code, including the combined MilkProducts and
    ''' CVBIFnV codes that RefreshMilkDisplay adds to the totals.
    ''' </summary>
    Private mBaseLimits As New BaseQtyLimits

    ''' <summary>
    ''' Per-category totals of the BaseQty column, cleared and rebuilt by RefreshMilkDisplay. The
    ''' keys are the rows' Cat values plus the two combined codes when those have a positive total.
    ''' </summary>
    Private dicBaseSums As New Generic.Dictionary(Of String, Decimal)
    ''' <summary>
    ''' Categories that have at least one row whose special prescription has a start date set. This
    ''' is a List, so a category appears once for each such row.
    ''' </summary>
    Private dicBaseHasSpRx As New Generic.List(Of String)
    ''' <summary>
    ''' Rows grouped under the same keys as dicBaseSums; CheckQuantitiesOK uses them to name the
    ''' items to reduce when a category is over its limit.
    ''' </summary>
    Private dicBaseList As New Generic.Dictionary(Of String, Generic.List(Of DataGridViewRow))

    ''' <summary>
    ''' IDs, held as strings, of rows whose base quantity is positive; AddItem joins them into a
    ''' filter expression.
    ''' </summary>
    Private mlstFoodItemsInGrid As New Generic.List(Of String)

    ''' <summary>
    ''' Filled from the local reference cache by LoadReferenceData; the category list is searched by
    ''' GetBaseFoodCategoryDesc.
    ''' </summary>
    Private mlrdFoodItems As FoodItems
    Private mlrdBaseFoodCategories As BaseFoodCategories

    ''' <summary>
    ''' When True, Verify skips the rule that rejects an effective date later than the member's
    ''' categorical ineligibility date.
    ''' </summary>
    Private mCertGuidedScript As Boolean = False

    Private Const AddPrescriptionTitle As String = "Add Food Prescription"
    Private Const EditPrescriptionTitle As String = "Edit Food Prescription"

    Public Property FirstDatetoUse() As Date
        Get
            Return mFirstDatetoUse
        End Get
        Set(ByVal Value As Date)
            mFirstDatetoUse = Value
        End Set
    End Property

    Public Property IsFoodPrescriptionChanged() As Boolean
        Get
            Return mIsFoodPrescriptionChanged
        End Get
        Set(ByVal Value As Boolean)
            mIsFoodPrescriptionChanged = Value
        End Set
    End Property

    Public Property FoodPrescription() As FoodPrescription
        Get
            Return mFoodPrescription
        End Get
        Set(ByVal Value As FoodPrescription)
            mFoodPrescription = Value
        End Set
    End Property

    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property BaseFoodCategories() As BaseFoodCategories
        Get
            Return mBaseFoodCategories
        End Get
        Set(ByVal Value As BaseFoodCategories)
            mBaseFoodCategories = Value
        End Set
    End Property

    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As String)
            mAgeCategoryId = Value
        End Set
    End Property

    Public Property AgeCategory() As AgeCategory
        Get
            Return mAgeCategory
        End Get
        Set(ByVal Value As AgeCategory)
            mAgeCategory = Value
        End Set
    End Property

    Public Property IsInvokedFromIssueChecks() As Boolean
        Get
            Return mIsInvokedFromIssueChecks
        End Get
        Set(ByVal Value As Boolean)
            mIsInvokedFromIssueChecks = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the row index of the current cell rather than the SelectedRows collection, and returns
    ''' Nothing when no cell is current, as on an empty grid.
    ''' </summary>
    Private ReadOnly Property SelectedRow() As DataGridViewRow
        Get
            If DGV.CurrentCell Is Nothing Then
                Return Nothing
            End If
            Return DGV.Rows(DGV.CurrentCellAddress.Y)
        End Get
    End Property

    ''' <summary>
    ''' Column names, used both as the column Name in SetupGrid and as the cell key wherever a row
    ''' is read or written.
    ''' </summary>
    Private Class dgvCols
        Public Shared Qty As String = "Quantity"
        Public Shared UoM As String = "UOM"
        Public Shared Item As String = "Item"
        Public Shared ID As String = "ID"
        Public Shared Cat As String = "Cat"
        Public Shared BaseQty As String = "BaseQty"
        Public Shared LimitDesc As String = "LimitDesc"
        Public Shared FoodItem As String = "FoodItem"
        Public Shared FoodRXItem As String = "FoodRXItem"
        Public Shared SpecRx As String = "SpecRx"
    End Class

    ''' <summary>
    ''' Loads both reference lists with no filter, so every cached food item and base category is
    ''' available to the lookups.
    ''' </summary>
    Private Sub LoadReferenceData()
        Dim lrd As New LocalCache.LocalReferenceData
        mlrdFoodItems = New FoodItems
        lrd.GetData(LocalReferenceData.TableEnum.FoodItem,
                    WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings, mlrdFoodItems, Nothing, False)

        mlrdBaseFoodCategories = New BaseFoodCategories
        lrd.GetData(LocalReferenceData.TableEnum.BaseFoodCategory,
                    WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings, mlrdBaseFoodCategories, Nothing, False)
    End Sub
    ''' <summary>
    ''' Builds one text column per entry in ColumnOrder. Only Quantity, UOM and Item stay visible;
    ''' the hidden columns carry the ID, category, base quantity, limit text and the FoodItem,
    ''' prescription item and special prescription objects each row needs. The grid is read-only, so
    ''' every change goes through the add, edit and delete handlers.
    ''' </summary>
    Private Sub SetupGrid()
        DGV.Columns.Clear()

        Dim intColOrder As Integer
        For intColOrder = 0 To ColumnOrder.Length - 1
            Dim col As New DataGridViewTextBoxColumn
            col.Name = ColumnOrder(intColOrder)
            col.HeaderText = col.Name
            col.SortMode = DataGridViewColumnSortMode.Automatic
            col.DisplayIndex = intColOrder
            DGV.Columns.Add(col)

            Select Case col.Name
                Case dgvCols.Qty
                    col.Width = 55
                    ' Typed Decimal with format 0.##, so 2.50 shows as 2.5 and 3.00 shows as 3.
                    col.ValueType = GetType(Decimal)
                    col.DefaultCellStyle.Format = "0.##"
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Case dgvCols.BaseQty
                    col.Visible = False
                    col.Width = 55
                    col.ValueType = GetType(Decimal)
                    col.DefaultCellStyle.Format = "0.##"
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Case dgvCols.UoM
                    col.Visible = True
                    col.Width = 90
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case dgvCols.Item
                    col.Width = 405
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case dgvCols.ID
                    col.Visible = False
                    col.HeaderText = "Item ID"
                    col.Width = 50
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                Case dgvCols.LimitDesc
                    col.Width = 150
                    col.Visible = False
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Cat, SpecRx, FoodRXItem and FoodItem land here and stay hidden; they hold data
                ' for the code, not for display.
                Case Else
                    col.Visible = False
            End Select
        Next

        DGV.ReadOnly = True
        DGV.RowHeadersVisible = False
        DGV.AllowUserToAddRows = False
        DGV.AllowUserToResizeRows = False
        DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGV.StandardTab = True
    End Sub

    ''' <summary>
    ''' Array order sets both the Add order and the DisplayIndex. As a field initializer it is
    ''' filled before the constructor body runs, and so before Load calls SetupGrid.
    ''' </summary>
    Private ColumnOrder() As String = New String() {dgvCols.Qty, dgvCols.UoM, dgvCols.Item, dgvCols.ID _
                                                  , dgvCols.Cat, dgvCols.BaseQty, dgvCols.LimitDesc _
                                                  , dgvCols.SpecRx, dgvCols.FoodRXItem, dgvCols.FoodItem}

    ''' <summary>
    ''' Sets up the mode, certification end date and limits before the form loads. isRxDateEnabled
    ''' controls the date control only until Load, which disables the control in edit mode
    ''' regardless of this argument.
    ''' </summary>
    Public Sub New(ByVal CertGuidedScript As Boolean, ByVal currentParticipant As WIC.Participant.Participant, ByVal currentFoodPrescription As FoodPrescription, ByVal AddMode As Boolean, Optional ByVal isComplianceBuy As Boolean = False, Optional ByVal isRxDateEnabled As Boolean = True)

        InitializeComponent()

        mCertGuidedScript = CertGuidedScript

        mParticipant = currentParticipant
        mFoodPrescription = currentFoodPrescription
        mIsComplianceBuy = isComplianceBuy
        If AddMode Then
            mDialogMode = DialogMode.AddMode
        Else
            mDialogMode = DialogMode.EditMode
        End If

        ' Without a certification object the participant works out the end date; otherwise the
        ' certification's EndDate is taken. Compliance buys skip both paths.
        If Not mIsInvokedFromIssueChecks And Not mIsComplianceBuy Then
            If currentParticipant.Certification Is Nothing Then
                mParticipant.DetermineCertEndDate(mCertEndDate, False) '' IR-539
            Else
                mCertEndDate = currentParticipant.Certification.EndDate '' IR-539
            End If
        End If

        ' CheckPrescriptionItemPropogated later copies this ID onto every item, so it is set
        ' before any item is built or saved.
        mFoodPrescription.StateWicId = mParticipant.StateWicId

        ' Reference data and limits are loaded here, before Load, so mCalcInput and the milk
        ' maximum label already exist when Load displays items and refreshes the totals.
        LoadReferenceData()

        ' Loading the data with whatever the foodprescription PrescriptionDate
        LoadData(mFoodPrescription.PrescriptionDate)
        uccEffectiveDate.Enabled = isRxDateEnabled
        lblEffectiveDateDisabled.Visible = Not isRxDateEnabled
    End Sub

    ''' <summary>
    ''' Rebuilds the calculator input for the given date, loads its item limits, fetches the base
    ''' category limits and shows the Milk Products maximum. It also writes the date into the
    ''' prescription, which keeps the prescription date in step with the control.
    ''' </summary>
    Private Sub LoadData(ByVal dt As Date)
        mCalcInput = New CalculatorInputData(mParticipant, dt, Nothing, Nothing)
        mFoodPrescription.PrescriptionDate = dt
        ' This does not associate food items with limits. That happens in the Class FoodItemCalulciator which 
        ' is called whenever we have a piece of food to deal with
        mCalcInput.LoadFoodLimits(Nothing, 0)
        ' Uses the same adjusted status, age category, breastfeeding and package values as the
        ' item calculators. The maximum label filled next is parsed with CDbl by
        ' RefreshMilkDisplay, so it must hold a number before any refresh runs.
        mBaseLimits = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetBaseCatLimitInfo(mCalcInput.WicStatusCodeAdjusted, mCalcInput.AgeCategoryIdAdjusted, mCalcInput.BreastfeedingAmount, mCalcInput.MotherOfMultiplesYN, mCalcInput.HasFoodPackageIII, True)

        ' set the Maximum based on Base Food Category dialog box
        lblMaximumValue.Text = Format(mBaseLimits(WIC.Common.Enums.BaseFoodCategory.MilkProducts).BaseMaxQty, "#0.##")
    End Sub

    ''' <summary>
    ''' Builds the grid and sets the title and date for the mode. In edit mode it also shows the
    ''' stored items and recomputes the totals before setting the buttons.
    ''' </summary>
    Private Sub frmFoodPrescription_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        uccEffectiveDate.Focus()
        uccEffectiveDate.Value = mFoodPrescription.PrescriptionDate
        Me.Icon = mResourceManager.GetIcon(4025)

        SetupGrid()

        If mDialogMode = DialogMode.AddMode Then
            lblEnhancedBFPrescription.Visible = False
            Me.Text = AddPrescriptionTitle
            ' Add mode starts at today's date, replacing the prescription date that was shown a
            ' moment earlier.
            uccEffectiveDate.Value = Today
        Else
            Me.Text = EditPrescriptionTitle
            ' #12:00:00 AM# is the default Date value, so an unset prescription date leaves the
            ' control showing the date from the line above.
            If FoodPrescription.PrescriptionDate <> #12:00:00 AM# Then
                uccEffectiveDate.Value = FoodPrescription.PrescriptionDate
            End If
            ' IR 289 can't change previously added date

            uccEffectiveDate.Enabled = False

            ' DisplayPrescription reapplies the current limits to the stored items and may lower
            ' quantities, reporting each change in one message.
            DisplayPrescription(mFoodPrescription)
            RefreshMilkDisplay()
        End If

        SetButtonState()

        ' The label is hidden for add mode above, but this call makes it visible again in every
        ' mode, with blank text when no case matches.
        DisplaylblEnhancedBFPrescription()

    End Sub

    ''' <summary>
    ''' Chooses the label text from the adjusted WIC status. For breastfeeding it matches the
    ''' combined breastfeeding amount as text against fixed codes. For pregnancy it checks
    ''' breastfeeding during pregnancy or multiples.
    ''' </summary>
    Private Sub DisplaylblEnhancedBFPrescription()

        lblEnhancedBFPrescription.Visible = True
        lblEnhancedBFPrescription.Text = ""
        Select Case mCalcInput.WicStatusCodeAdjusted
            Case WIC.Common.Enums.WicStatusCode.BreastFeeding
                Dim TruncatedBFAmount As String = mCalcInput.BreastfeedingAmount1 + mCalcInput.BreastfeedingAmount2
                ' Code 11 gives the fully breastfeeding text, codes 12, 15, 22 and 25 give the
                ' partially breastfeeding text, and any other value leaves the label blank.
                Select Case TruncatedBFAmount
                    Case "11"
                        lblEnhancedBFPrescription.Text = "Fully Breastfeeding Multiples"
                    Case "12"
                        lblEnhancedBFPrescription.Text = "Partially Breastfeeding Multiples"
                    Case "15"
                        lblEnhancedBFPrescription.Text = "Partially Breastfeeding Multiples"
                    Case "22"
                        lblEnhancedBFPrescription.Text = "Partially Breastfeeding Multiples"
                    Case "25"
                        lblEnhancedBFPrescription.Text = "Partially Breastfeeding Multiples"
                    Case Else
                        lblEnhancedBFPrescription.Text = ""
                End Select
            Case WIC.Common.Enums.WicStatusCode.Pregnant

                ' A pregnant participant who is currently breastfeeding with amount code 1 or 2
                ' gets the enhanced text. A mother of multiples gets the same text even without
                ' breastfeeding.
                If mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant AndAlso _
                    (mParticipant.Pregnancy.BFAmtDuringPreg = "1" OrElse mParticipant.Pregnancy.BFAmtDuringPreg = "2") Then
                    lblEnhancedBFPrescription.Text = "Pregnant Enhanced"
                ElseIf mCalcInput.MotherOfMultiples Then
                    lblEnhancedBFPrescription.Text = "Pregnant Enhanced"
                End If

        End Select
    End Sub

    Private Sub InitializeButtons()
        btnUseDefault.Enabled = True
        btnAddItem.Enabled = False
        btnEditItem.Enabled = False
        btnDeleteItem.Enabled = False
        btnDistribution.Enabled = False
    End Sub

    ''' <summary>
    ''' Button state depends on whether the control holds a valid date, so it is rechecked on every
    ''' text change.
    ''' </summary>
    Private Sub uccEffectiveDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccEffectiveDate.TextChanged
        SetButtonState()
    End Sub

    ''' <summary>
    ''' Replaces the grid with the participant's default prescription for the chosen date. If the
    ''' default dialog is cancelled, the Finally block still resets the cursor.
    ''' </summary>
    Private Sub btnUseDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseDefault.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The grid is cleared before the default dialog opens, so cancelling that dialog
            ' leaves the grid empty.
            DGV.Rows.Clear()
            Dim DefaultRX As New DefaultPrescripton(mParticipant, uccEffectiveDate.Value, Me.Text, mIsComplianceBuy, False)
            If DefaultRX.DialogCanceled() Then
                Exit Sub
            Else
                Dim fprx As FoodPrescription = DefaultRX.GetPrescriptionForThisDate(uccEffectiveDate.Value)
                ' No default exists for this date. Only the case of an exclusively breastfeeding
                ' infant gets an explanation; otherwise the grid simply stays empty.
                If fprx Is Nothing Then
                    If mCalcInput.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant AndAlso mCalcInput.FullyBreastfeeding() Then
                        MsgBox("No default prescription available. The infant is exclusively breastfeeding and is not old enough for default cereal or juice.", MsgBoxStyle.Information, Me.Text)
                    End If
                Else
                    DisplayPrescription(fprx)
                    ' The shown rows now hold the items, so the prescription's own item list is
                    ' emptied. SaveGrid then finds no existing items and adds every row as a new
                    ' item.
                    fprx.FoodPrescriptionItems = New FoodPrescriptionItems
                    ' The default prescription takes the place of the one passed to the
                    ' constructor, so this object is the one SaveGrid fills and saves.
                    mFoodPrescription = fprx
                End If
            End If

            SetButtonState()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per prescription item, checking each quantity against the item limits for the
    ''' date shown. Any reductions are collected and reported together in one message after the
    ''' loop.
    ''' </summary>
    Private Sub DisplayPrescription(ByVal FP As FoodPrescription)
        ' The control's date is written into the prescription and, below, into each item whose
        ' date differs, so saved items match the effective date.
        FP.PrescriptionDate = uccEffectiveDate.Value

        Dim Messages As String
        If Not FP.FoodPrescriptionItems Is Nothing Then

            Messages = ""

            For Each fpr As FoodPrescriptionItem In FP.FoodPrescriptionItems

                Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpr.FoodItemId)

                If fpr.PrescriptionDate <> uccEffectiveDate.Value Then fpr.PrescriptionDate = uccEffectiveDate.Value
                ' FormulaQty and HasBabyFood read the totals that RefreshMilkDisplay rebuilt after
                ' the previous row. Each item's limit therefore reflects only the rows added
                ' before it, in the collection's order.
                Dim fic As New FoodItemCalculator2(mCalcInput, fi.FoodItemId, FormulaQty, HasBabyFood)

                Dim uc As New UomConverter(fi)

                Dim dQty As Decimal = fpr.ItemQuantity
                Dim Msg As String

                Msg = "You are over the food limit for " & fi.Description & " (" _
                                           & fi.FoodItemId & ").  Would you like to add a special prescription?"
                ' The item's existing special prescription flag is passed in, along with the
                ' prompt text and the certification end date that bound any new special
                ' prescription.
                Dim LC As New LimitComparer(fpr.ItemQuantity, fic.MaxQty, fic.MaxRX, fpr.HasSpecialRX, Me.Text, Msg, mCertEndDate, FP.PrescriptionDate, fi.FoodItemId, mParticipant)

                ' An over-limit item takes LC.NewQty in both the grid and the prescription item,
                ' and one line is added to the message, for example "Juice (4) - quantity adjusted
                ' from 12 to 8".
                If Not LC.OK() Then
                    dQty = LC.NewQty
                    Messages &= fi.Description & " (" & fi.FoodItemId & ") - quantity adjusted from "
                    Messages &= fpr.ItemQuantity.ToString("0.##") & " to " & dQty.ToString("0.##") & vbCrLf
                    fpr.ItemQuantity = dQty
                End If

                ' Add a row to datagrid
                Dim Row As DataGridViewRow = DGV.Rows(DGV.Rows.Add)
                Row.Cells(dgvCols.Qty).Value = dQty
                Row.Cells(dgvCols.UoM).Value = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, fi.UnitOfMeasure, False).ToString.ToUpper
                Row.Cells(dgvCols.Item).Value = GetFoodItemDiscriptionForGrid(fi, dQty)
                Row.Cells(dgvCols.ID).Value = fi.FoodItemId
                Row.Cells(dgvCols.FoodItem).Value = fi
                Row.Cells(dgvCols.FoodRXItem).Value = fpr
                Row.Cells(dgvCols.Cat).Value = fi.BaseFoodCategoryId
                ' If() with two arguments returns the comparer's special prescription info when it
                ' is not Nothing, and otherwise builds one from the existing item.
                Row.Cells(dgvCols.SpecRx).Value = If(LC.SRXInfo, New SpecialRXInfo(fpr))
                ' Stored in base units so RefreshMilkDisplay can sum different items within a
                ' category.
                Row.Cells(dgvCols.BaseQty).Value = uc.ConvertFoodItemQtyToBase(dQty)
                Row.Cells(dgvCols.LimitDesc).Value = fic.LimitDesc

                ' Refreshing after each row keeps FormulaQty and HasBabyFood current for the next
                ' item's calculator.
                RefreshMilkDisplay()
            Next

            If Messages <> "" Then
                MsgBox(Messages, MsgBoxStyle.OkOnly, Me.Text)
            End If
        End If

        ' Runs even when the prescription has no items, so the totals and labels reset after an
        ' empty prescription.
        RefreshMilkDisplay()
    End Sub

    ''' <summary>
    ''' Gives the item description. Milk or cheese items that have a milk substitution type also get
    ''' their base quantity added. For example, if the conversion returns 1.5, the text ends in "
    ''' (1.5 quarts of milk product)".
    ''' </summary>
    Private Function GetFoodItemDiscriptionForGrid(ByVal fi As FoodItem, ByVal Qty As Decimal) As String
        Dim strVal As String = fi.Description
        If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Milk OrElse fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Cheese Then
            Dim dQty As Decimal = fi.UomConverter.ConvertFoodItemQtyToBase(Qty)
            If fi.MilkSubstitutionType <> "" Then
                strVal &= String.Format(" ({0:0.##} quarts of milk product)", dQty)
            End If
        End If
        Return strVal
    End Function

    ''' <summary>
    ''' Verify(True) checks only the date rules, so an empty grid does not block adding the first
    ''' item; a broken rule throws and HandleException reports it.
    ''' </summary>
    Private Sub btnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        Try
            Verify(True)
            AddItem()
            SetButtonState()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the add-item dialog with the current calculator input, FormulaQty and HasBabyFood. It
    ''' then applies the duplicate check, the Food Package III formula adjustment and the limit
    ''' check before appending at most one row.
    ''' </summary>
    Private Sub AddItem()
        Dim foodItemsLst As String = ""
        ' Joins the IDs into a comma list such as 12,40 and wraps it as "Not FoodItemID in
        ' (12,40)" over the limits table.
        For Each Item As String In mlstFoodItemsInGrid
            If foodItemsLst <> "" Then foodItemsLst = foodItemsLst & ","
            foodItemsLst = foodItemsLst & Item
        Next

        Dim strFilter As String = ""
        If foodItemsLst <> "" Then
            strFilter = "Not FoodItemID in (" & foodItemsLst & ")"
        End If

        Dim dv As New DataView(mCalcInput.Limits, strFilter, "foodItemID", DataViewRowState.CurrentRows)

        Using fpia As New frmFoodPrescriptionAddItem(mParticipant, mCalcInput, FormulaQty, HasBabyFood, "", mIsComplianceBuy)

        If fpia.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The changed flag is set as soon as the dialog returns OK, before the duplicate check
            ' below can reject the item.
            mIsFoodPrescriptionChanged = True

            Dim intID As Integer = fpia.FoodItemCalculator.FoodItemID

            ' Rejecting duplicates keeps food item IDs unique in the grid, which SaveGrid relies
            ' on when it keys rows by ID in a dictionary.
            If FoodItemIsInGrid(intID) Then
                Dim strMsg As String = "The selected food item already exists for the food prescription."
                MsgBox(strMsg, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, Me.Text)
                Exit Sub
            End If

            Dim fi As FoodItem = mFoodInfo.GetFoodItem(intID)

            Dim bAdjustFormula As Boolean = False
            ' Asks this only when a formula item is added for a 6-to-12-month infant on Food
            ' Package III while baby food is already in the grid.
            If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula AndAlso _
                mCalcInput.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant AndAlso _
                mCalcInput.HasFoodPackageIII AndAlso mCalcInput.IsInfant6to12 AndAlso HasBabyFood Then
                Dim strMsg As String = "Infant is over 6 months receiving Food Package III." & vbCrLf & vbCrLf & _
                "Do you want the system to automatically remove the solid food items from the food prescription so the formula quantity may be increased to the 4-5 month old limit?"
                If MsgBox(strMsg, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    bAdjustFormula = True
                    ' The grid totals are not refreshed after this removal, so the new calculator
                    ' below is given zero formula and no baby food explicitly instead of reading
                    ' FormulaQty and HasBabyFood.
                    RemoveBabyFoodFromGrid()
                End If
            End If

            Dim uc As New UomConverter(fi)

            Dim dQty As Decimal = fpia.InitialQty
            Dim fic As FoodItemCalculator2

            fic = fpia.FoodItemCalculator
            ' With the baby food removed, the formula maximum from a fresh calculator replaces the
            ' quantity from the dialog. A quantity of 1 or less is kept as entered.
            If bAdjustFormula And dQty > 1 Then
                fic = New FoodItemCalculator2(mCalcInput, intID, 0, False)
                dQty = fic.MaxQty
            End If

            Dim strMsgLC As String = "You are over the food limit for " & fi.Description & " (" _
                                       & fi.FoodItemId & ").  Would you like to add a special prescription?"
            ' StartDate > Nothing compares against the default Date, so this is True only when the
            ' dialog returned special prescription info with a start date set.
            Dim CanAddSpecialPrescription As Boolean = (fpia.SpecRx IsNot Nothing AndAlso fpia.SpecRx.StartDate > Nothing)
            ' Compared against mCalcInput.targetDate, the date the limits were loaded for.
            Dim LC As New LimitComparer(dQty, fic.MaxQty, fic.MaxRX, CanAddSpecialPrescription, Me.Text, strMsgLC, mCertEndDate, mCalcInput.targetDate, fi.FoodItemId, mParticipant)
            If Not LC.OK() Then
                dQty = LC.NewQty
            End If

            ' A quantity that ends at zero after the limit check adds no row, although the totals
            ' are still refreshed below.
            If dQty > 0 Then

                ' Add a row to datagrid
                Dim Row As DataGridViewRow = DGV.Rows(DGV.Rows.Add)
                Row.Cells(dgvCols.Qty).Value = dQty
                Row.Cells(dgvCols.UoM).Value = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.UnitOfMeasure, fi.UnitOfMeasure, False).ToString.ToUpper
                Row.Cells(dgvCols.Item).Value = GetFoodItemDiscriptionForGrid(fi, dQty)
                Row.Cells(dgvCols.ID).Value = intID
                Row.Cells(dgvCols.FoodItem).Value = fi
                Row.Cells(dgvCols.Cat).Value = fi.BaseFoodCategoryId
                Row.Cells(dgvCols.BaseQty).Value = uc.ConvertFoodItemQtyToBase(dQty)
                ' FoodRXItem stays Nothing for new rows. SaveGrid finds no existing item with this
                ' ID and creates one.
                Row.Cells(dgvCols.FoodRXItem).Value = Nothing
                Row.Cells(dgvCols.LimitDesc).Value = fpia.FoodItemCalculator.LimitDesc
                Row.Cells(dgvCols.SpecRx).Value = If(LC.SRXInfo, fpia.SpecRx)

            End If

            RefreshMilkDisplay()
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Rows are collected first and removed afterwards, because removing rows while For Each walks
    ''' DGV.Rows would change the collection being enumerated.
    ''' </summary>
    Private Sub RemoveBabyFoodFromGrid()
        Dim lst As New List(Of DataGridViewRow)

        For Each r As DataGridViewRow In DGV.Rows
            If CType(r.Cells(dgvCols.FoodItem).Value, FoodItem).IsBabyFood Then
                lst.Add(r)
            End If
        Next

        For Each r As DataGridViewRow In lst
            DGV.Rows.Remove(r)
            mIsFoodPrescriptionChanged = True
        Next
    End Sub
    ''' <summary>
    ''' Returns True on the first row whose ID cell equals the given ID. When no row matches, the
    ''' loop ends and the function returns the Boolean default False.
    ''' </summary>
    Private Function FoodItemIsInGrid(ByVal ID As Integer) As Boolean
        For Each Row As DataGridViewRow In DGV.Rows
            If Row.Cells(dgvCols.ID).Value = ID Then
                Return True
            End If
        Next
    End Function
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Only dates are verified before editing, as when adding; the totals are refreshed afterwards
    ''' whether or not the quantity changed.
    ''' </summary>
    Private Sub btnEditItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditItem.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify(True)

            EditItem()
            RefreshMilkDisplay()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the selected row with a calculator built from the current totals,
    ''' and writes the results back into the row's cells. The Finally block disposes the dialog on
    ''' every exit path.
    ''' </summary>
    Private Sub EditItem()
        Dim fpEditItemForm As frmFoodPrescriptionEditItem = Nothing
        Try
            Dim Row As DataGridViewRow = SelectedRow
            If Row Is Nothing Then
                MsgBox("Please select a row in the grid.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim fi As FoodItem = CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem)
            Dim fic As New FoodItemCalculator2(mCalcInput, fi.FoodItemId, FormulaQty, HasBabyFood)

            ' Nothing for rows added in this session, since AddItem leaves FoodRXItem empty.
            Dim fpi As FoodPrescriptionItem = CType(Row.Cells(dgvCols.FoodRXItem).Value, FoodPrescriptionItem)

            Dim dQtyOrig As Decimal = Row.Cells(dgvCols.Qty).Value
            Dim srx As SpecialRXInfo = CType(Row.Cells(dgvCols.SpecRx).Value, SpecialRXInfo)
            fpEditItemForm = New frmFoodPrescriptionEditItem(fic, fi, fpi, dQtyOrig, srx, uccEffectiveDate.Value, mCertEndDate, mParticipant)

            If fpEditItemForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The special prescription from the dialog is always written back. The quantity,
                ' base quantity, description, limit text and changed flag change only when the
                ' quantity differs from the original.
                Row.Cells(dgvCols.SpecRx).Value = fpEditItemForm.SpecRx
                If fpEditItemForm.Qty <> dQtyOrig Then
                    Row.Cells(dgvCols.LimitDesc).Value = fic.LimitDesc
                    Row.Cells(dgvCols.Qty).Value = fpEditItemForm.Qty
                    Row.Cells(dgvCols.BaseQty).Value = fi.UomConverter.ConvertFoodItemQtyToBase(fpEditItemForm.Qty)
                    Row.Cells(dgvCols.Item).Value = GetFoodItemDiscriptionForGrid(fi, fpEditItemForm.Qty)
                    mIsFoodPrescriptionChanged = True
                End If
            End If
        Finally
            If fpEditItemForm IsNot Nothing Then
                fpEditItemForm.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs the limit checks, then the full verification, then the save. Any verification failure
    ''' throws and HandleException reports it, leaving the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CheckQuantitiesOK may already have trimmed or removed rows before it returns False,
            ' so a cancelled OK leaves those grid changes in place.
            If CheckQuantitiesOK() Then
                Verify()
                ' SaveGrid returns False only when the deletions would empty a later prescription;
                ' the dialog then stays open for a replacement item.
                If Not SaveGrid() Then Exit Sub

                RefreshMilkDisplay()

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Brings the grid within limits for the effective date in four passes. It removes inactive or
    ''' out-of-date items, trims items over their own limits, checks each category total, and
    ''' removes zero quantities, building one message that the user can accept or cancel.
    ''' </summary>
    Private Function CheckQuantitiesOK() As Boolean

        If Not mCalcInput.targetDate = uccEffectiveDate.Value Then
            ' IR 96 Make sure calculator is set for same date as prescription is for
            mCalcInput = New CalculatorInputData(mParticipant, uccEffectiveDate.Value, Nothing, Nothing)
            mCalcInput.LoadFoodLimits(Nothing, 0)
        End If

        Dim bNeedSpecialRx As Boolean = False

        Dim msg As String = ""

        Dim strErrors As String = "The food prescription has the following inactive and/or expired  food item(s):" & vbCrLf
        Dim Removals As Boolean = False

        'Check for inactive/expired food item
        Dim fi As FoodItem
        ' Walks the rows backwards because RemoveAt shifts the indexes of the rows after the one
        ' removed.
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            Dim Row As DataGridViewRow = DGV.Rows(i)

            Dim intId As Integer = CInt(Row.Cells(dgvCols.ID).Value)

            fi = New FoodItem
            fi = mFoodInfo.GetFoodItem(intId)

            If mFoodInfo.FoodItemInactive(intId) Then
                Removals = True
                strErrors &= vbCrLf & String.Format("{0} ({1}) is an inactive food item.", _
                                UCase(Row.Cells(dgvCols.Item).Value), _
                                intId) & vbCrLf
                DGV.Rows.RemoveAt(i)

            ElseIf Not (mFoodPrescription.PrescriptionDate >= fi.EffectiveDate And mFoodPrescription.PrescriptionDate <= fi.ExpirationDate) Then
                Removals = True

                If fi.EffectiveDate > mFoodPrescription.PrescriptionDate Then

                    strErrors &= vbCrLf & String.Format("{0} ({1}) not effective until " & fi.EffectiveDate.ToString("MM/dd/yyyy") & ".", _
                                    UCase(Row.Cells(dgvCols.Item).Value), _
                                    intId) & vbCrLf
                ElseIf fi.ExpirationDate < mFoodPrescription.PrescriptionDate Then
                    strErrors &= vbCrLf & String.Format("{0} ({1}) is expired on " & fi.ExpirationDate.ToString("MM/dd/yyyy") & ".", _
                                    UCase(Row.Cells(dgvCols.Item).Value), _
                                    intId) & vbCrLf
                End If

                DGV.Rows.RemoveAt(i)
            End If
        Next
        ' The closing sentence is always appended to strErrors, but strErrors reaches msg only
        ' when at least one row was removed.
        strErrors &= vbCrLf & "The item(s) will be removed from the food prescription."
        If Removals Then msg &= strErrors & vbCrLf
        ' Check non-Base limits
        'First check SpecialRX situation for each item and display correct qty on grid
        For Each Row As DataGridViewRow In DGV.Rows
            Dim fic As New FoodItemCalculator2(mCalcInput, CInt(Row.Cells(dgvCols.ID).Value), FormulaQty, HasBabyFood)
            Dim Qty As Decimal = CDec(Row.Cells(dgvCols.Qty).Value)
            Dim itemLC As New LimitComparer(Qty, fic.MaxQty, fic.MaxRX, (Row.Cells(dgvCols.SpecRx).Value IsNot Nothing), "", "", mCertEndDate, mFoodPrescription.PrescriptionDate, CInt(Row.Cells(dgvCols.ID).Value), mParticipant)
            If itemLC.SRXInfo IsNot Nothing Then
                Row.Cells(dgvCols.SpecRx).Value = itemLC.SRXInfo
            End If
            ' BaseQty is updated first and the message reads the old Qty cell before it is
            ' overwritten, so the text shows the quantity before and after the reduction.
            If Not itemLC.OK() Then
                'FoodItem 4, Juice, is over the limit, and has been reduced from 12 to 8.
                Dim fi2 As FoodItem = Row.Cells(dgvCols.FoodItem).Value
                Row.Cells(dgvCols.BaseQty).Value = fi2.UomConverter.ConvertFoodItemQtyToBase(itemLC.NewQty)
                msg &= String.Format("Food {0} ({1}) exceeds food item limits and has been reduced from {2:0.##} to {3:0.##}.  " & vbCrLf, _
                        Row.Cells(dgvCols.Item).Value, Row.Cells(dgvCols.ID).Value, Row.Cells(dgvCols.Qty).Value, itemLC.NewQty)

                Row.Cells(dgvCols.Qty).Value = itemLC.NewQty
                Row.Cells(dgvCols.Item).Value = GetFoodItemDiscriptionForGrid(fi2, itemLC.NewQty)

            End If

        Next

        ' Rebuilds the totals so the category checks below see the trimmed quantities and the
        ' removed rows.
        RefreshMilkDisplay()

        'Now sum up the base qty for each food item and report on the exceptions

        For Each Cat As String In dicBaseSums.Keys
            ' Table of the category's items handed to the comparer. Each item starts with
            ' UseCategorySRX True and its current special prescription info.
            Dim FoodItems As New DataTable()
            FoodItems.Columns.Add("FoodItemId", GetType(Integer))
            FoodItems.Columns.Add("Description", GetType(String))
            FoodItems.Columns.Add("SRXInfo", GetType(SpecialRXInfo))
            FoodItems.Columns.Add("UseCategorySRX", GetType(Boolean))
            For Each Row As DataGridViewRow In DGV.Rows
                If CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem).BaseFoodCategoryId = Cat Then
                    Dim NewRow As DataRow
                    NewRow = FoodItems.NewRow()
                    NewRow("FoodItemId") = CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem).FoodItemId
                    NewRow("Description") = CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem).Description
                    NewRow("SRXInfo") = Row.Cells(dgvCols.SpecRx).Value
                    NewRow("UseCategorySRX") = True

                    FoodItems.Rows.Add(NewRow)
                End If
            Next
            Dim strCatMsg As String = "You are over the limit for base food category " & mFoodInfo.GetBaseCatDesc(Cat) _
            & ".  Would you like to add a special prescription for this category?"
            Dim LC As LimitComparer = New LimitComparer(dicBaseSums(Cat), mBaseLimits(Cat).BaseMaxQty, mBaseLimits(Cat).BaseMaxRX, dicBaseHasSpRx.Contains(Cat), Me.Text, strCatMsg, mCertEndDate, mFoodPrescription.PrescriptionDate, FoodItems, mParticipant)
            ' Appended after the comparer has read Contains, so it has no effect on this
            ' category's check.
            dicBaseHasSpRx.Add(Cat)
            ' set the SRXINfo on the Row
            For Each Row As DataGridViewRow In DGV.Rows
                If CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem).BaseFoodCategoryId = Cat Then
                    Dim FoodItemsView As New DataView(FoodItems)
                    FoodItemsView.RowFilter = "FoodItemId=" & CType(Row.Cells(dgvCols.FoodItem).Value, FoodItem).FoodItemId
                    ' While UseCategorySRX is still True, the row takes the category-level special
                    ' prescription from the comparer, if one was produced. Otherwise the row takes
                    ' the SRXInfo held for it in the table.
                    If (FoodItemsView.Count > 0) AndAlso (CBool(FoodItemsView(0).Item("UseCategorySRX"))) Then
                        If LC.SRXInfo IsNot Nothing Then
                            Row.Cells(dgvCols.SpecRx).Value = LC.SRXInfo
                        End If
                    Else
                        Row.Cells(dgvCols.SpecRx).Value = CType(FoodItemsView(0).Item("SRXInfo"), SpecialRXInfo)
                    End If
                    FoodItemsView.Dispose()
                End If
            Next
            ' not able to add special Rx and over the limit
            If Not LC.OK() Then
                bNeedSpecialRx = True

                ' The combined category reads "The combined Cash Value Benefit/..." in the
                ' message, while other categories read "Category ...".
                If Cat = WIC.Common.Enums.BaseFoodCategory.CVBIFnV Then
                    msg &= String.Format("The {0} exceeds Base Food item limits.  ", GetBaseFoodCategoryDesc(Cat))
                Else
                    msg &= String.Format("Category {0} exceeds Base Food item limits.  ", GetBaseFoodCategoryDesc(Cat))
                End If

                ' A single item is named inline, while several items are listed one per line as "
                ' description-(ID)".
                If dicBaseList(Cat).Count = 1 Then
                    msg &= String.Format("Reduce the quantity of  {0} ({1}).  " & vbCrLf, dicBaseList(Cat)(0).Cells(dgvCols.Item).Value, _
                                         dicBaseList(Cat)(0).Cells(dgvCols.ID).Value)
                Else
                    msg &= "Reduce the quantity of the following: " & vbCrLf & vbCrLf

                    Dim strItemList As String = ""

                    For Each Row As DataGridViewRow In dicBaseList(Cat)
                        strItemList &= String.Format(" {1}-({0})", _
                                         Row.Cells(dgvCols.ID).Value, Row.Cells(dgvCols.Item).Value) & vbCrLf
                    Next

                    msg &= strItemList & vbCrLf
                End If
            End If
        Next
        'Display any Food Items that have zero qty
        For i As Integer = DGV.Rows.Count - 1 To 0 Step -1
            Dim Row As DataGridViewRow = DGV.Rows(i)

            Dim dQty As Decimal = CType(Row.Cells(dgvCols.Qty).Value, Decimal)
            Dim intFoodItemID As Integer = CType(Row.Cells(dgvCols.ID).Value, Integer)

            If dQty = 0 Then
                msg &= String.Format("Food Item with zero quantity{0} ({1}) has been removed.  ", Row.Cells(dgvCols.Item).Value, intFoodItemID)

                DGV.Rows.RemoveAt(i)
            End If
        Next
        RefreshMilkDisplay()
        If msg = "" Then
            Return True
        Else
            ' have to warn once they bump the list.
            Dim result As Integer = MsgBox(msg, If(bNeedSpecialRx, MsgBoxStyle.Exclamation, MsgBoxStyle.Information) Or MsgBoxStyle.OkCancel, Me.Text)
            If result = MsgBoxResult.Cancel Then
                Return False
            Else
                ' Pressing OK on a message that only reports trimming or removals lets saving
                ' proceed. While a category is still over its limit, the result is False whichever
                ' button is pressed.
                Return Not bNeedSpecialRx
            End If
        End If
    End Function

    ''' <summary>
    ''' Collects broken rules and throws a FormVerificationException when there are any, so callers
    ''' treat a normal return as passing. datesOnly skips only the rule that needs at least one grid
    ''' row.
    ''' </summary>
    Public Sub Verify(Optional ByVal datesOnly As Boolean = False)
        ClearHalo()
        mRulesBroken.Clear()

        ' Every date rule runs only while the date control is enabled, so edit mode, which
        ' disables it in Load, skips them all.
        If uccEffectiveDate.Enabled Then
            FoodPrescription.Verify()

            ' Dates before today are flagged, while today itself is allowed.
            If uccEffectiveDate.Value IsNot DBNull.Value AndAlso _
               uccEffectiveDate.Value < DateTime.Today Then
                AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.PastEffectiveDate, uccEffectiveDate.Tag.ToString(), "", "", "")
            End If

            If uccEffectiveDate.Value IsNot DBNull.Value Then
                ' Checked only when a certification exists and its end date is set (not the
                ' default Date); the effective date may equal the end date.
                If Participant.Certification IsNot Nothing AndAlso Participant.Certification.EndDate <> #12:00:00 AM# AndAlso uccEffectiveDate.Value > Participant.Certification.EndDate Then
                    mRulesBroken.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The effective date cannot be greater than the current certification end date.", "", CStr(uccEffectiveDate.Tag))
                End If

                ' IR 722 only let users pick a food prescription effectiveDate older than participant.Member.CategoricalIneligibilityDate when coming from certification guided script
                If Not mCertGuidedScript AndAlso Me.Participant.Member.CategoricalIneligibilityDate <> #12:00:00 AM# AndAlso uccEffectiveDate.Value > Me.Participant.Member.CategoricalIneligibilityDate Then
                    AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.InvalidRxDateCRI, uccEffectiveDate.Tag.ToString(), "", "", "")
                End If
            End If

            ' IR#22
            If FoodPrescription.IsNew() AndAlso Not Participant.FoodPrescriptions Is Nothing AndAlso Participant.FoodPrescriptions.Count > 0 Then
                For Each fp As FoodPrescription In Participant.FoodPrescriptions
                    If FoodPrescription.PrescriptionDate = fp.PrescriptionDate Then
                        AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.ReplaceExistingFoodPrescription, uccEffectiveDate.Tag.ToString(), "", "", "")
                    End If
                Next
            End If
        End If

        If Not datesOnly AndAlso DGV.RowCount = 0 Then
            AddRuleForEditing(ResourceManager.EditErrorMessagesTypeEnum.RequireAtLeastOneFoodItem, DGV.Tag.ToString(), "", "", "")
        End If

        If mRulesBroken.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mRulesBroken)
        End If
    End Sub
    ''' <summary>
    ''' Builds a new prescription item for a grid row and adds it to the prescription, creating the
    ''' item list when it is Nothing.
    ''' </summary>
    Private Sub AddFoodPrescriptionItem(ByVal R As DataGridViewRow)

        Dim fpi As New FoodPrescriptionItem
        fpi.FoodItemId = R.Cells(dgvCols.ID).Value

        UpdateFoodPrescriptionItem(fpi, R)

        If mFoodPrescription.FoodPrescriptionItems Is Nothing Then
            mFoodPrescription.FoodPrescriptionItems = New FoodPrescriptionItems
        End If

        mFoodPrescription.FoodPrescriptionItems.Add(fpi)
    End Sub

    ''' <summary>
    ''' Copies quantity, participant ID and the prescription's date from the row. Special
    ''' prescription info is applied only when its start date is set, so info without a start date
    ''' leaves the item's special prescription as it was.
    ''' </summary>
    Private Sub UpdateFoodPrescriptionItem(ByVal FPI As FoodPrescriptionItem, ByVal R As DataGridViewRow)
        FPI.ItemQuantity = R.Cells(dgvCols.Qty).Value
        FPI.StateWicId = mParticipant.StateWicId
        FPI.PrescriptionDate = mFoodPrescription.PrescriptionDate
        Dim srx As SpecialRXInfo = R.Cells(dgvCols.SpecRx).Value
        If srx IsNot Nothing AndAlso srx.StartDate > Nothing Then
            FPI.UpdateFoodPrescriptionItem(srx)
        End If
    End Sub

    ''' <summary>
    ''' Keys both the grid and the existing items by food item ID. rowHash.Add would throw on a
    ''' repeated ID, which AddItem's duplicate check prevents.
    ''' </summary>
    Private Function SaveGrid() As Boolean
        ' FP == mFoodprescription
        ' compare grid to FP
        ' If the grid contains rows not in FP add those items
        ' if grid does not contain items in FP then delete those items
        Dim rowHash As New Generic.Dictionary(Of Integer, DataGridViewRow)

        For Each Row As DataGridViewRow In DGV.Rows
            rowHash.Add(CInt(Row.Cells(dgvCols.ID).Value), Row)
        Next

        Dim FPIHash As New Generic.Dictionary(Of Integer, FoodPrescriptionItem)
        Dim FPIDeleteList As New Generic.List(Of Integer)
        If FoodPrescription.FoodPrescriptionItems IsNot Nothing Then
            ' Existing items whose food item has no grid row go to FPIDeleteList.
            For i As Integer = FoodPrescription.FoodPrescriptionItems.Count - 1 To 0 Step -1
                Dim fpi As FoodPrescriptionItem = Me.FoodPrescription.FoodPrescriptionItems(i)
                Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpi.FoodItemId)
                FPIHash.Add(fpi.FoodItemId, fpi)

                If Not rowHash.ContainsKey(fpi.FoodItemId) Then
                    FPIDeleteList.Add(fpi.FoodItemId)
                End If
            Next
        End If

        Dim fpiAddList As New Generic.List(Of Integer)
        Dim fpiModList As New Generic.List(Of Integer)
        Dim fpiDelList As New Generic.List(Of Integer)

        ' Holds the last formula ID found among the new rows, or 0 if none was found.
        Dim FormulaItem As Integer = 0
        For Each Id As Integer In rowHash.Keys
            Dim fi As FoodItem = mFoodInfo.GetFoodItem(Id)

            If Not FPIHash.ContainsKey(Id) Then
                fpiAddList.Add(Id)
                ' fpiDelList collects new non-formula IDs here, and FormulaItem is added at the
                ' end. Only fpiAddList drives adding to this prescription.
                If Not mFoodInfo.FoodItemIsFormula(Id) Then
                    fpiDelList.Add(Id)
                Else
                    FormulaItem = Id
                End If
            Else
                fpiModList.Add(Id)
            End If
        Next

        If FormulaItem <> 0 Then fpiDelList.Add(FormulaItem)

        ' Blocks a save that only removes items when some later prescription holds nothing but
        ' deleted items, since cascading would leave it empty.
        If FPIDeleteList.Count > 0 AndAlso fpiAddList.Count = 0 AndAlso DeletedFoodItemsWillCauseARxToBeDeleted(FoodPrescription.PrescriptionDate, FPIDeleteList) Then
            MsgBox("The last food item would be deleted in at least one future food prescription. Please add a replacement formula food item to continue.", MsgBoxStyle.Information, Me.Text)
            Return False
        End If

        ' Removal uses the item objects captured in FPIHash, so this runs before items are added
        ' to the same collection.
        For Each fpiId As Integer In FPIDeleteList
            FoodPrescription.FoodPrescriptionItems.Remove(FPIHash(fpiId))
        Next

        For Each fpiId As Integer In fpiAddList
            AddFoodPrescriptionItem(rowHash(fpiId))
        Next

        For Each fpiId As Integer In fpiModList
            UpdateFoodPrescriptionItem(FPIHash(fpiId), rowHash(fpiId))
        Next

        ' The prescription is saved under the adjusted WIC status for its date.
        mFoodPrescription.WicStatusCode = mCalcInput.WicStatusCodeAdjusted

        CheckPrescriptionItemPropogated()
        ' Dates and IDs are stamped on every item first, and only then are zero-quantity items
        ' removed.
        mFoodPrescription.RemoveItemsZeroQty()

        ' The save and the cascade happen only when items remain, yet the function still returns
        ' True when nothing is saved.
        If mFoodPrescription.FoodPrescriptionItems.Count > 0 Then
            mFoodPrescription = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(mFoodPrescription)
            ' fpiDelList is passed as the cascade's add list; after FilterToJustFormula drops
            ' non-formula IDs, only FormulaItem remains, so at most one new formula is cascaded.
            CascadeFormulaChangesToFutureFoodRX(fpiDelList, FPIDeleteList, fpiModList)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Stamps the prescription's date and participant ID on every item, including items kept
    ''' unchanged from the stored prescription.
    ''' </summary>
    Private Sub CheckPrescriptionItemPropogated()
        For Each fpi As FoodPrescriptionItem In mFoodPrescription.FoodPrescriptionItems
            fpi.SetPrescriptionDate(mFoodPrescription.PrescriptionDate)
            fpi.StateWicId = mFoodPrescription.StateWicId
        Next
    End Sub
    ''' <summary>
    ''' Keeps the input order and returns a new list, leaving the argument unchanged.
    ''' </summary>
    Private Function FilterToJustFormula(ByVal lst As List(Of Integer)) As List(Of Integer)
        Dim ret As New List(Of Integer)
        For Each ID As Integer In lst
            If mFoodInfo.FoodItemIsFormula(ID) Then
                ret.Add(ID)
            End If
        Next

        Return ret
    End Function
    ''' <summary>
    ''' Applies this prescription's formula deletions, quantity changes and additions to each later
    ''' prescription on a date when the participant is still an infant. Each changed prescription is
    ''' saved through the service agent.
    ''' </summary>
    Private Sub CascadeFormulaChangesToFutureFoodRX(ByVal lstAdd As List(Of Integer), ByVal lstDel As List(Of Integer), ByVal lstMod As List(Of Integer))
        ' lst get formula items
        lstAdd = FilterToJustFormula(lstAdd)
        lstDel = FilterToJustFormula(lstDel)
        lstMod = FilterToJustFormula(lstMod)

        ' Nothing is done when all three lists are empty after filtering to formula items.
        If lstAdd.Count = 0 And lstDel.Count = 0 And lstMod.Count = 0 Then
            Exit Sub
        End If

        'Foreach prescription in the future
        For Each prx As FoodPrescription In Participant.FoodPrescriptions.GetFuturePrescriptions(mFoodPrescription.PrescriptionDate)

            Dim bChanged As Boolean = False

            ' Status is recomputed for each future date, so prescriptions from after the
            ' participant stops being an infant are left untouched.
            Dim calc As New CalculatorInputData(mParticipant, prx.PrescriptionDate, Nothing, Nothing)
            ' Check if infant
            If calc.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant Then
                ' Walks backwards because RemoveAt shifts the later items.
                For i As Integer = prx.FoodPrescriptionItems.Count - 1 To 0 Step -1
                    Dim fi As FoodItem = mFoodInfo.GetFoodItem(prx.FoodPrescriptionItems(i).FoodItemId)
                    If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
                        If lstDel.Contains(fi.FoodItemId) Then
                            prx.FoodPrescriptionItems.RemoveAt(i)
                            bChanged = True
                        End If
                    End If
                Next
                'IR 1461 Delete And ADd did not work for this part
                For Each fpri As FoodPrescriptionItem In prx.FoodPrescriptionItems
                    Dim fi As FoodItem = mFoodInfo.GetFoodItem(fpri.FoodItemId)

                    If fi.BaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then

                        If lstMod.Contains(fi.FoodItemId) Then
                            'get the fic for the future prescription
                            Dim fic As New FoodItemCalculator2(calc, fpri.FoodItemId, prx.FormulaQty, prx.HasBabyFood)
                            ' A modified formula is reset to the maximum for the future date. For
                            ' example, if the future calculator allows 8 and the item holds 9, the
                            ' item becomes 8 and the prescription is marked changed.
                            If fpri.ItemQuantity <> fic.MaxQty Then
                                fpri.ItemQuantity = fic.MaxQty
                                bChanged = True
                            End If
                        End If
                    End If
                Next

                If lstAdd.Count > 0 Then

                    ' All formula in the future prescription is cleared before the new formula is
                    ' added, so an added formula replaces any formula there instead of sitting
                    ' beside it.
                    prx.RemoveAllFormula()

                    For Each FdID As Integer In lstAdd
                        Dim fic As New FoodItemCalculator2(calc, FdID, prx.FormulaQty, prx.HasBabyFood)
                        ' Copies the item from the saved current prescription, then gives it the
                        ' future date and that date's maximum quantity.
                        Dim cfFPI As FoodPrescriptionItem = CType(mFoodPrescription.FindFoodPrescriptionItem(FdID, True).Copy, FoodPrescriptionItem)
                        cfFPI.ItemQuantity = fic.MaxQty
                        cfFPI.SetPrescriptionDate(prx.PrescriptionDate)
                        prx.FoodPrescriptionItems.Add(cfFPI)
                        bChanged = True
                    Next
                End If

            End If
            ' Only prescriptions that changed are saved, one service call each.
            If bChanged Then
                ' Don't set the status code for historic records 21872
                prx = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(prx)
            End If

        Next
    End Sub
    Private Sub btnDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteItem.Click
        Try
            DeleteItem()
            RefreshMilkDisplay()
            SetButtonState()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row after a Yes/No confirmation.
    ''' </summary>
    Private Sub DeleteItem()

        Dim sMsg As String = String.Format(ResourceManager.EditStrings(1011), "delete", "Food Prescription Item")

        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox(sMsg, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                  Me.Text) = MsgBoxResult.Yes Then

            Dim Row As DataGridViewRow = SelectedRow

            DGV.Rows.Remove(Row)

            mIsFoodPrescriptionChanged = True

        End If

    End Sub

    Private Sub btnDistribution_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDistribution.Click
        Try
            ' Holding Ctrl while clicking opens the limit details form instead of the distribution
            ' view.
            If Control.ModifierKeys = Keys.Control Then
                ShowLimitInfoDebugForm()
                Exit Sub
            End If

            ShowDistribution()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the estimated distribution for the selected row's food item and quantity, and does
    ''' nothing when no row is selected.
    ''' </summary>
    Private Sub ShowDistribution()
        Dim dgr As DataGridViewRow = SelectedRow
        If dgr Is Nothing Then Exit Sub
        Dim fi As FoodItem = dgr.Cells(dgvCols.FoodItem).Value
        Dim dQty As Decimal = dgr.Cells(dgvCols.Qty).Value
        Dim fed As New frmEstimatedDistribution(mParticipant, fi, mCertEndDate, mFoodPrescription, mIsComplianceBuy, mIsInvokedFromIssueChecks, dQty)
        fed.ShowDialog()
        fed.Dispose()
    End Sub

    ''' <summary>
    ''' Shows how the selected item's limit was derived. Risk factors are looked up only when the
    ''' participant has a certification; otherwise rrd stays Nothing.
    ''' </summary>
    Private Sub ShowLimitInfoDebugForm()
        Dim dgr As DataGridViewRow = SelectedRow
        If dgr Is Nothing Then Exit Sub
        Dim strWicStatus As String = "N/A"
        Dim rrd As RiskFactorReferences = Nothing

        If mParticipant.Certification IsNot Nothing Then
            Dim lrd As New LocalCache.LocalReferenceData
            Dim rfr As New RiskFactorReferences
            Dim fltr As New Filters
            fltr.Add(New Filter("WicStatus", OperatorType.Equal, mCalcInput.WicStatusCodeAdjusted), ComparerType.And)
            fltr.Add(New Filter("AgeCategoryId", OperatorType.Equal, mCalcInput.AgeCategoryIdAdjusted), ComparerType.And)
            lrd.GetData(LocalReferenceData.TableEnum.RiskFactorReference, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings, rfr, fltr, False)
            ' Keeps the reference risk factors for the adjusted status and age that also appear on
            ' the certification, then sorts them by PriorityCode ascending.
            rrd = rfr.GetIntersection(ServiceAgents.Instance.ParticipantServicesAgent().GetCertificationRiskFactors(mParticipant.Certification.CertificationId), False, True)
            rrd.Sort("PriorityCode", SortDirection.Ascending)
        End If

        Dim fi As FoodItem = dgr.Cells(dgvCols.FoodItem).Value
        Dim fic As New FoodItemCalculator2(mCalcInput, fi.FoodItemId, FormulaQty, HasBabyFood)

        Dim fire As New frmFoodPrescriptionLimitDetails(Me.Icon, dgr.Cells(dgvCols.LimitDesc).Value, fi, mCalcInput, rrd, fic, dgr.Cells(dgvCols.UoM).Value)

        fire.ShowDialog()
        fire.Dispose()
    End Sub

    ''' <summary>
    ''' An empty grid enables only Use Default, and only in add mode with a valid date. A non-empty
    ''' grid disables Use Default and enables edit, delete and distribution. Add depends only on the
    ''' date.
    ''' </summary>
    Private Sub SetButtonState()
        If DGV.Rows.Count = 0 Then
            btnEditItem.Enabled = False
            btnDeleteItem.Enabled = False
            btnDistribution.Enabled = False
            ' IR1285
            If IsDate(uccEffectiveDate.Value) AndAlso mDialogMode = DialogMode.AddMode Then
                btnUseDefault.Enabled = True
            Else
                btnUseDefault.Enabled = False
            End If

        Else
            btnUseDefault.Enabled = False
            btnEditItem.Enabled = True
            btnDeleteItem.Enabled = True
            btnDistribution.Enabled = True
        End If

        If IsDate(uccEffectiveDate.Value) Then
            btnAddItem.Enabled = True
        Else
            btnAddItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' True when some prescription dated after the given date would lose all of its items to the
    ''' deletions. A later prescription with no items also matches, since a count of 0 equals 0.
    ''' </summary>
    Private Function DeletedFoodItemsWillCauseARxToBeDeleted(ByVal currentPrescriptionDate As Date, ByVal lstDeleted As List(Of Integer)) As Boolean
        If lstDeleted.Count = 0 Then
            Return False
        End If

        For Each prx As FoodPrescription In Participant.FoodPrescriptions
            If prx.PrescriptionDate > currentPrescriptionDate Then
                Dim countInList As Integer = 0
                If lstDeleted.Count > 0 Then
                    For Each p As FoodPrescriptionItem In prx.FoodPrescriptionItems
                        If lstDeleted.Contains(p.FoodItemId) Then
                            countInList += 1
                        End If
                    Next
                End If

                If countInList = prx.FoodPrescriptionItems.Count Then
                    'don't leave the calling function hanging because everything after prescription date will be deleted
                    Return True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Total base quantity under key A, or 0 when no row has that category; it is current only as
    ''' of the last RefreshMilkDisplay.
    ''' </summary>
    Private ReadOnly Property FormulaQty() As Decimal
        Get
            If dicBaseSums.ContainsKey("A") Then
                Return dicBaseSums("A")
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' True when any of the keys I, K, M or O has a positive total, read from the totals of the
    ''' last RefreshMilkDisplay.
    ''' </summary>
    Private ReadOnly Property HasBabyFood() As Boolean
        Get
            If dicBaseSums.ContainsKey("I") AndAlso _
                dicBaseSums("I") > 0 Then
                Return True
            End If
            If dicBaseSums.ContainsKey("K") AndAlso _
                dicBaseSums("K") > 0 Then
                Return True
            End If

            If dicBaseSums.ContainsKey("M") AndAlso _
                dicBaseSums("M") > 0 Then
                Return True
            End If

            If dicBaseSums.ContainsKey("O") AndAlso _
                dicBaseSums("O") > 0 Then
                Return True
            End If

            Return False

        End Get
    End Property

    ''' <summary>
    ''' Clears and rebuilds the category totals, row groups, special prescription list and item ID
    ''' list from the grid. It then adds the combined Milk Products and Cash Value/Infant Fruit and
    ''' Vegetable totals and updates the allocated and remaining labels.
    ''' </summary>
    Private Sub RefreshMilkDisplay()
        dicBaseSums.Clear()
        dicBaseList.Clear()
        dicBaseHasSpRx.Clear()

        mlstFoodItemsInGrid.Clear()

        For Each Row As DataGridViewRow In DGV.Rows
            Dim Cat As String = Row.Cells(dgvCols.Cat).Value
            If Not dicBaseList.ContainsKey(Cat) Then dicBaseList.Add(Cat, New Generic.List(Of DataGridViewRow))
            dicBaseList(Cat).Add(Row)

            If Not dicBaseSums.ContainsKey(Cat) Then dicBaseSums.Add(Cat, 0)
            dicBaseSums(Cat) += Row.Cells(dgvCols.BaseQty).Value

            ' Only rows with a positive base quantity go into the ID list used by AddItem's
            ' filter.
            If Row.Cells(dgvCols.BaseQty).Value > 0 Then
                mlstFoodItemsInGrid.Add(CStr(Row.Cells(dgvCols.ID).Value))
            End If
            If Not Row.Cells(dgvCols.SpecRx).Value Is Nothing AndAlso _
                CType(Row.Cells(dgvCols.SpecRx).Value, SpecialRXInfo).StartDate > Nothing Then
                dicBaseHasSpRx.Add(Cat)
            End If
        Next

        ' add summarizations
        ' add groupings here so we can get the same values as IC.

        Dim milkProductQtyBase As Decimal = 0
        ' Milk and cheese totals are combined. For example, 12 for milk and 3 for cheese give a
        ' Milk Products total of 15, and the rows of both groups form its row list.
        Dim lstMilk As New Generic.List(Of DataGridViewRow)
        If dicBaseSums.ContainsKey(WIC.Common.Enums.BaseFoodCategory.Milk) Then
            milkProductQtyBase += dicBaseSums(WIC.Common.Enums.BaseFoodCategory.Milk)
            lstMilk.AddRange(dicBaseList(WIC.Common.Enums.BaseFoodCategory.Milk))
        End If
        If dicBaseSums.ContainsKey(WIC.Common.Enums.BaseFoodCategory.Cheese) Then
            milkProductQtyBase += dicBaseSums(WIC.Common.Enums.BaseFoodCategory.Cheese)
            lstMilk.AddRange(dicBaseList(WIC.Common.Enums.BaseFoodCategory.Cheese))
        End If
        If milkProductQtyBase > 0 Then
            dicBaseSums.Add(WIC.Common.Enums.BaseFoodCategory.MilkProducts, milkProductQtyBase)
            dicBaseList.Add(WIC.Common.Enums.BaseFoodCategory.MilkProducts, lstMilk)
        End If

        Dim cvbifnvQtyBase As Decimal = 0
        Dim lstJuice As New Generic.List(Of DataGridViewRow)
        ' The cash value total is added as it is, while the infant fruit and vegetable total goes
        ' through MtoL with the adjusted status and breastfeeding amount before it joins.
        If dicBaseSums.ContainsKey(WIC.Common.Enums.BaseFoodCategory.CashValue) Then
            cvbifnvQtyBase += dicBaseSums(WIC.Common.Enums.BaseFoodCategory.CashValue)
            lstJuice.AddRange(dicBaseList(WIC.Common.Enums.BaseFoodCategory.CashValue))
        End If
        'Note the 0.45 factor used in the UomConverter is not compatibe with the 0.47 factor used in the cost  so the adjustedIFV 
        'value is converted to bases
        If dicBaseSums.ContainsKey(WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg) Then
            cvbifnvQtyBase += UomConverter.MtoL(mCalcInput.WicStatusCodeAdjusted, mCalcInput.BreastfeedingAmount, dicBaseSums(WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg))

            lstJuice.AddRange(dicBaseList(WIC.Common.Enums.BaseFoodCategory.InfantFruitAndVeg))
        End If
        If cvbifnvQtyBase > 0 Then
            dicBaseSums.Add(WIC.Common.Enums.BaseFoodCategory.CVBIFnV, cvbifnvQtyBase)
            dicBaseList.Add(WIC.Common.Enums.BaseFoodCategory.CVBIFnV, lstJuice)
        End If

        If dicBaseSums.ContainsKey(WIC.Common.Enums.BaseFoodCategory.MilkProducts) Then
            lblAllocatedValue.Text = Format(dicBaseSums(WIC.Common.Enums.BaseFoodCategory.MilkProducts), "#0.##")
            ' Remaining equals the maximum label minus the Milk Products total; with a maximum of
            ' 16 and a total of 15, allocated shows 15 and remaining shows 1.
            lblRemainingValue.Text = Format((CDbl(lblMaximumValue.Text) - dicBaseSums(WIC.Common.Enums.BaseFoodCategory.MilkProducts)), "#0.##")
        Else
            lblAllocatedValue.Text = "0"
            lblRemainingValue.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Lists each category total beside its base maximum, as "code total/max".
    ''' </summary>
    Private Sub RefreshDebugCategoriesOver()
        Dim str As String = "{0}  {1:0.##}/{2:0.##}"
        lbCategoriesOver.Items.Clear()
        lbCategoriesOver.Visible = True
        For Each Key As String In dicBaseSums.Keys
            Dim max As Decimal = mBaseLimits(Key).BaseMaxQty
            lbCategoriesOver.Items.Add(String.Format(str, Key, dicBaseSums(Key), max))
        Next
    End Sub
    ''' <summary>
    ''' The combined codes get fixed text, and other codes are looked up in the cached base
    ''' categories. An unknown code throws, which the OK handler's catch reports.
    ''' </summary>
    Private Function GetBaseFoodCategoryDesc(ByVal id As String) As String
        If id = WIC.Common.Enums.BaseFoodCategory.MilkProducts Then
            Return "Milk Products"
        End If
        If id = WIC.Common.Enums.BaseFoodCategory.CVBIFnV Then
            Return "combined Cash Value Benefit/Infant Fruits and Vegetable"
        End If
        Dim bfc As BaseFoodCategories
        Dim fltr As New Filters
        fltr.Add(New Filter("BaseFoodCategoryID", OperatorType.Equal, id), ComparerType.And)
        bfc = CType(mlrdBaseFoodCategories.Search(fltr), BaseFoodCategories)

        If bfc.Count > 0 Then
            Return bfc(0).Description
        Else
            Throw New Exception("Invalid BaseFoodCategory: " & id)
        End If
    End Function

    ''' <summary>
    ''' Reloads the limits when the control's date differs from the calculator's date, so later
    ''' checks use the limits for the new date.
    ''' </summary>
    Private Sub uccEffectiveDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccEffectiveDate.Validated
        Try
            If IsDate(uccEffectiveDate.Value) AndAlso mCalcInput.targetDate <> uccEffectiveDate.Value Then
                LoadData(uccEffectiveDate.Value)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnAddGeneralNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGeneralNote.Click
        Try

            ' Writing notes needs write permission on participant notes; without it the user gets
            ' a message and no form opens.
            If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.ParticipantNotes) Then
                MsgBox(mResourceManager.GetString(5001).Replace("#MSG#", mResourceManager.GetString(5041)), MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim createNoteForm As frmCreateHealthNote
            Dim currentApplicationAreaCode As String

            createNoteForm = New frmCreateHealthNote

            ' Set current application area
            currentApplicationAreaCode = "7"

            ' The note form gets this participant, application area "7" and note type "1"; its
            ' result is ignored and the form is disposed after it closes.
            With createNoteForm
                .Participant = Me.Participant
                .CurrentApplicationAreaCode = currentApplicationAreaCode
                .NoteType = "1"
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                End If
                .Dispose()
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub
End Class
