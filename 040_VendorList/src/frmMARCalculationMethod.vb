''' <summary>
''' Lets the user view and bulk-change the MAR calculation method stored for each product UPC, with
''' the grid filtered by EBT category and subcategory. Initialize loads the product rows as XML from
''' the food instrument service and fills the method choices and category lists. Category and
''' subcategory changes run through LoadSubcategories and FilterProductData to rebind the grid.
''' Edits in column 3 and the update-selected button flag rows "U" and set mChangesToSave, and
''' saving sends only flagged rows before reloading from the reply. A header check box added in Load
''' checks or clears the visible rows, and mChangeChecks stops that whenever code unchecks it.
''' </summary>
Public Class frmMARCalculationMethod

    Public Sub New(ByVal FormIcon As System.Drawing.Icon)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The null-conditional call passes Nothing through when no icon is given. Otherwise the
        ' form keeps its own clone rather than the caller's icon.
        Me.Icon = CType(FormIcon?.Clone, System.Drawing.Icon)
    End Sub

    ''' <summary>
    ''' Fills cboCat. Its DataSet also supplies the EbtCatSubcats table that LoadSubcategories
    ''' filters.
    ''' </summary>
    Private mCats As WIC.FoodInstruments.EbtCategories
    Private mAvailSubCats As WIC.FoodInstruments.EbtSubCategories
    ''' <summary>
    ''' Working copy of every product row, not only the filtered ones. The Flag column marks rows to
    ''' send, and the whole dataset is replaced after a save that returns data.
    ''' </summary>
    Private mProductData As WIC.FoodInstruments.dsEBTMARCalculationMethod = Nothing
    ''' <summary>
    ''' Set by MarkRowChanged and cleared after a save call. It decides whether Save does anything
    ''' and whether closing prompts.
    ''' </summary>
    Private mChangesToSave As Boolean
    ''' <summary>
    ''' One-shot switch. When False, the next CheckedChanged of ckBox leaves the row check boxes
    ''' alone and sets it back to True.
    ''' </summary>
    Private mChangeChecks As Boolean = True
    ''' <summary>
    ''' Stays Nothing until Load creates it after Initialize, so combo handlers raised during
    ''' Initialize must test for Nothing.
    ''' </summary>
    Private WithEvents ckBox As CheckBox

    Private Sub Initialize()
        '   Fill the product info Grid

        Dim XMLProductData As String
        Dim d As New WIC.Common.DataSetTranslator
        Dim strReader As System.IO.StringReader

        XMLProductData = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetMARCalculationMethods(True)
        ' The reply is checked before it is parsed, so a service error never reaches ReadXml.
        d.CheckForException(XMLProductData)
        strReader = New System.IO.StringReader(XMLProductData)
        mProductData = New WIC.FoodInstruments.dsEBTMARCalculationMethod
        mProductData.ReadXml(strReader)

        Dim methods As WIC.LocalCache.DictionaryListItems
        methods = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.MARCalculationMethod, False, False)

        Dim c As DataGridViewComboBoxColumn = DirectCast(Me.gvProdOnly.Columns("CalcMethod"), DataGridViewComboBoxColumn)

        ' Keyed by description, so two methods with the same description would make Add throw.
        Dim ds As New Dictionary(Of String, String)
        For Each m As WIC.LocalCache.DictionaryListItem In methods
            ds.Add(m.Description, m.ExternalID)
        Next
        ' Binding the dictionary exposes KeyValuePair items, so "Key" shows the description and
        ' "Value" stores the external ID in the cell.
        c.DataSource = New BindingSource(ds, Nothing)
        c.DisplayMember = "Key"
        c.ValueMember = "Value"

        Me.cboCalcMethod.DataSource = New BindingSource(ds, Nothing)
        Me.cboCalcMethod.DisplayMember = "Key"
        Me.cboCalcMethod.ValueMember = "Value"
        Me.cboCalcMethod.SelectedIndex = 0

        Dim [call] As WIC.FoodInstruments.dsFoodInstruments = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEbtCatSubcatDataset(False)
        mCats = New WIC.FoodInstruments.EbtCategories([call])
        mCats.ExcludeCategory = "19"
        mCats.Fill(Me.cboCat)
        ' The explicit call below makes the subcategories and grid follow the first category
        ' whether or not this index change raised its event.
        Me.cboCat.SelectedIndex = 0

        LoadSubcategories()

    End Sub

    Private Sub LoadSubcategories()
        ' The rebuild runs only when SelectedValue is a String, but the grid is refiltered either
        ' way at the end.
        If Me.cboCat.SelectedValue.GetType().ToString.ToLower = "system.string" Then
            Dim filteredView As DataView
            Dim i As Integer
            filteredView = Me.mCats.DataSet.Tables("EbtCatSubcats").DefaultView
            ' Example: selected value "03" gives the filter Cat = '03'.
            filteredView.RowFilter = "Cat = '" & Me.cboCat.SelectedValue & "'"

            ' Cleared first, so a category without subcategories leaves the combo empty instead of
            ' showing the last list.
            Me.cboSubcat.DataSource = Nothing

            If filteredView.Count > 0 Then
                filteredView.Sort = "Subcat"
                Dim ds As New Dictionary(Of String, String)
                ' "All" always sits at index 0. FilterProductData treats index 0 as no subcategory
                ' filter.
                ds.Add("All", "All")
                For i = 0 To filteredView.Count - 1
                    ' A repeated SubcatDisplay within one category would make Add throw.
                    ds.Add(filteredView(i)("SubcatDisplay"), filteredView(i)("Subcat"))
                Next
                Me.cboSubcat.DataSource = New BindingSource(ds, Nothing)
                Me.cboSubcat.DisplayMember = "Key"
                Me.cboSubcat.ValueMember = "Value"
                Me.cboSubcat.SelectedIndex = 0
            End If
        End If
        FilterProductData()
    End Sub

    Private Sub FilterProductData()
        ' Unbound first, so the grid ends up empty when there are no product rows.
        Me.gvProdOnly.DataSource = Nothing
        If Me.mProductData IsNot Nothing AndAlso Me.mProductData.MARCalculationMethod IsNot Nothing AndAlso Me.mProductData.MARCalculationMethod.Rows.Count > 0 Then
            Dim filtereddv As New DataView(Me.mProductData.MARCalculationMethod)
            If Me.cboCat.Items.Count > 0 AndAlso Me.cboCat.SelectedIndex >= 0 Then
                filtereddv.RowFilter = "FOODCATEGORYCD = '" & Me.cboCat.SelectedValue.ToString & "'"
                ' Example: category "03" with the subcategory at index 2, value "001", gives
                ' FOODCATEGORYCD = '03' AND FOODSUBCATEGORYCD = '001'. With "All" at index 0, only
                ' the category part applies.
                If Me.cboSubcat.Items.Count > 0 AndAlso Me.cboSubcat.SelectedIndex > 0 Then
                    filtereddv.RowFilter &= " AND FOODSUBCATEGORYCD = '" & Me.cboSubcat.SelectedValue.ToString & "'"
                End If
            End If
            ' Keeps the designer columns. Other code relies on column 0 for the check box, 1 for
            ' the UPC and 3 for the method.
            Me.gvProdOnly.AutoGenerateColumns = False
            Me.gvProdOnly.DataSource = filtereddv
        End If
    End Sub

    Private Sub SaveProductMARCalcMethods()
        Dim xml As String
        Dim rcvd As String
        Dim d As New WIC.Common.DataSetTranslator
        Dim strReader As System.IO.StringReader

        If Me.mProductData IsNot Nothing Then
            Dim tempDataSet As New List(Of String)
            ' Unchanged rows are removed from a copy, so mProductData keeps every row and flag
            ' while the request is built.
            Dim saveData As WIC.FoodInstruments.dsEBTMARCalculationMethod = CType(Me.mProductData.Copy(), WIC.FoodInstruments.dsEBTMARCalculationMethod)
            Dim deletedRow As WIC.FoodInstruments.dsEBTMARCalculationMethod.MARCalculationMethodRow
            Dim upcRow As WIC.FoodInstruments.dsEBTMARCalculationMethod.MARCalculationMethodRow
            For Each upcRow In Me.mProductData.MARCalculationMethod
                If upcRow.Flag <> "U" Then
                    'Collect the records that were not changed
                    'so they are not sent for saving
                    tempDataSet.Add(upcRow.UPCCD)
                End If
            Next
            For Each UPC As String In tempDataSet
                ' Rows are found by UPC and taken out with Rows.Remove, so they are left out of
                ' the XML rather than sent as deletions.
                deletedRow = saveData.MARCalculationMethod.FindByUPCCD(UPC)
                saveData.MARCalculationMethod.Rows.Remove(deletedRow)
            Next

            'Save the changes
            xml = WIC.Common.Utilities.FromObjectToXML(saveData)
            rcvd = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.SaveMARCalculationMethods(xml)
            d.CheckForException(rcvd)
            ' This is reached only when the reply passes CheckForException. If that raises, the
            ' flag stays set and the rows keep their "U" marks.
            mChangesToSave = False
            'Re-Load and fill the grids with the returned dataset from the SaveMARCalculationMethods call
            If rcvd <> String.Empty Then
                strReader = New System.IO.StringReader(rcvd)
                ' The reply replaces the dataset, so the new rows carry the flags the service
                ' returned.
                Me.mProductData.Dispose()
                Me.mProductData = New WIC.FoodInstruments.dsEBTMARCalculationMethod
                Me.mProductData.ReadXml(strReader)
                FilterProductData()
                ' mChangeChecks is set to False first, so unchecking the header box does not clear
                ' each row's check box.
                If Me.ckBox.Checked Then
                    ' If all items are checked, uncheck the checkbox but do not uncheck all product grid items
                    mChangeChecks = False
                    Me.ckBox.Checked = False
                End If
                MsgBox("MAR Calculation Methods successfully saved.", MsgBoxStyle.OkOnly, "MAR Calculation Method Save")
            End If
        End If
    End Sub

    Private Sub MarkRowChanged(ByVal gridViewRow As Integer)
        Dim selectedUPC As String
        ' The grid row index points into the filtered view, so the row is found by its UPC in
        ' column 1, not by position.
        selectedUPC = Me.gvProdOnly(1, gridViewRow).Value.ToString
        ' Find the UPC in the dataset and mark it as changed information to be send and saved
        Dim indexedRow As WIC.FoodInstruments.dsEBTMARCalculationMethod.MARCalculationMethodRow
        indexedRow = Me.mProductData.MARCalculationMethod.FindByUPCCD(selectedUPC)
        ' A UPC missing from the table is ignored, and nothing is flagged.
        If indexedRow IsNot Nothing Then
            indexedRow.Flag = "U"
            Me.mChangesToSave = True
        End If
    End Sub

    Private Sub frmMARCalculationMethod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up help
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VendorList, WIC.Common.HelpIntegration.MainExecutableModeEnum.NotApplicable)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "50000")

        Try
            ' Runs before ckBox exists, which is why the combo handlers check it for Nothing.
            Initialize()
            Me.ckBox = New CheckBox
            ' Row index -1 gives the header cell of column 0. The offset below places the box
            ' inside that header.
            Dim rect As Rectangle = Me.gvProdOnly.GetCellDisplayRectangle(0, -1, True)
            Me.ckBox.Size = New Size(18, 18)
            Dim p As New Point(rect.X, rect.Y)
            p.Offset(23, 2)
            Me.ckBox.Location = p
            Me.gvProdOnly.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.ckBox.Padding = New Padding(0)
            Me.gvProdOnly.Controls.Add(Me.ckBox)
            Me.cboCat.Focus()
        Catch ex As Exception
            ' Any load failure is reported, and the form still opens with whatever was loaded.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ckBox_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckBox.CheckedChanged
        '   Check the current record first
        Try
            If mChangeChecks Then
                ' Commits a pending cell edit first, so the current cell is overwritten like the
                ' others.
                Me.gvProdOnly.EndEdit()
                Dim c As Integer
                ' Only rows in the current filtered view are changed.
                For c = 0 To (Me.gvProdOnly.Rows.Count - 1)
                    Me.gvProdOnly(0, c).Value = Me.ckBox.Checked
                Next
            Else
                ' Consumes the one-shot suppression set by the code that unchecked the box.
                mChangeChecks = True
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnUpdateSelectedRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSelectedRows.Click
        Try
            For c As Integer = 0 To (Me.gvProdOnly.Rows.Count - 1)
                ' CType turns an empty cell into False, so rows never checked are skipped.
                If CType(Me.gvProdOnly(0, c).Value, Boolean) Then

                    ' Writing the chosen external ID into the bound cell updates the dataset row.
                    ' MarkRowChanged then flags it by UPC.
                    Me.gvProdOnly(3, c).Value = Me.cboCalcMethod.SelectedValue
                    MarkRowChanged(c)
                End If
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub dvProdOnly_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvProdOnly.CellEndEdit
        Try
            ' Edits in any other column, the check box included, are not flagged for saving.
            If e.ColumnIndex = 3 Then
                'Only CalcMethod field can be changed, therefore, 
                'changes can happen on column #3
                MarkRowChanged(e.RowIndex)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCat.SelectedIndexChanged
        Try
            LoadSubcategories()
            '   If "Check All" is clicked, when you change the category check box should be unchecked
            '   and all the items should be unchecked.
            If Me.ckBox IsNot Nothing AndAlso Me.ckBox.Checked Then
                mChangeChecks = False
                Me.ckBox.Checked = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboSubcat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSubcat.SelectedIndexChanged
        Try
            FilterProductData()
            '   If "Check All" is clicked, when you change the subcategory check box should be unchecked
            '   and all the items should be unchecked.
            If Me.ckBox IsNot Nothing AndAlso Me.ckBox.Checked Then
                mChangeChecks = False
                Me.ckBox.Checked = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Nothing is sent unless some row was flagged.
            If mChangesToSave Then
                SaveProductMARCalcMethods()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmMARCalculationMethod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If mChangesToSave Then
            ' Answering No closes without saving. A failed save keeps the form open.
            If MsgBox("Do you want to save your changes?", CType((MsgBoxStyle.Question + MsgBoxStyle.YesNo), MsgBoxStyle), "MAR Calculation Method") = MsgBoxResult.Yes Then
                Try
                    ' After a successful save, the form goes on closing.
                    SaveProductMARCalcMethods()
                Catch ex As Exception
                    HandleException(ex, Me.Text)
                    e.Cancel = True
                End Try
            End If
        End If
    End Sub

    Private Sub gvProdOnly_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvProdOnly.CellContentClick
        '   if "Check All" is checked and there are changes on the check boxes
        '   of the grid the "Check All" box should be unchecked
        If e.ColumnIndex = 0 Then
            '   Check all or UnCheck All options Or a change is done one specific
            '   Check Box
            If ckBox.Checked Then
                mChangeChecks = False
                ckBox.Checked = False
            End If
        End If
    End Sub
End Class
