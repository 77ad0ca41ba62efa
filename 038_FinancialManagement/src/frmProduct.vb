' A dialog for adding, editing or viewing one rebate manufacturer product. The caller sets
' FormMode and SelectedProduct before showing it. Load fills the commodity and unit-of-measure
' combo boxes, then copies the product's fields into the controls according to the mode. OK runs
' Verify, which throws one exception carrying every failed field rule. It then copies the control
' values back into the product. When the product is new or has changed, it sends the product as
' XML to the save service and reads the reply into the same object before closing with OK.
Imports WIC.Common.Utilities
Imports WIC.Common.ResourceManager
Imports WIC.Common.GuiUtils
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Windows.Common

Partial Public Class frmProduct

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Member Variables"

    ''' <summary>
    ''' Initialize treats any value other than Modify or Add as a read-only view.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Shared with the caller: its fields fill the controls on load, and on OK it receives the
    ''' control values and then the saved result.
    ''' </summary>
    Private mSelectedProduct As New WIC.FinancialManagement.RebateManufacturerProduct
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    Private Const CloseCaption As String = "Close"

#End Region

#Region "Properties"


    ''' <summary>
    ''' Must be assigned before the form loads, because Initialize reads it during Load.
    ''' </summary>
    Public Property SelectedProduct() As WIC.FinancialManagement.RebateManufacturerProduct
        Get
            Return mSelectedProduct
        End Get
        Set(ByVal Value As WIC.FinancialManagement.RebateManufacturerProduct)
            mSelectedProduct = Value
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The combo boxes are filled first because SelectedValue can only select an item that already
    ''' exists in the bound list.
    ''' </summary>
    Private Sub Initialize()
        ' Load comboboxes
        LoadCommodity()
        LoadUnitOfMeasure()

        ' Set initial values.
        If mFormMode = FormModeTypeEnum.Modify Then

            txtProductId.Text = CType(mSelectedProduct.ProductId, String)
            txtProductName.Text = mSelectedProduct.ProductDescription
            cboCommodity.SelectedValue = mSelectedProduct.BaseFoodCategoryId
            cboUnitOfMeasurement.SelectedValue = mSelectedProduct.UOMCode
            txtUPC.Text = mSelectedProduct.UPC

            ' Set control security
            btnOK.Visible = True
            btnCancel.Visible = True

        ElseIf mFormMode = FormModeTypeEnum.Add Then

            txtProductId.Text = String.Empty
            txtProductName.Text = String.Empty
            ' Neither value matches a bound item, so a new product starts with no commodity and no
            ' unit selected.
            cboCommodity.SelectedValue = -1
            cboUnitOfMeasurement.SelectedValue = String.Empty
            txtUPC.Text = String.Empty

        Else

            ' In view mode the controls are locked before values are copied in. OK is hidden, and
            ' Cancel becomes a Close button that is also the accept button, so Enter closes the
            ' form.
            WIC.Windows.Common.GuiUtils.LockAllChildControls(Me)

            ' Adjust read only fields
            txtProductId.Text = CType(mSelectedProduct.ProductId, String)
            txtProductName.Text = mSelectedProduct.ProductDescription

            'Starting V5.0 the combo boxes needs to be explicitly set as 
            'locking disables the databinding on these controls.
            If Not cboCommodity.SelectedValue = -1 Then
                cboCommodity.SelectedValue = mSelectedProduct.BaseFoodCategoryId
            End If

            If Not cboUnitOfMeasurement.SelectedValue = -1 Then
                cboUnitOfMeasurement.SelectedValue = mSelectedProduct.UOMCode
            End If

            txtUPC.Text = mSelectedProduct.UPC

            ' Set for read only
            btnOK.Visible = False
            btnCancel.Enabled = True
            btnCancel.Text = CloseCaption
            Me.AcceptButton = btnCancel
        End If
    End Sub

    ''' <summary>
    ''' Binds the unit-of-measure dictionary list, sorted by description, showing Description and
    ''' using ExternalID as the value. The selection is then cleared so that no unit is preselected.
    ''' </summary>
    Private Sub LoadUnitOfMeasure()
        Dim lDictionaryItems As New WIC.LocalCache.DictionaryListItems
        lDictionaryItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.UOM, False, False)
        lDictionaryItems.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        With cboUnitOfMeasurement
            ' A fresh BindingContext gives the combo its own position in the list, independent of
            ' other controls bound elsewhere on the form.
            .BindingContext = New BindingContext
            .DataSource = lDictionaryItems
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        lDictionaryItems = Nothing
        cboUnitOfMeasurement.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Reads the base food categories through their mapping and sorts them by description. When the
    ''' list is empty, the data source is cleared instead of being bound.
    ''' </summary>
    Private Sub LoadCommodity()

        Dim lReferenceDataService As New WIC.LocalCache.LocalReferenceData
        Dim lBaseFoodCategory As New WIC.FoodInstruments.BaseFoodCategories

        lReferenceDataService.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, _
            WIC.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings, lBaseFoodCategory, Nothing, False)

        lReferenceDataService = Nothing

        lBaseFoodCategory.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        If lBaseFoodCategory.Count > 0 Then
            With cboCommodity
                .BindingContext = New BindingContext
                .DataSource = lBaseFoodCategory
                .DisplayMember = "Description"
                .ValueMember = "BaseFoodCategoryId"
                .SelectedIndex = -1
            End With
        Else
            cboCommodity.DataSource = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Collects every missing-field error before reporting, instead of stopping at the first. Each
    ''' message is a resource string whose {Control Label} placeholder is replaced with the field's
    ''' label, and the control's Tag goes with the rule. Focus moves at each failure, so it ends on
    ''' the last failing field in the order commodity, unit, name.
    ''' </summary>
    Private Sub Verify()
        Dim lRM As New WIC.Common.ResourceManager
        Dim lRules As New DRALENIA.BPDS.Rules
        Try
            lRules.Clear()

            ' Removes the markers from any earlier attempt so that only the current failures are
            ' shown.
            ClearHalo()

            'Check if mandatory fields are entered
            If cboCommodity.SelectedValue = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRM.GetString(10041).Replace("{Control Label}", lblCommodity.Text), "", cboCommodity.Tag)
                cboCommodity.Focus()
            End If

            If cboUnitOfMeasurement.SelectedValue = String.Empty Then
                lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRM.GetString(10041).Replace("{Control Label}", lblUnitOfMeasurement.Text), "", cboUnitOfMeasurement.Tag)
                cboUnitOfMeasurement.Focus()
            End If

            If txtProductName.Text.Trim = String.Empty Then
                lRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, lRM.GetString(10032).Replace("{Control Label}", lblProductName.Text), "", txtProductName.Tag))
                txtProductName.Focus()
            End If

        Catch ex As Exception
            ' An unexpected error is reported as a rule too, so callers only see the verification
            ' exception.
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            lRM = Nothing
            ' Throwing here ends Verify with the collected rules, so btnOK_Click goes straight to
            ' its handler and skips the save.
            If lRules.Count > 0 Then
                Throw (New DRALENIA.BPDS.FormVerificationException(lRules))
            End If
        End Try
    End Sub

    Private Sub frmProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Help file location is the application's base directory joined with the help path for the
        ' browser mode.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Browser)
        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txtProductName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProductName.KeyPress
        Try
            ' Setting Handled discards any character that IsAddressValid rejects, so it never
            ' reaches the text box.
            e.Handled = Not (IsAddressValid(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lXMLResult As String = String.Empty
        Try
            Verify()

            ' The id is read back only in Modify mode. In Add mode the object keeps its own id
            ' until the save reply is read in.
            If mFormMode = FormModeTypeEnum.Modify Then
                mSelectedProduct.ProductId = CType(txtProductId.Text.ToString, Integer)
            End If
            mSelectedProduct.ProductDescription = txtProductName.Text.Trim
            mSelectedProduct.BaseFoodCategoryId = CType(cboCommodity.SelectedValue, String)
            mSelectedProduct.UOMCode = CType(cboUnitOfMeasurement.SelectedValue, String)
            mSelectedProduct.UPC = txtUPC.Text.Trim

            ' With no changes the service call is skipped, but the dialog still closes with OK.
            If mSelectedProduct.IsNew Or mSelectedProduct.PropertyValuesHaveChanged Then

                mTranslator = New DRALENIA.BPDS.DataAccess.Translator
                mTranslator.toXML(mSelectedProduct, lXMLResult)
                ' The service returns the saved product as XML. Reading it into the same instance
                ' shows the caller any values set during the save.
                mTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveRebateManufacturerProduct(lXMLResult), CType(mSelectedProduct, DRALENIA.BPDS.BusinessObject))
                ' Assign as changes may have been made in the Save method
            End If

            ' On a modal dialog this closes the form. After a failed check this line is skipped,
            ' so the form stays open for correction.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Disposing the form closes it without setting DialogResult to OK.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txtUPC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUPC.KeyPress
        Try
            ' The UPC box accepts only characters that IsNumericCharacter allows.
            e.Handled = Not (IsNumericCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
