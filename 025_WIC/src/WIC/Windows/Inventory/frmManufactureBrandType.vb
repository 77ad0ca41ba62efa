' On load the form binds the brand combo to the brands from InventoryServices.GetBrands, sorted by
' description. In edit mode it also selects the item's brand and shows its type description. On
' OK, Verify collects every broken rule and throws them together. Otherwise a
' ManufacturerBrandType is built, turned into XML, saved through SaveBrandType and read back from
' the returned XML. The returned values, plus the chosen brand's Description and Name, are copied
' into ManufacturerBrandTypeListItem. FormMode and that item must be set before the form loads,
' because Load reads both.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Windows.Inventory
''' <summary>
''' Adds or edits a brand type: a type description under one manufacturer brand. The saved type
''' is handed back through ManufacturerBrandTypeListItem.
''' </summary>
Public Class frmManufactureBrandType

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Class level variables"
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Created here so that an add-mode caller can read the saved type back without supplying an
    ''' item; an edit-mode caller replaces it with the item to edit.
    ''' </summary>
    Private mManufacturerBrandTypeListItem As New WIC.Inventory.ManufacturerBrandTypeListItem
    ''' <summary>
    ''' Kept after loading because btnOK_Click looks up the chosen brand in it by the combo's
    ''' SelectedIndex.
    ''' </summary>
    Private mManufacturerBrands As WIC.Inventory.ManufacturerBrandListItems
#End Region

#Region "Class Properties"
    ''' <summary>
    ''' Get/Set Form Mode
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set ManufacturerBrandTypeListItem
    ''' </summary>
    Public Property ManufacturerBrandTypeListItem() As WIC.Inventory.ManufacturerBrandTypeListItem
        Get
            Return mManufacturerBrandTypeListItem
        End Get
        Set(ByVal Value As WIC.Inventory.ManufacturerBrandTypeListItem)
            mManufacturerBrandTypeListItem = Value
        End Set
    End Property
#End Region

#Region "Private methods"
    ''' <summary>
    ''' Verifies form entry.
    ''' </summary>
    Private Sub Verify()
        Dim myRules As New Rules
        Dim myResourceManager As New WIC.Common.ResourceManager

        ClearHalo()

        ' Because of Trim, a description made only of spaces counts as empty.
        If txtTypeDescription.Text.Trim.Length = 0 Then
            ' The message text has {Control Label} replaced by the label's text, so the error
            ' names the field.
            myRules.Add(Rule.LevelTypeEnum.Errors, _
                myResourceManager.GetString(10032D).Replace("{Control Label}", lblTypeDescriptionText.Text), _
                "", CType(txtTypeDescription.Tag, String))
        End If

        If cboBrand.SelectedIndex = -1 Then
            myRules.Add(Rule.LevelTypeEnum.Errors, _
                myResourceManager.GetString(10041D).Replace("{Control Label}", lblBrandText.Text), _
                "", CType(cboBrand.Tag, String))
        End If

        ' The check comes after both tests, so a missing description and a missing brand are
        ' reported together in one exception.
        If myRules.Count > 0 Then
            Throw New FormVerificationException(myRules)
        End If
    End Sub

    ''' <summary>
    ''' Loads the brand combo.
    ''' </summary>
    Private Sub LoadBrands()
        Dim myTranslator As New Translator

        mManufacturerBrands = New WIC.Inventory.ManufacturerBrandListItems
        myTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.InventoryServices.GetBrands(), CType(mManufacturerBrands, Object))
        ' Sorting happens before binding, so the combo positions match the list positions that
        ' btnOK_Click relies on.
        mManufacturerBrands.Sort("Description", SortDirection.Ascending)
        With cboBrand
            ' A new BindingContext gives the combo its own current position, so it is not tied to
            ' other controls bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = mManufacturerBrands
            .ValueMember = "ManufacturerBrandId"
            .DisplayMember = "Description"
            ' Binding would otherwise leave an item selected; starting at -1 makes the user choose
            ' a brand, which Verify then requires.
            .SelectedIndex = -1
        End With
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmManufactureBrandType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            LoadBrands()
            ' This must come after LoadBrands, because SelectedValue can only pick a brand once
            ' the combo is bound.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.fmtEdit Then
                cboBrand.SelectedValue = mManufacturerBrandTypeListItem.ManufacturerBrandId
                txtTypeDescription.Text = mManufacturerBrandTypeListItem.TypeDescription
            Else
                txtTypeDescription.Text = String.Empty
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim myBrandType As New WIC.Inventory.ManufacturerBrandType
        Dim myTranslator As New Translator
        Dim myXML As String = String.Empty

        Try
            Verify()

            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.fmtEdit Then
                ' Only an edit carries the existing id; in add mode the id keeps its default
                ' value.
                myBrandType.ManufacturerBrandTypeId = mManufacturerBrandTypeListItem.ManufacturerBrandTypeId
            End If
            ' Verify has already rejected SelectedIndex -1, so SelectedValue holds the
            ' ManufacturerBrandId of a bound brand.
            myBrandType.ManufacturerBrandId = CInt(cboBrand.SelectedValue)
            myBrandType.Description = txtTypeDescription.Text.Trim()
            myTranslator.toXML(myBrandType, myXML)

            myXML = WIC.ServiceAgents.ServiceInstance.InventoryServices.SaveBrandType(myXML)
            ' The returned XML is read back into myBrandType, so the list item receives the values
            ' the service sent back, including the id.
            myTranslator.fromXML(myXML, CType(myBrandType, Object))

            ' Indexing by SelectedIndex works because the combo is bound directly to
            ' mManufacturerBrands in the same order.
            Dim brand As WIC.Inventory.ManufacturerBrandListItem = mManufacturerBrands(cboBrand.SelectedIndex)
            mManufacturerBrandTypeListItem.ManufacturerBrandTypeId = myBrandType.ManufacturerBrandTypeId
            mManufacturerBrandTypeListItem.ManufacturerBrandId = myBrandType.ManufacturerBrandId
            mManufacturerBrandTypeListItem.TypeDescription = myBrandType.Description
            mManufacturerBrandTypeListItem.BrandName = brand.Description
            mManufacturerBrandTypeListItem.Name = brand.Name

            ' This is reached only when every step above succeeded; after an exception the result
            ' is not set and the error goes to HandleException.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
End Namespace
