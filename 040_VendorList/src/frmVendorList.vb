' Declares the vendor list form's state: designer controls, member fields, and the constants that
' map vendor rows to grid columns. The controls cover search criteria (vendor ID, stamp number,
' name, city, county, ZIP, peer group, status, SNAP number, owner name or corporate parent, SSN,
' phone) plus the main menu, toolbar and status bar. Member fields hold sort state, mouse position
' in the grid, and cached collections of vendors, peer groups, corporate parents and dictionary
' items. Construction calls MyBase.New, then runs the field initializers, InitializeComponent, and
' finally sets the caption. Dispose releases the component container before handing off to the
' base form.
Imports System.Data

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Vendor
Imports WIC.Windows.Shared
Imports WIC.Windows.Vendor
Imports WIC.Windows.Reporting

Imports System.windows.Forms

Imports WIC.ServiceAgents.ServiceAgentFactory
Imports WIC.Security

''' <summary>
''' frmVendorList is the starting form for Vendor Application.
''' </summary>
Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "UI Controls"

    ''' <summary>
    ''' Container for non-visual components such as the image list and help provider. It can stay
    ''' Nothing, which is why Dispose checks it before disposing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and reassigning one of these fields
    ''' moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents mnuCommon As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVendorList As System.Windows.Forms.MenuItem
    Friend WithEvents tbbVendorReports As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSystemTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExitVendorApp As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents staVendorList As System.Windows.Forms.StatusBar
    Friend WithEvents lblSocialSecurityNumber As System.Windows.Forms.Label
    Friend WithEvents lblTelephoneNumber As System.Windows.Forms.Label
    Friend WithEvents lstPeerGroup As System.Windows.Forms.ListBox
    Friend WithEvents lblPeerGroup As System.Windows.Forms.Label
    Friend WithEvents txtSNAPNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSNAPNumber As System.Windows.Forms.Label
    Friend WithEvents lblZIP As System.Windows.Forms.Label
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents cboCounty As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounty As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblStampNumber As System.Windows.Forms.Label
    Friend WithEvents lblVendorID As System.Windows.Forms.Label
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents miTraining As System.Windows.Forms.MenuItem
    Friend WithEvents miActionDates As System.Windows.Forms.MenuItem
    Friend WithEvents miVendorReports As System.Windows.Forms.MenuItem
    Friend WithEvents miSystemTools As System.Windows.Forms.MenuItem
    Friend WithEvents miOpenVendorFolder As System.Windows.Forms.MenuItem
    Friend WithEvents miExitVendorApp As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateNewApplicant As System.Windows.Forms.MenuItem
    Friend WithEvents miHelpOnScreen As System.Windows.Forms.MenuItem
    Friend WithEvents miVendorHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents miAboutVendor As System.Windows.Forms.MenuItem
    Friend WithEvents miPeerGroupManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miFoodInstrumentTypes As System.Windows.Forms.MenuItem
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinters As System.Windows.Forms.MenuItem
    Friend WithEvents miScheduleTraining As System.Windows.Forms.MenuItem
    Friend WithEvents miTrainingAttended As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The vendor ID and stamp number use MaskableTextBox, ZIP uses ZipControl, and phone and SSN
    ''' use UltraMaskedEditControl, all from WIC.Windows.Common, so reading their values goes
    ''' through those controls rather than a plain TextBox.
    ''' </summary>
    Friend WithEvents umeVendorID As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents umeZIP As WIC.Windows.Common.ZipControl
    Friend WithEvents umePhone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents umeSSN As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblMiddleName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents grpOwnerInformation As System.Windows.Forms.GroupBox
    Friend WithEvents grpCorporateParent As System.Windows.Forms.GroupBox
    Friend WithEvents cboCorporateParent As System.Windows.Forms.ComboBox
    Friend WithEvents ilsVendorToolbar As System.Windows.Forms.ImageList
    ''' <summary>
    ''' These two radio buttons sit beside grpCorporateParent and grpOwnerInformation; nothing
    ''' declared here sets which one starts checked.
    ''' </summary>
    Friend WithEvents radCorporateParent As System.Windows.Forms.RadioButton
    Friend WithEvents radOwnerInformation As System.Windows.Forms.RadioButton
    Friend WithEvents tbbCreateNewApplicant As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbOpenVendorFolder As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbCommon As System.Windows.Forms.ToolBar
    Friend WithEvents umeStampNumber As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents miManageVouchers As System.Windows.Forms.MenuItem
    Friend WithEvents miSendOnlinePriceSurvey As System.Windows.Forms.MenuItem
    Friend WithEvents miLocateBatch As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents miManageCorporateOwners As System.Windows.Forms.MenuItem
    Friend WithEvents miPeerGroupPricing As System.Windows.Forms.MenuItem
    Friend WithEvents miPeerGroupAssessment As System.Windows.Forms.MenuItem
    Friend WithEvents miGeographicAreaManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miMonitoringVisitManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miCaptureVendorManagerSignature As System.Windows.Forms.MenuItem
    Friend WithEvents miTelephoneCall As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_File_Criteria As System.Windows.Forms.MenuItem
    Friend WithEvents mnu_File_Analysis As System.Windows.Forms.MenuItem
    Friend WithEvents tbbTelephoneCall As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuActivities As System.Windows.Forms.MenuItem
    Friend WithEvents miManageCertificationSteps As System.Windows.Forms.MenuItem
    Friend WithEvents miManageAlerts As System.Windows.Forms.MenuItem
    Friend WithEvents miComplianceBuyManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miComplianceParticipants As System.Windows.Forms.MenuItem
    Friend WithEvents miComplianceInvestigators As System.Windows.Forms.MenuItem
    Friend WithEvents miComplianceBuyBenefits As System.Windows.Forms.MenuItem
    Friend WithEvents miMaintainGroupings As System.Windows.Forms.MenuItem
    Friend WithEvents miMaintainClosingTriggerEvents As System.Windows.Forms.MenuItem
    Friend WithEvents miManageAbove50Percent As System.Windows.Forms.MenuItem
    Friend WithEvents miMaintainFoodPriceMultiplier As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents miBankExceptions As System.Windows.Forms.MenuItem
    Friend WithEvents miManageCustomLetters As System.Windows.Forms.MenuItem
    Friend WithEvents miCreateLetterTemplate As System.Windows.Forms.MenuItem
    Friend WithEvents miSendGroupLetters As System.Windows.Forms.MenuItem
    Friend WithEvents miManageOnlineApplicationParams As System.Windows.Forms.MenuItem
    Friend WithEvents miManageZones As System.Windows.Forms.MenuItem
    Friend WithEvents miManageRetailItems As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A status ListBox, separate from the grpStatus group box declared above.
    ''' </summary>
    Friend WithEvents lbStatus As System.Windows.Forms.ListBox
    Friend WithEvents miAttachDocument As System.Windows.Forms.MenuItem
    Friend WithEvents miManageCommunicationTemplates As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents miWebAccess As System.Windows.Forms.MenuItem
    Friend WithEvents miEBTRedemption As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents miDirectShipManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miSendEbtVendorFile As System.Windows.Forms.MenuItem
    Friend WithEvents miUPCMARManagement As System.Windows.Forms.MenuItem

#End Region

#Region " Class Member Declarations "
    'Variable to hold the sort order while clicking on a column header
    Private mSortDirection As SortDirection

    'Sort Column Index
    Private mSortColumn As String

    'Resource Manager field
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

    'Broken Rules
    Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules

    'Collection to hold vendor collection
    Private mVendorListItems As VendorListItems = New VendorListItems

    ''' <summary>
    ''' Has no initializer, so it reads 0 until some code assigns it.
    ''' </summary>
    Private VendorIDLength As Integer

    'X Coordinates of the mouse place in Vendor List Grid
    Private mMouseXPosition As Integer

    'Y Coordinates of the mouse place in Vendor List Grid
    Private mMouseYPosition As Integer

    ''' <summary>
    ''' Explicit False matches the Boolean default; the flag pairs with the two mouse coordinate
    ''' fields above.
    ''' </summary>
    Private mIsMouseDown As Boolean = False

    ''' <summary>
    ''' Field initializers run inside the constructor right after MyBase.New and before
    ''' InitializeComponent, so this collection and the others created with New are never Nothing
    ''' once the designer code runs.
    ''' </summary>
    Private mPeerGroups As PeerGroups = New PeerGroups()

    ' Corporate Owners list
    Private mCorporateParents As CorporateParents = New CorporateParents()

    ''' <summary>
    ''' DictionaryListItems for use by Cities & Counties
    ''' </summary>
    ''' 
    Private mDictionaryListItems As WIC.LocalCache.DictionaryListItems

    ''' <summary>
    ''' A non-generic Hashtable, so keys and values are not type-checked. Calling Add with an
    ''' existing key throws ArgumentException, while assigning through the indexer replaces the old
    ''' value.
    ''' </summary>
    Private mVendorIDCollection As Hashtable = New Hashtable()

    ''' <summary>
    ''' Both IDs start as Nothing because they have no initializer.
    ''' </summary>
    Private mAgencyID As String
    Private mClinicID As String

#End Region

#Region " Class Constant Declarations "

    'Initial window caption.
    Private Const InitialWindowTitle As String = "Vendor List"

    'Constants holding the DataTable field names
    Private Const TableMappingName As String = "VendorListItems"
    ''' <summary>
    ''' Each mapping column pairs with a header text and a width constant by shared prefix
    ''' (VendorID, ZipCd, Name, StatusCode, CityName, VendorName, Address, PeerGroup). The mapping
    ''' values have to match the column names of the TableMappingName table for a grid style to bind
    ''' to them.
    ''' </summary>
    Private Const VendorIDMappingColumn As String = "VendorId"
    ''' <summary>
    ''' ZIP is taken from the physical address column, not a mailing address.
    ''' </summary>
    Private Const ZipCdMappingColumn As String = "PhysicalZipCode"
    Private Const NameMappingColumn As String = "Name"
    Private Const StatusCodeMappingColumn As String = "Status"
    ''' <summary>
    ''' City and address likewise come from the physical location fields.
    ''' </summary>
    Private Const CityNameMappingColumn As String = "PhysicalCityName"
    ''' <summary>
    ''' The "Vendor Name" header maps to the TradeName field, not the Name field.
    ''' </summary>
    Private Const VendorNameMappingColumn As String = "TradeName"
    Private Const AddressMappingColumn As String = "PhysicalAddress"
    ''' <summary>
    ''' Eight mapping columns are declared in total, and every one has a matching header and width
    ''' constant below.
    ''' </summary>
    Private Const PeerGroupMappingColumn As String = "PeerGroup"

    'Constants holding the DataGrid header descriptions
    Private Const VendorIDHeaderText As String = "Vendor ID"
    Private Const ZipCdHeaderText As String = "ZIP"
    ''' <summary>
    ''' By the shared prefix, the "Name" field is shown under the header "County" at width 150. A
    ''' change to any one of these three constants changes what that grid column shows.
    ''' </summary>
    Private Const NameHeaderText As String = "County"
    Private Const StatusCodeHeaderText As String = "Status"
    Private Const CityNameHeaderText As String = "City"
    ''' <summary>
    ''' "Vendor Name" labels the TradeName column, following the same prefix pairing.
    ''' </summary>
    Private Const VendorNameHeaderText As String = "Vendor Name"
    Private Const AddressHeaderText As String = "Address"
    Private Const PeerGroupHeaderText As String = "Peer Group"

    'Constants holding the Column Widthes
    Private Const VendorIDColumnWidth As Integer = 75
    ''' <summary>
    ''' Widths are in pixels. All eight add up to 75+75+150+75+100+200+200+100 = 975, roughly the
    ''' horizontal room the grid needs before a scroll bar appears.
    ''' </summary>
    Private Const ZipCdColumnWidth As Integer = 75
    Private Const NameColumnWidth As Integer = 150
    Private Const StatusCodeColumnWidth As Integer = 75
    Private Const CityNameColumnWidth As Integer = 100
    ''' <summary>
    ''' Vendor name and peer group get the widest columns, 200 each.
    ''' </summary>
    Private Const VendorNameColumnWidth As Integer = 200
    Private Const PeerGroupColumnWidth As Integer = 200
    Private Const AddressColumnWidth As Integer = 100

    ''' <summary>
    ''' A social security number has nine digits in its 3-2-4 grouping, for example 123-45-6789.
    ''' </summary>
    Private Const SSNLength As Integer = 9
    ''' <summary>
    ''' Ten digits is a three-digit area code followed by a seven-digit local number, for example
    ''' 555-123-4567.
    ''' </summary>
    Private Const PhoneLength As Integer = 10

#End Region

#Region " Class Constructor "

    ''' <summary>
    ''' The constructor for the Vendor List Node
    ''' </summary>
    ''' <remarks>N/A</remarks>
    Public Sub New()
        ' The base form is built first. VB then runs this class's field initializers, so the
        ' collections and resource manager exist before any designer code touches them.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set after InitializeComponent so that this caption overrides any Text the designer
        ' assigned.
        Me.Text = InitialWindowTitle

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call; on the finalizer path it is False,
        ' and managed objects such as components must not be touched.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths, after this class's own components, so its
        ' window handle and controls are released last.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Public Properties "

#End Region

End Class
