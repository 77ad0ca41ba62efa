' Lets staff record one replacement product received into inventory. On load the form asks the
' inventory service for the product list, translates the XML into mProductListItems, then
' LoadProduct narrows that collection to tracked items and binds it to cboProduct, so the combo
' index and the collection index always point at the same item. Choosing a product switches the
' form between quantity entry and serial-number entry. OK runs Verify, which can throw, and only
' then sends the record to SaveInventoryReplacement and closes with DialogResult.OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Inventory
Imports WIC.ServiceAgents
Imports WIC.Shared.Security

Namespace WIC.Windows.Inventory
Public Class frmRecordReplacementItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Variable Declaration "
    ' Variable Declaration
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' After LoadProduct runs, this holds the filtered, sorted list bound to cboProduct, so
    ''' cboProduct.SelectedIndex is used directly as an index into it.
    ''' </summary>
    Private mProductListItems As New ProductListItems
    ''' <summary>
    ''' Used only while the form loads; the Finally block in the Load handler sets it back to
    ''' Nothing.
    ''' </summary>
    Private mTranslator As DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' Shared by Verify, which clears it at the start of each check and fills it before throwing.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private Const FormTitle As String = "Record Replacement Item"
    ''' <summary>
    ''' Compared with Asc of the typed key, so this text is converted to the number 13 for the
    ''' comparison.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

#Region " Private Sub Forms Events "
    Private Sub frmRecordReplacementItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Picks the help file by application mode; in any other mode HelpNamespace is left unset.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.PC)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Disaster Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Disaster)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.SC Then
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.SC)
        End If

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim wXML As String

            Me.Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4019)

            ' Gets every product from the service; the filtering to the products the form offers
            ' happens later in LoadProduct.
            wXML = ServiceAgents.ServiceInstance.InventoryServices().GetProducts()

            'Translate XML to Object
            mTranslator = New DRALENIA.BPDS.DataAccess.Translator

            'set the business collection
            mTranslator.fromXML(wXML, CType(mProductListItems, BusinessObjectCollection))

            ' Products
            LoadProduct()

            'This section is setup the default values in the maintenance screen.
            Me.uccDateReceived.Value = Date.Today()
            ' Starts with nothing selected, so Verify reports a missing product until the user
            ' picks one.
            Me.cboProduct.SelectedIndex = -1
            ' Both entry boxes stay disabled until a product is chosen, which also means Verify
            ' skips their empty-field checks.
            Me.txtQuantity.Enabled = False
            Me.txtSerialNumber.Enabled = False
            Me.txtNotes.Text = ""
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            mTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "cboProduct Event(s)"

    Private Sub cboProduct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProduct.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor
        Try
            'Clear any existing halos
            ClearHalo()

            ' Defaults the quantity to 1 for every selection before deciding which box the user
            ' may edit.
            Me.txtQuantity.Text = "1"

            ' A tracked item is recorded one unit at a time, so quantity is locked at 1 and a
            ' serial number is required instead. GoTo skips the lines that would reverse those
            ' settings.
            If mProductListItems(cboProduct.SelectedIndex).IsTracked Then
                Me.txtQuantity.Text = "1"

                Me.txtQuantity.Enabled = False
                Me.txtSerialNumber.Enabled = True
                GoTo goodexit

            End If

            ' Reached only for untracked items: quantity becomes editable and the serial number is
            ' not used.
            Me.txtQuantity.Enabled = True
            Me.txtSerialNumber.Enabled = False

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try

goodexit:

        Me.Cursor = Cursors.Default

    End Sub


#End Region

#Region "txtQuantity Event(s)"

    Private Sub txtQuantity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress

        Try
            ' Rejects any key that the shared helper does not treat as numeric by marking it
            ' handled, so it never reaches the box.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try

    End Sub

#End Region

#Region "txtSerialNumber Event(s)"

    Private Sub txtSerialNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSerialNumber.KeyPress

        Try
            ' Same filtering as the quantity box, but lets letters and digits through for serial
            ' numbers.
            e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        End Try

    End Sub

#End Region

#Region " Button Events "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim wQuantity As Integer
        Dim wItem As Object = Nothing
        Dim rtnXML As String
        Dim wTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' Verify throws FormVerificationException when any rule breaks; the Catch below then
            ' shows it, and DialogResult is never set, so the form stays open for correction.
            Verify()

            Dim wFilters As Filters
            Dim wInventoryId As Integer

            wFilters = New Filters

            ' Reads the inventory id of the chosen item from the bound collection at the combo's
            ' index.
            wInventoryId = mProductListItems(cboProduct.SelectedIndex).InventoryID

            ' A blank quantity is saved as 1. Otherwise Val reads the leading digits, so "12"
            ' becomes 12 before CInt.
            If txtQuantity.Text.Trim.Length = 0 Then
                wQuantity = 1
            Else
                wQuantity = CInt(Val(txtQuantity.Text.Trim))
            End If

            ' The location comes from the staff member currently signed in; the serial number is
            ' trimmed, but the notes are sent exactly as typed.
            rtnXML = ServiceAgents.ServiceInstance.InventoryServices().SaveInventoryReplacement(CDate(Me.uccDateReceived.Value), _
                                                                            mProductListItems(cboProduct.SelectedIndex).ProductId, _
                                                                            wQuantity, _
                                                                            txtSerialNumber.Text.Trim, _
                                                                            wInventoryId, _
                                                                            WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.LocationId, _
                                                                            txtNotes.Text)

            ' Translates the reply only when the text "error" appears after its first character.
            If (rtnXML.IndexOf("error") > 0) Then
                wTranslator.fromXML(rtnXML, CType(wItem, BusinessObject))
            End If
            ' Setting DialogResult closes a modally shown form and reports success to the caller.
            Me.DialogResult = DialogResult.OK

        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            wItem = Nothing
        End Try


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes of the form directly rather than setting a DialogResult.
        Me.Dispose()
    End Sub

    Private Sub frmRecordReplacementItem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' A form-level Enter key press runs the same path as clicking OK, including Verify.
        If (Asc(e.KeyChar) = EnterKey) Then
            btnOK_Click(sender, e)
        End If
    End Sub


#End Region

#Region " Textbox Events "

    Private Sub txtNotes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNotes.KeyDown

        Try

            ' Ctrl+A selects all notes text.
            If e.Control And e.KeyCode = Keys.A Then
                txtNotes.SelectAll()

            End If

        Catch Ex As System.Exception
            HandleException(Ex, Me.Text)
        End Try

    End Sub

#End Region

#Region " Private Load Functions "

    Private Sub LoadProduct()
        Dim wfilters As Filters

        Try
            ' With an empty product list nothing is bound, and the combo stays empty.
            If mProductListItems.Count > 0 Then

                ' Unhooks the change handler so that rebinding and resetting the index do not run
                ' cboProduct_SelectedIndexChanged against a half-built list.
                RemoveHandler cboProduct.SelectedIndexChanged, AddressOf cboProduct_SelectedIndexChanged

                wfilters = New Filters
                wfilters.Add(New Filter("ProductClass", OperatorType.Equal, "BF"), ComparerType.And)
                wfilters.Add(New Filter("SubClass", OperatorType.Equal, "P"), ComparerType.And)
                wfilters.Add(New Filter("IsTracked", OperatorType.Equal, True), ComparerType.And)


                ' Replaces the field with the filtered result, so every later index into
                ' mProductListItems refers to this smaller, sorted list.
                mProductListItems = CType(mProductListItems.Search(wfilters), ProductListItems)
                mProductListItems.Sort("ProductDescription")

                With Me.cboProduct
                    .DataSource = mProductListItems
                    .ValueMember = "ProductId"
                    .DisplayMember = "ProductDescription"
                    ' Clears the selection that binding applies automatically, so no product
                    ' appears chosen.
                    .SelectedIndex = -1
                End With

                AddHandler cboProduct.SelectedIndexChanged, AddressOf cboProduct_SelectedIndexChanged

            End If
        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' Locks both entry boxes, the same state the Load handler sets.
    ''' </summary>
    Private Sub DisableControls()

        Me.txtQuantity.Enabled = False
        Me.txtSerialNumber.Enabled = False

    End Sub

