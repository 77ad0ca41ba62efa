' Lets a user find vendors or corporate parents by search criteria, list them in a grid with a
' per-row communication option (E-mail, Fax or Mail), and send custom or standard form letters to
' the selected rows. On load, Initialize fills the lookup controls. A search button runs Verify,
' then Search through the vendor service agent, then sets SearchMode, then SetSearchResults binds
' the grid. Each bind raises DataBindingComplete, which runs GenerateColumnData, AutoFormatColumns
' and AutoHideColumns in that order, because the last two read the parallel lists and mappings the
' first one builds. A recovery XML file replays an earlier selection by setting PrimaryKeyValues
' and then triggering the search and select-all buttons.
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.MailMerge
Imports WIC.Utilities
Imports WIC.Vendor
Imports System.Xml

Public Class frmSendFormLetters

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The parameterless constructor only builds the controls and runs the permission checks in
    ''' CheckPreConditionsOK. It does not set an icon, a title or a default letter type.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        ' Reference the basic preconditions.
        Me.CheckPreConditionsOK()

    End Sub

    ''' <summary>
    ''' The icon is cloned so the form holds its own copy and the caller may dispose the icon it
    ''' passed in. The title becomes the form caption, and the lower-cased caption is later placed
    ''' into the {0} or {1} slots of the validation messages in btnSend_Click.
    ''' </summary>
    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Icon = CType(FormIcon?.Clone(), System.Drawing.Icon)
        Me.Text = FormTitle

        ' Set the default.
        radCustomLetterType.Checked = True

        ' Reference the basic preconditions.
        Me.CheckPreConditionsOK()

    End Sub

#End Region

#Region " Class Level Member Variables "

    Private mDataTable As DataTable
    ''' <summary>
    ''' ColumnFormat, ColumnHeading, ColumnOrder and ColumnMinWidth are parallel lists filled
    ''' together by GenerateColumnData, so one index refers to the same column in all four.
    ''' </summary>
    Private mColumnFormat As List(Of String)
    Private mColumnHeading As List(Of String)
    ''' <summary>
    ''' Maps an upper-case data column name (a dgvCols value) to the grid column name, which is the
    ''' bound property name. Almost every cell lookup in this form goes through this map.
    ''' </summary>
    Private mColumnMapping As Dictionary(Of String, String)
    Private mColumnOrder As List(Of String)
    Private mColumnMinWidth As List(Of Single)
    ''' <summary>
    ''' Owned by this form. The CorporateParents setter disposes the previous table whenever a new
    ''' value, including Nothing, is assigned.
    ''' </summary>
    Private mCorporateParents As dsCorporateParentAC.v_CorporateParentDataTable
    Private mGraphics As System.Drawing.Graphics
    ''' <summary>
    ''' The reverse of ColumnMapping, from property name to upper-case column name. AutoHideColumns
    ''' uses it to decide which grid columns stay visible.
    ''' </summary>
    Private mPropertyMapping As Dictionary(Of String, String)
    ''' <summary>
    ''' Says which result set the grid shows. None means nothing is bound.
    ''' </summary>
    Private mSearchMode As SearchModeEnum
    Private mVendorListItems As VendorListItems
    Private mHelpTopicID As String = "22100"
    ''' <summary>
    ''' Comma-separated vendor or corporate parent IDs, set only while a recovery file is being
    ''' replayed. While set, it replaces the typed criteria in Search, counts as a criterion in
    ''' Verify, fixes the row order in AttemptSort, and stops the SearchMode setter from resetting
    ''' the radios.
    ''' </summary>
    Private mPrimaryKeyValues As String

#End Region

#Region " Class Level Constant Variables "

    ''' <summary>
    ''' Message templates with {0} and {1} slots, filled by String.Format with lower-cased control
    ''' captions.
    ''' </summary>
    Public Class Constants
        Public Const MaxNumericDigits As String = "999999999999"
        Public Const MaxCharacterDigits As String = "aaaaaaaaaaaa"
        ''' <summary>
        ''' These three strings are the items of the communication-option combo and the values
        ''' FormatCommunicationOption displays. GetRecipientMode matches them exactly, and recovery
        ''' files must use the same text, so renaming one breaks both.
        ''' </summary>
        Public Const EmailValue As String = "E-mail"
        Public Const FaxValue As String = "Fax"
        Public Const MailValue As String = "Mail"
        Public Const NoVendorSelected As String = "Please select at least one vendor before attempting to {0}."
        Public Const NoCorporateParentSelected As String = "Please select at least one corporate parent before attempting to {0}."
        Public Const NoCurrentSearch As String = "You must have at least vendor or corporate parent in {0} before attempting to {1}."
        Public Const NoSearchMode As String = "Unrecognized search mode."
        Public Const NoCorporateParentStandardLetter As String = "Sending standard letters to corporate parents is not currently supported."
        Public Const NoFormLetterType As String = "Please select a {0} before attempting to {1}."
    End Class

#End Region

#Region " Enum Declarations "

    ''' <summary>
    ''' None is the state after construction, after a failed search and after clearing. Setting it
    ''' unbinds the grid and drops both result sets.
    ''' </summary>
    Public Enum SearchModeEnum
        None
        VendorListItem
        CorporateParent
    End Enum

    ' The below constants are to make the columns easier to find in debug view or stack trace.
    Private Class dgvCols
        ''' <summary>
        ''' Column keys are upper case because GenerateColumnData compares the upper-cased
        ''' FieldMapping.ColumnName against them. DefaultMinWidth only backs the communication
        ''' option column.
        ''' </summary>
        Private Const DefaultMinWidth As Single = 90.0

        ''' <summary>
        ''' This is the grid's combo column and is not a data column. GenerateColumnData maps it to
        ''' itself by hand, ClearSearchColumns never removes it, and AutoHideColumns leaves it
        ''' editable.
        ''' </summary>
        Public Const CommunicationOption As String = "EDIT_COMMUNICATIONOPTION"
        Public Const CommunicationOptionHeading As String = "Communication Option"
        Public Const CommunicationOptionFormat As String = Nothing
        Public Const CommunicationOptionMinWidth As Single = DefaultMinWidth

        ''' <summary>
        ''' CorporateParentId is never put in ColumnOrder, so it gets no ColumnMapping entry and
        ''' AutoHideColumns hides it. GetMailMergeItems therefore reads it by this name directly.
        ''' </summary>
        Public Const CorporateParentId As String = "CORPORATEPARENTID"
        Public Const CorporateParentName As String = "NAME"
        Public Const CorporateParentNameHeading As String = "Corporate Parent"
        Public Const CorporateParentNameFormat As String = Nothing
        ''' <summary>
        ''' Several other widths reuse this value: corporate parent e-mail, city and trade name,
        ''' plus vendor e-mail and city. Changing it widens or narrows all of them.
        ''' </summary>
        Public Const CorporateParentNameMinWidth As Single = 135.0
        Public Const CorporateParentEmailAddress As String = "EMAILADDRESS"
        Public Const CorporateParentEmailAddressHeading As String = "E-mail"
        Public Const CorporateParentEmailAddressFormat As String = Nothing
        Public Const CorporateParentEmailAddressMinWidth As Single = CorporateParentNameMinWidth
        Public Const CorporateParentFaxNumber As String = "FAXNBR"
        Public Const CorporateParentFaxNumberHeading As String = "Fax"
        ''' <summary>
        ''' The dashes in this custom numeric format are literals, and the value is formatted
        ''' through CDbl in dgvResults_CellFormatting. For example, 5551234567 is shown as
        ''' 555-123-4567.
        ''' </summary>
        Public Const CorporateParentFaxNumberFormat As String = "###-###-####"
        Public Const CorporateParentFaxNumberMinWidth As Single = 75.0
        Public Const CorporateParentMailingAddress As String = "MAILINGADDRESS1"
        Public Const CorporateParentMailingAddressHeading As String = "Mailing Address"
        Public Const CorporateParentMailingAddressFormat As String = Nothing
        Public Const CorporateParentMailingAddressMinWidth As Single = 180.0
        Public Const CorporateParentMailingCity As String = "MAILINGCITY"
        Public Const CorporateParentMailingCityHeading As String = "Mailing City"
        Public Const CorporateParentMailingCityFormat As String = Nothing
        Public Const CorporateParentMailingCityMinWidth As Single = CorporateParentNameMinWidth
        Public Const CorporateParentMailingState As String = "MAILINGSTATECD"
        Public Const CorporateParentMailingStateHeading As String = "Mailing State"
        Public Const CorporateParentMailingStateFormat As String = Nothing
        Public Const CorporateParentMailingStateMinWidth As Single = 50.0
        Public Const CorporateParentMailingZipCode As String = "MAILINGZIPCODE"
        Public Const CorporateParentMailingZipCodeHeading As String = "Mailing ZIP"
        ''' <summary>
        ''' Digits fill the placeholders from the right. So 123456789 is shown as 12345-6789, and a
        ''' five-digit 12345 is shown as 1-2345, which is why umeZIP_LostFocus pads a five-digit
        ''' entry.
        ''' </summary>
        Public Const CorporateParentMailingZipCodeFormat As String = "#####-0000"
        Public Const CorporateParentMailingZipCodeMinWidth As Single = CorporateParentFaxNumberMinWidth
        Public Const CorporateParentTradeName As String = "TRADENAME"
        Public Const CorporateParentTradeNameHeading As String = "Vendor Name"
        Public Const CorporateParentTradeNameFormat As String = Nothing
        Public Const CorporateParentTradeNameMinWidth As Single = CorporateParentNameMinWidth
        Public Const CorporateParentStampNumber As String = "STAMPNUMBER"
        Public Const CorporateParentStampNumberHeading As String = "Stamp Number"
        Public Const CorporateParentStampNumberFormat As String = Nothing
        Public Const CorporateParentStampNumberMinWidth As Single = CorporateParentMailingStateMinWidth

        Public Const VendorListItemCorporateParentName As String = "CORPORATEPARENTNAME"
        Public Const VendorListItemCorporateParentNameHeading As String = "Corporate Parent"
        Public Const VendorListItemCorporateParentNameFormat As String = Nothing
        Public Const VendorListItemCorporateParentNameMinWidth As Single = 157.5
        Public Const VendorListItemEmailAddress As String = "EMAILADDRESS"
        Public Const VendorListItemEmailAddressHeading As String = "E-mail"
        Public Const VendorListItemEmailAddressFormat As String = Nothing
        Public Const VendorListItemEmailAddressMinWidth As Single = CorporateParentNameMinWidth
        Public Const VendorListItemFaxNumber As String = "FAXNBR"
        Public Const VendorListItemFaxNumberHeading As String = "Fax"
        Public Const VendorListItemFaxNumberFormat As String = "###-###-####"
        Public Const VendorListItemFaxNumberMinWidth As Single = CorporateParentFaxNumberMinWidth
        Public Const VendorListItemMailingAddress As String = "MAILINGADDRESS"
        Public Const VendorListItemMailingAddressHeading As String = "Mailing Address"
        Public Const VendorListItemMailingAddressFormat As String = Nothing
        Public Const VendorListItemMailingAddressMinWidth As Single = CorporateParentMailingAddressMinWidth
        Public Const VendorListItemMailingCity As String = "MAILINGCITY"
        Public Const VendorListItemMailingCityHeading As String = "Mailing City"
        Public Const VendorListItemMailingCityFormat As String = Nothing
        Public Const VendorListItemMailingCityMinWidth As Single = CorporateParentMailingCityMinWidth
        Public Const VendorListItemMailingState As String = "MAILINGSTATECD"
        Public Const VendorListItemMailingStateHeading As String = "Mailing State"
        Public Const VendorListItemMailingStateFormat As String = Nothing
        Public Const VendorListItemMailingStateMinWidth As Single = CorporateParentMailingStateMinWidth
        ''' <summary>
        ''' Visual Basic identifiers are not case-sensitive, so the code elsewhere that uses
        ''' VendorListItemMailingZipCode reaches this constant.
        ''' </summary>
        Public Const VendorlistItemMailingZipCode As String = "MAILINGZIPCODE"
        Public Const VendorlistItemMailingZipCodeHeading As String = "Mailing ZIP"
        Public Const VendorlistItemMailingZipCodeFormat As String = "#####-0000"
        Public Const VendorListItemMailingZipCodeMinWidth As Single = CorporateParentMailingZipCodeMinWidth
        Public Const VendorListItemTradeName As String = "TRADENAME"
        Public Const VendorListItemTradeNameHeading As String = "Vendor Name"
        Public Const VendorListItemTradeNameFormat As String = Nothing
        Public Const VendorListItemTradeNameMinWidth As Single = 157.5
        Public Const VendorListItemStampNumber As String = "STAMPNUMBER"
        Public Const VendorListItemStampNumberHeading As String = "Stamp Number"
        Public Const VendorListItemStampNumberFormat As String = Nothing
        Public Const VendorListItemStampNumberMinWidth As Single = 50.0
        Public Const VendorListItemVendorId As String = "VENDORID"
        Public Const VendorListItemVendorIdHeading As String = "Vendor ID"
        Public Const VendorListItemVendorIdFormat As String = Nothing
        Public Const VendorListItemVendorIdMinWidth As Single = 65.0
    End Class

