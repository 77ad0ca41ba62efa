' Edits one address row through a copy. The Address setter loads the host's row into a private
' one-row working table, and the text boxes and combos bind to that table. DisplayType then
' chooses which city, county and state controls are shown and bound. Verify validates the copy,
' normalises it, saves it through the system service when SavesToDatabase is True, and copies it
' back into the host's row. The host sets PhysAddress before DisplayType, assigns Address, and
' sets Loaded to True when it wants the state and county choices to narrow the lists below them.
' DataValidating can stop a save, and DataApplied or DataCancelled tells the host how an edit
' ended.
Imports DRALENIA.BPDS.Windows.PresentationRules
Imports WIC.Utilities
Imports WIC.LocalCache

Public NotInheritable Class ctlAddressManager
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised at the end of a successful Verify, after Address has received the final values,
    ''' including those returned by the save when SavesToDatabase is True.
    ''' </summary>
    Public Event DataApplied(ByVal sender As Object)
    ''' <summary>
    ''' Raised by the Cancel button, and by Verify when the working row holds no change; in both
    ''' cases Address is left as it was.
    ''' </summary>
    Public Event DataCancelled(ByVal sender As Object)
    ''' <summary>
    ''' Raised by Verify only after the built-in required-field checks pass; a handler that sets
    ''' Cancel makes Verify return False before anything is copied or saved.
    ''' </summary>
    Public Event DataValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    ''' <summary>
    ''' Raised by Verify after the working values, with nulls filled from column defaults, are
    ''' copied into Address but before the row is normalised and saved.
    ''' </summary>
    Public Event DataValidated(ByVal sender As Object)

    ''' <summary>
    ''' Several names are aliases that share a value with one of the seven base members, so code
    ''' that switches on DisplayType treats MAIL exactly like OwnerMailingAddress and None exactly
    ''' like General.
    ''' </summary>
    Public Enum DisplayTypes
        General
        VendorPhysicalAddress
        VendorMailingAddress
        VendorBankingAddress
        OwnerPhysicalAddress
        OwnerMailingAddress
        OwnerBankingAddress
        PHYSICAL = OwnerPhysicalAddress
        Phys = OwnerPhysicalAddress
        MAIL = OwnerMailingAddress
        BOTH = OwnerBankingAddress
        Contact = OwnerBankingAddress
        ParentPhysical = VendorPhysicalAddress
        ParentMail = VendorMailingAddress
        ParentBank = VendorBankingAddress
        Generic = General
        PhysicalAddress = VendorPhysicalAddress
        MailAddress = VendorMailingAddress
        BankingAddress = VendorBankingAddress
        None = General
    End Enum
    ''' <summary>
    ''' Raised after the lookup dialog's chosen record has been copied into both the working row and
    ''' Address.
    ''' </summary>
    Public Event AddressFound(ByVal sender As Object)

    ''' <summary>
    ''' One-row private copy of Address. Every data binding on the control points at this table, so
    ''' edits reach the host's row only when Verify, the lookup or the check box copies them back.
    ''' </summary>
    Private mWorkingTable As New dsAddressesAndContacts.AddressesDataTable
    Private mAddress As dsAddressesAndContacts.AddressesRow
    ''' <summary>
    ''' Source row for the "same as" check box; it must be set before DisplayType for the box to be
    ''' shown.
    ''' </summary>
    Private mPhysAddress As dsAddressesAndContacts.AddressesRow
    Private mDisplayType As DisplayTypes = DisplayTypes.General
    ''' <summary>
    ''' Key/value lists shown by the city, county and state combos, where Key is stored and Value
    ''' displayed. The cascade handlers replace them with filtered lists as the state and county
    ''' selections change.
    ''' </summary>
    Private mCities As New Dictionary(Of String, String)
    Private mCounties As New Dictionary(Of String, String)
    Private mStates As New Dictionary(Of String, String)
    Private mSavesToDatabase As Boolean = True
    ''' <summary>
    ''' Reference data loaded once in the constructor and queried again for each filtered list.
    ''' </summary>
    Private mCityCountyZip As CountyCityByZipItems
    ''' <summary>
    ''' Gate for the cascading combo handlers. Load resets it to False, so the host sets it True
    ''' after filling the control.
    ''' </summary>
    Private mLoaded As Boolean = False
    ''' <summary>
    ''' The check box text doubles as its mode: the checked-changed handler compares it against
    ''' these constants to decide how to build the copied row.
    ''' </summary>
    Private Const SameAsPhys As String = "Same as Physical"
    Private Const SameAsCorpParent As String = "Same as Corporate Parent"
    ''' <summary>
    ''' Set when the "same as" box is checked; Verify uses it to tell whether a copied AddressID has
    ''' to be dropped.
    ''' </summary>
    Private mOldCheckedValue As Boolean = False
    Private mNewCheckedValue As Boolean = False

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Address() As dsAddressesAndContacts.AddressesRow
        Get
            Return Me.mAddress
        End Get
        Set(ByVal value As dsAddressesAndContacts.AddressesRow)
            ' Assigning Nothing only clears the reference. The working table keeps the last row,
            ' so the controls still show it.
            Me.mAddress = value

            If IsNothing(value) Then
                Exit Property
            End If

            ' Clear followed by AcceptChanges leaves an empty table with no pending deletions
            ' before the new copy goes in.
            Me.mWorkingTable.Clear()
            Me.mWorkingTable.AcceptChanges()
            Me.btnLookup.Visible = True
            ' New and unsaved rows are copied by value into a freshly added row, which leaves the
            ' working row in the Added state. Stored rows are imported and keep their own state.
            If value.RowState = DataRowState.Detached OrElse value.RowState = DataRowState.Added Then
                Me.mWorkingTable.AddAddressesRow(Me.mWorkingTable.NewAddressesRow())
                Me.mWorkingTable(0).ItemArray = value.ItemArray
            Else
                Me.mWorkingTable.ImportRow(value)

            End If
            ' Non-null values equal to their column's default are shown blank (DBNull), and Verify
            ' reverses this by writing the defaults back. For example, a column whose default is 0
            ' and whose stored value is 0 appears empty to the user and is saved as 0 again.
            If Me.mWorkingTable.Rows.Count > 0 Then
                For i As Integer = 0 To Me.mWorkingTable.Columns.Count - 1
                    'If the address value is DBNull then set the return value as dbnull instead of the default value
                    'Ensures that reference value are returned
                    If Not IsDBNull(Me.mWorkingTable(0).Item(i)) AndAlso Me.mWorkingTable(0).Item(i) = Me.mWorkingTable.Columns(i).DefaultValue Then
                        Me.mWorkingTable(0).Item(i) = DBNull.Value
                    End If
                Next
                ' For stored rows the null swap is accepted, so the copy starts Unchanged and
                ' Verify can tell whether the user edited anything. Added copies stay Added and
                ' are always saved.
                If value.RowState <> DataRowState.Added AndAlso value.RowState <> DataRowState.Detached Then
                    Me.mWorkingTable.AcceptChanges()
                End If
            End If
            ' The text bindings for the address lines and ZIP are added once. Later
            ' assignments only refresh the working table behind them. (Asked of the box itself: Mono makes the
            ' working table's manager as soon as DisplayType binds the state and city to it, so the context held it.)
            If txtAddress1.DataBindings("Text") Is Nothing Then
                ' The loop matches ordinals, so only the two address lines and the ZIP get a text
                ' binding here; city, county and state are bound by DisplayType.
                For j As Integer = 0 To Me.mWorkingTable.Columns.Count - 1
                    Select Case j
                        Case Me.mWorkingTable.Address1Column.Ordinal
                            txtAddress1.DataBindings.Add("Text", Me.mWorkingTable, Me.mWorkingTable.Columns(j).ColumnName)
                        Case Me.mWorkingTable.Address2Column.Ordinal
                            txtAddress2.DataBindings.Add("Text", Me.mWorkingTable, Me.mWorkingTable.Columns(j).ColumnName)
                        Case Me.mWorkingTable.ZIPCodeColumn.Ordinal
                            umeZip.DataBindings.Add("Text", Me.mWorkingTable, Me.mWorkingTable.Columns(j).ColumnName)
                    End Select
                Next
            End If
            Me.BindingContext(Me.mWorkingTable).Position = 1
            ' Mono's boxes keep their old text when the one-row table is refilled at the same position.
            CType(Me.BindingContext(Me.mWorkingTable), CurrencyManager).Refresh()
        End Set
    End Property

    Public Property DisplayType() As DisplayTypes
        Get
            Return Me.mDisplayType
        End Get
        Set(ByVal value As DisplayTypes)
            ' Every call rebinds the state combo to the cached dictionary list keyed by ExternalID
            ' and clears its selection. Only the vendor physical branch then swaps in the
            ' zip-derived state list.
            Me.mDisplayType = value
            Me.lblAddressTypeVal.Visible = True
            Me.chkSameAsPhysical.Visible = False
            cboState.DataSource = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)
            Me.cboState.ValueMember = "ExternalID"
            Me.cboState.DisplayMember = "ExternalID"
            Me.cboState.SelectedIndex = -1
            ' Aliased names fall into the same branch as their base member. General and its
            ' aliases reach Case Else, which hides the type label and leaves every binding as it
            ' was.
            Select Case Me.mDisplayType
                ' Only this branch uses combos for county and city, bound to CountyCd and
                ' LegalMunicipalityID. It removes the text-box bindings so the same fields are not
                ' written from two controls.
                Case DisplayTypes.VendorPhysicalAddress
                    Me.lblAddressTypeVal.Text = "Physical"
                    Me.pnlAddress1.Visible = True
                    Me.pnlAddress2.Visible = True
                    Me.pnlState.Visible = True
                    Me.cboState.DataSource = mStates.ToArray()
                    Me.cboState.ValueMember = "Key"
                    Me.cboState.DisplayMember = "Value"
                    ' Bindings are added only when missing, because DisplayType may be set more
                    ' than once and a second binding on the same control property would throw.
                    If IsNothing(Me.cboState.DataBindings("SelectedValue")) Then
                        Me.cboState.DataBindings.Add("SelectedValue", mWorkingTable, mWorkingTable.StateCdColumn.ColumnName)
                    End If

                    Me.pnlCounty.Visible = True
                    Me.cboCounty.Visible = True
                    Me.cboCounty.ValueMember = "Key"
                    Me.cboCounty.DisplayMember = "Value"

                    'Assuming county is loaded in cache change the text property with a drop down combo
                    Me.cboCounty.DataSource = mCounties.ToArray()
                    If Not IsNothing(Me.cboCounty.DataBindings("SelectedValue")) Then
                    Else
                        Me.cboCounty.DataBindings.Add("SelectedValue", Me.mWorkingTable, Me.mWorkingTable.CountyCdColumn.ColumnName)
                    End If

                    Me.txtCounty.Visible = False
                    If Not IsNothing(Me.txtCounty.DataBindings("Text")) Then
                        Me.txtCounty.DataBindings.Remove(Me.txtCounty.DataBindings("Text"))
                    End If


                    Me.cboCity.Visible = True
                    Me.cboCity.ValueMember = "Key"
                    Me.cboCity.DisplayMember = "Value"

                    'Assuming City is loaded in cache change the text property with a drop down combo
                    Me.cboCity.DataSource = mCities.ToArray()

                    If Not IsNothing(Me.cboCity.DataBindings("SelectedValue")) Then
                    Else
                        Me.cboCity.DataBindings.Add("SelectedValue", Me.mWorkingTable, Me.mWorkingTable.LegalMunicipalityIDColumn.ColumnName)
                    End If

                    Me.txtCity.Visible = False
                    If Not IsNothing(Me.txtCity.DataBindings("Text")) Then
                        Me.txtCity.DataBindings.Remove(Me.txtCity.DataBindings("Text"))
                    End If

                    Me.pnlZip.Visible = True

                ' Mailing-style layout: city is free text, the county panel is hidden and both
                ' county controls are unbound, and only the label and the check box differ among
                ' the three types.
                Case DisplayTypes.VendorMailingAddress, DisplayTypes.OwnerPhysicalAddress, DisplayTypes.OwnerMailingAddress
                    Me.lblAddressTypeVal.Text = "Mailing"

                    'Defect 3174
                    If Not PhysAddress Is Nothing Then
                        Me.chkSameAsPhysical.Visible = True
                    End If

                    ' OwnerPhysicalAddress shares this branch but relabels itself and hides the
                    ' check box again.
                    If Me.DisplayType = DisplayTypes.OwnerPhysicalAddress Then
                        lblAddressTypeVal.Text = "Physical"
                        Me.chkSameAsPhysical.Visible = False
                    End If

                    ' The text chosen here selects how chkSameAsPhysical_CheckedChanged builds the
                    ' copied row.
                    If Me.DisplayType = DisplayTypes.OwnerMailingAddress Then
                        Me.chkSameAsPhysical.Text = SameAsCorpParent
                    Else
                        Me.chkSameAsPhysical.Text = SameAsPhys
                    End If
                    Me.pnlAddress1.Visible = True
                    Me.pnlAddress2.Visible = True
                    Me.cboCity.Visible = False
                    If Not IsNothing(Me.cboCity.DataBindings("SelectedValue")) Then
                        Me.cboCity.DataBindings.Remove(Me.cboCity.DataBindings("SelectedValue"))
                        Me.cboCity.DataSource = Nothing
                    End If

                    Me.txtCity.Visible = True
                    If IsNothing(Me.txtCity.DataBindings("Text")) Then
                        Me.txtCity.DataBindings.Add("Text", Me.mWorkingTable, Me.mWorkingTable.CityColumn.ColumnName)
                    End If
                    Me.pnlCounty.Visible = False
                    If Not IsNothing(Me.cboCounty.DataBindings("SelectedValue")) Then
                        Me.cboCounty.DataBindings.Remove(Me.cboCounty.DataBindings("SelectedValue"))
                        Me.cboCounty.DataSource = Nothing
                    End If

                    ' With the county panel hidden and txtCounty unbound, nothing in this layout
                    ' writes the county columns; Verify also clears them for these types.
                    If Not IsNothing(Me.txtCounty.DataBindings("Text")) Then
                        Me.txtCounty.DataBindings.Remove(Me.txtCounty.DataBindings("Text"))
                    End If


                    Me.pnlState.Visible = True

                    If IsNothing(Me.cboState.DataBindings("SelectedValue")) Then
                        Me.cboState.DataBindings.Add("SelectedValue", Me.mWorkingTable, Me.mWorkingTable.StateCdColumn.ColumnName)
                    End If

                    Me.pnlZip.Visible = True


                ' Banking types use the same free-text layout as mailing but never show the check
                ' box.
                Case DisplayTypes.VendorBankingAddress, DisplayTypes.OwnerBankingAddress
                    Me.lblAddressTypeVal.Text = "Banking"

                    Me.pnlAddress1.Visible = True
                    Me.pnlAddress2.Visible = True
                    Me.cboCity.Visible = False
                    If Not IsNothing(Me.cboCity.DataBindings("SelectedValue")) Then
                        Me.cboCity.DataBindings.Remove(Me.cboCity.DataBindings("SelectedValue"))
                        Me.cboCity.DataSource = Nothing
                    End If
                    Me.txtCity.Visible = True
                    If IsNothing(Me.txtCity.DataBindings("Text")) Then
                        Me.txtCity.DataBindings.Add("Text", Me.mWorkingTable, Me.mWorkingTable.CityColumn.ColumnName)
                    End If

                    Me.pnlCounty.Visible = False
                    If Not IsNothing(Me.cboCounty.DataBindings("SelectedValue")) Then
                        Me.cboCounty.DataBindings.Remove(Me.cboCounty.DataBindings("SelectedValue"))
                        Me.cboCounty.DataSource = Nothing
                    End If

                    If Not IsNothing(Me.txtCounty.DataBindings("Text")) Then
                        Me.txtCounty.DataBindings.Remove(Me.txtCounty.DataBindings("Text"))
                    End If


                    Me.pnlState.Visible = True

                    If IsNothing(Me.cboState.DataBindings("SelectedValue")) Then
                        Me.cboState.DataBindings.Add("SelectedValue", Me.mWorkingTable, Me.mWorkingTable.StateCdColumn.ColumnName)
                    End If

                    Me.pnlZip.Visible = True

                Case Else
                    Me.lblAddressTypeVal.Text = ""
                    Me.lblAddressTypeVal.Visible = False
            End Select
        End Set
    End Property

    Public Property OldCheckedValue() As Boolean
        Get
            Return mOldCheckedValue
        End Get
        Set(ByVal value As Boolean)
            mOldCheckedValue = value
        End Set
    End Property

    Public Property NewCheckedValue() As Boolean
        Get
            Return mNewCheckedValue
        End Get
        Set(ByVal value As Boolean)
            mNewCheckedValue = value
        End Set
    End Property


    Public Property SavesToDatabase() As Boolean
        Get
            Return Me.mSavesToDatabase
        End Get
        Set(ByVal value As Boolean)
            Me.mSavesToDatabase = value
        End Set
    End Property

    Private Property CityCountyZip() As CountyCityByZipItems
        Get
            Return Me.mCityCountyZip
        End Get
        Set(ByVal value As CountyCityByZipItems)
            Me.mCityCountyZip = value
        End Set
    End Property

    'Defect 4018
    Public Property PhysAddress() As dsAddressesAndContacts.AddressesRow
        Get
            Return Me.mPhysAddress
        End Get
        Set(ByVal value As dsAddressesAndContacts.AddressesRow)
            Me.mPhysAddress = value
        End Set
    End Property

    Public Property Loaded() As Boolean
        Get
            Return Me.mLoaded
        End Get
        Set(ByVal value As Boolean)
            Me.mLoaded = value
        End Set
    End Property


    ''' <summary>
    ''' Loads the zip-based reference data and fills the three lists before any DisplayType is set;
    ''' the initial city and county lists come from UniqueCities and UniqueCounties.
    ''' </summary>
    Public Sub New()
        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        Dim objCityCountyZip As New CountyCityByZipItems
        Dim objLocalRefernceData As New LocalReferenceData
        ' objCityCountyZip is passed to GetData with the CountyCityByZip mappings and is then used
        ' as the source for all three lists.
        objLocalRefernceData.GetData(LocalReferenceData.TableEnum.CountyCityByZip, WIC.Utilities.Mapping.CountyCityByZipMapping.GetMappings, objCityCountyZip, Nothing, False)

        Me.CityCountyZip = objCityCountyZip
        Me.mCities = objCityCountyZip.UniqueCities("")
        Me.mCounties = objCityCountyZip.UniqueCounties("")
        'Getting the unique states from the counties by zip data. This data is actually of County by zip, as the state code business object is missing
        Me.mStates = objCityCountyZip.UniqueStates
    End Sub

    ''' <summary>
    ''' Tags every nested control with its own name for the validation rules, and resets Loaded so
    ''' the cascade handlers stay idle while the host fills the control.
    ''' </summary>
    Private Sub ctlAddressManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TagControls()
        Me.Loaded = False
    End Sub

    Private Sub ctlAddressManager_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            Select Case DisplayType
            Case DisplayTypes.VendorPhysicalAddress
            Case DisplayTypes.VendorMailingAddress
            Case DisplayTypes.VendorBankingAddress


            Case DisplayTypes.OwnerPhysicalAddress
            Case DisplayTypes.OwnerMailingAddress
            Case DisplayTypes.OwnerBankingAddress
            Case Else
            End Select

            ' Each time the control becomes visible, the cursor is placed in the first address
            ' line.
            Me.txtAddress1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the built-in checks or a DataValidating handler cancel; an unchanged
    ''' row, a completed save and a caught exception all return True. Exceptions are passed to the
    ''' parent form's HandleException, so the parent form must be of that Form type.
    ''' </summary>
    Public Function Verify() As Boolean
        Dim result As Boolean = True
        Try
            ' Pushes any pending value from the focused bound control into the working row before
            ' the row is checked.
            Me.BindingContext(Me.mWorkingTable).EndCurrentEdit()

            Dim cancelEventArgs As New System.ComponentModel.CancelEventArgs
            ' Internal_DataValidation reports its own errors to the parent form and leaves Cancel
            ' set, so Verify just stops.
            Internal_DataValidation(cancelEventArgs)
            If cancelEventArgs.Cancel = True Then
                Return False
            End If
            RaiseEvent DataValidating(Me, cancelEventArgs)

            If cancelEventArgs.Cancel = True Then
                Return False
            End If

            ' A row can be Unchanged here only if it was stored and not edited, as the Address
            ' setter arranges; nothing is copied or saved.
            If Me.mWorkingTable(0).RowState = DataRowState.Unchanged Then
                RaiseEvent DataCancelled(Me)
                Return result
            End If
            ' Blanks shown in place of defaults are turned back into the default values before the
            ' host sees the row.
            For i As Integer = 0 To Me.mWorkingTable.Columns.Count - 1
                'If the address value is DBNull then use the column's default value
                If IsDBNull(Me.mWorkingTable(0).Item(i)) Then
                    If Not IsDBNull(Me.mWorkingTable.Columns(i).DefaultValue) Then
                        Me.mWorkingTable(0).Item(i) = Me.mWorkingTable.Columns(i).DefaultValue
                    End If
                End If
            Next
            Me.mAddress.ItemArray = Me.mWorkingTable(0).ItemArray
            RaiseEvent DataValidated(Me)
            ' Repeated after DataValidated, so the row that is normalised and saved has no nulls
            ' wherever its column has a non-null default.
            For i As Integer = 0 To Me.mWorkingTable.Columns.Count - 1
                'If the address value is DBNull then use the column's default value
                If IsDBNull(Me.mWorkingTable(0).Item(i)) Then
                    If Not IsDBNull(Me.mWorkingTable.Columns(i).DefaultValue) Then
                        Me.mWorkingTable(0).Item(i) = Me.mWorkingTable.Columns(i).DefaultValue
                    End If
                End If
            Next

            For Each row As dsAddressesAndContacts.AddressesRow In Me.mWorkingTable.Rows

                'WI-14685 : Undo state county and region when clearing address
                If Me.DisplayType <> DisplayTypes.VendorPhysicalAddress Then
                    If (Me.DisplayType = DisplayTypes.VendorMailingAddress And chkSameAsPhysical.Checked) = False Then
                        row.CountyCd = Nothing
                        row.CountyName = Nothing
                        row.LegalMunicipalityID = Nothing
                    End If
                End If

                row.Active = "Y"     'set this row up so it gets saved to the DB

                row.ZIPCode = row.ZIPCode.Replace("-", "")   'get rid of the dash in the zip code

                ' Example: "53703-1234" becomes "537031234", and a five-digit "53703" is padded to
                ' "537030000"; any other length is stored as it is.
                If row.ZIPCode.Length = 5 Then row.ZIPCode = row.ZIPCode.PadRight(9, "0"c)
            Next

            If mSavesToDatabase Then
                ' While the box was checked, the row carried the AddressID copied from
                ' PhysAddress. When it is unchecked by save time, the ID is reset to 0 so the
                ' saved row no longer carries it. Checking the box, or the host through
                ' OldCheckedValue, sets mOldCheckedValue.
                If mOldCheckedValue = True And chkSameAsPhysical.Checked = False Then
                    mWorkingTable.Item(0).AddressID = CStr(0)
                End If

                ' The row travels to SaveAddressesAndContacts as the XML of a one-table dataset.
                ' The first address of the returned dataset replaces the working row, and
                ' AcceptChanges then marks the copy as saved.
                Dim ds As New dsAddressesAndContacts
                ds.Addresses.ImportRow(mWorkingTable(0))
                ds = CType(WIC.Common.Utilities.FromXMLToObject(WIC.ServiceAgents.ServiceInstance.SystemServices().SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(ds)), ds.GetType), dsAddressesAndContacts)
                mWorkingTable(0).ItemArray = ds.Addresses(0).ItemArray
                Me.mWorkingTable.AcceptChanges()
            End If

            ' Address receives the final normalised values whether or not they were saved, so with
            ' SavesToDatabase False the row is still handed back.
            Me.mAddress.ItemArray = Me.mWorkingTable(0).ItemArray

            RaiseEvent DataApplied(Me)

        Catch ex As Exception
            ' The parent form must be a DRALENIA.BPDS.Windows.Forms.Form, or this cast throws.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The Boolean from Verify is discarded; the host learns the outcome only through the events.
    ''' </summary>
    Public Sub bttnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnOK.Click
        Try
            Verify()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Does not reset the working row; edits stay in the controls until Address is assigned again.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()
        RaiseEvent DataCancelled(Me)
    End Sub

    Private Sub ctlAddressManager_DataValidated() Handles Me.DataValidated

    End Sub

    ''' <summary>
    ''' Builds one rule per missing or invalid field and, if there are any, throws
    ''' FormVerificationException. Its own Catch hands that to the parent form's HandleException, so
    ''' nothing is thrown to the caller and e.Cancel stays True for Verify.
    ''' </summary>
    Private Sub Internal_DataValidation(ByRef e As System.ComponentModel.CancelEventArgs)
        Dim ex As New DRALENIA.BPDS.Rules
        Dim prefix As String
        Dim category As String
        Try
            Dim objFPG As New FieldParameterManager

            prefix = String.Empty
            category = String.Empty

            ' The category and field-name prefix select which required-field switches
            ' FieldParameterManager consults. For example, VendorMailingAddress checks
            ' "RequireMailingCity" under "Business Information"; for General neither variable is
            ' changed.
            Select Case DisplayType
                Case DisplayTypes.OwnerPhysicalAddress
                    category = "Owner Information"
                    prefix = "RequirePhysical"
                Case DisplayTypes.OwnerMailingAddress
                    category = "Owner Information"
                    prefix = "RequireMailing"
                Case DisplayTypes.OwnerBankingAddress
                    category = "Owner Information"
                    prefix = "RequireBank"
                Case DisplayTypes.VendorPhysicalAddress
                    category = "Business Information"
                    prefix = "RequirePhysical"
                Case DisplayTypes.VendorMailingAddress
                    category = "Business Information"
                    prefix = "RequireMailing"
                Case DisplayTypes.VendorBankingAddress
                    category = "Business Information"
                    prefix = "RequireBank"
            End Select

            ' Only visible controls are checked, so fields hidden by the current DisplayType are
            ' never required.
            If (Me.txtAddress1.Visible) Then
                If (Me.txtAddress1.Text.Length = 0) Then
                    If objFPG.IsFieldRequired(category, prefix & "Address") Then
                        e.Cancel = True
                        ' The rule carries the control's Tag, which TagControls set to the
                        ' control's name.
                        ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldErrorMessage).Replace("{Control Label}", Me.lblAddress1.Text), "", CType(Me.txtAddress1.Tag, String)))
                    End If
                End If
            End If

            If (Me.txtAddress2.Visible) Then
                If (Me.txtAddress2.Text.Length = 0) Then
                    If objFPG.IsFieldRequired(category, prefix & "Address2") Then
                        e.Cancel = True
                        ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldErrorMessage).Replace("{Control Label}", Me.lblAddress1.Text), "", CType(Me.txtAddress2.Tag, String)))
                    End If
                End If
            End If

            'WI-14392: County drop down should be replaced by the text box option if  county code is  not loaded in cache for the respective City and State.
            If Me.cboCounty.Visible AndAlso Me.cboCounty.SelectedIndex = -1 AndAlso objFPG.IsFieldRequired(category, prefix & "County") Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ComboBoxRequiredMessage).Replace("{Control Label}", Me.lblCounty.Text), "", CType(Me.cboCounty.Tag, String)))
            ElseIf Me.txtCounty.Visible AndAlso Me.txtCounty.Text.Length = 0 AndAlso objFPG.IsFieldRequired(category, prefix & "County") Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldErrorMessage).Replace("{Control Label}", Me.lblCounty.Text), "", CType(Me.txtCounty.Tag, String)))
            End If

            'WI-14392: City drop down should be replaced by the text box option if  City is not loaded in cache for the respective County and State.
            If Me.cboCity.Visible AndAlso Me.cboCity.SelectedIndex = -1 AndAlso objFPG.IsFieldRequired(category, prefix & "City") Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ComboBoxRequiredMessage).Replace("{Control Label}", Me.lblCity.Text), "", CType(Me.cboCity.Tag, String)))
            ElseIf Me.txtCity.Visible AndAlso Me.txtCity.Text.Length = 0 AndAlso objFPG.IsFieldRequired(category, prefix & "City") Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldErrorMessage).Replace("{Control Label}", Me.lblCity.Text), "", CType(Me.txtCity.Tag, String)))
            End If


            If (Me.cboState.Visible) Then
                If (Me.cboState.SelectedIndex = -1) Then
                    If objFPG.IsFieldRequired(category, prefix & "State") Then
                        e.Cancel = True
                        ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ComboBoxRequiredMessage).Replace("{Control Label}", Me.lblState.Text), "", CType(Me.cboState.Tag, String)))
                    End If
                End If
            End If

            ' ZIP is checked even when hidden. An empty required ZIP gets the required message;
            ' otherwise IsValid decides, so an empty ZIP that is not required still has to pass
            ' the editor's own validity test.
            If Me.umeZip.Text.Length = 0 AndAlso objFPG.IsFieldRequired(category, prefix & "Zip") Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.RequiredFieldErrorMessage).Replace("{Control Label}", Me.lblZip.Text), "", CType(Me.umeZip.Tag, String)))
            ElseIf (Not Me.umeZip.IsValid) Then
                e.Cancel = True
                ex.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.ZipCodeNotValidException).Replace("{control label}", Me.lblZip.Text), "", CType(Me.umeZip.Tag, String)))
            End If


            If (e.Cancel) Then
                Throw New DRALENIA.BPDS.FormVerificationException(ex)
            End If

            ' Reached only when every check passed.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).ClearHalo()

        Catch ex2 As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex2, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Tags only the children; the user control's own Tag is left alone.
    ''' </summary>
    Private Sub TagControls()
        Dim cntl As Control
        For Each cntl In Me.Controls
            TagControls(cntl)
        Next
    End Sub

    ''' <summary>
    ''' Depth first: a control's children are tagged before the control itself, so every nested
    ''' control ends up with Tag equal to its Name.
    ''' </summary>
    Private Sub TagControls(ByVal c As Control)
        Dim cntl As Control
        For Each cntl In c.Controls
            TagControls(cntl)
        Next
        c.Tag = c.Name
    End Sub

    ''' <summary>
    ''' The county and city combos and txtCounty are not covered, so they keep whatever enabled
    ''' state they already had.
    ''' </summary>
    Public Sub EnableControls(ByVal [enable] As Boolean)
        Me.btnLookup.Enabled = [enable]
        Me.txtAddress1.Enabled = [enable]
        Me.txtAddress2.Enabled = [enable]
        Me.txtCity.Enabled = [enable]
        Me.cboState.Enabled = [enable]
        Me.umeZip.Enabled = [enable]
    End Sub

    ''' <summary>
    ''' Copies the lookup result into the working row. Writable properties of the typed row are
    ''' matched against the column names of the selected record and converted by property type, and
    ''' null source values become DBNull.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Dim addressLookupForm As New frmAddressLookup("Address")
        addressLookupForm.Icon = Me.ParentForm.Icon
        If addressLookupForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim properties() As System.Reflection.PropertyInfo = Me.mWorkingTable(0).GetType.GetProperties
            For i As Integer = 0 To properties.Length - 1
                If properties(i).CanWrite = True Then
                    If addressLookupForm.SelectedRecord.Table.Columns.Contains(properties(i).Name) Then
                        If Not IsDBNull(addressLookupForm.SelectedRecord.Item(properties(i).Name)) Then
                            Select Case properties(i).PropertyType.ToString()
                                Case GetType(Decimal).ToString
                                    Me.mWorkingTable.Item(0).Item(properties(i).Name) = CType(addressLookupForm.SelectedRecord.Item(properties(i).Name), Decimal)
                                Case GetType(Integer).ToString
                                    Me.mWorkingTable.Item(0).Item(properties(i).Name) = CType(addressLookupForm.SelectedRecord.Item(properties(i).Name), Integer)
                                Case GetType(DateTime).ToString
                                    Me.mWorkingTable.Item(0).Item(properties(i).Name) = CType(addressLookupForm.SelectedRecord.Item(properties(i).Name), Date)
                                Case Else
                                    Me.mWorkingTable.Item(0).Item(properties(i).Name) = CType(addressLookupForm.SelectedRecord.Item(properties(i).Name), String)
                            End Select
                        Else
                            Me.mWorkingTable.Item(0).Item(properties(i).Name) = DBNull.Value
                        End If
                    End If
                End If
            Next

            ' The host's Address row is overwritten here at once, before any Verify, so the lookup
            ' result reaches it even if the user later cancels.
            Me.Address.ItemArray = Me.mWorkingTable.Item(0).ItemArray

            ' When a second line was found, its text is removed from the first line. Example:
            ' Address1 "100 Main St Apt 4" and Address2 "Apt 4" give "100 Main St " with the
            ' trailing space kept; both Address and the working row get the result.
            If Me.Address.Address2.Trim.Length > 0 Then
                Me.Address.Address1 = Me.Address.Address1.Replace(Me.Address.Address2, "")
                Me.mWorkingTable.Item(0).Address1 = Me.Address.Address1
            End If

            RaiseEvent AddressFound(Me)
        End If
        ' The dialog is disposed whether the user chose OK or not.
        addressLookupForm.Dispose()
    End Sub

    ''' <summary>
    ''' Checking the box with a physical address present replaces Address with a new detached copy
    ''' of PhysAddress. The setter loads it as an Added row, so Verify always saves it, and Address
    ''' now refers to the new row, not the one the host assigned.
    ''' </summary>
    Private Sub chkSameAsPhysical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSameAsPhysical.CheckedChanged
        'Defect 3174
        If (chkSameAsPhysical.Checked) And (Not PhysAddress Is Nothing) Then

            ' Corporate-parent mode keeps the current row's TableKey and cross-reference ID and
            ' sets TableName to CONTACTXR; the plain mode keeps only the cross-reference ID and
            ' sets the type to Mail.
            If chkSameAsPhysical.Text = SameAsCorpParent Then
                Dim dsTempAddresses As New dsAddressesAndContacts
                Dim taAddresses As dsAddressesAndContacts.AddressesRow = dsTempAddresses.Addresses.NewAddressesRow
                taAddresses.ItemArray = Me.PhysAddress.ItemArray

                taAddresses.TableName = "CONTACTXR"
                taAddresses.TableKey = Me.Address.TableKey
                taAddresses.AddressCrossRefID = Me.Address.AddressCrossRefID

                Me.Address = taAddresses
            Else
                Dim dsTempAddresses As New dsAddressesAndContacts
                Dim taAddresses As dsAddressesAndContacts.AddressesRow = dsTempAddresses.Addresses.NewAddressesRow
                taAddresses.ItemArray = Me.PhysAddress.ItemArray

                taAddresses.AddressType = "Mail"
                taAddresses.AddressCrossRefID = Me.Address.AddressCrossRefID

                Me.Address = taAddresses
            End If
            ' Recorded so that Verify can drop the copied AddressID if the box is unchecked again
            ' before saving; the fields stay locked while the copy is in use.
            mOldCheckedValue = True
            EnableControls(False)
        Else
            ' Unchecking, or checking without a physical address, only re-enables the fields; the
            ' copied values stay in the working row.
            EnableControls(True)
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled to True drops a key the validator rejects; txtCounty follows the same
    ''' character rule as the two address lines.
    ''' </summary>
    Private Sub AddressFields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress, txtAddress2.KeyPress, txtCounty.KeyPress
        'XO-3015  Not allowing special characters, #, + and % is only allowed in Address line 1 and Address line 2 field
        Try
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' City text follows a separate character rule, checked by IsCityValid.
    ''' </summary>
    Private Sub txtCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        'XO-3015  Not allowing special characters, Only White-Space, Word Characters, Comma,Period , Apostrophe , Hyphen are allowed in City Field.
        Try
            e.Handled = Not WIC.Common.Utilities.IsCityValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Narrows the city list to the chosen county, only in the vendor physical layout and only
    ''' after Loaded is set.
    ''' </summary>
    Private Sub cboCounty_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounty.SelectedValueChanged
        If Not Me.Loaded Then
            Exit Sub
        End If

        If Not Me.DisplayType = DisplayTypes.VendorPhysicalAddress Then
            Exit Sub
        End If

        If IsNothing(Me.Address) Then Exit Sub
        If Me.cboCounty.SelectedIndex <= -1 Then Exit Sub
        ' Only string keys are used as filters; any other selected-value type is ignored.
        If Me.cboCounty.SelectedValue.GetType.FullName <> "System.String" Then Exit Sub

        Me.mCities = Me.CityCountyZip.UniqueCities(CStr(Me.cboCounty.SelectedValue))
        Me.cboCity.DataSource = Me.mCities.ToArray()
    End Sub

    ''' <summary>
    ''' Narrows the counties to the chosen state and clears the county and city selections. mCities
    ''' is not recomputed here, so the city list is the one left by the last county choice or by the
    ''' constructor.
    ''' </summary>
    Private Sub cboState_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.SelectedValueChanged
        If Not Me.Loaded Then
            Exit Sub
        End If

        If Not Me.DisplayType = DisplayTypes.VendorPhysicalAddress Then
            Exit Sub
        End If

        If IsNothing(Me.Address) Then Exit Sub
        If Me.cboState.SelectedIndex <= -1 Then Exit Sub
        If Me.cboState.SelectedValue.GetType.FullName <> "System.String" Then Exit Sub

        Me.mCounties = Me.CityCountyZip.UniqueCounties(CStr(Me.cboState.SelectedValue))
        Me.cboCounty.DataSource = Me.mCounties.ToArray()
        ' If this fires cboCounty_SelectedValueChanged, that handler exits on the -1 index.
        Me.cboCounty.SelectedIndex = -1

        'WI-14392. The City ddl should be cleared when state ddl value changes and City values loaded default at run time
        Me.cboCity.DataSource = Me.mCities.ToArray()
        Me.cboCity.SelectedIndex = -1

    End Sub
End Class
