' A Windows Forms dialog for adding or editing one default food package item. On load it fetches
' default food packages and food category list items from the food instrument service as XML and
' translates them into collections. It keeps only the category items that match the WIC status
' code, are active and are not in the id list passed to the constructor, then binds both lists to
' combo boxes. OK validates the inputs, copies the control values into the item and saves it
' through the service only when it is new or changed. FormMode, WicStatusCode and
' DefaultFoodPackageId or SelectedFoodPackageItem are read during Load, so the caller must set
' them before showing the form.
Imports WIC.FoodInstruments
Imports WIC.Security
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Public Class frmUpdateFoodPackageItem

#Region " Indexes "

    ''' <summary>
    ''' Food item ids to leave out of the prescription list; LoadPrescriptions calls Contains on it,
    ''' so it must not be Nothing when the form loads.
    ''' </summary>
    Private mlstCurrentItems As List(Of Int32)
    ''' <summary>
    ''' Maps FoodItemId to each item bound to cboPrescription so btnOK can recover
    ''' BaseFoodCategoryId; Add throws if the service data repeats a FoodItemId.
    ''' </summary>
    Private mdicFoodCategoryListItem As New Dictionary(Of Int32, FoodCategoryListItem)

#End Region
    Public Sub New(ByVal lstCurrentItems As List(Of Int32))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
        mlstCurrentItems = lstCurrentItems
    End Sub

#Region " Form Level Variables "

    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New Rules
    Private mUtil As WIC.Common.Utilities
    Private mFormMode As FormModeTypeEnum
    Private mSelectedFoodPackageItem As FoodPackageItem
    Private mDefaultFoodPackageId As Integer
    Private mWicStatusCode As String

#End Region

#Region " Constants "
    Private Const FormTitleAddMode As String = "Add Default Food Package Item"
    Private Const FormTitleEditMode As String = "Edit Default Food Package Item"
#End Region

#Region " Public Properties "
    Property FormMode() As FormModeTypeEnum
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
        Get
            Return mFormMode
        End Get
    End Property

    Property SelectedFoodPackageItem() As FoodPackageItem
        Set(ByVal Value As FoodPackageItem)
            mSelectedFoodPackageItem = Value
        End Set
        Get
            Return mSelectedFoodPackageItem
        End Get
    End Property

    Property DefaultFoodPackageId() As Integer
        Set(ByVal Value As Integer)
            mDefaultFoodPackageId = Value
        End Set
        Get
            Return mDefaultFoodPackageId
        End Get
    End Property

    Property WicStatusCode() As String
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
        Get
            Return mWicStatusCode
        End Get
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Both combo boxes are bound before any SelectedValue is assigned, because a value set on an
    ''' unbound combo has nothing to match.
    ''' </summary>
    Private Sub Initialize()
        'Formatting phase
        Me.Icon = mResourceManager.GetIcon(4127D)

        'Load Default Food Packages
        LoadDefaultFoodPackages()

        'Load Prescription List
        LoadPrescriptions()

        'Setup Form based on Form Mode
        If FormMode = FormModeTypeEnum.Add Then

            'Set Form Title Text
            Me.Text = FormTitleAddMode

            cboDefaultFoodPackage.SelectedValue = DefaultFoodPackageId

            'Clear Form
            txtFoodPackageItem.Text = String.Empty

        Else
            'Set Form Title Text
            Me.Text = FormTitleEditMode

            ' In edit mode with no item supplied, both combos stay unselected and the text boxes
            ' stay blank.
            If Not (mSelectedFoodPackageItem Is Nothing) Then

                cboDefaultFoodPackage.SelectedValue = mSelectedFoodPackageItem.FoodPackageId
                    txtFoodPackageItem.Text = mSelectedFoodPackageItem.FoodPackageItemId


                    cboPrescription.SelectedValue = mSelectedFoodPackageItem.FoodItemId

                    umeQuantity.Text = mSelectedFoodPackageItem.SuggestedQuantity

            End If

        End If

    End Sub


    Private Sub LoadPrescriptions()
        Try
            Dim strXmlReceiveValue As String
            strXmlReceiveValue = ServiceInstance.FoodInstrumentServices().GetFoodCategoryListItems()
            Dim lstBaseFoodCategories As New FoodCategoryListItems
            Dim tfactory As New Translator
            tfactory.fromXML(strXmlReceiveValue, lstBaseFoodCategories)
            'Filter Items
            Dim filters As New DataAccess.Filters
            ' Both filters are joined with And, so an item must match the status code and be
            ' active to survive Search.
            filters.Add(New DataAccess.Filter("WicStatus", DataAccess.OperatorType.EqualTo, mWicStatusCode), DataAccess.ComparerType.And)
            filters.Add(New DataAccess.Filter("Active", DataAccess.OperatorType.EqualTo, True), DataAccess.ComparerType.And)
            mFilteredFoodCategoryItems = lstBaseFoodCategories.Search(filters)

            Dim filteredBasecateLst As New FoodCategoryListItems
            mdicFoodCategoryListItem.Clear()


            ' Example: current items {5, 7} and filtered ids 5, 6, 7 leave only 6 bound and stored
            ' in the dictionary.
            For Each foodItem As FoodCategoryListItem In mFilteredFoodCategoryItems
                If mlstCurrentItems.Contains(foodItem.FoodItemId) = False Then
                    filteredBasecateLst.Add(foodItem)
                    mdicFoodCategoryListItem.Add(foodItem.FoodItemId, foodItem)
                End If

            Next

            With cboPrescription
                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = filteredBasecateLst
                .DisplayMember = "Description"
                .ValueMember = "FoodItemId"
                ' No prescription starts selected; Verify treats index -1 as a missing choice.
                .SelectedIndex = -1
            End With

        Catch oException As Exception
            Throw oException
        End Try
    End Sub
    Private mFilteredFoodCategoryItems As New FoodCategoryListItems


    Private Sub Verify()
        Try
            'Clear Broken Rules
            mBrokenRules.Clear()
            Me.ClearHalo()

            If umeQuantity.Text.Trim.Length = 0 Then

                ' The message comes from a resource string with its {Control Label} placeholder
                ' replaced by the label text, and the control's Tag is passed along with the rule.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                 mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblTotalMilkQuantity.Text), _
                                 "", CType(Me.umeQuantity.Tag, String))

            End If

            'Check that Prescription has been selected
            If cboPrescription.SelectedIndex = -1 Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                                 mResourceManager.GetString(10041D).Replace("{Control Label}", Me.lblPrescription.Text), _
                                  "", CType(Me.cboPrescription.Tag, String))

            End If

            'The BrokenRules collection must be empty for the form to verify successfully
            If mBrokenRules.Count > 0 Then
                ' All broken rules travel in one exception, which btnOK_Click passes to
                ' HandleException, so the dialog stays open.
                Throw New FormVerificationException(mBrokenRules)
            End If
        Catch oException As Exception
            Throw oException
        End Try
    End Sub

    Private Sub LoadDefaultFoodPackages()
        Try
            Dim lstFoodPackages As New FoodPackages
            Dim tfactory As New Translator
            Dim strXmlReceiveValue As String
            strXmlReceiveValue = ServiceInstance.FoodInstrumentServices().GetDefaultFoodPackages()
            tfactory.fromXML(strXmlReceiveValue, lstFoodPackages)
            tfactory = Nothing
            With cboDefaultFoodPackage
                ' A separate BindingContext keeps this combo's position independent, as with
                ' cboPrescription.
                .BindingContext = New BindingContext
                .DataSource = lstFoodPackages
                .DisplayMember = "Description"
                .ValueMember = "FoodPackageId"
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#End Region