#End Region

#Region " Class Property Declarations "

    ''' <summary>
    ''' Each of these collection properties creates its collection on first use, so callers get a
    ''' usable collection even after Dispose has set the field to Nothing.
    ''' </summary>
    Private ReadOnly Property ColumnFormat() As List(Of String)
        Get
            If mColumnFormat Is Nothing Then
                mColumnFormat = New List(Of String)
            End If

            Return mColumnFormat
        End Get
    End Property

    Private ReadOnly Property ColumnHeading() As List(Of String)
        Get
            If mColumnHeading Is Nothing Then
                mColumnHeading = New List(Of String)
            End If

            Return mColumnHeading
        End Get
    End Property

    Private ReadOnly Property ColumnMapping() As Dictionary(Of String, String)
        Get
            If mColumnMapping Is Nothing Then
                mColumnMapping = New Dictionary(Of String, String)
            End If

            Return mColumnMapping
        End Get
    End Property

    Private ReadOnly Property ColumnOrder() As List(Of String)
        Get
            If mColumnOrder Is Nothing Then
                mColumnOrder = New List(Of String)
            End If

            Return mColumnOrder
        End Get
    End Property

    Private ReadOnly Property ColumnMinWidth() As List(Of Single)
        Get
            If mColumnMinWidth Is Nothing Then
                mColumnMinWidth = New List(Of Single)
            End If

            Return mColumnMinWidth
        End Get
    End Property

    ''' <summary>
    ''' Whatever was held before is disposed on assignment, so a caller must not keep using a table
    ''' after handing over a new one or Nothing. SearchForCorporateParents stores a copy because of
    ''' this.
    ''' </summary>
    Public Property CorporateParents() As dsCorporateParentAC.v_CorporateParentDataTable
        Get
            Return mCorporateParents
        End Get
        Set(ByVal value As dsCorporateParentAC.v_CorporateParentDataTable)
            If mCorporateParents IsNot Nothing Then
                mCorporateParents.Dispose()
                mCorporateParents = Nothing
            End If
            mCorporateParents = value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use with CreateGraphics and released in the private Dispose.
    ''' </summary>
    Private ReadOnly Property Graphics() As System.Drawing.Graphics
        Get
            If mGraphics Is Nothing Then
                mGraphics = Me.CreateGraphics()
            End If

            Return mGraphics
        End Get
    End Property

    Private ReadOnly Property PropertyMapping() As Dictionary(Of String, String)
        Get
            If mPropertyMapping Is Nothing Then
                mPropertyMapping = New Dictionary(Of String, String)
            End If

            Return mPropertyMapping
        End Get
    End Property

    ''' <summary>
    ''' Setting the mode also changes controls. Each mode sets the Select All and Send buttons and
    ''' the order-by group, and None also empties the grid and drops both result sets.
    ''' </summary>
    Public Property SearchMode() As SearchModeEnum
        Get
            Return mSearchMode
        End Get
        Set(ByVal value As SearchModeEnum)
            mSearchMode = value
            Select Case mSearchMode
                Case SearchModeEnum.CorporateParent
                    Me.btnSelectAll.Enabled = True
                    Me.btnSend.Enabled = True
                    Me.grpOrderBy.Visible = False
                    ' The radios are reset only for a manual search. During a recovery replay,
                    ' LoadRecoveryOptions sets the per-row options instead.
                    If String.IsNullOrEmpty(PrimaryKeyValues) Then
                        Me.radEmail.Checked = False
                        Me.radFax.Checked = False
                        ' All three radios are cleared first so that checking the first enabled
                        ' one always changes its state and runs its CheckedChanged handler, which
                        ' refreshes the grid. Precedence is E-mail, then Fax, then Mail.
                        Me.radMail.Checked = False

                        If Me.radEmail.Enabled Then
                            Me.radEmail.Checked = True
                        ElseIf Me.radFax.Enabled Then
                            Me.radFax.Checked = True
                        ElseIf Me.radMail.Enabled Then
                            Me.radMail.Checked = True
                        End If
                    End If
                Case SearchModeEnum.VendorListItem
                    Me.btnSelectAll.Enabled = True
                    Me.btnSend.Enabled = True
                    Me.grpOrderBy.Visible = True
                    If String.IsNullOrEmpty(PrimaryKeyValues) Then
                        Me.radOrderByStampNumber.Checked = False
                        ' Unchecking and then checking stamp number makes CheckedChanged fire with
                        ' the radio checked even when it was already checked, so the stamp-number
                        ' sort is applied again.
                        Me.radOrderByStampNumber.Checked = True
                        Me.radEmail.Checked = False
                        Me.radFax.Checked = False
                        Me.radMail.Checked = False

                        If Me.radEmail.Enabled Then
                            Me.radEmail.Checked = True
                        ElseIf Me.radFax.Enabled Then
                            Me.radFax.Checked = True
                        ElseIf Me.radMail.Enabled Then
                            Me.radMail.Checked = True
                        End If
                    End If
                Case Else
                    Me.btnSelectAll.Enabled = False
                    Me.btnSend.Enabled = False
                    Me.dgvResults.Visible = False
                    Me.grpOrderBy.Visible = False
                    Me.dgvResults.DataSource = Nothing
                    Me.dgvResults.Refresh()
                    ' After a reset, E-mail is checked if it is enabled and Mail otherwise. Fax is
                    ' never chosen here.
                    If Me.radEmail.Enabled Then
                        Me.radEmail.Checked = True
                    Else
                        Me.radEmail.Checked = False
                    End If
                    Me.radFax.Checked = False
                    If Not Me.radEmail.Enabled Then
                        Me.radMail.Checked = True
                    Else
                        Me.radMail.Checked = False
                    End If
                    ' Assigning Nothing through the properties disposes the corporate parent table
                    ' and drops the vendor list.
                    Me.CorporateParents = Nothing
                    Me.VendorListItems = Nothing
            End Select
        End Set
    End Property

    Public Property SearchModeEnabled() As Boolean
        Get
            Return Me.grpSearch.Enabled
        End Get

        Set(ByVal value As Boolean)
            ' The three list boxes are toggled along with the group, and their background is
            ' switched between Window and Control so a disabled list also looks disabled.
            Me.grpSearch.Enabled = value
            Me.lstGeographicRegion.Enabled = value
            Me.lstPeerGroup.Enabled = value
            Me.lstStoreType.Enabled = value

            If value Then
                Me.lstGeographicRegion.BackColor = System.Drawing.SystemColors.Window
                Me.lstPeerGroup.BackColor = System.Drawing.SystemColors.Window
                Me.lstStoreType.BackColor = System.Drawing.SystemColors.Window
            Else
                Me.lstGeographicRegion.BackColor = System.Drawing.SystemColors.Control
                Me.lstPeerGroup.BackColor = System.Drawing.SystemColors.Control
                Me.lstStoreType.BackColor = System.Drawing.SystemColors.Control
            End If
        End Set
    End Property

    Public Property VendorListItems() As VendorListItems
        Get
            Return mVendorListItems
        End Get

        Set(ByVal value As VendorListItems)
            mVendorListItems = value
        End Set
    End Property

    Public Property HelpTopicID() As String
        Get
            Return mHelpTopicID
        End Get

        Set(ByVal value As String)
            mHelpTopicID = value
        End Set
    End Property

    Private Property PrimaryKeyValues() As String
        Get
            Return mPrimaryKeyValues
        End Get
        Set(ByVal value As String)
            mPrimaryKeyValues = value
        End Set
    End Property

#End Region

