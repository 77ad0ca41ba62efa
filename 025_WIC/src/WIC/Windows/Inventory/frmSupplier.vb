' Provides a dialog for entering or editing a supplier's name, mailing address, contact and
' telephone, and saving it through the inventory service. On load, the state list is bound first,
' and then the fields are filled from the vendor object when the form is in Update mode. OK runs
' Verify, copies the trimmed field values into that vendor object and sends it as XML to
' SaveSupplier. The returned XML is read back into the same object. The vendor object is shared
' with the caller through the ExternalVendor property, so it can be set before showing the form
' and read after OK.
Imports WIC.LocalCache
Imports WIC.Inventory
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Common
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Text

Namespace WIC.Windows.Inventory
Public Class frmSupplier
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "

    ''' <summary>
    ''' Only Update mode changes behaviour here: it makes Initialize copy the vendor's values into
    ''' the controls.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Starts as an empty vendor, so when the caller sets nothing, OK fills and saves a new object.
    ''' </summary>
    Private mExternalVendor As New ExternalVendor

#End Region

#Region " Public Properties "

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' The caller can set this before the form loads so that Update mode shows an existing
    ''' supplier, and can read it afterwards to get the values returned by the save.
    ''' </summary>
    Public Property ExternalVendor() As ExternalVendor
        Get
            Return mExternalVendor
        End Get
        Set(ByVal Value As ExternalVendor)
            mExternalVendor = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    Private Sub LoadState()
        Dim oItems As New DictionaryListItems
        Dim oItem As New DictionaryListItem

        Try
            ' Fetches the state entries from the local cache dictionary and orders them by
            ' ExternalID, so the combo lists codes in ascending order.
            oItems = Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)
            oItems.Sort("ExternalID", SortDirection.Ascending)

            With Me.cboState
                ' A separate BindingContext gives the combo its own position on the list, so its
                ' selection is not tied to any other control bound to the same items.
                .BindingContext = New BindingContext
                .DataSource = oItems
                ' Both value and display use ExternalID, so the combo shows the code and
                ' SelectedValue returns the same code that is stored as MailingStateCode.
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
                ' Starts with no state selected; Verify reports an error if this is still -1 when
                ' OK is pressed.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            oItems = Nothing
            oItem = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check into one Rules list instead of stopping at the first. The
    ''' Finally block throws a single FormVerificationException carrying all of them, and any
    ''' unexpected exception is added to the list as another error.
    ''' </summary>
    Private Sub Verify()
        Dim oRules As New Rules
        Dim oResourceManager As New ResourceManager

        Try
            oRules.Clear()
            ClearHalo()
            If Me.txtSupplierName.Text.Trim.Length = 0 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10032D) _
                .Replace("{Control Label}", Me.lblSupplierName.Text), _
                "", CStr(Me.txtSupplierName.Tag))
            End If
            If Me.txtAddress1.Text.Trim.Length = 0 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10032D) _
                .Replace("{Control Label}", Me.lblAddress1.Text), _
                "", CStr(Me.txtAddress1.Tag))
            End If
            If Me.txtCity.Text.Trim.Length = 0 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10032D) _
                .Replace("{Control Label}", Me.lblCity.Text), _
                "", CStr(Me.txtCity.Tag))
            End If
            If Me.umeZip.Text.Trim.Length = 0 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10032D) _
                .Replace("{Control Label}", Me.lblZip.Text), _
                "", CStr(Me.umeZip.Tag))
            End If
            If Me.cboState.SelectedIndex = -1 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10122D) _
                .Replace("{Control Label}", Me.lblState.Text), _
                "", CStr(Me.cboState.Tag))
            End If

            ' The raw zip text leaves out mask literals, so only the typed digits count: 5 or 9
            ' passes, while 0, 7 or any other length fails.
            Dim iLength As Integer = Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length
            If iLength <> 5 And iLength <> 9 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10492D), _
                "", CStr(Me.umeZip.Tag))
            End If
            Dim iTelephoneLength As Integer = Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length
            ' Telephone is optional: an empty raw value passes, but 1 to 9 digits is an error.
            If iTelephoneLength > 0 And iTelephoneLength < 10 Then
                oRules.Add(Rule.LevelTypeEnum.Error, _
                oResourceManager.GetString(10032D) _
                .Replace("{Control Label}", Me.lblTelephone.Text), _
                "", CStr(Me.umeTelephone.Tag))
            End If
        Catch ex As Exception
            oRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' The throw sits in Finally so it happens after both normal completion and a caught
            ' exception, as long as at least one rule was added.
            If oRules.Count > 0 Then
                Throw New FormVerificationException(oRules)
            End If
            oResourceManager = Nothing
        End Try
    End Sub

    Private Sub Initialize()
        Try
            ' Runs only in Update mode with a vendor present; otherwise the controls keep the
            ' defaults LoadState and the designer gave them.
            If Me.mFormMode = FormModeTypeEnum.Update AndAlso _
            Not Me.mExternalVendor Is Nothing Then

                Me.txtSupplierName.Text = Me.mExternalVendor.Name
                Me.txtAddress1.Text = Me.mExternalVendor.MailingAddress1
                Me.txtAddress2.Text = Me.mExternalVendor.MailingAddress2
                Me.txtCity.Text = Me.mExternalVendor.MailingCity
                ' Selecting by value only works because LoadState has already bound the list of
                ' codes.
                Me.cboState.SelectedValue = Me.mExternalVendor.MailingStateCode
                Me.umeZip.Text = Me.mExternalVendor.MailingZipCode
                Me.txtContact.Text = Me.mExternalVendor.ContactName
                Me.umeTelephone.Text = Me.mExternalVendor.Telephone

            End If
        Catch ex As Exception
            ' Passes the failure up to the Load handler, which reports it.
            Throw ex
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmSupplier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWindows, HelpIntegration.MainExecutableModeEnum.Normal)
        Dim oResourceManager As New ResourceManager

        Try
            Me.Icon = oResourceManager.GetIcon(4146D)

            ' The order matters: the state list must be bound before Initialize sets
            ' SelectedValue.
            LoadState()
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oResourceManager = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim oTranslator As New Translator
        Dim sXML As String = String.Empty

        Try
            ' Verify throws before any vendor property is assigned, so a failed check leaves the
            ' vendor object unchanged and skips the save.
            Me.Verify()
            Me.mExternalVendor.Name = Me.txtSupplierName.Text.Trim
            Me.mExternalVendor.MailingAddress1 = Me.txtAddress1.Text.Trim
            Me.mExternalVendor.MailingAddress2 = Me.txtAddress2.Text.Trim
            Me.mExternalVendor.MailingCity = Me.txtCity.Text.Trim
            Me.mExternalVendor.MailingStateCode = CStr(Me.cboState.SelectedValue)
            ' Stores the zip and telephone as raw digits, without mask characters.
            Me.mExternalVendor.MailingZipCode = Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
            Me.mExternalVendor.ContactName = Me.txtContact.Text.Trim
            Me.mExternalVendor.Telephone = Me.umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim

            oTranslator.toXML(Me.mExternalVendor, sXML)
            ' The object goes to the service as XML, and the XML it returns is loaded back into
            ' the same vendor instance, so the caller sees whatever the service returned.
            sXML = ServiceAgents.ServiceInstance.InventoryServices.SaveSupplier(sXML)
            oTranslator.fromXML(sXML, CType(Me.mExternalVendor, BusinessObject))
            ' Reached only when verification, the save and the read-back all succeed; any
            ' exception leaves DialogResult unset.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            oTranslator = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub umeZip_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Me.Cursor = Cursors.WaitCursor

        Try
            ' A 5-digit raw zip is padded with "0000" when focus leaves the field. For example,
            ' 12345 becomes 123450000, which then has the 9-digit length Verify accepts.
            If Me.umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                Dim oStringBuilder As System.Text.StringBuilder = New System.Text.StringBuilder
                With oStringBuilder
                    .Append(umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .Append("0000")
                End With
                Me.umeZip.Text = oStringBuilder.ToString
                oStringBuilder = Nothing
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub


    Private Sub txtSupplierName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSupplierName.KeyPress
        ' Setting Handled to True discards any typed character that IsAlphanumeric rejects, so it
        ' never reaches the text box; the other name and address boxes use the same filter.
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub txtAddress2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress2.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub txtCity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

    Private Sub txtContact_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContact.KeyPress
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

#End Region

End Class
End Namespace
