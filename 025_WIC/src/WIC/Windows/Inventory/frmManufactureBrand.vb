' Provides a dialog for adding or editing a manufacturer brand. The caller sets FormMode and
' ManufacturerBrandListItem before showing the form. Load fills the manufacturer combo from the
' inventory service's XML and selects the item's manufacturer; in Update mode it also fills the
' brand name and locks the combo. OK verifies the entry, serializes a ManufacturerBrand to XML,
' sends it to SaveBrand and reads the reply back. It then copies the saved values into
' ManufacturerBrandListItem, so the caller can read the result once DialogResult is OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Windows.Inventory
Public Class frmManufactureBrand

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Class level variables"
    ''' <summary>
    ''' Decides whether Load fills the name and locks the combo, and whether OK sends the existing
    ''' brand id.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Acts as both input and output: Load reads ManufacturerId and Description from it, and a
    ''' successful OK overwrites its fields with the saved values.
    ''' </summary>
    Private mManufacturerBrandListItem As New WIC.Inventory.ManufacturerBrandListItem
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
    ''' Get/Set ManufacturerBrandListItem
    ''' </summary>
    Public Property ManufacturerBrandListItem() As WIC.Inventory.ManufacturerBrandListItem
        Get
            Return mManufacturerBrandListItem
        End Get
        Set(ByVal Value As WIC.Inventory.ManufacturerBrandListItem)
            mManufacturerBrandListItem = Value
        End Set
    End Property
#End Region

#Region "Private methods"
    ''' <summary>
    ''' Verifies form entry.
    ''' </summary>
    Private Sub Verify()
        ' Collects every failed check instead of stopping at the first one, so one exception
        ' reports all problems together.
        Dim myRules As New Rules
        Dim myResourceManager As New WIC.Common.ResourceManager

        Try
            'clear myRules each time Verify called
            myRules.Clear()

            'clear halo
            ClearHalo()

            'verify Brand Name
            If txtBrandName.Text.Trim.Length = 0 Then
                ' The message comes from resource 10032 with "{Control Label}" replaced by the
                ' label text, and the text box's Tag string is passed along with it.
                myRules.Add( _
                    Rule.LevelTypeEnum.Errors, _
                    myResourceManager.GetString(10032D).Replace("{Control Label}", lblBrandNameText.Text), _
                    "", _
                    CType(txtBrandName.Tag, String))
            End If

            'verify selection
            If cboManufacturer.SelectedIndex = -1 Or cboManufacturer.SelectedIndex = 0 Then
                ' Both -1 (nothing selected) and index 0 count as a missing manufacturer;
                ' LoadManufacturer inserts an empty manufacturer at index 0 before sorting.
                myRules.Add( _
                        Rule.LevelTypeEnum.Errors, _
                        myResourceManager.GetString(10041D).Replace("{Control Label}", lblManufacturerText.Text), _
                        "", _
                        CType(cboManufacturer.Tag, String))
            End If
        Catch exc As Exception
            ' An unexpected error becomes an error rule, so it is reported through the same
            ' verification exception.
            myRules.Add(Rule.LevelTypeEnum.Errors, exc.Message, "", "")
        Finally
            If myRules.Count > 0 Then
                ' Raised in Finally so that any rule, including a caught error, reaches
                ' btnOK_Click's handler, which then skips the save.
                Throw New FormVerificationException(myRules)
            End If

            myResourceManager = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Loads Manufacturer combo.
    ''' </summary>
    Private Sub LoadManufacturer()
        Dim myManufacturers As New WIC.Inventory.Manufacturers
        Dim myManufacturer As New WIC.Inventory.Manufacturer
        Dim myTranslator As New Translator
        Dim mySQL As String

        Try
            ' The service returns the manufacturer list as XML, and fromXML fills the collection
            ' from it.
            mySQL = WIC.ServiceAgents.ServiceInstance.InventoryServices.GetManufacturers()

            myTranslator.fromXML(mySQL, CType(myManufacturers, Object))

            'Insert item for select
            myManufacturers.Insert(0, myManufacturer)
            ' The sort runs after the blank item is inserted, so that item's position depends on
            ' how its Name compares with the others.
            myManufacturers.Sort("Name", SortDirection.Ascending)
            With cboManufacturer
                ' A new BindingContext gives the combo its own position tracking, separate from
                ' the form's.
                .BindingContext = New BindingContext
                .DataSource = myManufacturers
                .ValueMember = "ManufacturerId"
                .DisplayMember = "Name"
                ' Clears the selection; Load then selects the item's manufacturer through
                ' SelectedValue.
                .SelectedIndex = -1
            End With

        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            myManufacturers = Nothing
            myManufacturer = Nothing
            myTranslator = Nothing
        End Try
    End Sub

#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Form load event handler
    ''' </summary>
    Private Sub frmManufactureBrand_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'set help provider
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Regular)

        Dim myResourceManager As New WIC.Common.ResourceManager

        Try
            Me.Icon = myResourceManager.GetIcon(4146D)
            LoadManufacturer()
            cboManufacturer.SelectedValue = ManufacturerBrandListItem.ManufacturerId

            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Update Then
                Me.txtBrandName.Text = Me.ManufacturerBrandListItem.Description
                ' In Update mode the manufacturer is locked, so only the brand name can change.
                Me.cboManufacturer.Enabled = False
            Else
                Me.txtBrandName.Text = String.Empty
                Me.cboManufacturer.Enabled = True
            End If
        Catch exc As Exception
            HandleException(exc, Me.Text)
        Finally
            myResourceManager = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Click event handler for the ok button
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim myManufacturerBrand As New WIC.Inventory.ManufacturerBrand
        Dim myXML As String
        Dim myTranslator As New Translator

        myXML = String.Empty

        Try
            ' Throws when the entry is invalid, which skips the save and leaves DialogResult
            ' unset.
            Verify()

            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Update Then
                ' Only Update sends the existing id; in add mode the id keeps the new object's
                ' default value.
                myManufacturerBrand.ManufacturerBrandId = ManufacturerBrandListItem.ManufacturerBrandId()
            End If

            myManufacturerBrand.ManufacturerId = CInt(cboManufacturer.SelectedValue)
            myManufacturerBrand.Description = txtBrandName.Text.Trim()
            myTranslator.toXML(myManufacturerBrand, myXML)

            ' The reply XML is read back into the same object, so the list item gets the values
            ' the service returns, for example the id of a newly added brand.
            myXML = WIC.ServiceAgents.ServiceInstance.InventoryServices.SaveBrand(myXML)

            myTranslator.fromXML(myXML, CType(myManufacturerBrand, Object))

            'set updated properties
            Me.mManufacturerBrandListItem.ManufacturerBrandId = myManufacturerBrand.ManufacturerBrandId
            Me.mManufacturerBrandListItem.Description = myManufacturerBrand.Description
            Me.mManufacturerBrandListItem.ManufacturerId = myManufacturerBrand.ManufacturerId
            ' The manufacturer name comes from the combo's displayed text, not from the service
            ' reply.
            Me.mManufacturerBrandListItem.Name = cboManufacturer.Text.Trim

            ' Reached only when verification and the save both succeed; setting DialogResult
            ' closes a modal dialog.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            myManufacturerBrand = Nothing
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Click event handler for the cancel button
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closes the form without setting DialogResult to OK, so the caller's list item is
            ' left unchanged.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Allows only alphanumeric characters.
    ''' </summary>
    Private Sub txtBrandName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBrandName.KeyPress
        ' The character's code is tested; setting Handled to True drops the keystroke, so only
        ' characters IsAlphanumeric accepts reach the text box.
        e.Handled = Not WIC.Common.Utilities.IsAlphanumeric(AscW(e.KeyChar))
    End Sub

#End Region

End Class
End Namespace