#End Region

#Region " Protected Verify Function "

    Protected Sub Verify()
        Dim wFilters As Filters
        Dim wInventoryID As Integer
        Dim isExists As Boolean
        Dim rtnXML As String
        Dim wTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            ' Starts each run with no broken rules and no error halos from an earlier attempt.
            mBrokenRules.Clear()

            ClearHalo()

            If Me.uccDateReceived.Text = "" Then
                ' Message 10032 is a template whose {Control Label} placeholder is replaced with
                ' the field's label text; the control's Tag links the rule to that field.
                mBrokenRules.Add(Rule.LevelTypeEnum.Common, mResourceManager.GetString(10032).Replace("{Control Label}", Me.lblDateReceived.Text), , CStr(Me.uccDateReceived.Tag))
            End If

            If cboProduct.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Common, mResourceManager.GetString(10041).Replace("{Control Label}", Me.lblProduct.Text), , CStr(cboProduct.Tag))
            End If

            ' Each empty-field check applies only while its box is enabled, so which checks run
            ' depends on the tracked setting of the chosen product.
            If Me.txtQuantity.Enabled And txtQuantity.Text = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Common, mResourceManager.GetString(10032).Replace("{Control Label}", Me.lblQuantity.Text), , CStr(Me.txtQuantity.Tag))
            End If

            If Me.txtSerialNumber.Enabled And txtSerialNumber.Text = "" Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Common, mResourceManager.GetString(10032).Replace("{Control Label}", Me.lblSerialNumber.Text), , CStr(Me.txtSerialNumber.Tag))
            End If


            ' The service call for a duplicate serial number is made only when every local check
            ' has passed.
            If mBrokenRules.Count = 0 Then

                wFilters = New Filters
                ' Finds the chosen product by its ProductId (the combo's value member) to get its
                ' inventory id and tracked flag.
                wFilters.Add(New Filter("ProductId", OperatorType.Equal, Val(cboProduct.SelectedValue)), ComparerType.And)

                ' If nothing in the Product collection it doesnt exists then check this is tracked
                Dim wFoundProducts As ProductListItems = CType(mProductListItems.Search(wFilters), ProductListItems)

                If wFoundProducts.Count > 0 Then
                    wInventoryID = wFoundProducts(0).InventoryID

                    If wFoundProducts(0).IsTracked Then

                        rtnXML = ServiceAgents.ServiceInstance.InventoryServices().DoesInventoryItemExists(wInventoryID, Me.txtSerialNumber.Text.Trim)

                        wTranslator = New DRALENIA.BPDS.DataAccess.Translator
                        ' The existence flag is passed as an Object so the translator can fill it,
                        ' then read back as a Boolean.
                        Dim wExistsResult As Object = isExists
                        wTranslator.fromXML(rtnXML, wExistsResult)
                        isExists = CBool(wExistsResult)

                        If isExists Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Common, "This serial number is already in inventory.", , CStr(Me.txtSerialNumber.Tag))
                        End If

                    End If
                End If

            End If
            ' Raises one exception that carries every broken rule gathered in this run.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub


#End Region


End Class
End Namespace
