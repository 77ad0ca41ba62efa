' A dialog that collects a criterion type, the matching items, a vendor status and a date range,
' then fetches vendor violation report rows and can write them to an Excel workbook. On load,
' criterion types come from the local dictionary cache into cboCriterion. Picking a type fills
' lstCriterion through a per-type Load method, and each Load method caches its data in a form
' field. On OK, Verify throws if any rule breaks; otherwise GetSelectedCriterionItems builds
' comma-joined ids plus an id-to-name Hashtable, the service XML is parsed into mVVListItems, and
' PluginCriterianNames swaps ids for names. SaveExcelOutput writes a detail sheet and a totals
' sheet from mVVListItems, so it needs that collection filled first, and it sets the collection to
' Nothing when it finishes.
Imports System.ComponentModel
Imports DRALENIA.BPDS.Windows
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.Design
Imports Excel = Microsoft.Office.Interop.Excel
Imports WIC.Reporting
Imports WIC.Windows.Reporting

Public Class frmViolationsandSanctions
    Private mDateGreaterThanToday As Boolean
    Private mVendorReportDialogType As VendorReportDialogTypeEnum
    Private mReportOutputDestination As WIC.Reporting.OutputDestination
    Private mReportTitle As String
    Private mStartDate As Date
    Private mEndDate As Date
    Private mStaffMemberName As String
    Private mDataGreaterThanToday As Boolean = False
    ''' <summary>
    ''' Both check flags start False, which makes Verify reject From and To dates earlier than
    ''' today. Setting a flag True instead rejects dates later than today and lets the passing dates
    ''' take part in the first From/To order check.
    ''' </summary>
    Private mCheckFromDateGreaterThanToday As Boolean = False
    Private mCheckToDateGreaterThanToday As Boolean = False
    ''' <summary>
    ''' Criterion types offered in cboCriterion, rebuilt by GetReportCriterions; the combo binds
    ''' them by ExternalID, and that value is converted straight to ViolCriterionType.
    ''' </summary>
    Private mVVReportCriterions As New WIC.LocalCache.DictionaryListItems
    Private mCriterionType As ViolCriterionType
    ''' <summary>
    ''' Report rows parsed from the service in btnOK_Click and narrowed by PluginCriterianNames;
    ''' SaveExcelOutput reads them and sets this field to Nothing in its Finally block, so a second
    ''' export needs the rows supplied again.
    ''' </summary>
    Private mVVListItems As New WIC.Vendor.VendorViolationReportItems
    Private mCriterion As String
    Private mCriterionItems As String
    Private mCriterionValues As String
    ''' <summary>
    ''' Maps each selected item's value, exactly as sent to the service, to its display name;
    ''' rebuilt on every GetSelectedCriterionItems call.
    ''' </summary>
    Private mSelectedCriterions As System.Collections.Hashtable
    Private mInvokedFrom As WIC.Windows.Common.InvokedFromEnum
    Private mOutputFileFormat As WIC.Reporting.OutputFileFormat
    Private mOutputDestination As WIC.Reporting.OutputDestination
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Const AllText As String = "<All>"
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Per-form caches of list data: each Load method fills its field on first use and reuses it
    ''' afterwards, so switching back to a criterion type does not fetch again until ClearObjects
    ''' resets some of them. mVendors is only the status-filtered view of mAllVendors.
    ''' </summary>
    Private mVendors As WIC.Vendor.VendorComboItemsWithStatus = Nothing
    Private mAllVendors As WIC.Vendor.VendorComboItemsWithStatus = Nothing
    Private mCorporateParents As WIC.Vendor.CorporateParents = Nothing
    Private mPeerGroups As WIC.Vendor.PeerGroups = Nothing
    Private mCounties As WIC.Utilities.Counties = Nothing
    Private mZipCodes As IEnumerable(Of String) = Nothing
    Private mdsGeoAreas As WIC.Vendor.dsVendorGeographicalAreas = Nothing
    Private mUsers As WIC.Security.UserProfiles = Nothing

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Properties "

    Public ReadOnly Property ReportCriterions() As WIC.LocalCache.DictionaryListItems
        Get
            Return mVVReportCriterions
        End Get
    End Property
    Public Property VVListItems() As WIC.Vendor.VendorViolationReportItems
        Get
            Return mVVListItems
        End Get
        Set(ByVal Value As WIC.Vendor.VendorViolationReportItems)
            mVVListItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns value of user's criteria selection
    ''' </summary>
    Public Property CriterionType() As ViolCriterionType
        Get
            Return mCriterionType
        End Get
        Set(ByVal Value As ViolCriterionType)
            mCriterionType = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns value of user's criteria selection
    ''' </summary>
    Public Property Criterion() As String
        Get
            ' Reads the caption of grpCriterion, so it always reflects the loaded criterion type,
            ' for example "Counties"; a value given to the setter is kept separately in
            ' mCriterion.
            Return Me.grpCriterion.Text
        End Get
        Set(ByVal Value As String)
            mCriterion = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns value of user's criterion items selection
    ''' </summary>
    Public Property CriterionItems() As String
        Get
            Return mCriterionItems
        End Get
        Set(ByVal Value As String)
            mCriterionItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns value of user's Values selection
    ''' </summary>
    Public Property CriterionValues() As String
        Get
            Return mCriterionValues
        End Get
        Set(ByVal Value As String)
            mCriterionValues = Value
        End Set
    End Property

    ''' <summary>
    ''' Display Vendor report title on form
    ''' </summary>
    Public Property ReportTitle() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            mReportTitle = Value
        End Set
    End Property


    Public Property ReportOutputDestination() As WIC.Reporting.OutputDestination
        Get
            Return mReportOutputDestination
        End Get
        Set(ByVal Value As WIC.Reporting.OutputDestination)
            mReportOutputDestination = Value
        End Set
    End Property


    ''' <summary>Returns entity id</summary>
    Public ReadOnly Property VendorId() As String
        Get
            ' Falls back to "0" when nothing is selected, when the selection is neither vendor
            ' item type, or when reading it throws, because the exception is swallowed here.
            Dim selectedVendorId As String = "0"
            Try

                If Me.lstCriterion.SelectedItem Is Nothing Then
                    Return 0
                End If

                If TypeOf Me.lstCriterion.SelectedItem Is WIC.Vendor.VendorComboItemWithStatus Then
                    selectedVendorId = DirectCast(Me.lstCriterion.SelectedItem, WIC.Vendor.VendorComboItemWithStatus).VendorId
                ElseIf TypeOf Me.lstCriterion.SelectedItem Is WIC.Vendor.VendorName Then
                    selectedVendorId = DirectCast(Me.lstCriterion.SelectedItem, WIC.Vendor.VendorName).VendorId
                End If
            Catch ex As Exception

            End Try

            Return selectedVendorId

        End Get
    End Property

    ''' <summary>Returns stamn no of selected Vendor in computo box.</summary>
    Public ReadOnly Property StampNumber() As String
        Get
            ' Only VendorComboItemWithStatus carries a stamp number here; any other selected item
            ' type, no selection or an error leaves "0".
            Dim selectedStampNumber As String = "0"
            Try

                If Me.lstCriterion.SelectedItem Is Nothing Then
                    Return "0"
                End If

                If TypeOf Me.lstCriterion.SelectedItem Is WIC.Vendor.VendorComboItemWithStatus Then
                    selectedStampNumber = DirectCast(Me.lstCriterion.SelectedItem, WIC.Vendor.VendorComboItemWithStatus).StampNumber

                End If

            Catch ex As Exception

            End Try

            Return selectedStampNumber

        End Get
    End Property

    ''' <summary>
    ''' Returns value if selected date is greater than today's date (false) or if
    ''' selected date is less than today's date (true)
    ''' </summary>
    Public Property DateGreaterThanToday() As Boolean
        Get
            Return mDateGreaterThanToday
        End Get
        Set(ByVal Value As Boolean)
            mDateGreaterThanToday = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns value for starting date
    ''' </summary>
    Public Property StartDate() As System.DateTime
        Get
            ' A cleared date control reports DBNull, which maps to Date.MinValue so callers always
            ' receive a Date.
            If Me.uccFrom.Value Is System.DBNull.Value Then
                Return Date.MinValue
            Else
                Return CType(Me.uccFrom.Value, Date)
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            ' The control receives the short date string, so any time part of Value is dropped
            ' from what is shown and from later reads of StartDate.
            mStartDate = Value
            Me.uccFrom.Value = mStartDate.ToShortDateString
        End Set
    End Property

    ''' <summary>
    ''' Returns value for ending date
    ''' </summary>
    Public Property EndDate() As System.DateTime
        Get
            If Me.uccTo.Value Is System.DBNull.Value Then
                Return Date.MinValue
            Else
                Return CType(Me.uccTo.Value, Date)
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            ' mEndDate keeps the date with its time removed by the short-string round trip, while
            ' the control receives Value unchanged.
            mEndDate = CType(Value.ToShortDateString, Date)
            Me.uccTo.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns value for vrifying start date
    ''' </summary>
    Public Property CheckFromDateGreaterThanToday() As Boolean
        Get
            Return mCheckFromDateGreaterThanToday
        End Get
        Set(ByVal Value As Boolean)
            mCheckFromDateGreaterThanToday = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns value for vrifying end date
    ''' </summary>
    Public Property CheckToDateGreaterThanToday() As Boolean
        Get
            Return mCheckToDateGreaterThanToday
        End Get
        Set(ByVal Value As Boolean)
            mCheckToDateGreaterThanToday = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns value for report destination - file, printer, preview, 
    ''' </summary>
    Public Property ReportDestination() As WIC.Reporting.OutputDestination
        Get
            ' The getter always reads the destination control; a value assigned through the setter
            ' is kept only in mOutputDestination.
            ReportDestination = Me.CtlReportDestination.OutputDestination
        End Get
        Set(ByVal Value As WIC.Reporting.OutputDestination)

            mOutputDestination = Value

        End Set
    End Property


    Public Property OutputFileFormat() As WIC.Reporting.OutputFileFormat
        Get

            ' The format is recomputed from the destination radio buttons on every read, so a
            ' value given to the setter is replaced at the next Get; the printer choice and any
            ' other state both map to None.
            If CtlReportDestination.rdoSaveAsPDF.Checked Then
                mOutputFileFormat = OutputFileFormat.Pdf
            ElseIf CtlReportDestination.rdoSaveasExcel.Checked Then
                mOutputFileFormat = OutputFileFormat.Excel
            ElseIf CtlReportDestination.rdoSendToPrinter.Checked Then
                mOutputFileFormat = OutputFileFormat.None
            Else
                mOutputFileFormat = OutputFileFormat.None
            End If
            Return mOutputFileFormat

        End Get
        Set(ByVal Value As WIC.Reporting.OutputFileFormat)
            mOutputFileFormat = Value
        End Set
    End Property
#End Region

    Public Sub New(ByVal Icon As System.Drawing.Icon)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Null-conditional call: a Nothing icon leaves the form icon as Nothing, otherwise the
        ' form gets its own copy of the caller's icon.
        Me.Icon = Icon?.Clone
    End Sub

    ''' <summary>
    ''' Gets filter criterions and displays to user
    ''' </summary>
    Private Sub Initialize()
        ' Order matters: the criterion list must exist before it is bound and the first type
        ' loaded, and panel visibility must be settled before ResizeForm sums the panel heights.
        Try
            GetReportCriterions()
            LoadReportCriterions()
            ResizeForm()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Retrieves all filter items from cache and stores in mVVReportCriterions.
    ''' </summary>
    Private Sub GetReportCriterions()
        Try
            ' A fresh collection replaces the old one, so a repeated call does not keep items from
            ' an earlier call.
            mVVReportCriterions = New WIC.LocalCache.DictionaryListItems
            Dim listItems As New WIC.LocalCache.DictionaryListItems
            Dim listItem As WIC.LocalCache.DictionaryListItem
            ' all criterions associated to vendor violation report are in category SearchCriterion
            listItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SearchCriterion, True, True)
            mVVReportCriterions.Clear()

            For Each listItem In listItems
                ' ExternalID "6" is the value that converts to ViolCriterionType.GeographicArea,
                ' so the geographic area option is offered only while the
                ' ShowVendorGeoAreaGrouping rule is on; every other criterion is added as it
                ' comes.
                If listItem.ExternalID = "6" Then
                    If (WIC.LocalCache.BusinessRules.ShowVendorGeoAreaGrouping) Then
                        mVVReportCriterions.Add(listItem)
                    End If
                Else
                    mVVReportCriterions.Add(listItem)
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>Loads filter options to combo box</summary>
    Private Sub LoadReportCriterions()
        Try
            With Me.cboCriterion
                .DataSource = mVVReportCriterions
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"

                ' Setting SelectedIndex to 0 needs at least one criterion; with an empty list the
                ' assignment throws, and Initialize passes the exception on to the Load handler.
                .SelectedIndex = 0
            End With
            ' SelectedValue is the chosen item's ExternalID converted to the enum; for example an
            ' ExternalID of "4" selects ViolCriterionType.County.
            mCriterionType = CInt(Me.cboCriterion.SelectedValue)
            SetReportCriterionSpecificValues()

            ' The handler is attached only after the first binding and load, so setting DataSource
            ' and SelectedIndex above does not start a second reload; attaching it a second time
            ' would run every reload twice.
            AddHandler cboCriterion.SelectedIndexChanged, AddressOf cboCriterion_SelectedIndexChanged

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>Resizes form depending on number of visible panels</summary>
    Private Sub ResizeForm()
        ' Only direct children of the form whose type name is exactly Panel count, so subclasses
        ' and panels nested inside other containers are ignored. Example: visible panels of 120
        ' and 80 pixels give a form height of 220.
        Dim iHeight As Integer = 0
        For Each ctl As Control In Me.Controls
            If ctl.GetType.Name = GetType(System.Windows.Forms.Panel).Name Then
                If ctl.Visible Then
                    iHeight += ctl.Height
                End If
            End If
        Next
        Me.Height = iHeight + 20

    End Sub

    ''' <summary>
    ''' Gets criterion specific information for selection in criterion combo box
    ''' </summary>
    Private Sub SetReportCriterionSpecificValues()
        Try

            ' There is no Case Else: a criterion type outside the enum leaves lstCriterion empty
            ' and grpCriterion's caption unchanged.
            Select Case mCriterionType

                Case ViolCriterionType.Vendor
                    grpCriterion.Text = "Vendors"
                    LoadVendors()

                Case ViolCriterionType.CorporateParent
                    grpCriterion.Text = "Corporate Parents"
                    LoadCorporateParents()

                Case ViolCriterionType.PeerGroup
                    grpCriterion.Text = "Peer Groups"
                    LoadPeerGroups()

                Case ViolCriterionType.County
                    grpCriterion.Text = "Counties"
                    LoadCounties()

                Case ViolCriterionType.ZipCode
                    grpCriterion.Text = "ZIPs"
                    LoadZIPCodes()

                Case ViolCriterionType.GeographicArea
                    grpCriterion.Text = "Geographic Areas"
                    LoadGeographicRegions()
                Case ViolCriterionType.StaffMember
                    grpCriterion.Text = "Staff Members"
                    LoadStaffMembers()
            End Select


            ' The caption doubles as the list's Tag, which Verify puts into its missing-selection
            ' message; the same caption is what Criterion returns for the service call and the
            ' Excel headers.
            Me.lstCriterion.Tag = Me.grpCriterion.Text
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads all Vendors - Enrolled and Terminated with active status(combo item which is comprised VendorId-Trdename and Stamp NO)
    ''' </summary>
    Private Sub LoadVendors()
        Dim myDataAccess As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim xml As String
        Dim vendors As New WIC.Vendor.VendorComboItemsWithStatus
        Dim enrolledVendors As New WIC.Vendor.VendorComboItemsWithStatus
        Dim statusText As String = String.Empty
        Try

            myDataAccess = New DRALENIA.BPDS.DataAccess.Translator
            ' The full vendor list is fetched once and kept in mAllVendors; when the service
            ' returns no vendors the field stays Nothing, so the next call asks the service again.
            If mAllVendors Is Nothing Then
                xml = WIC.ServiceAgents.ServiceInstance.VendorServices().GetVendorsForComboBoxEnrolledAndTerminated()
                myDataAccess.fromXML(xml, vendors)
                If vendors.Count > 0 Then
                    mAllVendors = vendors
                End If

            End If
            ' When the All button is checked, statusText stays empty and the whole cached list is
            ' shown unfiltered.
            If Me.rbVenStatTerminated.Checked Then
                statusText = WIC.Vendor.VendorStatusEnum.Terminated
            End If
            If Me.rbVenStatEnrolled.Checked Then
                statusText = WIC.Vendor.VendorStatusEnum.Enrolled
            End If

            If statusText <> String.Empty Then
                filters = New DRALENIA.BPDS.DataAccess.Filters
                ' Filtering runs against the cached full list, so changing the status radio
                ' buttons re-filters without another service call.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CurrentStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equals, statusText), DRALENIA.BPDS.DataAccess.ComparerType.And)
                enrolledVendors = mAllVendors.Search(filters)
                filters = Nothing
                ' If the filter matches no vendors, mVendors becomes an empty list.
                If enrolledVendors IsNot Nothing Then
                    mVendors = enrolledVendors
                Else
                    mVendors = New WIC.Vendor.VendorComboItemsWithStatus
                End If
            Else
                mVendors = mAllVendors
            End If

            If mVendors IsNot Nothing Then
                With Me.lstCriterion
                    ' A new BindingContext gives the list its own currency manager, so its
                    ' position is not shared with other controls bound to the same collection.
                    ' SelectedIndex = -1 then leaves nothing selected, which Verify reports as an
                    ' error.
                    .BindingContext = New BindingContext
                    .ValueMember = "VendorId"
                    .DisplayMember = "StampTradeName"
                    .DataSource = mVendors
                    .SelectedIndex = -1

                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            myDataAccess = Nothing
            vendors = Nothing

        End Try
    End Sub

    ''' <summary>Loads Corporate parents to criterion list</summary>
    Private Sub LoadCorporateParents()
        Dim ents As New WIC.Vendor.CorporateParents
        Try

            ' The parents are sorted by Name once when fetched, and later calls reuse the sorted
            ' cache; an empty result is cached too and leaves the list unbound.
            If mCorporateParents Is Nothing Then
                ents = WIC.ServiceAgents.Instance.VendorServicesAgent.GetCorporateParents
                ents.Sort("Name", System.ComponentModel.ListSortDirection.Ascending)
                mCorporateParents = ents
            End If

            If mCorporateParents.Count > 0 Then
                With Me.lstCriterion
                    .BindingContext = New BindingContext
                    .ValueMember = "CorporateParentId"
                    .DisplayMember = "Name"
                    .DataSource = mCorporateParents
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ents = Nothing

        End Try
    End Sub

    ''' <summary>Loads all peer groups to criterion list</summary>
    Private Sub LoadPeerGroups()
        Dim ents As New WIC.Vendor.PeerGroups
        Dim refData As New WIC.LocalCache.LocalReferenceData
        Try

            If mPeerGroups Is Nothing Then
                ' Peer groups are read from the local reference data table rather than a service,
                ' sorted by PeerGroupCode and cached; an empty table is cached and binds nothing.
                refData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.PeerGroup, WIC.Vendor.Mapping.PeerGroupMapping.GetMappings, ents, Nothing, False)
                ents.Sort("PeerGroupCode", System.ComponentModel.ListSortDirection.Ascending)
                mPeerGroups = ents
            End If

            If mPeerGroups.Count > 0 Then
                With Me.lstCriterion
                    .BindingContext = New BindingContext
                    .ValueMember = "PeerGroupCode"
                    .DisplayMember = "CodeDescription"
                    .DataSource = mPeerGroups
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ents = Nothing
            refData = Nothing
        End Try
    End Sub

    ''' <summary>Loads counties to criterion list</summary>
    Private Sub LoadCounties()
        Dim ents As New WIC.Utilities.Counties
        Dim refData As New WIC.LocalCache.LocalReferenceData
        Try

            If mCounties Is Nothing Then
                ' Counties follow the same pattern as peer groups: local reference data, sorted by
                ' Name, cached even when empty.
                refData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.County, WIC.Utilities.Mapping.CountyMapping.GetMappings, ents, Nothing, False)
                ents.Sort("Name", System.ComponentModel.ListSortDirection.Ascending)
                mCounties = ents
            End If

            If mCounties.Count > 0 Then
                With Me.lstCriterion
                    .BindingContext = New BindingContext
                    .ValueMember = "CountyCode"
                    .DisplayMember = "Name"
                    .DataSource = mCounties
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            ents = Nothing
            refData = Nothing
        End Try
    End Sub

    ''' <summary>Loads zip codes to criterion list</summary>
    Private Sub LoadZIPCodes()
        Dim myZIPCodes As New List(Of String)
        Dim zips As New WIC.Utilities.CountyCityByZipItems
        Dim myDataAccess As New DRALENIA.BPDS.DataAccess.Translator
        Dim xml As String = String.Empty
        Try
            ' ZIP codes are formatted for display before caching, and Distinct keeps each code
            ' once in the list, which also keeps them unique as Hashtable keys in
            ' GetSelectedCriterionItems.
            If mZipCodes Is Nothing Then
                xml = WIC.ServiceAgents.ServiceInstance.SystemServices.GetOnlyZipCodes()
                myDataAccess.fromXML(xml, zips)
                zips.Sort("ZipCode", System.ComponentModel.ListSortDirection.Ascending)
                If Not zips Is Nothing Then
                    For Each zip As WIC.Utilities.CountyCityByZip In zips
                        zip.ZipCode = FormatZip(zip.ZipCode.ToString)
                        myZIPCodes.Add(zip.ZipCode)
                    Next
                End If
                ' Distinct is evaluated lazily over myZIPCodes. The query holds its own reference
                ' to the list, so setting the local to Nothing in Finally does not empty it, but
                ' each Count or ToList enumerates it again.
                mZipCodes = myZIPCodes.Distinct()
            End If

            If mZipCodes.Count > 0 Then
                With Me.lstCriterion
                    .BindingContext = New BindingContext
                    .ValueMember = "ZipCode"
                    .DisplayMember = "ZipCode"
                    ' The list binds plain strings, so the selected items that
                    ' GetSelectedCriterionItems reads for ZIP codes are String values.
                    .DataSource = mZipCodes.ToList()
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            Throw ex
        Finally
            myZIPCodes = Nothing
            zips = Nothing
            myDataAccess = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Formats 9-digit zip codes.  Used by LoadZIPCodes function.
    ''' </summary>
    ''' <param name="zip"></param>
    ''' <returns></returns>
    Public Shared Function FormatZip(ByVal zip As String) As String
        ' Examples: "123456789" gives "12345-6789", "12345" stays "12345" and "" gives "". Lengths
        ' 1 to 4 and 6 to 8 make Substring throw, and characters after the ninth are dropped.
        Try
            Dim sb As New System.Text.StringBuilder

            If zip.Length > 0 Then
                sb.Append(zip.Substring(0, 5))
                If zip.Length > 5 Then

                    sb.Append("-")
                    sb.Append(zip.Substring(5, 4))

                End If
            End If

            Return sb.ToString()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>Loads geographical areas defined by vendor supvisors to criterion list</summary>
    Private Sub LoadGeographicRegions()
        Dim dt As System.Data.EnumerableRowCollection(Of WIC.Vendor.dsVendorGeographicalAreas.CustomAreasRow) = Nothing


        Try

            If mdsGeoAreas Is Nothing Then
                mdsGeoAreas = WIC.ServiceAgents.Instance.VendorServicesAgent.GetVendorGeographicalAreas()
            End If
            ' Only rows with ACTIVE = "Y" are listed, ordered by NAME, and the query runs when
            ' ToList is called below. The cached dataset keeps inactive rows, so this filter runs
            ' on every load.
            dt = From row In mdsGeoAreas.CustomAreas
                 Where row.ACTIVE = "Y"
                 Order By row.NAME
                 Select row

            With Me.lstCriterion
                .BindingContext = New BindingContext
                ' The member names come from the typed dataset's column objects. The bound items
                ' are DataRow objects, which GetSelectedCriterionItems reads by the same column
                ' names; unlike the other loaders, an empty result is still bound.
                .ValueMember = mdsGeoAreas.CustomAreas.AREAIDColumn.ColumnName
                .DisplayMember = mdsGeoAreas.CustomAreas.NAMEColumn.ColumnName
                .DataSource = dt.ToList
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            dt = Nothing
        End Try
    End Sub


    ''' <summary>Loads staff members to criterion list</summary>
    Private Sub LoadStaffMembers()
        Dim myDataAccess As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Dim xml As String

        Dim ents As New WIC.Security.UserProfiles
        Try
            myDataAccess = New DRALENIA.BPDS.DataAccess.Translator
            If mUsers Is Nothing Then

                xml = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfiles()
                myDataAccess.fromXML(xml, ents)
                ents.Sort("StaffMember", System.ComponentModel.ListSortDirection.Ascending)
                mUsers = ents
            End If
            If mUsers.Count > 0 Then
                With Me.lstCriterion
                    .BindingContext = New BindingContext
                    .DataSource = mUsers
                    .DisplayMember = "FullName"
                    .ValueMember = "UserId"
                    .SelectedIndex = -1
                End With

            End If

        Catch ex As Exception
            ' Unlike the other loaders, failures here are reported on the spot rather than
            ' rethrown, so the caller carries on without seeing the failure.
            Me.HandleException(ex, Me.Text)
        Finally
            ents = Nothing
            myDataAccess = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Gets all selected criterion list box items and loads to a hash table.
    ''' </summary>
    ''' <remarks>This hash table is used to replace ID's generated in DB with actual names for report output
    ''' </remarks>
    Private Sub GetSelectedCriterionItems()

        Dim criterionDescription As String = String.Empty
        Dim criterionValue As String = String.Empty

        Try
            ' Both comma strings and the Hashtable are reset first, so values never carry over
            ' from an earlier OK click.
            mSelectedCriterions = New Hashtable
            mCriterionValues = String.Empty
            mCriterionItems = String.Empty
            Dim nIndex As Short
            Dim item As Object
            For Each item In Me.lstCriterion.SelectedItems
                ' loop thru each selected item in listbox, and add coresp key/Value to hashtable
                nIndex = CType(Me.lstCriterion.SelectedIndex, Int16)
                Select Case mCriterionType
                    Case ViolCriterionType.Vendor
                        criterionValue = CType(item, WIC.Vendor.VendorComboItemWithStatus).VendorId
                        criterionDescription = CType(item, WIC.Vendor.VendorComboItemWithStatus).StampTradeName

                    Case ViolCriterionType.CorporateParent

                        criterionValue = CType(item, WIC.Vendor.CorporateParent).CorporateParentId
                        criterionDescription = CType(item, WIC.Vendor.CorporateParent).Name

                    Case ViolCriterionType.PeerGroup

                        criterionValue = CType(item, WIC.Vendor.PeerGroup).PeerGroupCode
                        criterionDescription = CType(item, WIC.Vendor.PeerGroup).CodeDescription

                    Case ViolCriterionType.County

                        criterionValue = CType(item, WIC.Utilities.County).CountyCode
                        criterionDescription = CType(item, WIC.Utilities.County).Name

                    Case ViolCriterionType.ZipCode

                        criterionDescription = CType(item, String)
                        Dim zip = CType(item, String)

                        ' This reverses FormatZip. For example, "12345" becomes "123450000", and
                        ' "12345-6789" becomes "123456789".
                        ' The result is both the value sent to the service and the hashtable key
                        ' that PluginCriterianNames matches against.
                        zip = zip.Replace("-", "")
                        If Len(zip) = 5 Then
                            zip = zip.PadRight(9, "0"c)
                        End If

                        criterionValue = zip

                    Case ViolCriterionType.GeographicArea

                        criterionValue = DirectCast(item, DataRow)(mdsGeoAreas.CustomAreas.AREAIDColumn.ColumnName)
                        criterionDescription = DirectCast(item, DataRow)(mdsGeoAreas.CustomAreas.NAMEColumn.ColumnName)

                    Case ViolCriterionType.StaffMember

                        criterionValue = CType(item, WIC.Security.UserProfile).UserId
                        criterionDescription = CType(item, WIC.Security.UserProfile).FullName


                End Select

                ' Hashtable.Add throws if two selected items share a value, and the Catch below
                ' rethrows that error.
                mSelectedCriterions.Add(criterionValue, criterionDescription)

                ' Store all ids and their results names in string separated by comma to display selected report content on report
                mCriterionValues += criterionValue & ","
                mCriterionItems += criterionDescription & ","

            Next

            ' If no items selected in list box

            If mCriterionValues <> String.Empty Then
                ' Each item appended a trailing comma, so the last character is cut. Example:
                ' selected values 3 and 7 build "3,7," which becomes "3,7"; with no selection both
                ' strings stay empty and the Substring is skipped.
                mCriterionValues = mCriterionValues.Substring(0, mCriterionValues.Length - 1)
            End If

            If mCriterionItems <> String.Empty Then
                mCriterionItems = mCriterionItems.Substring(0, mCriterionItems.Length - 1)
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Replace ID's with actual names (replacement names were saved in hash table  GetSelectedCriterionItems() function)
    ''' </summary>
    ''' <param name="Data">A vendor violation collection</param>
    ''' <returns>A vendor violation collection with named criterions</returns>
    Private Function PluginCriterianNames(ByVal Data As WIC.Vendor.VendorViolationReportItems) As WIC.Vendor.VendorViolationReportItems

        Dim vendorInHolder As WIC.Vendor.VendorViolationReportItem
        Dim VendorOutHolder As New WIC.Vendor.VendorViolationReportItems

        Try
            For Each vendorInHolder In Data
                ' Only rows whose CriterionValue is a key of mSelectedCriterions are kept, and
                ' their CriterionValue is overwritten with the display name. Example: a ZIP row
                ' holding "123450000" becomes "12345", while a row whose value matches no
                ' selection is left out of the result.
                If mSelectedCriterions.ContainsKey(vendorInHolder.CriterionValue) Then
                    vendorInHolder.CriterionValue = CType(mSelectedCriterions.Item(vendorInHolder.CriterionValue), String)
                    VendorOutHolder.Add(vendorInHolder)
                End If
            Next

            Return VendorOutHolder

        Catch ex As Exception
            Throw ex
        Finally
            ' Setting the local to Nothing in Finally does not affect the collection already
            ' handed to Return.
            VendorOutHolder = Nothing
        End Try

    End Function

    Private Sub ClearDate()

        Try

            ' Empty Text and NullDateLabel make both date pickers show blank when the form opens.
            Me.uccFrom.Text = ""
            Me.uccFrom.NullDateLabel = ""
            Me.uccTo.Text = ""
            Me.uccTo.NullDateLabel = ""

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearObjects()
        ' trigger loading from db on reopen
        mVendors = Nothing
        mPeerGroups = Nothing
        mCounties = Nothing
        mZipCodes = Nothing
        mdsGeoAreas = Nothing
    End Sub

    Public Sub Verify()
        Dim bFromDateEmpty As Boolean = False
        Dim bToDateEmpty As Boolean = False
        Try

            ' Rules from an earlier call are cleared first, so each call reports only the current
            ' state of the form.
            mBrokenRules.Clear()
            ClearHalo()

            ' An enabled criterion list needs at least one selection; the message uses the list's
            ' Tag, which holds the group box caption set when the criterion type was loaded.
            If Me.lstCriterion.Enabled And Me.lstCriterion.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10122D).Replace("{Control Label}", CType(Me.lstCriterion.Tag, String)), "", CType(Me.lstCriterion.Tag, String))
            End If

            If grpDateRange.Visible Then
                If uccFrom.Enabled And uccFrom.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10011D).Replace("{Control Label}", CType(uccFrom.Tag, String)), "", CType(uccFrom.Tag, String))
                ElseIf Not uccFrom.Value Is System.DBNull.Value Then

                    ' With CheckFromDateGreaterThanToday on, a From date after today is an error
                    ' and any other From date sets bFromDateEmpty, which here marks a date that
                    ' passed and may be compared with To below. With the flag off, a From date
                    ' before today is the error instead.
                    If CheckFromDateGreaterThanToday = True Then

                        If uccFrom.Value > Date.Today Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10096D).Replace("{Control Label}", "From Date"), "", CType(uccFrom.Tag, String))
                        Else
                            bFromDateEmpty = True
                        End If
                    ElseIf uccFrom.Value < Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10005D), "", CType(uccFrom.Tag, String))
                    End If


                End If

                If uccTo.Enabled And uccTo.Value Is System.DBNull.Value Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10010D).Replace("{Control Label}", CType(uccTo.Tag, String)), "", CType(uccTo.Tag, String))
                ElseIf Not uccTo.Value Is System.DBNull.Value Then


                    ' The To date follows the same rules under CheckToDateGreaterThanToday; a
                    ' passing date sets bToDateEmpty.
                    If CheckToDateGreaterThanToday = True Then

                        If uccTo.Value > Date.Today Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10096D).Replace("{Control Label}", "To Date"), "", CType(uccTo.Tag, String))
                        Else
                            bToDateEmpty = True
                        End If
                    ElseIf uccTo.Value < Date.Today Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126D), "", CType(uccTo.Tag, String))
                    End If

                End If



                ' Comparing from date with to date according to greater than today's date state changes
                If bFromDateEmpty And bToDateEmpty Then
                    ' When both dates passed the today checks, From must not be later than To.
                    ' Example: From on the 10th and To on the 5th of one month compare as greater
                    ' than zero and add an error.
                    If System.Convert.ToDateTime(uccFrom.Value).CompareTo(Convert.ToDateTime(uccTo.Value)) > 0 Then
                        mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10269D).Replace("{Control Label}", lblFrom.Text), "", CType(uccTo.Tag, String)))
                    End If
                ElseIf Not uccTo.Value Is System.DBNull.Value And Not uccFrom.Value Is System.DBNull.Value Then
                    ' Otherwise the order check applies only when both dates are present and both
                    ' pickers are enabled, so a disabled picker skips it.
                    If uccFrom.Enabled And uccTo.Enabled Then
                        If uccFrom.Value > uccTo.Value Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10012D), "", CType(uccTo.Tag, String))
                        End If
                    End If
                End If


            End If


        Catch ex As Exception
            ' Unexpected errors become rules too, so every failure leaves through the
            ' FormVerificationException thrown in Finally.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            ' Verify reports by throwing: a normal return means every rule held, and btnOK_Click
            ' relies on the exception to skip setting DialogResult and keep the dialog open.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try
    End Sub

    'Generate vendor violation formatted xls report
    Public Sub SaveExcelOutput(ByVal RptHeading As String, ByVal UserName As String)

        Dim objExcel As Excel.Application
        Dim Sheet As Excel.Worksheet
        Dim objBook As Excel.Workbook

        ' Excel is started before the Try, and the Finally quits it on every exit, including the
        ' early Return when the save dialog is cancelled.
        objExcel = New Excel.ApplicationClass

        Dim rowIndex As Integer = 1

        Dim excelFileName As String

        Dim iCountRows As Integer = 0
        Dim iIndex As Integer = 0
        Dim intNumberOfCells As Short = 1
        Dim rangeFrom As String = "A1", rangeTo As String = ""

        Try

            Dim fileOutputSettings As WIC.Windows.Reporting.IFileOutputSettings = New WIC.Windows.Reporting.ExcelOutputSettings
            ' A cancelled save dialog returns here; the Finally still quits Excel and sets
            ' mVVListItems to Nothing, so the report rows are gone after this call either way.
            If fileOutputSettings.ShowSaveDialog() = DialogResult.OK Then
                excelFileName = fileOutputSettings.DestinationPath
            Else : Return
            End If

            ' CheckPath throws if the chosen folder does not exist, and an existing file is
            ' deleted so SaveAs writes to a free path.
            CheckPath(excelFileName)

            If System.IO.File.Exists(excelFileName) Then
                System.IO.File.Delete(excelFileName)
            End If

            objExcel.Visible = False

            objBook = objExcel.Workbooks.Add
            ' Adding new worksheet to write generated content - sheet1
            Sheet = objBook.ActiveSheet


            ' Adding second worksheet for copying total violation counts - sheet2
            If objBook.Worksheets.Count < 2 Then
                Dim newsheet As Excel.Worksheet = CType(objBook.Worksheets.Add(After:=Sheet), Excel.Worksheet)
                newsheet.Name = "Sheet2"
            End If

            Dim Sheet2 As Excel.Worksheet = CType(objBook.Worksheets.Item("Sheet2"), Excel.Worksheet)

            With Sheet

                ' Sheet names may not contain : \ / ? * [ or ], so the slashes are stripped:
                ' "MM/dd/yyyy - MM/dd/yyyy" becomes "MMddyyyy - MMddyyyy".
                .Name = ConvertWorksheetName(Me.StartDate.ToString("MM/dd/yyyy") & " - " & Me.EndDate.ToString("MM/dd/yyyy"))

                .PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape

                ' Text format keeps stamp numbers, vendor ids and sanction points exactly as
                ' written, for example with leading zeros; column F holds dates and H currency.
                .Columns("A:A").NumberFormat = "@"
                .Columns("B:B").NumberFormat = "@"
                .Columns("F:F").NumberFormat = "mm/dd/yyyy;@"
                .Columns("H:H").NumberFormat = "$#,##0.00;@"
                .Columns("I:I").NumberFormat = "@"
                .Columns("A:I").AutoFit()

            End With

            'Report title, run date and time
            rangeFrom = "A" & rowIndex.ToString

            ' Rows 1 to 3 form the header block: report code and heading, user and report name
            ' with run time, then the date range. rangeFrom stays at A1, so the border drawn after
            ' row 3 outlines the whole block.
            Sheet.Cells(rowIndex, 1).Value = "VND076"
            Sheet.Cells(rowIndex, 3).Value = RptHeading
            Sheet.Cells(rowIndex, 8).Value = "Run Date: " & Now.Date.ToString("MM/dd/yyyy")
            FormatExcelReportHeaderFooterRow(Sheet, rowIndex, True, "C, G")

            'Reuqestor name and report name
            rowIndex += 1
            Sheet.Cells(rowIndex, 1).Value = UCase(UserName)
            Sheet.Cells(rowIndex, 3).Value = "Vendor Violation Report"
            Sheet.Cells(rowIndex, 8).Value = "Run Time: " & Format(Now, "T")
            FormatExcelReportHeaderFooterRow(Sheet, rowIndex, True, "C, G")

            'Date range and page numbering

            rowIndex += 1
            iCountRows = rowIndex
            Sheet.Cells(rowIndex, 1).Value = ""
            Sheet.Cells(rowIndex, 3).Value = Me.StartDate.ToString("MM/dd/yyyy") & " - " & Me.EndDate.ToString("MM/dd/yyyy")

            rangeTo = "I" & rowIndex.ToString()
            FormatExcelReportHeaderFooterRow(Sheet, rowIndex, True, "C, G")

            'border around top header area
            DrawBordersForExcelCells(Sheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)

            ' After the header, the criterion line goes on row 5, the column headings on row 7 and
            ' the first data row on row 8.
            rowIndex += 2

            ' Criterion is the group box caption and CriterionItems the comma-joined names, giving
            ' a line such as "Counties: North,South".
            Sheet.Cells(rowIndex, 1).Value = Criterion & ": " & CriterionItems
            FormatExcelReportHeaderFooterRow(Sheet, rowIndex, True, "A, I")

            'Criterion and criterion items - center headers

            With Sheet
                .get_Range("A" & rowIndex.ToString, "I" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

            End With

            rowIndex += 2

            rangeFrom = "A" & rowIndex.ToString()
            ' The line breaks inside the headings show as two-line headings once WrapText is
            ' switched on at the end.
            Sheet.Cells(rowIndex, 1).Value = "Stamp" & vbCrLf & "Number"
            Sheet.Cells(rowIndex, 2).Value = "Vendor" & vbCrLf & "ID"
            Sheet.Cells(rowIndex, 3).Value = "Vendor Name"
            Sheet.Cells(rowIndex, 4).Value = "Violation" & vbCrLf & "Class"
            Sheet.Cells(rowIndex, 5).Value = "Violation" & vbCrLf & "Type"
            Sheet.Cells(rowIndex, 6).Value = "Violation" & vbCrLf & "Date"
            Sheet.Cells(rowIndex, 7).Value = "Activity"
            Sheet.Cells(rowIndex, 8).Value = "Fine"
            Sheet.Cells(rowIndex, 9).Value = "Sanction" & vbCrLf & "Points"

            With Sheet

                .get_Range("D" & rowIndex.ToString, "F" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .get_Range("H" & rowIndex.ToString, "I" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                With .get_Range("A" & rowIndex.ToString, "I" & rowIndex.ToString)
                    .Font.Bold = True
                    .Font.Size = "10"
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                End With

            End With


            rangeTo = "I" & rowIndex.ToString()
            DrawBordersForExcelCells(Sheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)

            rowIndex += 1

            With Sheet
                'Freezing columsn heading area
                .Select()
                ' Selecting the whole first data row and freezing panes keeps rows 1 to 7, header
                ' and column headings, in view while scrolling.
                .Range(.Cells(rowIndex, 1), .Cells(rowIndex, .Columns.Count)).Select()
                .Application.ActiveWindow.FreezePanes = True
            End With

            If mVVListItems.Count > 0 Then
                rangeFrom = "A" & rowIndex.ToString()

                Dim mSelectedVendor As WIC.Vendor.VendorViolationReportItem

                ' Each report row is written on its own line followed by a blank one, so three
                ' rows fill rows 8, 10 and 12, rowIndex ends at 14, and the end marker lands on
                ' row 17.
                For Each mSelectedVendor In mVVListItems
                    With mSelectedVendor
                        iIndex = rowIndex

                        ' PadLeft adds only leading spaces, which Trim then strips, so each text
                        ' cell receives the field with its surrounding spaces removed and neither
                        ' cut nor widened.
                        Sheet.Cells(iIndex, 1).Value = .StampNumber.PadLeft(7).Trim
                        Sheet.Cells(iIndex, 2).Value = .VendorID.PadLeft(6).Trim
                        Sheet.Cells(iIndex, 3).Value = .TradeName.PadLeft(50).Trim
                        Sheet.Cells(iIndex, 4).Value = .Classification.PadLeft(1).Trim
                        Sheet.Cells(iIndex, 5).Value = .ViolationTypeCode.PadLeft(3).Trim
                        ' FormatMINDate turns Date.MinValue into an empty cell; the fine is
                        ' written as preformatted text, for example 1250 becomes "$1,250.00".
                        Sheet.Cells(iIndex, 6).Value = FormatMINDate(.OccurredDate)
                        Sheet.Cells(iIndex, 7).Value = .EventActivity.PadLeft(135).Trim
                        Sheet.Cells(iIndex, 8).Value = .FineAssessed.ToString("$#,##0.00")
                        Sheet.Cells(iIndex, 9).Value = .SanctionPoints

                        With Sheet
                            .get_Range("A" & rowIndex.ToString, "C" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            .get_Range("D" & rowIndex.ToString, "F" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                            .get_Range("H" & rowIndex.ToString, "I" & rowIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                        End With

                    End With
                    rowIndex += 2
                Next

                rowIndex += 3
                Sheet.Cells(rowIndex, 1).Value = "*** End of Listing ***"
                FormatExcelReportHeaderFooterRow(Sheet, rowIndex, True, "A, I")


                rangeTo = "I" & rowIndex.ToString()
                DrawBordersForExcelCells(Sheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)
                ' Violation totals sheet(Sheet2) - adding it to same excel document

                Sheet2 = GetFormattedTotalsSheet(Sheet2, mVVListItems, RptHeading, UserName)

                ' GetFormattedTotalsSheet already names the sheet "Violation Totals"; it works on
                ' the same mVVListItems and sorts it in place, which is harmless here because the
                ' detail sheet is already written.
                Sheet2.Name = "Violation Totals"
                ' Sheets.Add treats its first argument as Before, so this inserts one more sheet
                ' ahead of the totals sheet; the loop below then deletes every sheet not named
                ' like the two report sheets, including that one and any defaults from
                ' Workbooks.Add.
                objBook.Sheets.Add(Sheet2)

                Dim worksheet As Excel.Worksheet
                For Each worksheet In objBook.Sheets
                    If Not worksheet.Name = Sheet.Name And Not worksheet.Name = Sheet2.Name Then
                        worksheet.Delete()
                    End If
                Next

                ' Activating the detail sheet makes it the active sheet when the workbook is
                ' saved.
                Sheet.Activate()

            End If

            ' These settings run even with no report rows; in that case Sheet2 keeps the name
            ' Sheet2, gets no totals, and no extra sheets are removed.
            With Sheet
                .Columns("A:I").VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .Columns.AutoFit()
                .get_Range("A:I").WrapText = True
                .Columns("H:H").ColumnWidth = 9.5
                .Columns("I:I").ColumnWidth = 9
            End With


            With Sheet2
                .Columns("A:I").VerticalAlignment = Excel.XlVAlign.xlVAlignTop
                .get_Range("A:I").WrapText = True
                .Columns("H:H").ColumnWidth = 9.5
                .Columns("I:I").ColumnWidth = 9
            End With


            objBook.SaveAs(excelFileName, Excel.XlFileFormat.xlWorkbookNormal, )
        Catch ex As Exception
            Throw ex
        Finally
            rangeTo = Nothing
            Sheet = Nothing
            objBook = Nothing
            If Not objExcel Is Nothing Then
                objExcel.Quit()
            End If
            objExcel = Nothing

            If Not mVVListItems Is Nothing Then
                mVVListItems = Nothing
            End If

        End Try

    End Sub


    ' Get violation total dataset
    Private Function GetFormattedTotalsSheet(ByVal Worksheet As Excel.Worksheet, ByVal Data As WIC.Vendor.VendorViolationReportItems, ByVal RptHeading As String, ByVal UserName As String) As Excel.Worksheet
        ' ds is a scratch table holding one row per report row, used only to count Class and Type
        ' pairs.
        Dim ds As New System.Data.DataTable
        Dim dc As System.Data.DataColumn
        Dim iIndex As Integer = 1
        Dim iCounts As Integer = 0
        Dim iCountRows As Integer = 0
        Dim intNumberOfCells As Short = 1
        Dim rangeFrom As String = "A1", rangeTo As String = ""
        With Worksheet
            .Name = "Violation Totals"
            .PageSetup.Orientation = Excel.XlPageOrientation.xlLandscape

            .Columns("C:C").NumberFormat = "@"
            .Columns("A:C").AutoFit()

        End With

        ' This is the same header block as the detail sheet with an extra "Violation Totals" line,
        ' so the date range sits on row 4, the criterion on row 6 and the two-row column headings
        ' on rows 8 and 9.
        rangeFrom = "A" & iIndex.ToString
        Worksheet.Cells(iIndex, 1).Value = "VND076"
        Worksheet.Cells(iIndex, 3).Value = RptHeading
        Worksheet.Cells(iIndex, 8).Value = "Run Date: " & Now.Date.ToString("MM/dd/yyyy")
        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "C, G")

        iIndex += 1
        Worksheet.Cells(iIndex, 1).Value = UCase(UserName)
        Worksheet.Cells(iIndex, 3).Value = "Vendor Violation Report"
        Worksheet.Cells(iIndex, 8).Value = "Run Time: " & Format(Now, "T")
        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "C, G")

        iIndex += 1
        iCountRows = iIndex
        Worksheet.Cells(iIndex, 1).Value = ""
        Worksheet.Cells(iIndex, 3).Value = "Violation Totals"
        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "C, G")

        iIndex += 1
        iCountRows = iIndex
        Worksheet.Cells(iIndex, 1).Value = ""
        Worksheet.Cells(iIndex, 3).Value = Me.StartDate.ToString("MM/dd/yyyy") & " - " & Me.EndDate.ToString("MM/dd/yyyy")
        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "C, G")

        rangeTo = "I" & iIndex.ToString()
        DrawBordersForExcelCells(Worksheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)

        iIndex += 2

        Worksheet.Cells(iIndex, 1).Value = Criterion & ": " & CriterionItems

        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "A, I")

        With Worksheet
            .get_Range("A" & iIndex.ToString, "I" & iIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        End With

        iIndex += 2

        rangeFrom = "A" & iIndex.ToString
        Worksheet.Cells(iIndex, 1).Value = " - - - Violation - - - "
        FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "A, B")

        Worksheet.Cells(iIndex, 3).Value = "Total" & vbCrLf & "Instances"
        ' "Total Instances" is merged down over both heading rows so it sits beside the two-row
        ' Violation/Class/Type heading.
        Worksheet.Columns.Range("C" & iIndex.ToString, "C" & (iIndex + 1).ToString).MergeCells = True
        iIndex += 1
        Worksheet.Cells(iIndex, 1).Value = "Class"
        Worksheet.Cells(iIndex, 2).Value = "Type"

        Worksheet.get_Range("A" & (iIndex - 1).ToString, "C" & iIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        With Worksheet.get_Range("A" & (iIndex - 1).ToString, "C" & iIndex.ToString)
            .Font.Bold = True
            .Font.Size = "10"
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        End With

        rangeTo = "I" & iIndex.ToString()
        DrawBordersForExcelCells(Worksheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)


        iIndex += 1

        If Data.Count > 0 Then
            ' Data is the caller's mVVListItems and is sorted in place; the distinct pairs below
            ' keep the order in which they first appear after these sorts, and that order becomes
            ' the row order of the totals.
            Data.Sort("Classification", System.ComponentModel.ListSortDirection.Ascending)
            Data.Sort("ViolationTypeCode", System.ComponentModel.ListSortDirection.Ascending)
            rangeFrom = "A" & iIndex.ToString

            dc = New DataColumn
            dc.ColumnName = "Class"
            ds.Columns.Add(dc)

            dc = New DataColumn
            dc.ColumnName = "Type"
            ds.Columns.Add(dc)


            dc = New DataColumn
            dc.ColumnName = "Total"
            ds.Columns.Add(dc)

            For Each myData As WIC.Vendor.VendorViolationReportItem In Data
                ' Each report row adds one scratch row with Total 1; the counts come from Compute
                ' per pair, not from summing Total.
                ds.Rows.Add(GetNewTotalRow(ds.NewRow(), myData.Classification, myData.ViolationTypeCode, 1))
            Next

            Dim MergeColumn1 As String = "Class", MergeColumn2 As String = "Type"

            Dim dv As System.Data.DataView = New System.Data.DataView(ds)
            ' ToTable with distinct set to True keeps one row per Type and Class pair, with Type
            ' as its first column.
            Dim dt As System.Data.DataTable = dv.ToTable(True, "Type", "Class")
            dt.Columns.Add("Count", GetType(System.Int32))


            For Each drNew As DataRow In dt.Rows
                ' The filter matches on Type and Class, so each Type and Class pair gets the count
                ' of its own rows. Example: rows (A,101), (A,101) and
                ' (B,102) give 101/A = 2 and 102/B = 1. Count(Class) skips rows whose Class is
                ' null.
                drNew("Count") = ds.Compute("Count(" & MergeColumn1 & ")", MergeColumn2 & " = '" & drNew(MergeColumn2) & "' AND " & MergeColumn1 & " = '" & drNew(MergeColumn1) & "'")
            Next

            ' Totals are written on every second row from row 10, so three pairs land on rows 10,
            ' 12 and 14, and the end marker goes three rows after the last increment.
            For Each r As DataRow In dt.Rows
                iCounts = iIndex

                Worksheet.Cells(iCounts, 1).Value = r("Class").PadLeft(1).Trim
                Worksheet.Cells(iCounts, 2).Value = r("Type").PadLeft(3).Trim

                Worksheet.Cells(iCounts, 3).Value = r("Count")


                Worksheet.get_Range("A" & iIndex.ToString, "C" & iIndex.ToString).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                iIndex += 2
            Next


            iIndex += 3
            Worksheet.Cells(iIndex, 1).Value = "*** End of Listing ***"
            FormatExcelReportHeaderFooterRow(Worksheet, iIndex, True, "A, I")
            rangeTo = "I" & iIndex.ToString()
            DrawBordersForExcelCells(Worksheet, rangeFrom, rangeTo, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlLineStyle.xlContinuous, Excel.XlBorderWeight.xlMedium)

        End If

        Return Worksheet

    End Function

    ''' <summary>
    ''' Fills the three columns of a row made by the caller's NewRow; adding the row to the table is
    ''' left to the caller.
    ''' </summary>
    Private Function GetNewTotalRow(ByVal NewRow As DataRow, ByVal Classification As String, ByVal Type As String, ByVal Count As Integer) As System.Data.DataRow
        Try

            NewRow("Class") = Classification
            NewRow("Type") = Type
            NewRow("Total") = Count
            Return NewRow

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Check path validity
    Private Sub CheckPath(ByVal filePath As String)
        ' Only a path containing the platform directory separator passes, and its folder must
        ' exist. Example: "report.xls" alone throws Invalid Path, while a full path into a missing
        ' folder throws Directory Not Found.
        If filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar) <> -1 Then
            Dim directoryPath As String = filePath.Substring(0, filePath.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
            If Not System.IO.Directory.Exists(directoryPath) Then
                Throw New System.IO.DirectoryNotFoundException("Directory Not Found; " + directoryPath)
            End If
        Else
            Throw New System.IO.DirectoryNotFoundException("Invalid Path; " + filePath)
        End If
    End Sub

    'Convert worksheet name
    Private Function ConvertWorksheetName(ByVal name As String) As String
        Dim stringsToDrop() As String
        Dim index As Integer

        Try

            ' Splitting on commas yields the seven characters Excel forbids in sheet names, and
            ' each is removed wherever it appears.
            stringsToDrop = ":,\,/,?,*,[,]".Split(","c)
            For index = 0 To stringsToDrop.Length - 1
                name = name.Replace(stringsToDrop(index), "")
            Next

            Return name

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Format content for excel report
    Private Sub FormatExcelReportHeaderFooterRow(ByVal worksheet As Excel.Worksheet, ByVal currentRowIndex As Integer, Optional ByVal bMerge As Boolean = False, Optional ByVal mergeCells As String = "")
        Try

            Dim cells() As String

            With worksheet
                With .get_Range("A" & currentRowIndex.ToString, "I" & currentRowIndex.ToString)
                    .Font.Bold = True
                    .VerticalAlignment = Excel.XlVAlign.xlVAlignBottom
                End With
                With .get_Range("A" + currentRowIndex.ToString, "B" + currentRowIndex.ToString)
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                End With
                With .get_Range("H" & currentRowIndex.ToString, "I" & currentRowIndex.ToString)
                    .MergeCells = True
                    .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                End With

                If bMerge Then
                    ' mergeCells names the first and last column, so "C, G" merges C through G on
                    ' this row and centres it; with bMerge True the string must contain a comma,
                    ' or cells(1) fails.
                    cells = mergeCells.Split(","c)
                    With .get_Range(cells(0) & currentRowIndex.ToString, cells(1) & currentRowIndex.ToString)
                        .MergeCells = True
                        .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    End With

                End If


            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Draw borders for all excel cells containing data

    Private Sub DrawBordersForExcelCells(ByVal worksheet As Excel.Worksheet, ByVal range1 As String, ByVal range2 As String, ByVal bordersIndex As Excel.XlBordersIndex, Optional ByVal lineStyle As Excel.XlLineStyle = Nothing, Optional ByVal borderWeight As Excel.XlBorderWeight = Nothing)
        Try

            With worksheet.get_Range(range1, range2)
                Select Case bordersIndex
                    ' A bottom-edge request gives the whole range an outline through BorderAround,
                    ' not just its bottom line; other indexes set only that edge's line style and
                    ' ignore borderWeight.
                    Case Excel.XlBordersIndex.xlEdgeBottom
                        .BorderAround(lineStyle, borderWeight, , )
                    Case Else
                        .Borders(bordersIndex).LineStyle = lineStyle
                End Select
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Format MIN Date in excel export
    Private Function FormatMINDate(ByVal dt As String) As String
        Try
            ' CDate parses with the current culture: Date.MinValue becomes an empty cell, any
            ' other date passes through as given, and text that is not a date makes CDate throw.
            If CDate(dt) = Date.MinValue Then
                Return ""
            End If

            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Page load functionality
    ''' </summary>
    Private Sub frmViolationsandSanctions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Errors from Initialize are caught below and shown, so the form still opens, possibly
            ' with an empty criterion list.
            Initialize()

            Me.Text = ReportTitle

            ClearDate()

            ' preallocate help context sensetive
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            ' The help file path is built from the application base directory, and F1 on the form
            ' opens the topic id given as the keyword.
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "28900")

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    '''  Fired up when changing value in criterion combo box
    '''  Changes Criterion Type and calls Loading of group box code with selected criterions
    '''  Clear criterion list box before loading new business enetiries
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cboCriterion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            mCriterionType = CType(Me.cboCriterion.SelectedValue, Integer)
            With Me.lstCriterion
                ' lstCriterion must be unbound before Items.Clear, because a list box with a
                ' DataSource does not allow its Items to be changed directly.
                .DataSource = Nothing
                .Items.Clear()
            End With
            SetReportCriterionSpecificValues()


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Verifies user's selections and retrieves the vendor violation report data
    ''' for the selected criterions and date range.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim paramXML As String = "0"
        Dim aProvider As String
        Dim fromDate As DateTime
        Dim toDate As DateTime
        Try
            ' Verify throws on any broken rule, which skips the rest of this block, so
            ' DialogResult stays unset and the dialog remains open.
            Me.DateGreaterThanToday = True
            Verify()

            fromDate = CType(Me.uccFrom.Value, Date)
            toDate = CType(Me.uccTo.Value, Date)

            ' The status filter sent to the service is the vendor status value for Terminated or
            ' Enrolled, or "0" for All.
            If rbVenStatTerminated.Checked Then
                paramXML = WIC.Vendor.VendorStatusEnum.Terminated
            End If
            If rbVenStatEnrolled.Checked Then
                paramXML = WIC.Vendor.VendorStatusEnum.Enrolled
            End If
            If rbVenStatAll.Checked Then
                paramXML = "0"
            End If

            GetSelectedCriterionItems()
            Dim dt As New DRALENIA.BPDS.DataAccess.Translator
            mVVListItems = New WIC.Vendor.VendorViolationReportItems
            ' The ToShortDateString round trips drop any time part; Criterion sends the group box
            ' caption and CriterionValues the comma-joined ids built just above.
            aProvider = WIC.ServiceAgents.ServiceInstance.VendorServices.GetVendorViolationReportData(CType(fromDate.ToShortDateString, Date), _
                     CType(toDate.ToShortDateString, Date), paramXML, Criterion, CriterionValues)

            dt.fromXML(aProvider, mVVListItems)

            ' Rows not matching a selection are dropped and ids replaced by names, so the report
            ' and the Excel output show names.
            mVVListItems = PluginCriterianNames(mVVListItems)

            ReportOutputDestination = Me.CtlReportDestination.OutputDestination
            ' Setting DialogResult closes the dialog with OK when it is shown modally.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Cancels the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closes a modally shown dialog with Cancel; VVListItems keeps whatever it held before.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Return

    End Sub

    Private Sub rbVenStatEnrolled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVenStatEnrolled.CheckedChanged
        ' CheckedChanged fires both for the button losing the check and the one gaining it, so
        ' only the newly checked button reloads, once per switch.
        If Me.rbVenStatEnrolled.Checked Then
            checkToCallLoadVenders()
        End If
    End Sub

    Private Sub rbVenStatAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVenStatAll.CheckedChanged
        If Me.rbVenStatAll.Checked Then
            checkToCallLoadVenders()
        End If
    End Sub

    Private Sub rbVenStatTerminated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVenStatTerminated.CheckedChanged
        If Me.rbVenStatTerminated.Checked Then
            checkToCallLoadVenders()
        End If
    End Sub

    ''' <summary>
    ''' checkToCallLoadVenders() called when user clicks on those radio buttons
    ''' </summary>
    Private Sub checkToCallLoadVenders()
        Try

            ' The status buttons only reload the vendor list; other criterion types ignore them
            ' here, though the status still goes to the service in btnOK_Click.
            Select Case mCriterionType
                Case ViolCriterionType.Vendor
                    LoadVendors()
            End Select

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Enums"
    ''' <summary>
    ''' Vendor Report Criterion Enumeration.
    ''' </summary>
    Enum ViolCriterionType
        ''' <summary>
        ''' The values match the ExternalID of the search criterion dictionary items, because
        ''' cboCriterion's SelectedValue is converted straight to this enum.
        ''' </summary>
        Vendor = 1
        CorporateParent = 2
        PeerGroup = 3
        County = 4
        ZipCode = 5
        GeographicArea = 6
        StaffMember = 7
    End Enum

#End Region
End Class
