' A dialog that collects a new category code, description and unit of measure, checks them, and
' sends the new category to the food instrument service. The caller sets JPMUOMListItems and
' ExistingCategories before showing the form, because Load fills the UOM list from the first and
' Verify looks for duplicates in the second. The save button runs Verify and then SaveCategory. A
' broken rule raises FormVerificationException, which skips the save and keeps the dialog open.
' After a save, CategoryAdded holds the entered code and DialogResult is OK.
#Region " Option Settings "

Option Explicit On

#End Region

#Region " Imports Statements "

Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

#End Region

Public Class frmAddCategory

#Region " Member Variables "

    ''' <summary>
    ''' Stays empty unless SaveCategory reaches its end, so the caller can tell whether a category
    ''' was saved.
    ''' </summary>
    Private mCategoryAdded As String = String.Empty
    Private mCats As WIC.FoodInstruments.EbtCategories
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New Rules()
    Private mJPMUOMListItems As New DictionaryListItems
    ''' <summary>
    ''' SaveCategory adds the new row here, then replaces the whole dataset with the one read from
    ''' the service's reply.
    ''' </summary>
    Private ds As New dsFoodInstruments
    Private mExistingCats As EbtCategories

#End Region

#Region " Public Properties "

    Public ReadOnly Property CategoryAdded() As String
        Get
            Return mCategoryAdded
        End Get
    End Property

    Public Property JPMUOMListItems() As WIC.LocalCache.DictionaryListItems
        Set(ByVal value As WIC.LocalCache.DictionaryListItems)
            mJPMUOMListItems = value
        End Set
        Get
            Return mJPMUOMListItems
        End Get
    End Property

    Public Property ExistingCategories() As EbtCategories
        Set(ByVal value As EbtCategories)
            mExistingCats = value
        End Set
        Get
            Return mExistingCats
        End Get
    End Property

#End Region

#Region " Methods "

    Private Sub Initialize()
        Dim lFilters As Filters
        If Not mJPMUOMListItems Is Nothing Then
            lFilters = New Filters
            ' Keeps only items whose Description is not empty, so no blank entries appear in the
            ' list.
            lFilters.Add(New Filter("Description", OperatorType.NotEquals, ""), ComparerType.And)
            Me.cboUOM.DataSource = mJPMUOMListItems.Search(lFilters)
            Me.cboUOM.DisplayMember = "Description"
            ' ExternalID becomes SelectedValue, which Verify checks and SaveCategory stores as the
            ' row's UoM.
            Me.cboUOM.ValueMember = "ExternalID"
            ' Starts with nothing selected, so the user must choose a UOM or Verify reports one as
            ' missing.
            Me.cboUOM.SelectedIndex = -1
        End If
    End Sub

    Private Sub SaveCategory()
        Dim lNewRow As WIC.FoodInstruments.dsFoodInstruments.EbtCatSubcatsRow
        Dim lResults As String
        Dim strXml As String = String.Empty
        Dim lTranslator As DataSetTranslator

        lNewRow = ds.EbtCatSubcats.NewEbtCatSubcatsRow
        lNewRow.Cat = Me.txtCategory.Text
        ' Subcategory "000", with the description suffix " - All types", is the one row written
        ' for a new category.
        lNewRow.Subcat = "000"
        lNewRow.CatDescription = Me.txtDescription.Text
        lNewRow.SubcatDescription = Me.txtDescription.Text & " - All types"

        ' ShortDesc keeps at most 24 characters, so a 30-character description is cut to its first
        ' 24.
        If Me.txtDescription.Text.Length > 24 Then
            lNewRow.ShortDesc = Me.txtDescription.Text.Substring(0, 24)
        Else
            lNewRow.ShortDesc = Me.txtDescription.Text
        End If

        lNewRow.UoM = CStr(Me.cboUOM.SelectedValue)
        lNewRow.Active = "Y"
        lNewRow.IssuedTo = "N"
        lNewRow.Flag = "I"
        ds.EbtCatSubcats.Rows.Add(lNewRow)

        lTranslator = New DataSetTranslator
        lTranslator.WriteXMLResponse(ds, strXml, String.Empty, String.Empty)
        lResults = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.SaveEBTCatsSubcats(strXml)
        ' If this raises an exception, the message and CategoryAdded below are skipped and
        ' btnSave_Click reports the error.
        lTranslator.CheckForException(lResults)

        Dim lStringReader As New System.IO.StringReader(lResults)
        ds = New dsFoodInstruments
        ds.ReadXml(lStringReader)

        MsgBox("Category added.", MsgBoxStyle.OkOnly, Me.Text)
        mCategoryAdded = txtCategory.Text
    End Sub

#End Region

#Region " Control Event Handlers "

    Public Sub Verify()
        mResourceManager = New ResourceManager

        mBrokenRules.Clear()
        Me.ClearHalo()

        Try
            If Me.txtCategory.Text.Trim.Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, "Category is required.", String.Empty, "Category")
            ElseIf Me.txtCategory.Text.Trim.Length < 2 Or Not IsNumeric(Me.txtCategory.Text) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, "Category must be 2 characters and numeric.", String.Empty, "Category")
            ElseIf mExistingCats.DataSet.EbtCatSubcats.Select("Cat='" & Me.txtCategory.Text.Trim & "'").Length > 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, "Category already exists.", String.Empty, "Category")
            End If

            If Me.txtDescription.Text.Trim.Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, "Description is required.", String.Empty, "Description")
            End If

            ' OrElse stops Trim from being called when nothing is selected.
            If Me.cboUOM.SelectedValue Is Nothing OrElse Me.cboUOM.SelectedValue.Trim.Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Break, "Please select a UOM.", String.Empty, "UOM")
            End If

        Catch ex As Exception
            ' An exception raised while checking, such as one caused by ExistingCategories not
            ' being set, is stored as a rule with no field name.
            mBrokenRules.Add(Rule.LevelTypeEnum.Break, ex.Message, String.Empty, String.Empty)
        Finally
            If mBrokenRules.Count > 0 Then
                ' Only a saved category sets OK, which closes the dialog; btnSave has no DialogResult
                ' of its own, as Mono closes a modal form as soon as its button sets one.
                Me.DialogResult = System.Windows.Forms.DialogResult.None
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Verify()
            SaveCategory()
            ' This line is reached only after both Verify and SaveCategory finish, and setting OK
            ' closes the modal dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' Reports both verification failures and save errors. DialogResult is not OK here, so
            ' the form stays open for corrections.
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub frmAddCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' Runs at Load, so it uses the JPMUOMListItems the caller set before showing the form.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