#Region " Class Method Declarations "

    ''' <summary>
    ''' Collects the columns to remove first and removes them afterwards, because removing from
    ''' Columns while enumerating it would break the enumeration. The communication option column is
    ''' kept, and the data columns come back when the next DataSource is assigned.
    ''' </summary>
    Private Sub ClearSearchColumns()
        Dim searchColumnList As New List(Of DataGridViewColumn)
        For Each column As DataGridViewColumn In dgvResults.Columns
            If column.Name.ToUpper <> "EDIT_COMMUNICATIONOPTION".ToUpper Then
                searchColumnList.Add(column)
            End If
        Next
        For Each column As DataGridViewColumn In searchColumnList
            dgvResults.Columns.Remove(column)
        Next
        searchColumnList.Clear()
        searchColumnList = Nothing
    End Sub


    ''' <summary>
    ''' Joins the trimmed ValueMember values of the selected items with commas. For example,
    ''' selected values " 01" and "07" give "01,07". It returns Nothing, not an empty string, when
    ''' nothing is selected, and items that are not a BusinessObject, DataRowView or DataRow add
    ''' nothing.
    ''' </summary>
    Private Function GetSelectedValues(ByVal oListBox As ListBox) As String
        Dim s As String = Nothing

        If Not oListBox Is Nothing Then
            If Not oListBox.SelectedItems Is Nothing Then
                If oListBox.SelectedItems.Count > 0 Then
                    For Each oSelectedItem As Object In oListBox.SelectedItems
                        Dim rValue As String = Nothing
                        If TypeOf oSelectedItem Is BusinessObject Then
                            rValue = Trim(CStr(CType(oSelectedItem, BusinessObject).GetValue(oListBox.ValueMember)))
                        ElseIf TypeOf oSelectedItem Is DataRowView Then
                            ' DataRowView and DataRow items are read through their late-bound
                            ' indexer by column name. The geographic region list binds
                            ' CustomAreasRow objects, so it takes the DataRow branch.
                            rValue = Trim(CStr(oSelectedItem(oListBox.ValueMember)))
                        ElseIf TypeOf oSelectedItem Is DataRow Then
                            rValue = Trim(CStr(oSelectedItem(oListBox.ValueMember)))
                        End If

                        If Not rValue Is Nothing Then
                            If s Is Nothing Then
                                s = rValue
                            Else
                                s &= "," & rValue
                            End If
                        End If
                    Next
                End If
            End If
        End If

        Return s
    End Function

    ''' <summary>
    ''' Gathers every criterion from the controls and passes it to the vendor service agent search.
    ''' The callers cast the result to VendorListItems in vendor mode and to dsCorporateParentAC in
    ''' corporate parent mode.
    ''' </summary>
    Private Function Search(ByVal NewSearchMode As SearchModeEnum) As Object

        Dim countyCodeState As String = Nothing
        Dim corporateParentIdState As String = Nothing
        Dim localMunicipalityIdState As String = Nothing
        Dim peerGroupCodeState As String = Nothing
        Dim statusCodeState As String = Nothing
        Dim vendorPhysicalZipCodeState As String = Nothing
        Dim stampNumber As String = Nothing
        Dim vendorId As String = Nothing
        Dim areaId As String = Nothing
        Dim storeTypeIdsList As String = Nothing
        Dim corporateParentsFlag As Object = Nothing
        Dim vendorListItemsFlag As Object = Nothing

        Try
            ' The grid and the order-by group are hidden while searching. DataBindingComplete and
            ' the SearchMode setter show them again.
            Me.grpOrderBy.Visible = False
            Me.dgvResults.Visible = False
            ' During a recovery replay, the comma-separated vendor IDs replace whatever is typed
            ' in the Vendor ID box.
            If NewSearchMode = SearchModeEnum.VendorListItem AndAlso Not String.IsNullOrEmpty(PrimaryKeyValues) Then
                vendorId = PrimaryKeyValues
            Else
                vendorId = Me.umeVendorID.Text
            End If
            stampNumber = Me.umeStampNumber.Text
            vendorPhysicalZipCodeState = Me.umeZIP.Text
            If Not Me.cboCity.SelectedValue Is Nothing Then localMunicipalityIdState = CType(Me.cboCity.SelectedValue, String)
            peerGroupCodeState = Me.GetSelectedValues(Me.lstPeerGroup)
            storeTypeIdsList = Me.GetSelectedValues(Me.lstStoreType)
            If Not Me.cboCounty.SelectedValue Is Nothing Then countyCodeState = CType(Me.cboCounty.SelectedValue, String)
            If Not Me.cboStatus.SelectedValue Is Nothing Then statusCodeState = Trim(CType(Me.cboStatus.SelectedValue, String))


            ' A recovery replay of corporate parents likewise replaces the corporate parent combo
            ' selection with the file's IDs.
            If NewSearchMode = SearchModeEnum.CorporateParent AndAlso Not String.IsNullOrEmpty(PrimaryKeyValues) Then
                corporateParentIdState = PrimaryKeyValues
            ElseIf Not Me.cboCorpParent.SelectedValue Is Nothing Then
                corporateParentIdState = Trim(CType(Me.cboCorpParent.SelectedValue, String))
            End If
            areaId = Me.GetSelectedValues(Me.lstGeographicRegion)
            ' Only one of the two flags is set to True and the other stays Nothing, which tells
            ' the agent which result type to return.
            Select Case NewSearchMode
                Case SearchModeEnum.CorporateParent
                    corporateParentsFlag = True
                Case SearchModeEnum.VendorListItem
                    vendorListItemsFlag = True
            End Select
            Return ServiceAgents.Instance.VendorServicesAgent().Search( _
                    corporateParentIdState, _
                    Nothing, _
                    Nothing, _
                    Nothing, _
                    statusCodeState, _
                    vendorPhysicalZipCodeState, _
                    localMunicipalityIdState, _
                    countyCodeState, _
                    Nothing, _
                    peerGroupCodeState, _
                    Nothing, _
                    stampNumber, _
                    vendorId, _
                    Nothing, _
                    Nothing, _
                    storeTypeIdsList, _
                    areaId, _
                    Nothing, _
                    Nothing, _
                    vendorListItemsFlag, _
                    corporateParentsFlag)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reorders the result to follow the order of IDs in PrimaryKeyValues. For example, keys
    ''' "300,100" and results [100, 300] give [300, 100]. Items whose ID is not listed are left out,
    ''' repeated keys add nothing twice, and any exception returns the input unchanged. Without
    ''' PrimaryKeyValues the input is returned as is.
    ''' </summary>
    Private Function AttemptSort(ByVal Vl As VendorListItems) As VendorListItems

        If Vl IsNot Nothing AndAlso Vl.Count > 0 AndAlso Not String.IsNullOrEmpty(PrimaryKeyValues) Then
            Dim _vl2 As VendorListItems = Nothing
            Dim _keys As String() = Nothing
            Try
                ' Clear selections
                Me.radOrderByStampNumber.Checked = False
                Me.radOrderByVendorID.Checked = False
                Me.radOrderByVendorName.Checked = False
                ' Set the intended vendors.
                _keys = PrimaryKeyValues.Split(CChar(","))
                _vl2 = New VendorListItems
                ' Loop through each vendor in the original list and add them in their specified order.
                For Each _key As String In _keys
                    Dim _filter As New Filter("VendorId", OperatorType.Equal, _key)
                    Dim _filters As New Filters
                    _filters.Add(_filter, ComparerType.And)
                    Dim _vl3 As VendorListItems = DirectCast(Vl.Search(_filters), VendorListItems)
                    For Each _vli As VendorListItem In _vl3
                        If Not _vl2.Contains(_vli) Then
                            _vl2.Add(_vli)
                        End If
                    Next
                Next
                Return _vl2
            Catch ex As Exception
                Return Vl
            End Try
        Else
            Return Vl
        End If
    End Function

    ''' <summary>
    ''' The items are stored before SearchMode is set. An empty or missing result switches to None,
    ''' which also drops the list, and reports a resource message through RaiseBusinessException.
    ''' </summary>
    Private Sub SearchForVendors()
        'Search for vendors
        Me.VendorListItems = AttemptSort(DirectCast(Search(SearchModeEnum.VendorListItem), VendorListItems))
        If (Not Me.VendorListItems Is Nothing) AndAlso (Me.VendorListItems.Count > 0) Then
            Me.SearchMode = SearchModeEnum.VendorListItem
        Else
            Me.SearchMode = SearchModeEnum.None

            Me.RaiseBusinessException( _
                Rule.LevelTypeEnum.ClientSide, _
                ResourceManager.GetString(10641, Nothing), _
                "", _
                "")
        End If
    End Sub

    ''' <summary>
    ''' The Using block disposes the returned dataset, so a copy of its corporate parent table is
    ''' kept. The CorporateParents setter then owns that copy and disposes it on the next
    ''' assignment.
    ''' </summary>
    Private Sub SearchForCorporateParents()
        'Search for corporate parents
        Using dsVendors As dsCorporateParentAC = DirectCast(Me.Search(SearchModeEnum.CorporateParent), dsCorporateParentAC)
            If (Not dsVendors Is Nothing) Then
                Me.CorporateParents = DirectCast(dsVendors.v_CorporateParent.Copy, dsCorporateParentAC.v_CorporateParentDataTable)
            Else
                Me.CorporateParents = Nothing
            End If
        End Using
        If ((Not Me.CorporateParents Is Nothing) AndAlso (Me.CorporateParents.Rows.Count > 0)) Then
            Me.SearchMode = SearchModeEnum.CorporateParent
        Else
            Me.SearchMode = SearchModeEnum.None

            Me.RaiseBusinessException( _
                Rule.LevelTypeEnum.ClientSide, _
                ResourceManager.GetString(10641, Nothing), _
                "", _
                "")
        End If
    End Sub

    ''' <summary>
    ''' Fills the store type list from locally cached reference data, sorted by description. Each
    ''' lookup control gets its own BindingContext so it keeps its own position.
    ''' </summary>
    Private Sub LoadStoreType()

        Dim oStoreTypes As StoreTypes

        oStoreTypes = New StoreTypes
        With New LocalReferenceData
            .GetData(LocalReferenceData.TableEnum.StoreType, WIC.Vendor.Mapping.StoreTypeMapping.GetMappings(), oStoreTypes, Nothing, False)
        End With
        oStoreTypes.Sort("Description", SortDirection.Ascending)
        ' Make sure binding context is set.
        With Me.lstStoreType
            .BindingContext = New BindingContext
            .DataSource = oStoreTypes
            .ValueMember = "StoreTypeId"
            .DisplayMember = "Description"
        End With
        ' SelectedIndex -1 leaves nothing selected after binding. Verify relies on -1 to mean that
        ' this criterion is unused.
        Me.lstStoreType.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Fills the county combo from cached reference data sorted by name, with a blank county
    ''' inserted at index 0. cboCounty_SelectedIndexChanged treats index 0 like no selection.
    ''' </summary>
    Private Sub LoadCounty()

        Dim oCounties As Counties
        Dim oCounty As County

        oCounties = New Counties
        With New LocalReferenceData
            .GetData(LocalReferenceData.TableEnum.County, WIC.Utilities.Mapping.CountyMapping.GetMappings(), oCounties, Nothing, False)
        End With
        oCounties.Sort("Name", SortDirection.Ascending)
        ' Make sure binding context is set.

        oCounty = New County
        oCounty.Name = String.Empty
        oCounty.CountyCode = String.Empty
        oCounties.Insert(0, oCounty)

        With Me.cboCounty
            .BindingContext = New BindingContext
            ' ValueMember and DisplayMember are set before DataSource here, so the binding is
            ' built once with the right members.
            .ValueMember = "CountyCode"
            .DisplayMember = "Name"
            .DataSource = oCounties
            .SelectedIndex = -1
        End With

    End Sub

    ''' <summary>
    ''' Reloads the city combo, narrowed to the county currently selected in cboCounty and topped
    ''' with a blank entry. It is called whenever a real county is chosen.
    ''' </summary>
    Private Sub LoadCity()

        Dim cityFilters As Filters
        Dim oLocalMunicipalities As LocalMunicipalities
        Dim oLocalMunicipality As LocalMunicipality

        oLocalMunicipalities = New LocalMunicipalities
        With New LocalReferenceData
            .GetData(LocalReferenceData.TableEnum.LocalMunicipality, WIC.Utilities.Mapping.LocalMunicipalityMapping.GetMappings(), oLocalMunicipalities, Nothing, False)
        End With
        cityFilters = New Filters
        If Not Me.cboCounty.SelectedValue Is Nothing Then
            cityFilters.Add(New Filter("CountyCode", OperatorType.Equal, CType(Me.cboCounty.SelectedValue, String)), ComparerType.And)
            oLocalMunicipalities = CType(oLocalMunicipalities.Search(cityFilters), LocalMunicipalities)
        End If

        oLocalMunicipalities.Sort("Name", SortDirection.Ascending)
        ' Make sure binding context is set.

        oLocalMunicipality = New LocalMunicipality
        oLocalMunicipality.Name = String.Empty
        oLocalMunicipality.LocalMunicipalityId = String.Empty
        oLocalMunicipalities.Insert(0, oLocalMunicipality)

        With Me.cboCity
            .BindingContext = New BindingContext
            .ValueMember = "LocalMunicipalityId"
            .DisplayMember = "Name"
            .DataSource = oLocalMunicipalities
            .SelectedIndex = -1
        End With

    End Sub

    Public Sub LoadPeerGroup()
        Dim oPeerGroups As PeerGroups

        oPeerGroups = New PeerGroups
        With New LocalReferenceData
            .GetData(LocalReferenceData.TableEnum.PeerGroup, WIC.Vendor.Mapping.PeerGroupMapping.GetMappings(), oPeerGroups, Nothing, False)
        End With
        oPeerGroups.Sort("Description", SortDirection.Ascending)

        ' Make sure binding context is set.
        With Me.lstPeerGroup
            .BindingContext = New BindingContext
            .ValueMember = "PeerGroupCode"
            .DisplayMember = "Description"
            .DataSource = oPeerGroups
            .SelectedIndex = -1
        End With

    End Sub

    ''' <summary>
    ''' Binds only the ACTIVE = "Y" custom areas, ordered by NAME. The query is materialised with
    ''' ToList because a list control's DataSource needs an IList or IListSource, and a row
    ''' enumeration is neither.
    ''' </summary>
    Public Sub LoadGeographicRegions()
        Dim dsVendor As dsVendorGeographicalAreas = Nothing
        Dim filteredRows As EnumerableRowCollection(Of dsVendorGeographicalAreas.CustomAreasRow) = Nothing
        Try
            dsVendor = ServiceAgents.Instance.VendorServicesAgent().GetVendorGeographicalAreas()
            filteredRows = From row In dsVendor.CustomAreas Where row.ACTIVE = "Y" Order By row.NAME Select row

            With Me.lstGeographicRegion
                .BindingContext = New BindingContext
                .ValueMember = dsVendor.CustomAreas.AREAIDColumn.ColumnName
                .DisplayMember = dsVendor.CustomAreas.NAMEColumn.ColumnName
                .DataSource = filteredRows.ToList
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            dsVendor = Nothing
            filteredRows = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the status combo from the vendor status dictionary list, sorted and topped with a
    ''' blank entry. After the insert the count is at least 1, so the binding branch always runs.
    ''' </summary>
    Private Sub LoadStatus()

        Dim oDictionaryListItem As DictionaryListItem
        Dim oDictionaryListItems As DictionaryListItems

        oDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorStatus, False, False)
        ' Make sure binding context is set.
        With Me.cboStatus
            .BindingContext = New BindingContext
            oDictionaryListItems.Sort("Description", SortDirection.Ascending)
            oDictionaryListItem = New DictionaryListItem
            oDictionaryListItem.ExternalID = String.Empty
            oDictionaryListItem.Description = String.Empty
            oDictionaryListItems.Insert(0, oDictionaryListItem)
            If oDictionaryListItems.Count > 0 Then
                .DataSource = oDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End If
        End With

    End Sub

    ''' <summary>
    ''' The list from the service replaces the freshly created one, then a blank CorporateParent is
    ''' placed at index 0 so the user can choose no corporate parent.
    ''' </summary>
    Private Sub LoadCorporateParent()
        Dim oCorporateParents As CorporateParents = Nothing
        Dim oLocalReferenceData As LocalReferenceData = Nothing

        Try
            oCorporateParents = New CorporateParents

            oCorporateParents = ServiceAgents.Instance.VendorServicesAgent().GetCorporateParents()

            oCorporateParents.Sort("Name", SortDirection.Ascending)

            oCorporateParents.Insert(0, New CorporateParent)
            ' Make sure binding context is set.
            With Me.cboCorpParent
                .BindingContext = New BindingContext
                .ValueMember = "CorporateParentId"
                .DisplayMember = "Name"
                .DataSource = oCorporateParents
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            oCorporateParents = Nothing
            oLocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lookups only when the search group is enabled, so a caller that disables searching
    ''' before Load skips every reference-data call. It ends with SearchMode None to start with an
    ''' empty grid and default radios.
    ''' </summary>
    Private Sub Initialize()
        If Me.grpSearch.Enabled Then
            Me.umeVendorID.Pattern = BusinessRules.GetVendorIDPattern
            Me.umeStampNumber.Pattern = BusinessRules.GetStampNumberPattern
            Me.LoadPeerGroup()
            Me.LoadCounty()
            Me.LoadStoreType()
            Me.LoadStatus()
            Me.LoadCorporateParent()
            Me.LoadGeographicRegions()
            Me.SearchMode = SearchModeEnum.None
        End If
    End Sub

    ''' <summary>
    ''' Gathers every input problem into one Rules set and throws a single
    ''' FormVerificationException, so the search buttons stop before any service call. The sender is
    ''' the clicked button, and its caption is worded into the letter-type message.
    ''' </summary>
    Private Sub Verify(ByVal sender As Object)

        Dim verifyRules As Rules = Nothing

        Try
            ' Clears the highlights from any earlier verification before the new checks run.
            Me.ClearHalo()

            verifyRules = New Rules
            ' The ZIP mask is validated only when something has been typed, so an empty ZIP is
            ' allowed.
            If Me.umeZIP.Text.Trim.Length > 0 Then
                ' This should only get validated if they've typed something in.
                If Not Me.umeZIP.IsValid Then
                    verifyRules.Add( _
                        Rule.LevelTypeEnum.ClientSide, _
                        ResourceManager.GetString(10288, New String() {Me.lblZIP.Text}), _
                        "", _
                        CStr(Me.umeZIP.Tag))
                End If
            End If

            ' Example: a caption of "&Search" becomes "search" after lower-casing and removing the
            ' accelerator "&", and line breaks in the group caption become spaces.
            If Not (Me.radCustomLetterType.Checked OrElse Me.radStandardLetterType.Checked) Then
                verifyRules.Add( _
                    Rule.LevelTypeEnum.ClientSide, _
                    String.Format(Constants.NoFormLetterType, Replace(Me.grpFormLetterType.Text.ToLower, vbCrLf, " "), Replace(sender.Text.ToLower, "&", "")), _
                    "", _
                    CStr(Me.grpFormLetterType.Tag))
            ElseIf Me.radStandardLetterType.Checked AndAlso sender Is Me.btnSearchForCorporateParents Then
                verifyRules.Add( _
                    Rule.LevelTypeEnum.ClientSide, _
                    Constants.NoCorporateParentStandardLetter, _
                    "", _
                    CStr(Me.radStandardLetterType.Tag))
            End If

            ' Adds the resource message 10241 only when every criterion is empty. A recovery
            ' replay passes through its PrimaryKeyValues. The non-short-circuit And evaluates
            ' every operand.
            If Me.cboCounty.SelectedValue Is Nothing And _
                Me.lstPeerGroup.SelectedIndex = -1 And _
                Me.cboCity.SelectedValue Is Nothing And _
                Me.umeVendorID.TextLength = 0 And _
                Me.umeZIP.Text.Trim.Length = 0 And _
                Me.lstStoreType.SelectedIndex = -1 And _
                Me.cboStatus.SelectedValue Is Nothing And _
                (Me.cboCorpParent.SelectedValue Is Nothing And _
                Me.umeStampNumber.TextLength = 0 And _
                Me.lstGeographicRegion.SelectedIndex = -1 And _
                String.IsNullOrEmpty(PrimaryKeyValues)) Then
                verifyRules.Add( _
                    Rule.LevelTypeEnum.ClientSide, _
                    ResourceManager.GetString(10241, Nothing), _
                    "", _
                    "")
            End If

            If Not verifyRules Is Nothing _
                AndAlso verifyRules.Count > 0 Then Throw New FormVerificationException(verifyRules)

        Catch ex As Exception
            Throw ex
        Finally
            verifyRules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Binds the grid to the current result set and sets which communication radios are enabled.
    ''' DataSource is set to Nothing first so that assigning the same object again still rebinds and
    ''' raises DataBindingComplete.
    ''' </summary>
    Public Sub SetSearchResults(ByVal sender As Object)

        Try
            Select Case Me.SearchMode
                Case SearchModeEnum.CorporateParent
                    Me.radEmail.Enabled = True
                    Me.radFax.Enabled = True
                    Me.radMail.Enabled = True

                    Me.ClearSearchColumns()
                    Me.dgvResults.BindingContext = New BindingContext
                    Me.dgvResults.DataSource = Nothing
                    Me.dgvResults.DataSource = Me.CorporateParents
                    Me.dgvResults.Refresh()

                Case SearchModeEnum.VendorListItem
                    Me.ClearSearchColumns()

                    Me.dgvResults.BindingContext = New BindingContext
                    Me.dgvResults.DataSource = Nothing
                    Me.dgvResults.DataSource = Me.VendorListItems
                    Me.dgvResults.Refresh()

                    ' A standard letter in vendor mode allows Mail only, matching
                    ' radStandardLetterType_CheckedChanged.
                    If Me.radStandardLetterType.Checked Then
                        Me.radMail.Checked = True
                        Me.radEmail.Enabled = False
                        Me.radFax.Enabled = False
                    Else
                        Me.radEmail.Enabled = True
                        Me.radFax.Enabled = True
                        Me.radMail.Enabled = True
                    End If

                Case SearchModeEnum.None
                    Me.ClearSearchColumns()
                    Me.dgvResults.DataSource = Nothing
                    Me.dgvResults.Refresh()
                    Me.radEmail.Enabled = True
                    Me.radFax.Enabled = True
                    Me.radMail.Enabled = True
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the parallel column lists and both mappings for the current mode, clearing them
    ''' first. Dictionary.Add throws on a repeated key, so the maps must start empty. In None mode
    ''' every list stays empty and nothing is mapped.
    ''' </summary>
    Private Sub GenerateColumnData()
        Dim fieldMappingList As FieldMappings = Nothing
        Try
            ColumnFormat.Clear()
            ColumnHeading.Clear()
            ColumnMapping.Clear()
            ColumnMinWidth.Clear()
            ColumnOrder.Clear()
            PropertyMapping.Clear()

            Select Case SearchMode
                Case SearchModeEnum.CorporateParent
                    fieldMappingList = WIC.Vendor.Mapping.V_CorporateParentMapping.GetMappings
                    With ColumnOrder
                        ' Visible
                        .Add(dgvCols.CorporateParentName)
                        .Add(dgvCols.CommunicationOption)
                        .Add(dgvCols.CorporateParentEmailAddress)
                        .Add(dgvCols.CorporateParentFaxNumber)
                        .Add(dgvCols.CorporateParentMailingAddress)
                        .Add(dgvCols.CorporateParentMailingCity)
                        .Add(dgvCols.CorporateParentMailingState)
                        .Add(dgvCols.CorporateParentMailingZipCode)
                    End With
                    With ColumnHeading
                        ' Visible
                        .Add(dgvCols.CorporateParentNameHeading)
                        .Add(dgvCols.CommunicationOptionHeading)
                        .Add(dgvCols.CorporateParentEmailAddressHeading)
                        .Add(dgvCols.CorporateParentFaxNumberHeading)
                        .Add(dgvCols.CorporateParentMailingAddressHeading)
                        .Add(dgvCols.CorporateParentMailingCityHeading)
                        .Add(dgvCols.CorporateParentMailingStateHeading)
                        .Add(dgvCols.CorporateParentMailingZipCodeHeading)
                    End With
                    With ColumnFormat
                        ' Visible
                        .Add(dgvCols.CorporateParentNameFormat)
                        .Add(dgvCols.CommunicationOptionFormat)
                        .Add(dgvCols.CorporateParentEmailAddressFormat)
                        .Add(dgvCols.CorporateParentFaxNumberFormat)
                        .Add(dgvCols.CorporateParentMailingAddressFormat)
                        .Add(dgvCols.CorporateParentMailingCityFormat)
                        .Add(dgvCols.CorporateParentMailingStateFormat)
                        .Add(dgvCols.CorporateParentMailingZipCodeFormat)
                    End With
                    With ColumnMinWidth
                        ' Visible
                        .Add(dgvCols.CorporateParentNameMinWidth)
                        .Add(dgvCols.CommunicationOptionMinWidth)
                        .Add(dgvCols.CorporateParentEmailAddressMinWidth)
                        .Add(dgvCols.CorporateParentFaxNumberMinWidth)
                        .Add(dgvCols.CorporateParentMailingAddressMinWidth)
                        .Add(dgvCols.CorporateParentMailingCityMinWidth)
                        .Add(dgvCols.CorporateParentMailingStateMinWidth)
                        .Add(dgvCols.CorporateParentMailingZipCodeMinWidth)
                    End With
                Case SearchModeEnum.VendorListItem
                    fieldMappingList = WIC.Vendor.Mapping.VendorListItemMapping.GetMappings
                    With ColumnOrder
                        ' Visible
                        .Add(dgvCols.VendorListItemStampNumber)
                        .Add(dgvCols.VendorListItemVendorId)
                        .Add(dgvCols.VendorListItemTradeName)
                        .Add(dgvCols.VendorListItemCorporateParentName)
                        .Add(dgvCols.CommunicationOption)
                        .Add(dgvCols.VendorListItemEmailAddress)
                        .Add(dgvCols.VendorListItemFaxNumber)
                        .Add(dgvCols.VendorListItemMailingAddress)
                        .Add(dgvCols.VendorListItemMailingCity)
                        .Add(dgvCols.VendorListItemMailingState)
                        .Add(dgvCols.VendorListItemMailingZipCode)
                    End With
                    With ColumnHeading
                        ' Visible
                        .Add(dgvCols.VendorListItemStampNumberHeading)
                        .Add(dgvCols.VendorListItemVendorIdHeading)
                        .Add(dgvCols.VendorListItemTradeNameHeading)
                        .Add(dgvCols.VendorListItemCorporateParentNameHeading)
                        .Add(dgvCols.CommunicationOptionHeading)
                        .Add(dgvCols.VendorListItemEmailAddressHeading)
                        .Add(dgvCols.VendorListItemFaxNumberHeading)
                        .Add(dgvCols.VendorListItemMailingAddressHeading)
                        .Add(dgvCols.VendorListItemMailingCityHeading)
                        .Add(dgvCols.VendorListItemMailingStateHeading)
                        .Add(dgvCols.VendorlistItemMailingZipCodeHeading)
                    End With
                    With ColumnFormat
                        ' Visible
                        .Add(dgvCols.VendorListItemStampNumberFormat)
                        .Add(dgvCols.VendorListItemVendorIdFormat)
                        .Add(dgvCols.VendorListItemTradeNameFormat)
                        .Add(dgvCols.VendorListItemCorporateParentNameFormat)
                        .Add(dgvCols.CommunicationOptionFormat)
                        .Add(dgvCols.VendorListItemEmailAddressFormat)
                        .Add(dgvCols.VendorListItemFaxNumberFormat)
                        .Add(dgvCols.VendorListItemMailingAddressFormat)
                        .Add(dgvCols.VendorListItemMailingCityFormat)
                        .Add(dgvCols.VendorListItemMailingStateFormat)
                        .Add(dgvCols.VendorlistItemMailingZipCodeFormat)
                    End With
                    With ColumnMinWidth
                        ' Visible
                        .Add(dgvCols.VendorListItemStampNumberMinWidth)
                        .Add(dgvCols.VendorListItemVendorIdMinWidth)
                        .Add(dgvCols.VendorListItemTradeNameMinWidth)
                        .Add(dgvCols.VendorListItemCorporateParentNameMinWidth)
                        .Add(dgvCols.CommunicationOptionMinWidth)
                        .Add(dgvCols.VendorListItemEmailAddressMinWidth)
                        .Add(dgvCols.VendorListItemFaxNumberMinWidth)
                        .Add(dgvCols.VendorListItemMailingAddressMinWidth)
                        .Add(dgvCols.VendorListItemMailingCityMinWidth)
                        .Add(dgvCols.VendorListItemMailingStateMinWidth)
                        .Add(dgvCols.VendorListItemMailingZipCodeMinWidth)
                    End With
            End Select

            ' Loop through each of the database columns and add them to the dictionaries.
            If Not fieldMappingList Is Nothing Then
                ' The communication option column is mapped to itself so AutoFormatColumns formats
                ' it and AutoHideColumns keeps it visible.
                ColumnMapping.Add(dgvCols.CommunicationOption, dgvCols.CommunicationOption)
                PropertyMapping.Add(dgvCols.CommunicationOption, dgvCols.CommunicationOption)
                Dim currentMapping As FieldMapping
                For i As Integer = 0 To fieldMappingList.Count - 1
                    currentMapping = fieldMappingList.Item(i)
                    ' Only data columns named in ColumnOrder are mapped. For example, a
                    ' FieldMapping whose ColumnName is "TradeName" matches the key "TRADENAME" and
                    ' maps it to that mapping's PropertyName.
                    If ColumnOrder.Contains(currentMapping.ColumnName.ToUpper) Then
                        ColumnMapping.Add(currentMapping.ColumnName.ToUpper, currentMapping.PropertyName)
                        PropertyMapping.Add(currentMapping.PropertyName, currentMapping.ColumnName.ToUpper)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            fieldMappingList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Goes through ColumnOrder and applies position, format, minimum width and heading to each
    ''' grid column that ColumnMapping resolves. Keys with no mapping, or with no grid column under
    ''' that name, are skipped.
    ''' </summary>
    Private Sub AutoFormatColumns()
        Dim column As DataGridViewColumn = Nothing
        Dim propertyName As String = Nothing
        Dim headingFont As System.Drawing.Font = Nothing
        Dim fontHeight As Single = 0.0
        Dim headerSize As New System.Drawing.SizeF
        Dim measuredHeadingSize As New System.Drawing.SizeF
        Dim measuredHeadingWidth As Single = 0.0
        With Me.dgvResults
            For Each key As String In ColumnOrder
                If ColumnMapping.ContainsKey(key) Then
                    propertyName = ColumnMapping(key)
                    If .Columns.Contains(propertyName) Then
                        column = .Columns(propertyName)
                        With column
                            ' ColumnOrder and the three lists below are parallel, so a key's
                            ' position in ColumnOrder becomes both the display position and
                            ' the index into ColumnFormat, ColumnMinWidth and ColumnHeading.
                            ' Adding a column to one list without the same position in the
                            ' others shifts every later heading, format and width. The lists are read
                            ' by the key's position, not by DisplayIndex read back (Mono's grid moves the
                            ' columns already placed as it sets one, so the read-back gave another column's).
                            .DisplayIndex = ColumnOrder.IndexOf(key)

                            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                            .DefaultCellStyle.NullValue = String.Empty

                            'Set the format of the cell
                            .DefaultCellStyle.Format = ColumnFormat(ColumnOrder.IndexOf(key))

                            ' CInt rounds half to even, so 157.5 becomes 158 and 90.0 stays 90.
                            .MinimumWidth = CInt(ColumnMinWidth(ColumnOrder.IndexOf(key)))
                            ' Every column starts at its minimum width, so the lists set the
                            ' initial layout.
                            .Width = .MinimumWidth

                            ' Heading
                            .HeaderText = ColumnHeading(ColumnOrder.IndexOf(key))
                            .AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomLeft
                            ' Header clicks are disabled so rows keep the order chosen by the
                            ' order-by radios or by a recovery file.
                            .SortMode = DataGridViewColumnSortMode.NotSortable
                        End With

                    End If

                End If

            Next

        End With
    End Sub

    ''' <summary>
    ''' Hides every grid column that has no PropertyMapping entry, checking both the name as given
    ''' and in upper case. All mapped columns except the communication option become read-only, so
    ''' that combo is the only editable cell.
    ''' </summary>
    Private Sub AutoHideColumns()
        'This procedure hides unbound columns
        Dim col As DataGridViewColumn
        For Each col In dgvResults.Columns
            If Not PropertyMapping.ContainsKey(col.Name) AndAlso Not PropertyMapping.ContainsKey(col.Name.ToUpper) Then
                col.Visible = False
            ElseIf Not col.Name.ToUpper = "EDIT_COMMUNICATIONOPTION" Then
                col.ReadOnly = True
            End If
        Next col

    End Sub

    ''' <summary>
    ''' Resets every criterion, the recovery keys, the letter type and the mode, then calls
    ''' SetSearchResults with Nothing to unbind the grid and enable all three radios again.
    ''' </summary>
    Private Sub ClearSearchCriteria()

        ' Clear vendor information.
        Me.ClearHalo()

        Me.umeVendorID.Text = Nothing
        Me.umeStampNumber.Text = Nothing
        Me.cboStatus.SelectedIndex = -1
        Me.cboStatus.SelectedIndex = -1
        Me.cboCorpParent.SelectedIndex = -1
        Me.cboCorpParent.SelectedIndex = -1
        Me.lstStoreType.SelectedIndex = -1
        Me.lstStoreType.SelectedIndex = -1
        Me.lstPeerGroup.SelectedIndex = -1
        Me.lstPeerGroup.SelectedIndex = -1
        Me.lstGeographicRegion.SelectedIndex = -1
        Me.lstGeographicRegion.SelectedIndex = -1
        Me.cboCounty.SelectedIndex = -1
        Me.cboCounty.SelectedIndex = -1
        Me.cboCity.SelectedIndex = -1
        Me.cboCity.SelectedIndex = -1
        Me.umeZIP.Text = String.Empty
        ' PrimaryKeyValues is cleared here, so LoadRecoveryFile must set it only after clicking
        ' the clear button.
        Me.PrimaryKeyValues = Nothing
        Me.radCustomLetterType.Checked = True
        Me.SearchMode = SearchModeEnum.None
        Me.SetSearchResults(Nothing)
    End Sub

    ''' <summary>
    ''' Clears and drops the column lists and mappings, drops the result references and disposes the
    ''' cached Graphics. On Error Resume Next keeps one failing step from skipping the rest.
    ''' </summary>
    Private Overloads Sub Dispose()

        ' Make sure none of these cause additional errors.
        On Error Resume Next

        If Not mColumnFormat Is Nothing Then
            mColumnFormat.Clear()
            mColumnFormat = Nothing
        End If

        If Not mColumnHeading Is Nothing Then
            mColumnHeading.Clear()
            mColumnHeading = Nothing
        End If

        If Not mColumnMapping Is Nothing Then
            mColumnMapping.Clear()
            mColumnMapping = Nothing
        End If

        If Not mColumnOrder Is Nothing Then
            mColumnOrder.Clear()
            mColumnOrder = Nothing
        End If

        If Not mColumnMinWidth Is Nothing Then
            mColumnMinWidth.Clear()
            mColumnMinWidth = Nothing
        End If

        If Not mCorporateParents Is Nothing Then
            mCorporateParents = Nothing
        End If

        If Not mGraphics Is Nothing Then
            mGraphics.Dispose()
            mGraphics = Nothing
        End If

        If Not mPropertyMapping Is Nothing Then
            mPropertyMapping.Clear()
            mPropertyMapping = Nothing
        End If

        If Not mVendorListItems Is Nothing Then
            mVendorListItems = Nothing
        End If

    End Sub

