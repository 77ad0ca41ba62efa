' Provides a dialog for adding or editing one product's packaging configuration: unit of measure,
' number of product units and estimated packaging price. Before showing it, the caller sets
' FormMode, Product and ProductID, and for edits also OrderPackagingItem. On load, the unit list
' is bound from the local dictionary cache and, in edit mode, the fields are filled from the item.
' OK first runs Verify, which throws a FormVerificationException holding every failed rule. It
' then copies the fields into the item, sends the item to the inventory service as XML and reads
' the returned XML back into the same item.
Imports Wic.Common

Namespace WIC.Windows.Inventory
Partial Public Class frmPackagingConfiguration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Private and Public Variables "
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Created here so that in add mode the OK handler has a fresh object to fill; for edits the
    ''' caller replaces it with the existing item.
    ''' </summary>
    Private mOrderPackagingItem As New WIC.Inventory.OrderPackagingItem
    Private mProduct As String
    Private mProductID As Integer
    Private mOrderPackagingItems As WIC.Inventory.OrderPackagingItems
#End Region

#Region "Properties"
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Public Property OrderPackagingItem() As WIC.Inventory.OrderPackagingItem
        Get
            Return mOrderPackagingItem
        End Get
        Set(ByVal Value As WIC.Inventory.OrderPackagingItem)
            mOrderPackagingItem = Value
        End Set
    End Property
    Public Property Product() As String
        Get
            Return mProduct
        End Get
        Set(ByVal Value As String)
            mProduct = Value
        End Set
    End Property
    Public Property ProductID() As Integer
        Get
            Return mProductID
        End Get
        Set(ByVal Value As Integer)
            mProductID = Value
        End Set
    End Property
    Public Property OrderPackagingItems() As WIC.Inventory.OrderPackagingItems
        Get
            Return mOrderPackagingItems
        End Get
        Set(ByVal Value As WIC.Inventory.OrderPackagingItems)
            mOrderPackagingItems = Value
        End Set
    End Property
#End Region

#Region "Methods"

    '***************************************************************************
    'FUNCTION: LoadUOM()
    'DESCRIPTION: Load UOMs from Dictionary Rules
    '***************************************************************************
    Private Sub LoadUOM()
        Dim UOM As New Wic.LocalCache.DictionaryListItems
        Try
            UOM = Wic.LocalCache.Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.CommonUOM, False, False)
            UOM.Sort("ExternalID", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboUOM
                ' A new BindingContext keeps this combo's current position independent of any
                ' other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = UOM
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Starts with no unit selected, so in add mode the user must choose one; Verify
                ' reports an empty combo.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Only the local reference is dropped; the combo still holds the list through
            ' DataSource.
            UOM = Nothing
        End Try
    End Sub
    '***************************************************************************
    'FUNCTION: Verify()
    'DESCRIPTION: Verify the data
    '***************************************************************************
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        Dim resourceMgr As New Wic.Common.ResourceManager
        Try
            rules.Clear()

            ClearHalo() 'clear all error controls from the form

            If uneNoOfProductUnits.Text.Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblNoOfProductUnits.Text), "", CType(uneNoOfProductUnits.Tag, String))
            End If
            ' Removing the decimal point makes text made only of separators and spaces, such as "
            ' . ", count as blank.
            If uneEstimatedPackaging.Text.Replace(".", String.Empty).Trim = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblEstimatedPackaging.Text), "", CType(uneEstimatedPackaging.Tag, String))
            End If
            If cboUOM.Text.Equals(String.Empty) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, resourceMgr.GetString(10122D).Replace("{Control Label}", Me.lblUOM.Text), "", CType(cboUOM.Tag, String))
            End If

            ' The service is called only when every required field passed the local checks.
            If rules.Count <= 0 Then
                Dim SaveRuleFromAPI As Boolean = True
                ' When editing, an unchanged unit skips the existence check, so the item being
                ' edited is not reported as a duplicate of itself.
                If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                    If mOrderPackagingItem.Packaging = cboUOM.SelectedValue Then
                        SaveRuleFromAPI = False
                    End If
                End If
                If SaveRuleFromAPI Then
                    Dim result As String
                    Dim validate As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator
                    result = ""
                    ' The service answers in XML, which the translator reads into result; the text
                    ' is then converted to Boolean, and True adds a warning that this product
                    ' already has this unit configured.
                    validate.fromXML(Wic.ServiceAgents.ServiceInstance.InventoryServices.IsOrderPackageConfigurationExists(mProductID, CStr(cboUOM.SelectedValue)), result)
                    If CType(result, Boolean) Then
                        rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, resourceMgr.GetString(10531D).Replace("{control label}", Me.Text), "", CType(cboUOM.Tag, String))
                    End If
                    validate = Nothing
                End If
            End If
        Catch webEx As System.Net.WebException
            Throw
        Catch ex As Exception
            ' Any other failure becomes a warning rule, so it surfaces through the same
            ' verification exception.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, ex.Message, "", "")
        Finally
            'if any errors encountered, throw the exception
            If rules.Count > 0 Then
                ' Throwing from Finally gives the caller a single exception that carries every
                ' warning gathered above.
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            resourceMgr = Nothing
            rules = Nothing
        End Try
    End Sub
    '***************************************************************************
    'FUNCTION: Initialize()
    'DESCRIPTION: Initialize the class
    '***************************************************************************
    Private Sub Initialize()
        Try
            ' In add mode the fields stay as LoadUOM and the designer left them.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                If Not mOrderPackagingItem Is Nothing Then
                    ' Selecting by value works only after LoadUOM has bound the list, which is why
                    ' the Load handler calls LoadUOM first.
                    cboUOM.SelectedValue = mOrderPackagingItem.Packaging
                    uneNoOfProductUnits.Text = CStr(mOrderPackagingItem.Quantity)
                    uneEstimatedPackaging.Text = mOrderPackagingItem.EstimatedPrice.ToString
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


