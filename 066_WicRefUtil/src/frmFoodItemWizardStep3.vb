Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Windows.Common

''' <summary>
''' Third and last page of the food item wizard: the formula details of a Formula item and the
''' purchase sizes (the food distribution items the item is issued in, with their package
''' quantities and links). Finish hands the whole item to the wizard, which saves it.
''' </summary>
Public Class frmFoodItemWizardStep3

    ''' <summary>
    ''' Column names of the purchase size table and grid. Index is the position of the purchase
    ''' size in FoodItemInfo.ItemPurchaseSizes, -1 for a row added on this page.
    ''' </summary>
    Private Class dgvCols
        Public Shared Index As String = "Index"
        Public Shared Distribution As String = "Distribution"
        Public Shared Quantity As String = "Quantity"
        Public Shared LinkageType As String = "LinkageType"
        Public Shared LinkedDistribution As String = "LinkedDistribution"
        Public Shared ConversionFactor As String = "ConversionFactor"
    End Class

    Private Const NoItem As String = "[None]"

    Private mParent As frmFoodItemWizard
    Private mFormMode As FormModeTypeEnum
    Private mFoodItemInfo As FoodItemInfo
    Private mFoodDistributionItems As New FoodDistributionItems
    Private mPurchaseSizes As DataTable
    Private mListsLoaded As Boolean
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Public Sub New(ByVal formMode As FormModeTypeEnum)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mFormMode = formMode
    End Sub

    Public Property FoodItemInfo() As FoodItemInfo
        Get
            Return mFoodItemInfo
        End Get
        Set(ByVal value As FoodItemInfo)
            mFoodItemInfo = value
        End Set
    End Property

    Private Sub frmFoodItemWizardStep3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            ' The step is hosted inside the wizard, which pages, saves and cancels.
            mParent = CType(Me.ParentForm, frmFoodItemWizard)
            LoadLists()
            LoadFormFromBO()
            EnableDisableControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the formula combos from the dictionary and the grid's drop-downs from the food
    ''' distribution items and link types. Runs once, when the page first loads.
    ''' </summary>
    Private Sub LoadLists()

        BindDictionaryCombo(cboFormulaType, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcFormulaType)
        BindDictionaryCombo(cboFormulationBase, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcFormulationBase)
        BindDictionaryCombo(cboFormulationFormat, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcFormulationFormat)
        BindDictionaryCombo(cboClassification, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcFormulaClass)
        BindDictionaryCombo(cboSourceCode, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcFormulaSource)

        Dim xmlString As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems
        Dim tran As New DRALENIA.BPDS.DataAccess.Translator
        tran.fromXML(xmlString, mFoodDistributionItems)

        ' The distribution item list and the linked item list are separate tables, so the two
        ' drop-downs don't share a position. The linked list starts with a none entry of id 0.
        Dim distributions As DataTable = NewListTable(GetType(Integer))
        Dim linkedDistributions As DataTable = NewListTable(GetType(Integer))
        linkedDistributions.Rows.Add(0, NoItem)
        For Each item As FoodDistributionItem In mFoodDistributionItems
            distributions.Rows.Add(item.DistributionItemId, item.Description)
            linkedDistributions.Rows.Add(item.DistributionItemId, item.Description)
        Next
        distributions.DefaultView.Sort = "Description"
        linkedDistributions.DefaultView.Sort = "ID"

        Dim linkageTypes As DataTable = NewListTable(GetType(String))
        linkageTypes.Rows.Add(String.Empty, NoItem)
        For Each item As WIC.LocalCache.DictionaryListItem In WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.dcLinkageType)
            linkageTypes.Rows.Add(item.ExternalID, item.Description)
        Next

        mPurchaseSizes = New DataTable("PurchaseSizes")
        With mPurchaseSizes.Columns
            .Add(dgvCols.Index, GetType(Integer)).DefaultValue = -1
            .Add(dgvCols.Distribution, GetType(Integer))
            .Add(dgvCols.Quantity, GetType(Decimal))
            .Add(dgvCols.LinkageType, GetType(String)).DefaultValue = String.Empty
            .Add(dgvCols.LinkedDistribution, GetType(Integer)).DefaultValue = 0
            .Add(dgvCols.ConversionFactor, GetType(Decimal)).DefaultValue = 0D
        End With

        dgvPurchaseSizes.AutoGenerateColumns = False
        dgvPurchaseSizes.Columns.Clear()
        dgvPurchaseSizes.Columns.Add(NewComboColumn(dgvCols.Distribution, "Food Distribution Item", 200, distributions.DefaultView))
        dgvPurchaseSizes.Columns.Add(NewTextColumn(dgvCols.Quantity, "Quantity", 100))
        dgvPurchaseSizes.Columns.Add(NewComboColumn(dgvCols.LinkageType, "Link Type", 100, linkageTypes))
        dgvPurchaseSizes.Columns.Add(NewComboColumn(dgvCols.LinkedDistribution, "Linked Distribution", 150, linkedDistributions.DefaultView))
        dgvPurchaseSizes.Columns.Add(NewTextColumn(dgvCols.ConversionFactor, "Conversion Factor", 120))
        dgvPurchaseSizes.DataSource = mPurchaseSizes

        mListsLoaded = True
    End Sub

    Private Shared Function NewListTable(ByVal idType As Type) As DataTable
        Dim table As New DataTable
        table.Columns.Add("ID", idType)
        table.Columns.Add("Description", GetType(String))
        Return table
    End Function

    Private Shared Function NewComboColumn(ByVal name As String, ByVal heading As String, ByVal width As Integer, ByVal list As Object) As DataGridViewComboBoxColumn
        Dim col As New DataGridViewComboBoxColumn
        col.Name = name
        col.DataPropertyName = name
        col.HeaderText = heading
        col.Width = width
        col.DataSource = list
        col.DisplayMember = "Description"
        col.ValueMember = "ID"
        Return col
    End Function

    Private Shared Function NewTextColumn(ByVal name As String, ByVal heading As String, ByVal width As Integer) As DataGridViewTextBoxColumn
        Dim col As New DataGridViewTextBoxColumn
        col.Name = name
        col.DataPropertyName = name
        col.HeaderText = heading
        col.Width = width
        col.DefaultCellStyle.Format = "0.##"
        Return col
    End Function

    Private Shared Sub BindDictionaryCombo(ByVal cbo As ComboBox, ByVal category As WIC.LocalCache.Dictionary.DictionaryCategoryEnum)
        With cbo
            .BindingContext = New BindingContext
            .DataSource = WIC.LocalCache.Dictionary.GetList(category)
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Shows the formula details and purchase sizes of the item. The wizard calls this again each
    ''' time the page is shown, since page 1 may have changed the item (a category change clears
    ''' both).
    ''' </summary>
    Public Sub LoadFormFromBO()

        ' Before the first Load the lists are not there yet; Load fills the page itself.
        If Not mListsLoaded OrElse mFoodItemInfo Is Nothing Then Exit Sub

        lblFoodItemDesc.Text = mFoodItemInfo.FoodItem.Description

        If Not mFoodItemInfo.FoodItemFormula Is Nothing Then
            With mFoodItemInfo.FoodItemFormula
                SetComboValue(cboFormulaType, .FormulaType)
                SetComboValue(cboFormulationBase, .FormulationBase)
                SetComboValue(cboFormulationFormat, .FormulationFormat)
                SetComboValue(cboClassification, .Classification)
                SetComboValue(cboSourceCode, .SourceCode)
            End With
        End If

        ' The grid is bound again to the rows read again (Mono's grid, bound through their clearing, took its new row for
        ' an added one and showed none of them).
        dgvPurchaseSizes.DataSource = Nothing
        mPurchaseSizes.Rows.Clear()
        If Not mFoodItemInfo.ItemPurchaseSizes Is Nothing Then
            For i As Integer = 0 To mFoodItemInfo.ItemPurchaseSizes.Count - 1
                With mFoodItemInfo.ItemPurchaseSizes(i)
                    mPurchaseSizes.Rows.Add(i, .DistributionItemId, .Quantity, If(.LinkageType Is Nothing, String.Empty, .LinkageType.Trim), .LinkedDistributionItemId, .ConversionFactor)
                End With
            Next
        End If
        ' Rows read from the item are Unchanged, so MoveFormDataToBO writes back only the edits.
        mPurchaseSizes.AcceptChanges()
        dgvPurchaseSizes.DataSource = mPurchaseSizes

    End Sub

    Private Shared Sub SetComboValue(ByVal cbo As ComboBox, ByVal value As String)
        If value Is Nothing OrElse value.Trim.Length = 0 Then
            cbo.SelectedIndex = -1
        Else
            cbo.SelectedValue = value.Trim
        End If
    End Sub

    Private Shared Function GetComboValue(ByVal cbo As ComboBox) As String
        If cbo.SelectedIndex = -1 OrElse cbo.SelectedValue Is Nothing Then
            Return String.Empty
        End If
        Return CStr(cbo.SelectedValue)
    End Function

    ''' <summary>
    ''' Formula details can be entered only for a Formula item; nothing can be changed in Browse
    ''' mode.
    ''' </summary>
    Public Sub EnableDisableControls()

        Dim editable As Boolean = (mFormMode <> FormModeTypeEnum.Browse)
        Dim isFormula As Boolean = Not mFoodItemInfo Is Nothing AndAlso Not mFoodItemInfo.FoodItem Is Nothing _
                                   AndAlso mFoodItemInfo.FoodItem.BaseFoodCategoryId = Enums.BaseFoodCategory.Formula

        grpFormula.Enabled = editable AndAlso isFormula
        dgvPurchaseSizes.ReadOnly = Not editable
        dgvPurchaseSizes.AllowUserToAddRows = editable
        dgvPurchaseSizes.AllowUserToDeleteRows = editable
        btnFinish.Enabled = editable

    End Sub

    ''' <summary>
    ''' Each purchase size needs a distribution item and a quantity above zero (the quantity
    ''' divides the amount to issue).
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()
        dgvPurchaseSizes.EndEdit()

        For Each gr As DataGridViewRow In dgvPurchaseSizes.Rows
            If gr.IsNewRow Then Continue For
            Dim distribution As Object = gr.Cells(dgvCols.Distribution).Value
            If distribution Is Nothing OrElse IsDBNull(distribution) OrElse CInt(distribution) = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, "A food distribution item is required for each purchase size.", "", dgvPurchaseSizes.Name)
                Exit For
            End If
            Dim quantity As Object = gr.Cells(dgvCols.Quantity).Value
            If quantity Is Nothing OrElse IsDBNull(quantity) OrElse CDec(quantity) <= 0D Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.ltError, "The quantity of each purchase size must be greater than zero.", "", dgvPurchaseSizes.Name)
                Exit For
            End If
        Next

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Writes the formula details and the grid's added, changed and deleted purchase sizes into
    ''' the item.
    ''' </summary>
    Private Sub MoveFormDataToBO()

        If Not mListsLoaded OrElse mFoodItemInfo Is Nothing Then Exit Sub
        dgvPurchaseSizes.EndEdit()
        BindingContext(mPurchaseSizes).EndCurrentEdit()

        If grpFormula.Enabled Then
            If mFoodItemInfo.FoodItemFormula Is Nothing Then
                mFoodItemInfo.FoodItemFormula = New FoodItemFormula
            End If
            With mFoodItemInfo.FoodItemFormula
                .FormulaType = GetComboValue(cboFormulaType)
                .FormulationBase = GetComboValue(cboFormulationBase)
                .FormulationFormat = GetComboValue(cboFormulationFormat)
                .Classification = GetComboValue(cboClassification)
                .SourceCode = GetComboValue(cboSourceCode)
            End With
        End If

        If mFoodItemInfo.ItemPurchaseSizes Is Nothing Then
            mFoodItemInfo.ItemPurchaseSizes = New ItemPurchaseSizes
        End If
        Dim sizes As ItemPurchaseSizes = mFoodItemInfo.ItemPurchaseSizes
        Dim deleted As New List(Of Integer)

        For Each row As DataRow In mPurchaseSizes.Rows
            Select Case row.RowState
                Case DataRowState.Deleted
                    Dim index As Integer = CInt(row(dgvCols.Index, DataRowVersion.Original))
                    If index >= 0 Then deleted.Add(index)
                Case DataRowState.Modified
                    CopyRowToBO(row, sizes(CInt(row(dgvCols.Index))))
                Case DataRowState.Added
                    Dim size As New ItemPurchaseSize
                    CopyRowToBO(row, size)
                    ' Added at the end, so the positions of the rows read from the item stay valid.
                    sizes.Add(size)
            End Select
        Next

        ' Deleted last and from the highest position down, so each position still names its size.
        deleted.Sort()
        deleted.Reverse()
        For Each index As Integer In deleted
            sizes.Delete(index)
        Next

        ' The table is read again so its positions match the item.
        LoadFormFromBO()

    End Sub

    Private Shared Sub CopyRowToBO(ByVal row As DataRow, ByVal size As ItemPurchaseSize)
        With size
            .DistributionItemId = If(IsDBNull(row(dgvCols.Distribution)), 0, CInt(row(dgvCols.Distribution)))
            .Quantity = If(IsDBNull(row(dgvCols.Quantity)), 0D, CDec(row(dgvCols.Quantity)))
            .LinkageType = If(IsDBNull(row(dgvCols.LinkageType)), String.Empty, CStr(row(dgvCols.LinkageType)))
            .LinkedDistributionItemId = If(IsDBNull(row(dgvCols.LinkedDistribution)), 0, CInt(row(dgvCols.LinkedDistribution)))
            .ConversionFactor = If(IsDBNull(row(dgvCols.ConversionFactor)), 0D, CDec(row(dgvCols.ConversionFactor)))
        End With
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            MoveFormDataToBO()
            mParent.Page = 2 'to the limits
        Catch ex As Exception
            HandleException(ex, mParent.Text)
        End Try
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            MoveFormDataToBO()
            mParent.Finish()
        Catch ex As Exception
            mParent.HandleException(ex, mParent.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The grid's edits go into the item first, so the wizard's closing question about
            ' unsaved changes sees them.
            MoveFormDataToBO()
        Catch ex As Exception
            HandleException(ex, mParent.Text)
        End Try
        mParent.DialogResult = System.Windows.Forms.DialogResult.Cancel
        mParent.Close()
    End Sub

    Private Sub dgvPurchaseSizes_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvPurchaseSizes.DataError
        ' A value that is not a number, or an item no longer in the list, is refused in the cell
        ' without the grid's own error dialog.
        e.ThrowException = False
        If e.Context And DataGridViewDataErrorContexts.Commit Then
            e.Cancel = True
        End If
    End Sub

End Class
