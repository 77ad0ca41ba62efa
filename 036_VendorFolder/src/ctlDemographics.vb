' Declares the fields of a demographics tab control for one vendor, derived from ctlTabBase: the
' WithEvents child controls spread across three tab pages, and the state kept about the vendor
' being edited. That state falls into three groups: the current and prior vendor records, four
' wholesaler lists with three selection lists, and load and save flags. The constructor runs
' InitializeComponent before returning. Dispose releases the components container and then hands
' off to the base class. Option Strict Off allows implicit narrowing conversions and late-bound
' calls anywhere in this class.
Option Strict Off
Option Explicit On

#Region "Imports statements"

Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Security
Imports WIC.Vendor

#End Region

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls; assigning a new
    ''' instance to one of these fields moves the bound handlers to the new object and detaches them
    ''' from the old one.
    ''' </summary>
    Friend WithEvents umeFaxNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeTelephoneNumber As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents txtEmailAddress As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents lblEmailAddress As System.Windows.Forms.Label
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblVendorId As System.Windows.Forms.Label
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusTxt As System.Windows.Forms.Label
    Friend WithEvents btnPrintProfile As System.Windows.Forms.Button
    Friend WithEvents lblContractEndDateVal As System.Windows.Forms.Label
    Friend WithEvents lblContractEndDate As System.Windows.Forms.Label
    Friend WithEvents lblContractStartDateVal As System.Windows.Forms.Label
    Friend WithEvents lblContractStartDateTxt As System.Windows.Forms.Label
    Friend WithEvents lblStampNumberVal As System.Windows.Forms.Label
    Friend WithEvents lblStampNumberTxt As System.Windows.Forms.Label
    Friend WithEvents lblStatusVal As System.Windows.Forms.Label
    Friend WithEvents tblLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlAddEdit As System.Windows.Forms.Panel
    Friend WithEvents dgvContacts As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents dgvAddresses As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents grpAddresses As System.Windows.Forms.GroupBox
    Friend WithEvents pnlOwner As System.Windows.Forms.Panel
    Friend WithEvents grpOwner As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditOwner As System.Windows.Forms.Button
    Friend WithEvents cboOwner As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwnershipType As System.Windows.Forms.Label
    Friend WithEvents grpAuthorizedAgent As System.Windows.Forms.GroupBox
    Friend WithEvents utpPage1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents utcDemographics As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents utpPage3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblPrimaryAgency As System.Windows.Forms.Label
    Friend WithEvents cboPrimaryAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboStaffMembersAssigned As System.Windows.Forms.ComboBox
    Friend WithEvents cboPeerGroup As System.Windows.Forms.ComboBox
    Friend WithEvents grpFormulaWholesaler As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditFormulaWholesaler As System.Windows.Forms.Button
    Friend WithEvents cboFormulaWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddFormulaWholesaler As System.Windows.Forms.Button
    Friend WithEvents grpMilkWholesaler As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditMilkWholesaler As System.Windows.Forms.Button
    Friend WithEvents cboMilkWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddMilkWholesaler As System.Windows.Forms.Button
    Friend WithEvents grpPrimaryGroceryWholesaler As System.Windows.Forms.GroupBox
    Friend WithEvents cboGroceryWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents btnEditGroceryWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnAddGroceryWholesaler As System.Windows.Forms.Button
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents utpPage2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlStoreInfo As WIC.Windows.Vendor.ctlStoreInfo
    Friend WithEvents grpPharmacyWholesaler As System.Windows.Forms.GroupBox
    Friend WithEvents cboPharmacyWholesaler As System.Windows.Forms.ComboBox
    Friend WithEvents btnEditPharmacyWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnAddPharmacyWholesaler As System.Windows.Forms.Button
    Friend WithEvents btnAddContact As System.Windows.Forms.Button
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn2 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewButtonColumn3 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Clicking a DataGridViewButtonColumn cell raises CellContentClick on the owning grid, so edit
    ''' and delete clicks have to be handled on dgvContacts rather than on these column objects.
    ''' </summary>
    Friend WithEvents colContactEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colContactDelete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colContactCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "Class level variables"

    ''' <summary>
    ''' No New here, so mVendorInfo is Nothing until it is assigned; mOldVendorInfo below differs
    ''' because it is created up front.
    ''' </summary>
    Private mVendorInfo As WIC.Vendor.VendorInfo
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned.
    ''' </summary>
    Private mSelectedTabPage As Integer
    Private mDictionaryListItem As DictionaryListItem
    Private mDictionaryListItems As DictionaryListItems
    ''' <summary>
    ''' Created at construction, so adding or reading broken rules never meets a Nothing reference.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules()
    ''' <summary>
    ''' Each of the four wholesaler fields gets its own Wholesalers instance, so filling or clearing
    ''' one list leaves the other three unchanged.
    ''' </summary>
    Private mMilkWholesalers As New Wholesalers
    Private mPharmacyWholesalers As New Wholesalers
    Private mGroceryWholesalers As New Wholesalers
    Private mFormulaWholesalers As New Wholesalers
    ''' <summary>
    ''' Starts as a fresh VendorInfo rather than Nothing, so it can be read before any vendor has
    ''' been loaded.
    ''' </summary>
    Private mOldVendorInfo As WIC.Vendor.VendorInfo = New WIC.Vendor.VendorInfo
#End Region

#Region "Class level variables/properties"

    ''' <summary>
    ''' Boolean fields default to False, the same value the two flags below set explicitly.
    ''' </summary>
    Private mIsPrimaryAgencyEnabled As Boolean


    Private mIsDemographicsPage3Loaded As Boolean = False
    Private mCancelSaveOnMoveToAnotherTab As Boolean = False

    ''' <summary>
    ''' These are untyped ArrayLists, so items come back as Object; with Option Strict Off they
    ''' convert implicitly, and a wrong item type fails only at run time.
    ''' </summary>
    Private colSelectedWicPrograms As New System.Collections.ArrayList
    Private colSelectedVendorAgencies As New System.Collections.ArrayList
    Private colSelectedVendorClinics As New System.Collections.ArrayList

    ' Used to hold the primary agency that the data has been loaded with.
    Private mLoadedPrimaryAgency As String = String.Empty

    'variables that holds all modified addresses and contacts
    Private mWorkingAddresses As WIC.Utilities.dsAddressesAndContacts.AddressesDataTable
    ''' <summary>
    ''' Both working tables are declared without New and stay Nothing until assigned, so any code
    ''' that reads them must assign them first.
    ''' </summary>
    Private mWorkingContacts As WIC.Utilities.dsAddressesAndContacts.ContactsDataTable

#End Region

#Region "Constants"

    ''' <summary>
    ''' Private constants are fixed when the class is compiled; changing one alters every place that
    ''' uses it within this class.
    ''' </summary>
    Private Const TelephoneLength As Integer = 10
    Private Const VendorProfileTitle As String = "Generate Vendor Profile"

#End Region

    ''' <summary>
    ''' InitializeComponent must run before anything reads the control fields, because they hold
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True for an explicit Dispose call and False from the finalizer; managed
    ''' components are released only in the first case, because during finalization they may already
    ''' have been collected.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no component was ever added to the container, so the check
        ' avoids a NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose has to run in both cases so the inherited control releases its window
        ' handle and child controls; omitting it would leak them.
        MyBase.Dispose(disposing)
    End Sub

End Class