#Region " Event Handlers "

    Private Sub frmUpdateFoodPackageItemItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Change Cursor to an hour glass.
        Me.Cursor = Cursors.WaitCursor
        ' The help file is looked up in a help folder one level above the application's base
        ' directory.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\RefUtil.chm"
        Try
            Me.Initialize()

        Catch ex As Exception
            ' Load failures are reported here and the form still opens, possibly with empty lists.
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = DialogResult.Cancel

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strXmlReceiveValue As String
        Dim strXmlSendodeGetValue As String
        'Change Cursor to an hour glass.
        Me.Cursor = Cursors.WaitCursor

        Try
            strXmlSendodeGetValue = String.Empty
            Dim tfactory As New Translator
            ' Verify runs before any field is touched, so a failed check leaves the item
            ' unchanged.
            Verify()

            ' In add mode a new item is created; in edit mode the caller's object is changed in
            ' place, even if the save later fails.
            If mSelectedFoodPackageItem Is Nothing Then
                mSelectedFoodPackageItem = New FoodPackageItem

            End If

            mSelectedFoodPackageItem.FoodPackageId = cboDefaultFoodPackage.SelectedValue
            ' Val returns 0 for empty text, so in add mode, where the text box was cleared, the id
            ' sent is 0.
            mSelectedFoodPackageItem.FoodPackageItemId = Val(txtFoodPackageItem.Text.Trim)

            Dim oFoodCategoryListItem As FoodCategoryListItem
            ' SelectedValue is a FoodItemId, and every bound item was also added to the dictionary
            ' under that id, so the lookup finds the chosen entry.
            oFoodCategoryListItem = mdicFoodCategoryListItem.Item(cboPrescription.SelectedValue)

            mSelectedFoodPackageItem.FoodItemId = oFoodCategoryListItem.FoodItemId
            mSelectedFoodPackageItem.BaseFoodCategoryId = oFoodCategoryListItem.BaseFoodCategoryId


            mSelectedFoodPackageItem.SuggestedQuantity = umeQuantity.Text.Trim

            ' Or evaluates PropertyValuesHaveChanged even when IsNew is already true; if neither
            ' holds, nothing is sent and the dialog still returns OK.
            If mSelectedFoodPackageItem.IsNew() Or mSelectedFoodPackageItem.PropertyValuesHaveChanged() Then
                tfactory.toXML(mSelectedFoodPackageItem, strXmlSendodeGetValue)
                strXmlReceiveValue = ServiceInstance.FoodInstrumentServices().SaveFoodPackageItem(strXmlSendodeGetValue)
                ' The service reply is translated into a fresh object, so SelectedFoodPackageItem
                ' then holds the saved version.
                mSelectedFoodPackageItem = New FoodPackageItem
                tfactory.fromXML(strXmlReceiveValue, mSelectedFoodPackageItem)
            End If
            Me.DialogResult = DialogResult.OK


        Catch ex As Exception
            ' Any failure, verification included, leaves DialogResult unset, so the form stays
            ' open for correction.
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