#End Region

#Region " Form Event Procedures Handler Methods "

    ''' <summary>
    ''' Decides what the communication option cell shows. Mail checked gives Mail. Fax checked gives
    ''' Fax when a fax number exists and Mail otherwise. Otherwise, if E-mail is checked or the cell
    ''' has no value yet, the first available of E-mail, Fax and Mail is used. Example: E-mail
    ''' checked, empty e-mail and a fax number gives Fax.
    ''' </summary>
    Private Sub FormatCommunicationOption(ByVal e As DataGridViewCellFormattingEventArgs)
        Dim dgvRow As DataGridViewRow = Nothing
        Dim dgvEmailCell As DataGridViewCell = Nothing
        Dim dgvMailingAddressCell As DataGridViewCell = Nothing
        Dim dgvFaxCell As DataGridViewCell = Nothing
        Dim dgvZipCodeCell As DataGridViewCell = Nothing
        dgvRow = Me.dgvResults.Rows(e.RowIndex)

        Select Case SearchMode
            Case SearchModeEnum.CorporateParent
                ' Get a reference to the relevent cells
                dgvEmailCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentEmailAddress))
                dgvFaxCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentFaxNumber))
                dgvMailingAddressCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingAddress))
                dgvZipCodeCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingZipCode))
            Case SearchModeEnum.VendorListItem
                ' Get a reference to the relevent cells
                dgvEmailCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemEmailAddress))
                dgvFaxCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemFaxNumber))
                dgvMailingAddressCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingAddress))
                dgvZipCodeCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingZipCode))
        End Select


        ' When no radio is checked and the cell already holds a value, such as a user choice or a
        ' recovery file value, none of these branches change it. That is why the radios are
        ' cleared before per-row edits.
        If Me.radMail.Checked Then
            e.Value = Constants.MailValue
        ElseIf Me.radFax.Checked Then
            ' Check to see if Fax value exists, if not, display as Mail
            If Not IsDBNull(dgvFaxCell.Value) AndAlso _
                Not IsNothing(dgvFaxCell.Value) AndAlso _
                CStr(dgvFaxCell.Value).Length > 0 Then
                e.Value = Constants.FaxValue
            Else
                e.Value = Constants.MailValue
            End If
        Else
            ' Either E-mail is checked, or no option is set for the cell yet. So we should assume Email then Fax, then Mail.
            If Me.radEmail.Checked OrElse _
               IsDBNull(e.Value) OrElse _
               IsNothing(e.Value) OrElse _
               CStr(e.Value).Length = 0 Then

                If Not IsDBNull(dgvEmailCell.Value) AndAlso _
                    Not IsNothing(dgvEmailCell.Value) AndAlso _
                    CStr(dgvEmailCell.Value).Length > 0 Then
                    e.Value = Constants.EmailValue
                ElseIf Not IsDBNull(dgvFaxCell.Value) AndAlso _
                    Not IsNothing(dgvFaxCell.Value) AndAlso _
                    CStr(dgvFaxCell.Value).Length > 0 Then
                    e.Value = Constants.FaxValue
                Else
                    e.Value = Constants.MailValue
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the row's combo with the choices that suit it: E-mail when E-mail is enabled and an
    ''' e-mail exists, Fax on the same terms, and always Mail. Then it stores the displayed value as
    ''' the cell value. With a standard letter in vendor mode only Mail is offered.
    ''' </summary>
    Private Sub SetCommunicationOptionDropDown(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim dgvRow As DataGridViewRow = Nothing
        Dim dgvEmailCell As DataGridViewCell = Nothing
        Dim dgvMailingAddressCell As DataGridViewCell = Nothing
        Dim dgvFaxCell As DataGridViewCell = Nothing
        dgvRow = Me.dgvResults.Rows(e.RowIndex)
        dgvEmailCell = Nothing
        dgvMailingAddressCell = Nothing
        dgvFaxCell = Nothing
        Dim dgvZipCodeCell As DataGridViewCell = Nothing
        dgvRow = Me.dgvResults.Rows(e.RowIndex)

        Select Case SearchMode
            Case SearchModeEnum.CorporateParent
                ' Get a reference to the relevent cells
                dgvEmailCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentEmailAddress))
                dgvFaxCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentFaxNumber))
                dgvMailingAddressCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingAddress))
                dgvZipCodeCell = dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingZipCode))
            Case SearchModeEnum.VendorListItem
                ' Get a reference to the relevent cells
                dgvEmailCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemEmailAddress))
                dgvFaxCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemFaxNumber))
                dgvMailingAddressCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingAddress))
                dgvZipCodeCell = dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingZipCode))
        End Select

        Dim _dataSource As New List(Of String)
        ' Add options to the datasource for the list, ordered by most desired selection first.
        ' Skip any option that is not an option and/or has not been enabled.
        If Me.radEmail.Enabled AndAlso _
           Not IsDBNull(dgvEmailCell.Value) AndAlso _
           Not IsNothing(dgvEmailCell.Value) AndAlso _
           CStr(dgvEmailCell.Value).Length > 0 Then
            _dataSource.Add(Constants.EmailValue)
        End If

        If Me.radFax.Enabled AndAlso _
           Not IsDBNull(dgvFaxCell.Value) AndAlso _
           Not IsNothing(dgvFaxCell.Value) AndAlso _
           CStr(dgvFaxCell.Value).Length > 0 Then
            _dataSource.Add(Constants.FaxValue)
        End If

        _dataSource.Add(Constants.MailValue)

        ' Set the datasource and value for the cell now.
        With DirectCast(dgvRow.Cells(e.ColumnIndex), DataGridViewComboBoxCell)
            ' The item list must be in place before a value is assigned, because a combo cell
            ' value missing from its list raises DataError, which this form cancels.
            .DataSource = _dataSource
            ' FormattedValue is the text FormatCommunicationOption produced, so the stored choice
            ' starts equal to what the user saw.
            .Value = .FormattedValue
        End With
    End Sub


#End Region

#Region " Control Event Procedures Handler Methods "

    Private Sub frmSendGroupLetters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Points the help provider at the help file under the application base directory and
            ' opens the topic held in HelpTopicID when help is asked for on this form.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC_System, HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, Me.HelpTopicID)

            ' Initialize runs inside this Try, so a failing lookup load is reported through
            ' HandleException and the cursor is still restored.
            Me.Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws before SearchForVendors when input is invalid, so no search runs and the grid
    ''' keeps its previous contents.
    ''' </summary>
    Private Sub btnSearchForVendors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchForVendors.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verify input
            Me.Verify(sender)
            ' Search for vendors
            Me.SearchForVendors()

            Me.SetSearchResults(sender)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSearchForCorporateParents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchForCorporateParents.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verify input
            Me.Verify(sender)
            ' Search for Corporate Parents
            Me.SearchForCorporateParents()

            ' Set the Search Mode and Results
            Me.SetSearchResults(sender)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Converts the displayed communication option of a row into a receipt mode. The "" &amp;
    ''' prefix turns a Nothing FormattedValue into an empty string, which maps to Unknown.
    ''' </summary>
    Private Function GetRecipientMode(ByVal oRow As DataGridViewRow) As MailMergeMedium.ReceiptModeEnum

        If oRow.DataGridView.Columns.Contains(dgvCols.CommunicationOption) Then
            Select Case "" & oRow.Cells(dgvCols.CommunicationOption).FormattedValue
                Case Constants.EmailValue
                    Return MailMergeMedium.ReceiptModeEnum.Email
                Case Constants.FaxValue
                    Return MailMergeMedium.ReceiptModeEnum.Fax
                Case Constants.MailValue
                    Return MailMergeMedium.ReceiptModeEnum.Mail
                Case Else
                    Return MailMergeMedium.ReceiptModeEnum.Unknown
            End Select
        End If

    End Function

    ''' <summary>
    ''' Builds one MailMergeItem for each selected row. It walks Rows rather than SelectedRows, so
    ''' items follow the grid's display order. If an error occurs, the partial list is cleared and
    ''' the exception is rethrown.
    ''' </summary>
    Private Function GetMailMergeItems() As MailMergeItems
        Dim addressItem As MailMergeItem
        Dim corpParentItem As MailMergeItem
        Dim items As MailMergeItems
        items = Nothing
        Try
            items = New MailMergeItems
            For Each dgvRow As DataGridViewRow In Me.dgvResults.Rows
                If dgvRow.Selected Then
                    Select Case Me.SearchMode
                        Case SearchModeEnum.CorporateParent
                            corpParentItem = New MailMergeItem
                            With corpParentItem
                                .Medium.ReceiptMode = GetRecipientMode(dgvRow)
                                .PrimaryFieldName = "CorporateParentId"
                                ' The ID column is read by its raw name because it has no
                                ' ColumnMapping entry. Every other field goes through
                                ' ColumnMapping to reach the property-named grid column.
                                .PrimaryFieldValue = "" & dgvRow.Cells(dgvCols.CorporateParentId).Value
                                .PrimaryFieldDescription = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentName)).Value
                                .Recipient.DisplayName = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentName)).Value
                                .Recipient.AddressLine1 = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingAddress)).Value
                                .Recipient.City = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingCity)).Value
                                .Recipient.ST = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingState)).Value
                                ' FormattedValue is read so the ZIP carries the display format.
                                ' For example, 123456789 becomes 12345-6789.
                                .Recipient.ZipCode = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentMailingZipCode)).FormattedValue
                                .Recipient.RalrivelContactEmail = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentEmailAddress)).Value
                                .Recipient.FaxNumber = "" & dgvRow.Cells(ColumnMapping(dgvCols.CorporateParentFaxNumber)).Value
                            End With
                            items.Add(corpParentItem)
                        Case SearchModeEnum.VendorListItem
                            addressItem = New MailMergeItem
                            With addressItem
                                .Medium.ReceiptMode = GetRecipientMode(dgvRow)
                                .PrimaryFieldName = "VendorId"
                                .PrimaryFieldValue = "" & dgvRow.Cells(dgvCols.VendorListItemVendorId).Value
                                .PrimaryFieldDescription = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemTradeName)).Value
                                .Recipient.DisplayName = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemTradeName)).Value
                                .Recipient.AddressLine1 = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingAddress)).Value
                                .Recipient.City = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingCity)).Value
                                .Recipient.ST = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingState)).Value
                                .Recipient.ZipCode = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemMailingZipCode)).FormattedValue
                                .Recipient.RalrivelContactEmail = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemEmailAddress)).Value
                                .Recipient.FaxNumber = "" & dgvRow.Cells(ColumnMapping(dgvCols.VendorListItemFaxNumber)).Value
                            End With
                            items.Add(addressItem)
                        Case Else
                            ' A selected row while no mode is set is reported through
                            ' RaiseBusinessException instead of being added.
                            Me.RaiseBusinessException(Rule.LevelTypeEnum.ClientSide, Constants.NoSearchMode, "", "")
                    End Select
                End If
            Next
        Catch ex As Exception
            If (Not items Is Nothing) Then
                items.Clear()
                items = Nothing
            End If
            ' We want to throw all exceptions, so simply rethrow what we received.
            Throw ex
        End Try
        Return items
    End Function

    ''' <summary>
    ''' Asks for confirmation with the number of selected rows. For example, 3 rows in vendor mode
    ''' gives "You selected 3 vendor(s) to receive letter(s).". The result is True only for Yes.
    ''' </summary>
    Private Function AskReceiveQuestion() As Boolean
        Dim message As String = Nothing
        If Me.SearchMode = SearchModeEnum.CorporateParent Then
            message = "You selected " & Me.dgvResults.SelectedRows.Count & " corporate parent(s) to receive letter(s)." & vbCrLf & "Are you sure you want to continue?"
        Else
            message = "You selected " & Me.dgvResults.SelectedRows.Count & " vendor(s) to receive letter(s)." & vbCrLf & "Are you sure you want to continue?"
        End If
        Return Me.AskQuestion(message, Me.Text) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' Checks, in order, for a selection, a letter type, and standard letters sent to corporate
    ''' parents, then asks for confirmation. Custom letters get mail merge items in a custom letter
    ''' dialog. Standard letters get only the selected vendor IDs in a group letter dialog.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        Dim vendorIds As ArrayList = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            If Me.dgvResults.SelectedRows Is Nothing OrElse _
                Me.dgvResults.SelectedRows.Count = 0 Then
                Select Case Me.SearchMode
                    Case SearchModeEnum.CorporateParent
                        Me.RaiseBusinessException( _
                            Rule.LevelTypeEnum.ClientSide, _
                            String.Format(Constants.NoCorporateParentSelected, Me.Text.ToLower), _
                            "", _
                            CStr(Me.dgvResults.Tag))
                    Case SearchModeEnum.VendorListItem
                        Me.RaiseBusinessException( _
                            Rule.LevelTypeEnum.ClientSide, _
                            String.Format(Constants.NoVendorSelected, Me.Text.ToLower), _
                            "", _
                            CStr(Me.dgvResults.Tag))
                    Case SearchModeEnum.None
                        ' To get this far on either a corporate parent or vendor search, the requirement is that they would
                        ' have had to enter a form letter type.
                        Me.RaiseBusinessException( _
                            Rule.LevelTypeEnum.ClientSide, _
                            String.Format(Constants.NoCurrentSearch, Me.grpSearch.Text.ToLower, Me.Text.ToLower), _
                            "", _
                            CStr(Me.dgvResults.Tag))
                End Select
            ElseIf (Not Me.radCustomLetterType.Checked AndAlso Not Me.radStandardLetterType.Checked) Then
                ' Verify that the form letter type is chosen.
                Me.RaiseBusinessException( _
                    Rule.LevelTypeEnum.ClientSide, _
                    String.Format(Constants.NoFormLetterType, Replace(Me.grpFormLetterType.Text.ToLower, vbCrLf, " "), Me.Text.ToLower), _
                    "", _
                    CStr(Me.grpFormLetterType.Tag))
            ElseIf (Me.radStandardLetterType.Checked AndAlso Me.SearchMode = SearchModeEnum.CorporateParent) Then
                ' Never gets this far, but we want to make sure that we do not allow this.
                Me.RaiseBusinessException( _
                    Rule.LevelTypeEnum.ClientSide, _
                    String.Format(Constants.NoCorporateParentStandardLetter), _
                    "", _
                    CStr(Me.radStandardLetterType.Tag))
            Else
                Me.ClearHalo()
                ' Ask whether the user is sure they wish to continue with printing mail merge letters.
                If AskReceiveQuestion() Then
                    If Me.radCustomLetterType.Checked Then
                        Using oForm As New frmVendorLetterGenerationCustom(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.LogoApplication, ResourceManager.IconDimension.Default), "Custom " & Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FormLetterTypes, CStr(Dictionary.FormLetterTypesEnum.RegularFormLetter), True))
                            oForm.MailMergeItems = Me.GetMailMergeItems()
                            oForm.ShowDialog()
                        End Using
                    ElseIf Me.radStandardLetterType.Checked Then
                        vendorIds = New ArrayList
                        ' Only non-empty vendor IDs are passed on. The communication option column
                        ' is not read here, because standard letters are limited to mail.
                        For Each row As DataGridViewRow In Me.dgvResults.SelectedRows
                            Dim vendorId As String = "" & row.Cells(dgvCols.VendorListItemVendorId).Value
                            If Not String.IsNullOrEmpty(vendorId) Then
                                vendorIds.Add(vendorId)
                            End If
                        Next
                        Using form As New frmVendorLetterGeneration
                            form.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FormLetterTypes, CStr(Dictionary.FormLetterTypesEnum.RegularFormLetter), True)
                            ' To ensure that the items are sorted alphabetically, we want to
                            ' change the processing to deal with the list of Ids that are being passed in.
                            form.SelectedVendorIds = vendorIds
                            ' Flag this as a group letter download.
                            form.IsPrintGroupLetter = True
                            form.ShowDialog()
                        End Using
                    End If
                Else
                    ' Reset focus to results after cancel the prompt.
                    Me.dgvResults.Focus()
                End If

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' The ID list is released whether or not the dialog opened.
            If (Not vendorIds Is Nothing) Then
                vendorIds.Clear()
                vendorIds = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is the blank county, so only an index above 0 loads and enables the city list. The
    ''' blank entry and no selection both clear and disable the city.
    ''' </summary>
    Private Sub cboCounty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCounty.SelectedIndexChanged
        If Me.cboCounty.SelectedIndex > 0 Then
            LoadCity()
            Me.cboCity.Enabled = True
        Else
            Me.cboCity.SelectedIndex = -1
            Me.cboCity.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' close this form
            Me.DialogResult = DialogResult.None
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Marks every row selected, which is also how a recovery replay selects all the rows it
    ''' loaded.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectAll.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Select all records
            For Each oRow As DataGridViewRow In Me.dgvResults.Rows
                If Not oRow.Selected Then
                    oRow.Selected = True
                End If
            Next
            Me.dgvResults.Refresh()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeZIP_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles umeZIP.LostFocus
        Try
            Me.Cursor = Cursors.WaitCursor

            ' A five-digit ZIP gets "0000" appended. For example, 12345 becomes 123450000 and
            ' shows as 12345-0000 under the ZIP format.
            If Me.umeZIP.Text.Length = 5 Then
                With New System.Text.StringBuilder
                    .Append(Me.umeZIP.Text)
                    .Append("0000")
                    Me.umeZIP.Text = .ToString
                End With
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClearSearchCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSearchCriteria.Click
        Try
            Me.ClearSearchCriteria()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Starting an edit in the communication option column unchecks all three radios.
    ''' FormatCommunicationOption then keeps each row's own choice instead of applying one radio to
    ''' every row.
    ''' </summary>
    Private Sub dgvResults_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvResults.CellBeginEdit
        Try
            If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
                If dgvResults.Columns(e.ColumnIndex).Name.ToUpper = dgvCols.CommunicationOption Then
                    Me.radEmail.Checked = False
                    Me.radFax.Checked = False
                    Me.radMail.Checked = False
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The drop-down items are built only when the visible grid enters the communication option
    ''' cell, which avoids doing this work for cell entries while the grid is hidden during a
    ''' search.
    ''' </summary>
    Private Sub dgvResults_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvResults.CellEnter
        Try
            If Me.dgvResults.Visible Then
                If e.ColumnIndex >= 0 AndAlso _
                   e.RowIndex >= 0 AndAlso _
                   dgvResults.Columns(e.ColumnIndex).Name.ToUpper = dgvCols.CommunicationOption Then
                    SetCommunicationOptionDropDown(e)
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the column's Format string itself: date values use the date format, and numeric text
    ''' goes through Double so digit masks apply to text columns. For example, "5551234567" becomes
    ''' 555-123-4567. If formatting throws, FormattingApplied is set to False so the grid formats
    ''' the value itself.
    ''' </summary>
    Private Sub dgvResults_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvResults.CellFormatting
        Try
            If e.ColumnIndex >= 0 AndAlso _
               e.RowIndex >= 0 Then
                If dgvResults.Columns(e.ColumnIndex).Name.ToUpper = dgvCols.CommunicationOption Then
                    FormatCommunicationOption(e)
                Else
                    If Not IsDBNull(e.Value) AndAlso _
                       Not IsNothing(e.Value) AndAlso _
                       CStr(e.Value).Length > 0 AndAlso _
                       Not e.CellStyle.Format Is Nothing AndAlso _
                       e.CellStyle.Format.Length > 0 Then
                        If IsDate(e.Value) Then
                            e.Value = CDate(e.Value).ToString(e.CellStyle.Format)
                        ElseIf IsNumeric(e.Value) Then
                            e.Value = CDbl(e.Value).ToString(e.CellStyle.Format)
                        Else
                            e.Value = Format(e.Value, e.CellStyle.Format)
                        End If
                        e.FormattingApplied = True
                    End If
                End If
            End If
        Catch ex As Exception
            e.FormattingApplied = False
        End Try

    End Sub

    ''' <summary>
    ''' Runs after every bind. GenerateColumnData must come first because AutoFormatColumns and
    ''' AutoHideColumns read what it builds. The grid becomes visible again here after Search hid
    ''' it.
    ''' </summary>
    Private Sub dgvResults_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgvResults.DataBindingComplete
        Try
            GenerateColumnData()
            AutoFormatColumns()
            AutoHideColumns()
            Select Case Me.SearchMode
                Case SearchModeEnum.CorporateParent
                    Me.dgvResults.Refresh()
                    Me.dgvResults.Visible = True
                Case SearchModeEnum.VendorListItem
                    'set the sort order based on the selected option radio button
                    Me.radOrderByStampNumber_CheckedChanged(Nothing, Nothing)
                    Me.dgvResults.Refresh()
                    Me.dgvResults.Visible = True
            End Select
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the radio being unchecked, so it acts only when checked.
    ''' RevertSort drops the previous order before sorting ascending on the property mapped to the
    ''' stamp column. Before the first bind the mapping is empty and nothing happens.
    ''' </summary>
    Private Sub radOrderByStampNumber_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radOrderByStampNumber.CheckedChanged
        Try
            If Me.radOrderByStampNumber.Checked AndAlso Not Me.VendorListItems Is Nothing AndAlso ColumnMapping.ContainsKey(dgvCols.VendorListItemStampNumber) Then
                Me.VendorListItems.RevertSort()
                Me.VendorListItems.Sort(ColumnMapping(dgvCols.VendorListItemStampNumber), SortDirection.Ascending)
                Me.dgvResults.Refresh()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts by vendor ID in the same way. The ColumnMapping guard skips sorting until a vendor
    ''' bind has mapped the column.
    ''' </summary>
    Private Sub radOrderByVendorID_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radOrderByVendorID.CheckedChanged
        Try
            If Me.radOrderByVendorID.Checked AndAlso Not Me.VendorListItems Is Nothing AndAlso ColumnMapping.ContainsKey(dgvCols.VendorListItemVendorId) Then
                Me.VendorListItems.RevertSort()
                Me.VendorListItems.Sort(ColumnMapping(dgvCols.VendorListItemVendorId), SortDirection.Ascending)
                Me.dgvResults.Refresh()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts by trade name in the same way.
    ''' </summary>
    Private Sub radOrderByVendorName_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radOrderByVendorName.CheckedChanged
        Try
            If Me.radOrderByVendorName.Checked AndAlso Not Me.VendorListItems Is Nothing AndAlso ColumnMapping.ContainsKey(dgvCols.VendorListItemTradeName) Then
                Me.VendorListItems.RevertSort()
                Me.VendorListItems.Sort(ColumnMapping(dgvCols.VendorListItemTradeName), SortDirection.Ascending)
                Me.dgvResults.Refresh()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Collects the enabled communication radios by tab index and finds the smallest index. If none
    ''' is enabled, the minimum stays Integer.MaxValue.
    ''' </summary>
    Private Sub btnSearchForVendors_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearchForVendors.LostFocus
        Dim tabIndices As Dictionary(Of Integer, RadioButton) = Nothing
        Dim minKey As Integer
        Try
            tabIndices = New Dictionary(Of Integer, RadioButton)
            If Me.radEmail.Enabled Then
                tabIndices.Add(Me.radEmail.TabIndex, Me.radEmail)
            End If
            If Me.radFax.Enabled Then
                tabIndices.Add(Me.radFax.TabIndex, Me.radFax)
            End If
            If Me.radMail.Enabled Then
                tabIndices.Add(Me.radMail.TabIndex, Me.radMail)
            End If
            minKey = Integer.MaxValue
            For Each key As Integer In tabIndices.Keys
                If key < minKey Then
                    minKey = key
                End If
            Next

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            If Not tabIndices Is Nothing Then
                tabIndices.Clear()
                tabIndices = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Refreshing the grid makes it raise CellFormatting again, so every communication option cell
    ''' is worked out again under the newly checked radio. Only the radio becoming checked triggers
    ''' it.
    ''' </summary>
    Private Sub radEmail_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radEmail.CheckedChanged
        Try
            If Me.dgvResults.Visible Then
                If Me.radEmail.Checked Then
                    Me.dgvResults.Refresh()
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radFax_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radFax.CheckedChanged
        Try
            If Me.dgvResults.Visible Then
                If Me.radFax.Checked Then
                    Me.dgvResults.Refresh()
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub radMail_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radMail.CheckedChanged
        Try
            If Me.dgvResults.Visible Then
                If Me.radMail.Checked Then
                    Me.dgvResults.Refresh()
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A custom letter allows all three communication media again.
    ''' </summary>
    Private Sub radCustomLetterType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radCustomLetterType.CheckedChanged
        Try
            If Me.radCustomLetterType.Checked Then
                Me.radFax.Enabled = True
                Me.radMail.Enabled = True
                Me.radEmail.Enabled = True
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Standard letters cannot go to corporate parents, so existing corporate parent results are
    ''' dropped through None mode and unbound. Otherwise Mail is forced and the other two radios are
    ''' disabled.
    ''' </summary>
    Private Sub radStandardLetterType_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radStandardLetterType.CheckedChanged
        Try
            If Me.radStandardLetterType.Checked Then
                Select Case Me.SearchMode
                    Case SearchModeEnum.CorporateParent
                        Me.SearchMode = SearchModeEnum.None
                        Me.SetSearchResults(sender)
                    Case SearchModeEnum.None, SearchModeEnum.VendorListItem
                        Me.radMail.Checked = True
                        Me.radEmail.Enabled = False
                        Me.radFax.Enabled = False
                End Select
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the grid's DataError, which suppresses the default error dialog, for example when a
    ''' combo cell value is missing from its item list.
    ''' </summary>
    Private Sub dgvResults_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvResults.DataError
        e.Cancel = True
    End Sub

#End Region

#Region " Class Utility Function Declarations "

    ''' <summary>
    ''' Checks write permission for form letters and for vendor custom letters, reporting each
    ''' missing one through RaiseBusinessException with a resource message. It ends by returning
    ''' True.
    ''' </summary>
    Public Function CheckPreConditionsOK() As Boolean
        ' Check if SecurityAccess Preconditions are met.
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.FormLetters) Then
            RaiseBusinessException(Rule.LevelTypeEnum.ClientSide, ResourceManager.GetString(5109, New String() {"Send", "Form Letters"}), "", "")
        End If

        ' Check if add new form letter permission.
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Write, WIC.Security.FeatureTypeEnum.VendorCustomLetter) Then
            RaiseBusinessException(Rule.LevelTypeEnum.ClientSide, ResourceManager.GetString(5110, New String() {"add", Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.FormLetterTypes, CStr(Dictionary.FormLetterTypesEnum.RegularFormLetter), False), CStr(True)}), "", "")
        End If

        Return True
    End Function

    ''' <summary>Load Recovery Options</summary>
    ''' <param name="DataItems">Data Item (Vendor, CorpParent) Key, Communication Option Value</param>
    ''' <remarks></remarks>
    Private Sub LoadRecoveryOptions(ByVal DataItems As Dictionary(Of String, String))

        ' Writes the communication options from a recovery file into the grid rows whose ID
        ' matches a dictionary key. Any mode other than vendor or corporate parent throws
        ' FileLoadException, which LoadRecoveryFile turns into its invalid-file message.
        Dim keyColumnName As String = Nothing

        'Set the item ID column to use based on search mode
        Select Case SearchMode
            Case SearchModeEnum.CorporateParent
                keyColumnName = dgvCols.CorporateParentId
            Case SearchModeEnum.VendorListItem
                keyColumnName = dgvCols.VendorListItemVendorId
            Case Else
                Throw New IO.FileLoadException
        End Select

        'Set default option
        Me.radEmail.Checked = False
        Me.radFax.Checked = False
        Me.radMail.Checked = False

        Dim keyCell As DataGridViewCell
        Dim optionCell As DataGridViewCell

        Dim row As DataGridViewRow
        Dim com As DataGridViewCellEventArgs

        For Each row In dgvResults.Rows

            keyCell = row.Cells(keyColumnName)
            optionCell = row.Cells(dgvCols.CommunicationOption)

            If DataItems.ContainsKey("" & keyCell.Value) Then

                com = New DataGridViewCellEventArgs(optionCell.OwningColumn.Index, optionCell.OwningRow.Index)
                ' The combo's item list is built before the value is assigned. For example, vendor
                ' 1001 with a fax number accepts a file value of "Fax".
                Me.SetCommunicationOptionDropDown(com)

                optionCell.Value = DataItems("" & keyCell.Value)
            End If

        Next

    End Sub

    ''' <summary>Load Form Letter Recovery File</summary>
    ''' <param name="FileName">Path to Recovery Xml file</param>
    ''' <remarks></remarks>
    Private Sub LoadRecoveryFile(ByVal FileName As String)

        ' Reads a recovery file shaped like Vendors/Vendor or CorporateParents/CorporateParent
        ' elements, each with an ID and a CommunicationOption attribute. It then clears the
        ' criteria, replays the search for those IDs, applies the stored options and selects all
        ' rows. Any failure becomes a single invalid-file message.
        Dim xmlDoc As XmlDocument = Nothing

        Try

            xmlDoc = New XmlDocument
            ' With no resolver, loading does not fetch external resources such as DTDs or external
            ' entities named in the file.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(FileName)

            Dim vendorNodes As XmlNodeList = xmlDoc.SelectNodes("/Vendors/Vendor")
            Dim corpParentNodes As XmlNodeList = xmlDoc.SelectNodes("/CorporateParents/CorporateParent")

            Dim vendorItems As New Dictionary(Of String, String)
            Dim corpParentItems As New Dictionary(Of String, String)

            Dim recoverySearchMode As SearchModeEnum = SearchModeEnum.None
            Dim searchValue As String = String.Empty

            'Gather all of the file values
            If vendorNodes IsNot Nothing AndAlso vendorNodes.Count > 0 Then
                recoverySearchMode = SearchModeEnum.VendorListItem
                For Each element As XmlElement In vendorNodes
                    'VendorID, CommunicationOption
                    Dim vendorId As String = Nothing
                    Dim communicationOption As String = Nothing
                    If element.HasAttribute("VendorID") Then vendorId = String.Concat("", element.Attributes("VendorID").Value)
                    If element.HasAttribute("CommunicationOption") Then communicationOption = String.Concat("", element.Attributes("CommunicationOption").Value)
                    If Not String.IsNullOrEmpty(vendorId) AndAlso Not String.IsNullOrEmpty(communicationOption) AndAlso Not vendorItems.ContainsKey(vendorId) Then
                        vendorItems.Add(vendorId, communicationOption)
                        ' Builds the comma-separated key list in file order. For example, IDs 1001
                        ' and 1002 give "1001,1002", which AttemptSort later uses to order the
                        ' rows.
                        If searchValue.Length > 0 Then searchValue += ","
                        searchValue += vendorId
                    End If
                Next
            ElseIf corpParentNodes IsNot Nothing AndAlso corpParentNodes.Count > 0 Then
                recoverySearchMode = SearchModeEnum.CorporateParent
                For Each element As XmlElement In corpParentNodes
                    'CorporateParentID, CommunicationOption
                    Dim corpParentId As String = Nothing
                    Dim communicationOption As String = Nothing
                    If element.HasAttribute("CorporateParentID") Then corpParentId = String.Concat("", element.Attributes("CorporateParentID").Value)
                    If element.HasAttribute("CommunicationOption") Then communicationOption = String.Concat("", element.Attributes("CommunicationOption").Value)
                    If Not String.IsNullOrEmpty(corpParentId) AndAlso Not String.IsNullOrEmpty(communicationOption) AndAlso Not vendorItems.ContainsKey(corpParentId) Then
                        vendorItems.Add(corpParentId, communicationOption)
                        If searchValue.Length > 0 Then searchValue += ","
                        searchValue += corpParentId
                    End If
                Next
            End If

            If vendorItems IsNot Nothing AndAlso vendorItems.Count > 0 Then

                ' Clicking Clear also clears PrimaryKeyValues, so the keys are assigned only after
                ' it.
                btnClearSearchCriteria.PerformClick()
                radCustomLetterType.Checked = True

                Me.PrimaryKeyValues = searchValue

                Select Case recoverySearchMode

                    Case SearchModeEnum.CorporateParent
                        ' The search button's own handler catches and reports its errors, so a
                        ' failed search does not reach the catch below, and the options are still
                        ' applied to whatever rows exist.
                        btnSearchForCorporateParents.PerformClick()
                        Me.LoadRecoveryOptions(vendorItems)
                        btnSelectAll.PerformClick()
                    Case SearchModeEnum.VendorListItem
                        btnSearchForVendors.PerformClick()
                        Me.LoadRecoveryOptions(vendorItems)
                        btnSelectAll.PerformClick()
                End Select
            Else
                Throw New IO.FileLoadException
            End If


        Catch ex As Exception

            'We only want to recast this error (control bound)
            Me.RaiseBusinessException(Rule.LevelTypeEnum.ClientSide, "Invalid recovery file.  Please select another file and try again.", "", "")

        Finally

            xmlDoc = Nothing
            ' The keys are cleared on every exit path, so later manual searches use the typed
            ' criteria again.
            Me.PrimaryKeyValues = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick one existing XML file, starting in the Personal folder, and replays it.
    ''' The dialog is disposed in Finally.
    ''' </summary>
    Private Sub btnLoadRecoveryFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoadRecoveryFile.Click

        Dim form As OpenFileDialog = Nothing

        Try

            form = New OpenFileDialog
            form.Title = "Select Recovery File"
            form.Filter = "Xml File (*.xml)|*.xml"
            form.AddExtension = True
            form.Multiselect = False
            form.CheckFileExists = True
            form.CheckPathExists = True
            form.ShowReadOnly = True
            form.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

            If form.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                LoadRecoveryFile(form.FileName)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            If form IsNot Nothing Then
                form.Dispose()
                form = Nothing
            End If
        End Try

    End Sub

#End Region

End Class