#Region "Event Handlers"
    '***************************************************************************
    'FUNCTION: frmPackagingConfiguration_Load()
    '***************************************************************************
    Private Sub frmPackagingConfiguration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is the application's base directory followed by the relative path
        ' returned for this executable and mode.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Wic.Common.HelpIntegration.GetHelpPath(Wic.Common.HelpIntegration.MainExecutableEnum.AuthorizedFoodRetailer, Wic.Common.HelpIntegration.MainExecutableModeEnum.Wic)
        Dim resourceMgr As New Wic.Common.ResourceManager
        Try
            Me.Icon = resourceMgr.GetIcon(4139D)
            Me.lblProductValue.Text = mProduct
            LoadUOM()
            ' Must follow LoadUOM so the stored unit can be matched against the bound list.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            resourceMgr = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    '***************************************************************************
    'FUNCTION: btnOK_Click()
    '***************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim result As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        result = ""
        Try
            ' Verify throws on any problem, so the assignments and the save are skipped and
            ' DialogResult is not set by this handler.
            Verify()
            OrderPackagingItem.ProductId = mProductID
            OrderPackagingItem.Packaging = CStr(cboUOM.SelectedValue)
            OrderPackagingItem.Quantity = CInt(uneNoOfProductUnits.Value)
            OrderPackagingItem.EstimatedPrice = CDec(uneEstimatedPackaging.Value)
            ' The item is serialized into result, and the same variable is then reused for the
            ' service's reply.
            translator.toXML(OrderPackagingItem, result)
            result = Wic.ServiceAgents.ServiceInstance.InventoryServices.SaveOrderPackaging(result)
            ' The reply is read back into the same item, so the caller sees whatever the service
            ' returned rather than only the values typed here.
            translator.fromXML(result, CType(mOrderPackagingItem, DRALENIA.BPDS.BusinessObject))
            ' Setting OK lets the caller know the save succeeded and that OrderPackagingItem now
            ' holds the saved data.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    '***************************************************************************
    'FUNCTION: btnCancel_Click()
    '***************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes the form by disposing it, leaving the item unchanged.
        Me.Dispose()
    End Sub

#End Region

End Class
End Namespace
