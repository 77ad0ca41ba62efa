' Lists the UPC rows fetched from the food instrument service in a grid and lets a user search,
' add, edit and delete them, export the national UPC file as fixed-width text or a workbook, and
' transmit the category and UPC files. Load runs SetControlVisibility and then Initialize, which
' fills the grid through LoadUPCDataGrid and, only when EbtClinics is set, fills the category,
' subcategory, product status and APL type filters. Two tables hold the shared state: mUPCsTable
' is the full list, and mFilteredUPCsTable is what the grid shows. A search either rebuilds the
' filtered table or makes it the same object as the full one, and add, edit and delete apply
' changes to both. EbtClinics must be set before the form loads, because Load reads it.
Imports System.IO
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.[Shared].Security

Public Class frmUPCs

    Private Const FormTitle As String = "UPC List"
    ''' <summary>
    ''' Both messages are shown when the DeleteUPC response contains one of the UPCSURVEYED or
    ''' UPCINUSE markers checked in btnDelete_Click, and the row is then left in both tables.
    ''' </summary>
    Private Const ItemSurveyedMessage As String = "This UPC has been surveyed and cannot be deleted."
    Private Const ItemInUseMessage As String = "This UPC has links to other food tables and cannot be deleted."
    Private Const TableStyleMappingName As String = "UPCs"
    ''' <summary>
    ''' Default file name offered by both export save dialogs; the chosen filter supplies the
    ''' extension.
    ''' </summary>
    Private Const NationalUPCFileName As String = "NationalUPCFile"

#Region " Private Variables and Properties "

    ''' <summary>
    ''' Typed dataset returned by the service; mUPCsTable is always taken from its dtUPC table after
    ''' a reload.
    ''' </summary>
    Private mUPCsList As New dsUPCs
    Private mUPCsTable As dsUPCs.dtUPCDataTable = New dsUPCs.dtUPCDataTable
    ''' <summary>
    ''' Grid data source. After a search with no filters it is the same object as mUPCsTable, so add
    ''' and delete test with Is before touching it a second time. Grid row index i is used as row i
    ''' of this table.
    ''' </summary>
    Private mFilteredUPCsTable As dsUPCs.dtUPCDataTable = New dsUPCs.dtUPCDataTable
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mResourceManager As New ResourceManager
    Private mEbtClinics As Boolean
    Private mCats As EbtCategories
    Private mAvailSubCats As EbtSubCategories
    ''' <summary>
    ''' Last sorted column and direction, used by the header-click toggle in dgvFoodItems_CellClick;
    ''' the direction is compared directly with 0 there.
    ''' </summary>
    Private mLastSortColumn As Integer = 0
    Private mLastSortDirection As SortDirection = 0
    Private mBindingSource As New BindingSource

    Private mDBHelper As DBHelper

#End Region

#Region "Constructor"

    Public Sub New()

        InitializeComponent()

    End Sub

#End Region

#Region " Windows Event Procedures "

    ''' <summary>
    ''' Decides whether the category, subcategory, product status, APL type and multi-edit controls
    ''' are shown and filled. Load reads it, so it must be set before the form is shown.
    ''' </summary>
    Public Property EbtClinics() As Boolean
        Get
            Return mEbtClinics
        End Get
        Set(ByVal Value As Boolean)
            mEbtClinics = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills the grid first and then the filter lists. The grid does not depend on the lists,
    ''' because GetAPLTypeText reads the dictionary itself rather than lbAPLType.
    ''' </summary>
    Private Sub Initialize()

        Dim dsEbtCatSubcat As dsFoodInstruments.EbtCatSubcatsRow


        ' Display formats for the two date columns; the underlying values are left unchanged.
        dgvFoodItems.Columns("StartDate").DefaultCellStyle.Format = "MM/dd/yyyy"
        dgvFoodItems.Columns("EndDate").DefaultCellStyle.Format = "MM/dd/yyyy"
        LoadUPCDataGrid()

        If mEbtClinics Then

            miNationalUPCDatabase.Visible = True

            LoadAplType()

            'get ebt cat subcat list
            Dim ds As dsFoodInstruments = Instance.FoodInstrumentServiceAgent().GetEbtCatSubcatDataset(False)
            ' mCats keeps the cat/subcat dataset; cboCategory_SelectedIndexChanged later filters
            ' its EbtCatSubcats table to build the subcategory list.
            mCats = New EbtCategories(ds)
            'add all value
            dsEbtCatSubcat = ds.EbtCatSubcats.NewRow
            ' Synthetic "All" row with category "00". The category handler checks for "00" so that
            ' it does not add a second "All" entry to the subcategory list.
            dsEbtCatSubcat.Cat = "00"
            dsEbtCatSubcat.Subcat = "000"
            dsEbtCatSubcat.CatDescription = "All"
            dsEbtCatSubcat.SubcatDescription = "All"
            dsEbtCatSubcat.CatDisplay = "All"
            dsEbtCatSubcat.SubcatDisplay = "All"
            dsEbtCatSubcat.Display = ""
            dsEbtCatSubcat.UoM = ""
            dsEbtCatSubcat.Active = ""
            dsEbtCatSubcat.Mapped = ""
            dsEbtCatSubcat.Flag = ""
            dsEbtCatSubcat.ShortDesc = ""
            dsEbtCatSubcat.IssuedTo = ""
            ' Inserted at position 0 so that "All" is the first category, which the SelectedIndex
            ' = 0 below selects.
            mCats.DataSet.Tables("EbtCatSubcats").Rows.InsertAt(dsEbtCatSubcat, 0)
            mCats.Fill(cboCategory)


            ' Starts on the "All" category; btnSearch_Click skips the category filter while the
            ' text is "ALL".
            cboCategory.SelectedIndex = 0

            Dim statusList As New DictionaryListItems()
            statusList = New DictionaryListItems()
            statusList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.DairyProductStatus, False, False)
            ' Sorting only runs when the dictionary returned entries; an empty list still gets the
            ' "All" entry below.
            If statusList.Count > 0 Then
                statusList.Sort("SortValue", SortDirection.Ascending)
            End If
            ' Inserted after sorting so that "All" stays first whatever the sort order is. A plain
            ' string has no Description property, and btnSearch_Click relies on the combo text
            ' reading "All" to skip the status filter.
            statusList.Insert(0, "All")
            With Me.cboProductStatus
                ' A fresh BindingContext gives this combo its own current position, so its
                ' selection is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = statusList
                .DisplayMember = "Description" 'bind to Description propery of the object
                .ValueMember = "ExternalID"
                .SelectedIndex = 0
            End With

        Else
            'hide menu options
            miNationalUPCDatabase.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Replaces the whole local copy with the service's current UPC list. Load, a successful import
    ''' and a restore each call it, and any search result or row selection is discarded.
    ''' </summary>
    Private Sub LoadUPCDataGrid()

        ' The old dataset is cleared before the reference is replaced by the newly fetched one.
        mUPCsList.Clear()
        mUPCsList = Instance.FoodInstrumentServiceAgent().GetAllUPCsDataset()
        mUPCsTable = mUPCsList.dtUPC


        ' Unbinds the grid and gives it a fresh binding context, so no stale currency manager
        ' points at the previous table.
        dgvFoodItems.DataBindings.Clear()
        dgvFoodItems.DataSource = Nothing
        dgvFoodItems.BindingContext = New BindingContext()

        ' Codes are padded before binding. The grid, the LIKE search and the edit lookups, which
        ' all pad with LPadUPC, then compare the same form of the code.
        LeftPadUpcs()


        ' APLTypeText is only filled for EBT clinics; for other clinics SetControlVisibility hides
        ' that column.
        If mEbtClinics Then
            For Each row As dsUPCs.dtUPCRow In mUPCsTable
                row.APLTypeText = GetAPLTypeText(row.APLTYPES)
            Next
        End If

        ' Keeps the designer-defined columns; without this line the grid would add a column for
        ' every table field.
        dgvFoodItems.AutoGenerateColumns = False
        dgvFoodItems.DataSource = mUPCsTable
        dgvFoodItems.Refresh()

        ' mFilteredUPCsTable is rebuilt from here, so its rows match the grid.
        mFilteredUPCsTable = New dsUPCs.dtUPCDataTable
        ' Merge copies the rows into a separate table, so the two tables start as distinct objects
        ' with equal content.
        mFilteredUPCsTable.Merge(mUPCsTable)

    End Sub

    ''' <summary>
    ''' Fills the APL type list box, sorted by description. Its selected ExternalIDs become the
    ''' APLTYPES filter in btnSearch_Click.
    ''' </summary>
    Private Sub LoadAplType()

        Dim aplTypeList As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.APLType, False, False)
        aplTypeList.Sort("Description", SortDirection.Ascending)

        With lbAPLType
            .BindingContext = New BindingContext
            .DataSource = aplTypeList
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .SelectedIndex = 0
            ' MultiSimple lets each click toggle an item on or off, so several APL types can be
            ' chosen without modifier keys.
            .SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        End With

    End Sub

    ''' <summary>
    ''' Turns a stored comma-separated code list into readable text. Null or empty input is returned
    ''' unchanged, and any exception propagates to the caller.
    ''' </summary>
    Private Function GetAPLTypeText(ByVal aplTypes As String) As String

        Try

            If Not String.IsNullOrEmpty(aplTypes) Then

                Dim codes As String() = aplTypes.Split(","c)
                Dim code As Integer
                Dim descriptions As New List(Of String)
                For Each code In codes

                    ' The list is fetched inside the loop, so a value holding three codes makes
                    ' three dictionary reads. This method runs once per grid row during a load.
                    Dim aplTypeList As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.APLType, False, False)
                    ' Code n maps to entry n - 1 of the APL type list in dictionary order, not the
                    ' description order shown in lbAPLType. Each code's description is collected in
                    ' turn, so "1,3" becomes the first and third descriptions joined by ", ". A
                    ' code that is not a whole number throws.
                    Dim aplTypeDescription As String = aplTypeList(code - 1).Description
                    descriptions.Add(aplTypeDescription)
                Next

                ' The result replaces the parameter, so the single Return below serves both the
                ' converted case and the empty case.
                aplTypes = String.Join(", ", descriptions.ToArray())
            End If

            Return aplTypes

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs before Initialize on load. The non-EBT branch also hides the select-all buttons; in the
    ''' EBT branch their visibility is left to chkUpdateMultiple_CheckedChanged.
    ''' </summary>
    Private Sub SetControlVisibility()

        If mEbtClinics Then
            lblCategory.Visible = True
            cboCategory.Visible = True
            lblSubcategory.Visible = True
            cboSubcategory.Visible = True
            lblProductStatus.Visible = True
            cboProductStatus.Visible = True
            chkUpdateMultiple.Visible = True
            lblAPLType.Visible = True
            lbAPLType.Visible = True
            ' This column only has text when LoadUPCDataGrid filled APLTypeText, which happens for
            ' EBT clinics only.
            dgvFoodItems.Columns("APLTypeText").Visible = True
        Else
            lblCategory.Visible = False
            cboCategory.Visible = False
            lblSubcategory.Visible = False
            cboSubcategory.Visible = False
            lblProductStatus.Visible = False
            cboProductStatus.Visible = False
            chkUpdateMultiple.Visible = False
            btnSelectAll.Visible = False
            btnUnselectAll.Visible = False
            lblAPLType.Visible = False
            lbAPLType.Visible = False
            dgvFoodItems.Columns("APLTypeText").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Rewrites every UPCCD in mUPCsTable in place with the padded form from Utilities.LPadUPC.
    ''' </summary>
    Private Sub LeftPadUpcs()

        For Each row As dsUPCs.dtUPCRow In mUPCsTable
            row.UPCCD = Utilities.LPadUPC(row.UPCCD)
        Next

    End Sub

    ''' <summary>
    ''' Returns the path the user chose, or "" on cancel; both callers test Length &gt; 0 before
    ''' exporting. With the filter "*.txt|*.txt", AddExtension turns the default name
    ''' NationalUPCFile into NationalUPCFile.txt.
    ''' </summary>
    Private Function GetExportFilepath(ByVal defaultFileName As String, ByVal filter As String) As String

        Dim result As DialogResult
        Dim f As New SaveFileDialog

        Try
            With f
                .CheckPathExists = True
                .Filter = filter
                .ValidateNames = True
                .Title = "Save File As"
                .OverwritePrompt = True
                .AddExtension = True
                .FileName = defaultFileName
                ' OverwritePrompt makes the dialog ask before an existing file is replaced, so the
                ' export itself can create the file unconditionally.
                result = .ShowDialog
                If result = DialogResult.OK Then
                    Return .FileName
                Else
                    Return ""
                End If
            End With
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Writes one header line, one fixed-width line per export row and one trailer line. Numeric
    ''' fields are zero-padded on the left and text fields are space-padded on the right.
    ''' </summary>
    Private Sub ExportNationalUPCFile(ByVal filename As String)

        Dim sb As New StringBuilder
        Dim rd As New LocalReferenceData
        Dim states As New StateProfiles
        Dim sw As StreamWriter = Nothing
        Dim dsNatl As dsNationalUPCFile
        Dim recCount As Integer

        Try
            'get the data
            dsNatl = GetNationalUPCData()
            'create the text file
            sw = File.CreateText(filename)

            'write header record
            sb.Append("A1000001" & Date.Now.ToString("yyyyMMdd") & Date.Now.ToString("HHmmss") & "04")
            ' Loads state profiles from local reference data; only the first profile's StateCode
            ' is written into the header.
            rd.GetData( _
                 LocalReferenceData.TableEnum.StateProfile, _
                 Mapping.StateProfileMapping.GetMappings, _
                 states, _
                 Nothing, _
                 False)

            ' The rest of the header is fixed text, "0001", the state code and trailing spaces.
            sb.Append("UPC/PLU STORE FILE       NEW     " _
                & "0001" _
                & states(0).StateCode _
                & "           ")

            sw.WriteLine(sb.ToString)

            'subsequent data records
            recCount = 2
            For Each row As dsNationalUPCFile.UPCFileExportRow In dsNatl.UPCFileExport
                sb = New StringBuilder
                'record identifier and sequence number
                sb.Append(row.RecordIdentificationCode)
                ' PadLeft and PadRight never truncate. A value longer than its width lengthens the
                ' line and shifts every later field, while a shorter one is filled: sequence "42"
                ' becomes "000042".
                sb.Append(row.RecordSequenceNumber.PadLeft(6, "0"c))
                'message type identifier
                sb.Append(row.MessageTypeIdentifier)
                'UPC PLU data
                sb.Append(row.UPC_PLU.PadLeft(17, "0"c))
                sb.Append(row.ItemDescription.PadRight(50)) ' item description
                sb.Append(row.CategoryCode.PadLeft(2, "0"c)) ' category code
                sb.Append(row.CategoryDescription.PadRight(50)) ' category description
                sb.Append(row.SubcategoryCode.PadLeft(3, "0"c)) ' subcategory code
                sb.Append(row.SubcategoryDescription.PadRight(50)) ' subcategory description
                sb.Append(row.UnitOfMeasure.PadRight(10)) ' unit of measure
                sb.Append(row.PackageSize.PadLeft(5, "0"c)) ' package size
                sb.Append(row.BenefitQuantity.PadLeft(5, "0"c)) ' benefit quantity
                sb.Append(row.BenefitUnit.PadRight(50)) ' benefit unit
                sb.Append(row.ItemPrice.PadLeft(6, "0"c)) ' item price
                sb.Append(row.PriceType.PadRight(2)) ' price type
                sb.Append(row.CardAcceptorIdentificationCode.PadRight(15)) ' merchant number
                sb.Append(row.EffectiveDate.PadRight(8)) ' effective date
                sb.Append(row.EndDate.PadRight(8)) ' end date
                sb.Append(row.UPCPluDataLength.PadLeft(2, "0"c)) ' UPC PLU Data Length
                ' PadRight(1, "0") turns an empty indicator into "0" and leaves a one-character
                ' value as it is; the rebate flag below works the same way.
                sb.Append(row.PurchaseIndicator.PadRight(1, "0"c)) ' Purchase Indicator
                sb.Append(row.RebateItem.PadRight(1, "0"c)) ' Is a rebate item
                sb.Append(row.ShortProductDescription.PadRight(24, " "c)) ' Short product description

                sw.WriteLine(sb.ToString)
                recCount += 1
            Next

            'write trailer record
            recCount += 1
            sb = New StringBuilder
            ' The trailer starts with "Z1", then the counter zero-padded to 6 digits, a fresh
            ' timestamp and the same literal suffix as the header.
            sb.Append("Z1" & recCount.ToString.PadLeft(6, "0"c) & Date.Now.ToString("yyyyMMdd") & Date.Now.ToString("HHmmss") & "04")
            ' The same counter is repeated, space-padded to 7 characters, and the line ends with
            ' fixed filler spaces.
            sb.Append(recCount.ToString.PadLeft(7, " "c) & "                            ")
            sw.WriteLine(sb.ToString)


            sw.Close()

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing a second time after the normal Close is harmless, and this runs even when an
            ' exception has been raised. A file already created by File.CreateText stays on disk
            ' with whatever lines were written before the failure.
            If Not sw Is Nothing Then sw.Close()
            sw = Nothing
            sb = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds a workbook from the same export rows as the text file, after turning the stored
    ''' hundredths into two-decimal values and the yyyyMMdd dates into MM/dd/yyyy. The rows are
    ''' changed in place, which is only possible because GetNationalUPCData returns a new dataset on
    ''' every call.
    ''' </summary>
    Private Sub ExportNationalUPCExcelFile(ByVal filename As String)

        Dim ds As New DataSet
        Dim dt As DataTable
        Dim dsNatl As dsNationalUPCFile = GetNationalUPCData()

        For Each row As dsNationalUPCFile.UPCFileExportRow In dsNatl.UPCFileExport

            'Correct Package Size
            If Convert.ToDouble(row.PackageSize) = 0.0 Then
                row.PackageSize = "0.00"
            Else
                row.PackageSize = (Convert.ToDouble(row.PackageSize) / 100).ToString("0.00")
            End If

            'Correct Benefit Quantity
            If Convert.ToDouble(row.BenefitQuantity) = 0.0 Then
                row.BenefitQuantity = "0.00"
            Else
                row.BenefitQuantity = (Convert.ToDouble(row.BenefitQuantity) / 100).ToString("0.00")
            End If

            'Correct Item Price
            If Convert.ToDouble(row.ItemPrice) = 0.0 Then
                row.ItemPrice = "0.00"
            Else
                row.ItemPrice = (Convert.ToDouble(row.ItemPrice) / 100).ToString("0.00")
            End If

            'Format EffectiveDate properly
            row.EffectiveDate = row.EffectiveDate.Substring(4, 2) & "/" & row.EffectiveDate.Substring(6, 2) & "/" & row.EffectiveDate.Substring(0, 4)

            'Format EndDate properly
            row.EndDate = row.EndDate.Substring(4, 2) & "/" & row.EndDate.Substring(6, 2) & "/" & row.EndDate.Substring(0, 4)

        Next

        ' A copy is added because a DataTable can belong to only one DataSet, and the original
        ' already belongs to dsNatl.
        dt = dsNatl.UPCFileExport.Copy
        ds.Tables.Add(dt)

        Utilities.CreateExcelWorkbook(filename, New String() {"National UPC File"}, ds, True)

    End Sub

    ''' <summary>
    ''' Both exports call this, so each export makes its own service request and gets a dataset that
    ''' it can change freely.
    ''' </summary>
    Private Function GetNationalUPCData() As dsNationalUPCFile

        Dim xml As String
        Dim sr As StringReader

        'get data from database
        Dim dsTranslator As New DataSetTranslator()
        ' The service returns XML text, which is checked by CheckForException before it is loaded
        ' into the typed dataset.
        xml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().LoadNationalUPCFile()
        dsTranslator.CheckForException(xml)
        sr = New StringReader(xml)
        'populate a dataset
        Dim ds As New dsNationalUPCFile
        ' ReadXml fills the typed tables, including UPCFileExport, from the matching elements in
        ' the returned XML.
        ds.ReadXml(sr)

        'return dataset
        Return ds

    End Function

#Region "Primary Window Events"

    ''' <summary>
    ''' Sets up help, the icon and the title, then the control visibility before Initialize loads
    ''' the data. Any exception is reported through HandleException, so the form still opens, and
    ''' the Finally block always restores the cursor.
    ''' </summary>
    Private Sub frmFoodItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        HelpProvider1.SetHelpKeyword(Me, "/RefUtil/UPC_List_SCREEN.htm")

        Try
            Me.Icon = mResourceManager.GetIcon(4127)
            Me.Text = FormTitle

            SetControlVisibility()
            Initialize()
            tbDescription.Focus()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Button Events "

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            ' All three editing buttons require write permission on the food items list; without
            ' it a resource-based message is shown and nothing changes.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.FoodItemsList) = True Then
                ' Adding only proceeds when the grid already shows at least one row; with an empty
                ' grid the click does nothing.
                If dgvFoodItems.Rows.Count > 0 Then
                    Dim f As New frmUPC
                    f.AnyEbtClinics = mEbtClinics
                    f.UPCs = Nothing

                    'calls the add mode for form frmupc 
                    f.AddEditMode = frmUPC.AddEditEnum.Add


                    If f.ShowDialog = DialogResult.OK Then
                        ' The Int64 round trip strips leading zeros, so "000012345" is sent as
                        ' "12345". Non-numeric text, or a value beyond Int64 range, throws and
                        ' ends up in the Catch block.
                        f.UPCs(0).UpcCd = Convert.ToInt64(f.UPCs(0).UpcCd).ToString
                        Dim xmlTranslator As New Translator
                        Dim xmlOut As String = String.Empty
                        'write the first object to xml string
                        xmlTranslator.toXML(f.UPCs(0), xmlOut)
                        'saves the add data to string output to xml response
                        Dim xmlResponse As String = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().SaveUPC(xmlOut)
                        ' The service response is read back into the same UPC object, so the
                        ' fields used below carry the values the service returned.
                        xmlTranslator.fromXML(xmlResponse, f.UPCs(0))

                        'calls peer group service
                        Dim peerGroupList As New PeerGroups
                        xmlTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices().GetPeerGroups(), peerGroupList)

                        Dim mars As New EBTMAR(New dsEBTMAR)
                        ' Creates one MAR row for each peer group, using the new UPC's category,
                        ' subcategory, start date, the dialog's initial MAR value and the UPC's
                        ' calculation method.
                        For i As Integer = 0 To peerGroupList.Count - 1
                            'save mar record
                            mars.AddNewEBTMARRow(peerGroupList.Item(i).PeerGroupCode, f.UPCs(0).UpcCd, f.UPCs(0).FoodCategory, f.UPCs(0).FoodSubcategory, Convert.ToDateTime(f.UPCs(0).StartDate), f.InitialMarValue, 0, DateTime.Now, f.UPCs(0).EbtMarCalculationMethod)
                        Next

                        Dim xmlResponse2 As String = String.Empty
                        Dim dsystem As Object = mars.DataSet
                        Dim dst As New DataSetTranslator
                        dst.WriteXMLResponse(dsystem, xmlResponse2, "", "")
                        ' MARs are saved after the UPC. If this call fails, the UPC is already
                        ' saved but is not yet added to the grid, because the failure skips the
                        ' rows below.
                        WIC.ServiceAgents.ServiceInstance.VendorServices().SaveNewMARs(xmlResponse2, False)
                        ' Padded again so that the new grid row matches the padded codes that
                        ' LoadUPCDataGrid produced.
                        f.UPCs(0).UpcCd = Utilities.LPadUPC(f.UPCs(0).UpcCd)
                        Dim dr As dsUPCs.dtUPCRow = dsUPCs.GetUPC(f.UPCs(0))

                        dr.APLTypeText = GetAPLTypeText(dr.APLTYPES)

                        mUPCsTable.ImportRow(dr)
                        ' When both names point to the same table, a second import would show the
                        ' new UPC twice.
                        If Not mFilteredUPCsTable Is mUPCsTable Then mFilteredUPCsTable.ImportRow(dr)
                        f.Dispose()

                        ' Rebinding to the filtered table shows the new row even while a search is
                        ' active, whether or not it matches the search.
                        dgvFoodItems.BindingContext = New BindingContext()
                        dgvFoodItems.DataSource = Nothing
                        dgvFoodItems.AutoGenerateColumns = False
                        dgvFoodItems.DataSource = mFilteredUPCsTable
                        dgvFoodItems.Refresh()
                    End If

                End If
            Else
                MsgBox(ResourceManager.GetString(5109, "add", "UPC"), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            ' A service error whose message contains "PRIMARY KEY" after its first character is
            ' reported as a duplicate UPC; every other error goes to HandleException.
            If ex.Message.IndexOf("PRIMARY KEY") > 0 Then
                MsgBox("UPC already exists.", MsgBoxStyle.OkOnly, FormTitle)
            Else
                HandleException(ex, Me.Text)
            End If
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Collects the UPCs to edit, opens frmUPC, sends the changes to the service and copies the
    ''' service's returned values into the grid rows. Multi-edit uses the checkbox column; otherwise
    ''' the selected grid rows are used and only the first is saved.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor
        Dim f As UPC = New UPC
        Dim d As dsUPCs.dtUPCRow
        Dim upcList As UPCs = New UPCs
        Dim mUPCDatatable As dsUPCs.dtUPCDataTable = New dsUPCs.dtUPCDataTable
        Dim al As New ArrayList

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.FoodItemsList) = True Then

                If dgvFoodItems.Rows.Count > 0 Then

                    Dim frmUpcChild As New frmUPC

                    Dim upcCodes As String = ""
                    If chkUpdateMultiple.Checked Then
                        ' Grid row index i is taken as row i of mFilteredUPCsTable, which holds
                        ' while the grid is bound directly to that table.
                        For Each selectRowIndex As DataGridViewRow In dgvFoodItems.Rows
                            If selectRowIndex.Cells("SelectItems").Value = True Then
                                d = mFilteredUPCsTable.Item(selectRowIndex.Cells(0).RowIndex)
                                f = dsUPCs.GetUPC(d)
                                upcList.Add(f)
                                al.Add(selectRowIndex.Cells(0).RowIndex)
                                ' Builds the comma list sent to UpdateMultipleUpc, with leading
                                ' zeros removed: rows "000123" and "000456" give "123, 456".
                                If upcCodes = "" Then
                                    upcCodes = (Convert.ToInt64(f.UpcCd)).ToString
                                Else
                                    upcCodes = upcCodes & ", " & (Convert.ToInt64(f.UpcCd)).ToString
                                End If
                            End If
                        Next

                        ' No checked rows shows a message and exits, and the Finally block still
                        ' resets the cursor. One checked row uses single edit; two or more use
                        ' multi-edit.
                        If upcList.Count = 0 Then
                            MsgBox("Please select at least one row to edit.", MsgBoxStyle.OkOnly, FormTitle)
                            Exit Sub
                        ElseIf upcList.Count = 1 Then
                            frmUpcChild.AddEditMode = frmUPC.AddEditEnum.EditSingle
                        Else
                            frmUpcChild.AddEditMode = frmUPC.AddEditEnum.EditMultiple
                        End If
                    Else
                        For Each selectRowIndex As DataGridViewRow In dgvFoodItems.SelectedRows
                            d = mFilteredUPCsTable.Item(selectRowIndex.Cells(0).RowIndex)
                            f = dsUPCs.GetUPC(d)
                            upcList.Add(f)
                        Next
                        ' Every selected row is collected, but single-edit mode below only saves
                        ' UPCs(0).
                        frmUpcChild.AddEditMode = frmUPC.AddEditEnum.EditSingle
                    End If

                    frmUpcChild.UPCs = upcList
                    frmUpcChild.AnyEbtClinics = mEbtClinics
                    'calls view mode for form frmupc
                    If frmUpcChild.ShowDialog = DialogResult.OK Then
                        Me.Cursor = Cursors.WaitCursor
                        'Update the dataset

                        Dim xmlTranslator As New Translator
                        Dim xmlResponse As String

                        If (frmUpcChild.AddEditMode = frmUPC.AddEditEnum.EditSingle) Then
                            ' Leading zeros are stripped before the call, in the same way as in
                            ' btnAdd_Click.
                            frmUpcChild.UPCs(0).UpcCd = Convert.ToInt64(frmUpcChild.UPCs(0).UpcCd).ToString

                            Dim upcObject As New UPC
                            Dim vUPC As UPC = frmUpcChild.UPCs(0)

                            ' UpdateUpc returns the stored UPC; its values, not the dialog's, are
                            ' written into the grid row below.
                            upcObject = Instance.FoodInstrumentServiceAgent().UpdateUpc( _
                                       vUPC.UpcCd, vUPC.UpcDescription, vUPC.UnitOfMeasureCd, _
                                       vUPC.UpcPackageSizeUnits, vUPC.Quantity, _
                                       vUPC.IsAllowable, _
                                       vUPC.StartDate, vUPC.EndDate, _
                                       vUPC.IsPLU, vUPC.DistributionItemID, _
                                       vUPC.FoodCategory, vUPC.FoodSubcategory, _
                                       vUPC.BenefitUnit, vUPC.ItemPrice, vUPC.PriceType, _
                                       vUPC.AcceptOrIdentificationCode, vUPC.PurchaseIndicator, vUPC.UpcLength, vUPC.IsRebateItem, vUPC.ShortDescription, _
                                       vUPC.ProductStatus, vUPC.IsPrescriptionRequired, vUPC.IsManuallyAuthorized, vUPC.UpdateAllowable, vUPC.UpdateBroadband, vUPC.UpdateManualAuth, vUPC.UpdatePLU, vUPC.UpdatePrescriptionRequired, vUPC.UpdateRebateItems, vUPC.APLTypes)

                            frmUpcChild.UPCs(0).UpcCd = Utilities.LPadUPC(frmUpcChild.UPCs(0).UpcCd)
                            Dim strUPCCD As String = "UPCCD = '" & Utilities.LPadUPC(frmUpcChild.UPCs(0).UpcCd) & "'"
                            ' The row is found by its padded code in the filtered table that the
                            ' grid is showing.
                            Dim result As DataRow() = mFilteredUPCsTable.Select(strUPCCD)

                            If Not result Is Nothing Then
                                ' Each column is overwritten from the service result, so the grid
                                ' shows what was stored, including audit fields and the recomputed
                                ' APL type text.
                                result(0).Item("UPCCD") = Utilities.LPadUPC(upcObject.UpcCd)
                                result(0).Item("STATECD") = upcObject.StateCd
                                result(0).Item("UPCDESCRIPTION") = upcObject.UpcDescription
                                result(0).Item("UNITOFMEASURECD") = upcObject.UnitOfMeasureCd
                                result(0).Item("UPCPACKAGESIZEUNITS") = upcObject.UpcPackageSizeUnits
                                result(0).Item("QUANTITY") = upcObject.Quantity
                                result(0).Item("STARTDATE") = upcObject.StartDate
                                result(0).Item("ENDDATE") = upcObject.EndDate
                                result(0).Item("DISTRIBUTIONITEMID") = Convert.ToDecimal(upcObject.DistributionItemID)
                                result(0).Item("FOODCATEGORYCD") = upcObject.FoodCategory
                                result(0).Item("FOODSUBCATEGORYCD") = upcObject.FoodSubcategory
                                result(0).Item("BENEFITUNIT") = upcObject.BenefitUnit
                                result(0).Item("ITEMPRICE") = upcObject.ItemPrice
                                result(0).Item("PRICETYPE") = upcObject.PriceType
                                result(0).Item("CARDACCEPTORIDENTIFICATIONCODE") = upcObject.AcceptOrIdentificationCode
                                result(0).Item("UPCPLUDATALENGTH") = upcObject.UpcLength
                                result(0).Item("SHORTPRODUCTDESCRIPTION") = upcObject.ShortDescription
                                result(0).Item("PRODUCTSTATUS") = upcObject.ProductStatus
                                result(0).Item("PURCHASEINDICATOR") = Convert.ToDecimal(upcObject.PurchaseIndicator)
                                result(0).Item("PRESCRIPTIONREQUIRED") = upcObject.IsPrescriptionRequired
                                result(0).Item("MANUALAUTHORIZATIONFLAG") = upcObject.IsManuallyAuthorized
                                result(0).Item("PLUIND") = upcObject.IsPLU

                                result(0).Item("ALLOWABLE") = upcObject.IsAllowable
                                ' The rebate flag is kept as the strings "1" and "0" in the table,
                                ' not as a Boolean.
                                If upcObject.IsRebateItem Then
                                    result(0).Item("REBATEITEM") = "1"
                                Else
                                    result(0).Item("REBATEITEM") = "0"
                                End If

                                result(0).Item("CREATEUSERID") = upcObject.CreateUserId
                                result(0).Item("CREATEDTTM") = upcObject.CreateDate
                                result(0).Item("MODIFYUSERID") = upcObject.ModifyUserId
                                result(0).Item("MODIFYDTTM") = upcObject.ModifyDate
                                result(0).Item("MARCalcMethod") = upcObject.EbtMarCalculationMethod
                                result(0).Item("IncludeInInventoryAudit") = upcObject.IsIncludeInInventoryAudit
                                result(0).Item("APLTYPES") = upcObject.APLTypes
                                result(0).Item("APLTypeText") = GetAPLTypeText(upcObject.APLTypes)

                                ' A copy of the edited row goes into a scratch table, which is
                                ' merged into mUPCsTable next, so the full list also carries the
                                ' edit when the two tables are distinct.
                                mUPCDatatable.ImportRow(result(0))
                            End If

                            mUPCsTable.Merge(mUPCDatatable)
                            dgvFoodItems.AutoGenerateColumns = False
                            dgvFoodItems.DataSource = mFilteredUPCsTable
                            dgvFoodItems.Refresh()

                        Else
                            'update for multiple categories, subcategories or product statuses
                            Dim upcObject As UPC = frmUpcChild.UPCs(0)

                            Dim updatedUPCs As New UPCs()
                            ' One call updates every code in upcCodes with the values entered on
                            ' UPCs(0). The Update flags are passed along with those values, and
                            ' the response is an XML list of the updated UPCs.
                            xmlResponse = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().UpdateMultipleUpc(upcCodes, upcObject.UnitOfMeasureCd, _
                                         upcObject.UpcPackageSizeUnits, upcObject.Quantity, _
                                         upcObject.IsAllowable, _
                                         upcObject.StartDate, upcObject.EndDate, _
                                         upcObject.IsPLU, upcObject.DistributionItemID, _
                                         upcObject.FoodCategory, upcObject.FoodSubcategory, _
                                         upcObject.BenefitUnit, upcObject.ItemPrice, upcObject.PriceType, _
                                         upcObject.AcceptOrIdentificationCode, upcObject.PurchaseIndicator, upcObject.UpcLength, upcObject.IsRebateItem, upcObject.ShortDescription, _
                                         upcObject.ProductStatus, _
                                         upcObject.IsPrescriptionRequired, _
                                         upcObject.IsManuallyAuthorized, upcObject.UpdateAllowable, upcObject.UpdateBroadband, upcObject.UpdateManualAuth, upcObject.UpdatePLU, upcObject.UpdatePrescriptionRequired, upcObject.UpdateRebateItems, upcObject.APLTypes)

                            xmlTranslator.fromXML(xmlResponse, updatedUPCs)

                            ' Each returned UPC is located and refreshed exactly as in the
                            ' single-edit case, then merged into the full list after the loop.
                            For Each u As UPC In updatedUPCs
                                Dim strUPCCD As String = "UPCCD = '" & Utilities.LPadUPC(u.UpcCd) & "'"
                                Dim result As DataRow() = mFilteredUPCsTable.Select(strUPCCD)

                                If Not result Is Nothing Then
                                    result(0).Item("UPCCD") = Utilities.LPadUPC(u.UpcCd)
                                    result(0).Item("STATECD") = u.StateCd
                                    result(0).Item("UPCDESCRIPTION") = u.UpcDescription
                                    result(0).Item("UNITOFMEASURECD") = u.UnitOfMeasureCd
                                    result(0).Item("UPCPACKAGESIZEUNITS") = u.UpcPackageSizeUnits
                                    result(0).Item("QUANTITY") = u.Quantity
                                    result(0).Item("STARTDATE") = u.StartDate
                                    result(0).Item("ENDDATE") = u.EndDate
                                    result(0).Item("DISTRIBUTIONITEMID") = Convert.ToDecimal(u.DistributionItemID)
                                    result(0).Item("FOODCATEGORYCD") = u.FoodCategory
                                    result(0).Item("FOODSUBCATEGORYCD") = u.FoodSubcategory
                                    result(0).Item("BENEFITUNIT") = u.BenefitUnit
                                    result(0).Item("ITEMPRICE") = u.ItemPrice
                                    result(0).Item("PRICETYPE") = u.PriceType
                                    result(0).Item("CARDACCEPTORIDENTIFICATIONCODE") = u.AcceptOrIdentificationCode
                                    result(0).Item("UPCPLUDATALENGTH") = u.UpcLength
                                    result(0).Item("SHORTPRODUCTDESCRIPTION") = u.ShortDescription
                                    result(0).Item("PRODUCTSTATUS") = u.ProductStatus
                                    result(0).Item("PURCHASEINDICATOR") = Convert.ToDecimal(u.PurchaseIndicator)
                                    result(0).Item("PRESCRIPTIONREQUIRED") = u.IsPrescriptionRequired
                                    result(0).Item("MANUALAUTHORIZATIONFLAG") = u.IsManuallyAuthorized
                                    result(0).Item("PLUIND") = u.IsPLU

                                    result(0).Item("ALLOWABLE") = u.IsAllowable
                                    If u.IsRebateItem Then
                                        result(0).Item("REBATEITEM") = "1"
                                    Else
                                        result(0).Item("REBATEITEM") = "0"
                                    End If

                                    result(0).Item("CREATEUSERID") = u.CreateUserId
                                    result(0).Item("CREATEDTTM") = u.CreateDate
                                    result(0).Item("MODIFYUSERID") = u.ModifyUserId
                                    result(0).Item("MODIFYDTTM") = u.ModifyDate
                                    result(0).Item("MARCalcMethod") = u.EbtMarCalculationMethod
                                    result(0).Item("IncludeInInventoryAudit") = u.IsIncludeInInventoryAudit
                                    result(0).Item("APLTYPES") = u.APLTypes
                                    result(0).Item("APLTypeText") = GetAPLTypeText(u.APLTypes)

                                    mUPCDatatable.ImportRow(result(0))
                                End If
                            Next
                            mUPCsTable.Merge(mUPCDatatable)
                            dgvFoodItems.AutoGenerateColumns = False
                            dgvFoodItems.DataSource = mFilteredUPCsTable
                            dgvFoodItems.Refresh()
                        End If
                    End If
                End If
            Else
                MsgBox(ResourceManager.GetString(5109, "edit", "UPC"), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            ' Locals are released whatever the outcome, including the early Exit Sub when no rows
            ' are checked.
            f = Nothing
            upcList = Nothing
            d = Nothing
            al = Nothing
            mUPCDatatable = Nothing

        End Try
    End Sub


    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor

        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.FoodItemsList) = True Then

                If dgvFoodItems.Rows.Count > 0 Then

                    ' The row to delete is the current cell's row. Its index and the scroll
                    ' position are kept so that the selection can be restored after the grid is
                    ' rebound.
                    Dim d As dsUPCs.dtUPCRow = mFilteredUPCsTable.Item(dgvFoodItems.CurrentCell.RowIndex)
                    Dim selectedRowIndex As Integer = dgvFoodItems.CurrentRow.Index
                    Dim f As UPC = dsUPCs.GetUPC(d)
                    Dim s As Integer = dgvFoodItems.FirstDisplayedScrollingRowIndex

                    ' DefaultButton2 makes No the default answer to the confirmation.
                    If MsgBox(mResourceManager.GetString(5084) & " the selected UPC?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, FormTitle) = MsgBoxResult.Yes Then

                        Dim xmlResult As String

                        Dim xmlIn As String = ""
                        Dim t As Translator = New Translator
                        t.toXML(f, xmlIn)
                        xmlResult = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().DeleteUPC(xmlIn)

                        ' A response carrying UPCINUSE or UPCSURVEYED after its first character
                        ' means nothing was deleted; a message is shown and both tables are left
                        ' as they are.
                        If xmlResult.IndexOf("UPCINUSE") > 0 Then
                            MsgBox(ItemInUseMessage, MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        ElseIf xmlResult.IndexOf("UPCSURVEYED") > 0 Then
                            MsgBox(ItemSurveyedMessage, MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        End If


                        ' Matches on the code string; both sides are padded because f was built
                        ' from a padded grid row. Exit For stops the loop right after Remove, so
                        ' the enumeration does not continue over the changed collection.
                        For Each row As DataRow In mUPCsTable
                            If f.UpcCd = row.Item("UPCCD").ToString Then
                                mUPCsTable.Rows.Remove(row)
                                Exit For
                            End If
                        Next

                        ' Removes the row from the filtered table only when it is a separate
                        ' object; otherwise the removal above already covered it.
                        If Not mFilteredUPCsTable Is mUPCsTable Then mFilteredUPCsTable.Rows.Remove(d)
                        ' With UPC or description text present, the search is run again, which
                        ' also reapplies the category, status and APL type filters. Otherwise the
                        ' grid is rebound to the filtered table.
                        If umeUPC.Text.Trim().Length > 0 Or tbDescription.Text.Trim().Length > 0 Then
                            btnSearch_Click(sender, e)
                        Else
                            dgvFoodItems.DataBindings.Clear()
                            dgvFoodItems.DataSource = Nothing
                            dgvFoodItems.BindingContext = New BindingContext()
                            dgvFoodItems.AutoGenerateColumns = False
                            dgvFoodItems.DataSource = mFilteredUPCsTable
                            dgvFoodItems.Refresh()
                        End If

                        If dgvFoodItems.Rows.Count > 0 Then
                            ' Keeps the selection at the same position. With 10 rows, deleting
                            ' index 9 leaves 9 rows, so row 8 is selected; deleting index 3
                            ' selects the row that moved into position 3.
                            If dgvFoodItems.Rows.Count = selectedRowIndex Then
                                dgvFoodItems.CurrentCell = dgvFoodItems.Rows(dgvFoodItems.Rows.Count - 1).Cells(1)
                                dgvFoodItems.Rows(dgvFoodItems.Rows.Count - 1).Selected = True
                            ElseIf dgvFoodItems.Rows.Count > selectedRowIndex Then
                                dgvFoodItems.CurrentCell = dgvFoodItems.Rows(selectedRowIndex).Cells(1)
                                dgvFoodItems.Rows(selectedRowIndex).Selected = True
                            End If
                            ' The earlier scroll position is restored only while it is still a
                            ' valid row index.
                            If dgvFoodItems.Rows.Count > s Then
                                dgvFoodItems.FirstDisplayedScrollingRowIndex = s
                            End If
                        End If

                    End If
                End If
            Else
                MsgBox(ResourceManager.GetString(5109, "delete", "UPC"), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A header click sorts the filtered table. A click on a data row commits any pending checkbox
    ''' edit, toggles the row's check in multi-edit mode and selects the row.
    ''' </summary>
    Private Sub dgvFoodItems_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFoodItems.CellClick


        Try
            If e.RowIndex = -1 Then
                'call sort function
                Dim newDirection As SortDirection = SortDirection.Descending
                Dim sortDirStr As String = "DESC"

                ' A click on a new column always sorts descending. A repeat click on the same
                ' column sorts descending when mLastSortDirection is 0 and ascending otherwise.
                If mLastSortColumn = e.ColumnIndex Then
                    If mLastSortDirection = 0 Then
                        newDirection = SortDirection.Descending
                        sortDirStr = "DESC"
                    Else
                        newDirection = SortDirection.Ascending
                        sortDirStr = "ASC"
                    End If
                End If

                mFilteredUPCsTable.DefaultView.Sort = "" & dgvFoodItems.Columns(e.ColumnIndex).Name & " " & sortDirStr & ""

                ' The table itself is reordered as well as its view, which keeps grid index i
                ' equal to table row i for the edit and delete handlers.
                modDataTable.Sort(mFilteredUPCsTable, "" & dgvFoodItems.Columns(e.ColumnIndex).Name & " " & sortDirStr & "", Nothing)


                dgvFoodItems.DataSource = mFilteredUPCsTable
                dgvFoodItems.Refresh()

                mLastSortColumn = e.ColumnIndex
                mLastSortDirection = newDirection
            Else
                ' Commits the pending cell edit first, so the checkbox value read below is the
                ' stored one.
                dgvFoodItems.EndEdit()
                dgvFoodItems.BindingContext(dgvFoodItems.DataSource).EndCurrentEdit()

                If EbtClinics = True AndAlso chkUpdateMultiple.Checked = True Then

                    ' Clicking anywhere in a row flips its SelectItems check, which decides which
                    ' rows btnEdit_Click collects in multi-edit mode.
                    If dgvFoodItems.Rows(dgvFoodItems.CurrentCell.RowIndex).Cells("SelectItems").Value = False Then
                        dgvFoodItems.Rows(dgvFoodItems.CurrentCell.RowIndex).Cells("SelectItems").Value = True
                    Else
                        dgvFoodItems.Rows(dgvFoodItems.CurrentCell.RowIndex).Cells("SelectItems").Value = False
                    End If
                End If

                dgvFoodItems.Rows(dgvFoodItems.CurrentCell.RowIndex).Selected = True
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one DataTable.Select expression from all active criteria joined with AND, then shows
    ''' the matching copies or, when no criteria are set, the full table.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try

            Cursor = Cursors.WaitCursor

            Dim upcFiltered() As DataRow
            Dim filterList As New List(Of String)

            If umeUPC.Text.Trim.Length > 0 Then
                filterList.Add("UPCCD Like '%" & umeUPC.Text & "%'")
            End If

            If tbDescription.Text.Trim.Length > 0 Then
                ' The description is uppercased and single quotes are doubled so they survive
                ' inside the quoted literal: joe's becomes UPCDESCRIPTION Like '%JOE''S%'.
                filterList.Add("UPCDESCRIPTION Like '%" & tbDescription.Text.ToUpper.Replace("'", "''") & "%'")
            End If

            If mEbtClinics Then

                Dim strAplType As String = ""

                ' The "All" entries added in Initialize and in the category handler make these
                ' tests skip the matching filter.
                If cboCategory.Text.ToUpper <> "ALL" Then

                    filterList.Add("FOODCATEGORYCD = '" + cboCategory.SelectedValue + "'")
                End If

                If cboSubcategory.Text.ToUpper <> "ALL" Then

                    filterList.Add("FOODSUBCATEGORYCD = '" + cboSubcategory.SelectedValue + "'")
                End If

                If cboProductStatus.Text.ToUpper <> "ALL" Then

                    filterList.Add("PRODUCTSTATUS = '" + cboProductStatus.SelectedValue.ToString + "'")
                End If


                If lbAPLType.SelectedItems.Count <> 0 Then


                    ' Selected ExternalIDs are joined in list order, such as "1,3", and compared
                    ' for exact equality with APLTYPES. A row stored as "1,3,5" or "3,1" therefore
                    ' does not match.
                    For Each item As DictionaryListItem In lbAPLType.SelectedItems

                        strAplType = strAplType & item.ExternalID & ","
                    Next

                    If strAplType.EndsWith(",") Then
                        strAplType = strAplType.Substring(0, strAplType.Length - 1)
                    End If
                    filterList.Add("APLTYPES = '" + strAplType + "'")
                End If


            End If

            If filterList.Count > 0 Then

                Dim filteredTable As New dsUPCs.dtUPCDataTable

                Dim strFilter As String = String.Join(" AND ", filterList.ToArray())
                ' Select returns rows of mUPCsTable; they are imported as copies, so edits made to
                ' the filtered table only reach the full list through the merges in btnEdit_Click.
                upcFiltered = mUPCsTable.Select(strFilter)

                For Each row As DataRow In upcFiltered
                    filteredTable.ImportRow(row)
                Next

                mFilteredUPCsTable = filteredTable

                dgvFoodItems.AutoGenerateColumns = False
                dgvFoodItems.DataSource = mFilteredUPCsTable
            Else
                dgvFoodItems.AutoGenerateColumns = False
                dgvFoodItems.DataSource = mUPCsTable
                ' With no criteria the two names refer to the same table, which the Is tests in
                ' the add and delete handlers depend on.
                mFilteredUPCsTable = mUPCsTable
            End If

            If dgvFoodItems.RowCount = 0 Then
                MsgBox("No results found.", MsgBoxStyle.OkOnly, FormTitle)
            End If

            ' Every search clears all multi-edit checks, so rows checked before the search are no
            ' longer selected.
            Dim i As Integer = 0
            For i = 0 To dgvFoodItems.Rows.Count - 1

                dgvFoodItems.Rows(i).Cells("SelectItems").Value = False
            Next
            dgvFoodItems.Refresh()
            filterList = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub miImportUPCFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miImportUPCFile.Click
        Try
            Dim frmImport As New frmUPCImport
            frmImport.ShowDialog()

            ' Reloads only when the import dialog reports that data was imported; the current list
            ' and filters are kept otherwise.
            If frmImport.UPCDataImported = True Then
                LoadUPCDataGrid()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub miRestorePreviousVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miRestorePreviousVersion.Click
        Try
            Dim frmRestore As New frmUPCRestore
            Dim res As DialogResult
            res = frmRestore.ShowDialog()

            If res = DialogResult.OK Then
                MsgBox("The selected UPC data was successfully restored. Please wait while we load the restored UPC data.", MsgBoxStyle.OkOnly, FormTitle)
                Me.Cursor = Cursors.WaitCursor
                ' A successful restore reloads the whole list, which drops any active search.
                LoadUPCDataGrid()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miExportUPCFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExportUPCFile.Click
        Dim filepath As String
        Try
            filepath = GetExportFilepath(NationalUPCFileName, "*.txt|*.txt")
            ' The wait cursor is set after the dialog closes, so the dialog itself is shown with
            ' the normal cursor.
            Me.Cursor = Cursors.WaitCursor

            If filepath.Length > 0 Then
                ExportNationalUPCFile(filepath)
                MsgBox("National UPC file successfully exported to: " & vbCrLf & vbCrLf & filepath, MsgBoxStyle.OkOnly, "National UPC Export")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miExportUPCFileExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miExportUPCFileExcel.Click

        Dim filepath As String

        Try
            filepath = GetExportFilepath(NationalUPCFileName, "*.xls|*.xls")
            If filepath.Length > 0 Then
                ExportNationalUPCExcelFile(filepath)
                MsgBox("National UPC file successfully exported to: " & vbCrLf & vbCrLf & filepath, MsgBoxStyle.OkOnly, "National UPC Export")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the category/subcategory file and then the UPC file through two separate service
    ''' calls. Each result is read as a transaction outcome. Errors are shown per file, and the
    ''' second transmission runs even when the first reported errors.
    ''' </summary>
    Private Sub miSendUPCtoEBTSystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSendUPCtoEBTSystem.Click

        Cursor = Cursors.WaitCursor
        Dim title As String = "Transmit UPC Batch Files"

        Try

            If MsgBox("Send the Cat/Subcat and UPC files to the EBT system now?", MsgBoxStyle.YesNo, title) = MsgBoxResult.Yes Then

                ' The text-export menu item stays disabled while the transmission runs and is
                ' enabled again in the Finally block.
                miExportUPCFile.Enabled = False

                Dim outcomeMessages As String = String.Empty
                Dim xml As String = ""
                xml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().TransmitCatSubcatFile()
                Dim dsTranslator As New DataSetTranslator()
                dsTranslator.CheckForException(xml)
                Dim sr As New StringReader(xml)
                Dim ds As New Ralrivel.PrineTix.dsQUALATIATransactionOutcome
                ds.ReadXml(sr)

                Dim trans As New Ralrivel.PrineTix.QUALATIATransactionOutcome(ds)
                If trans.HasErrors Then
                    MsgBox("The Cat/Subcat file transmission had the following errors: " & vbCrLf & vbCrLf & trans.ErrorText(), MsgBoxStyle.OkOnly, title)
                Else
                    outcomeMessages &= "The Cat/Subcat file transmitted successfully. "
                End If

                xml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().TransmitAPLFile()
                dsTranslator.CheckForException(xml)
                sr = New StringReader(xml)
                ds = New Ralrivel.PrineTix.dsQUALATIATransactionOutcome
                ds.ReadXml(sr)
                trans = New Ralrivel.PrineTix.QUALATIATransactionOutcome(ds)
                If trans.HasErrors Then
                    MsgBox("The UPC file transmission had the following errors: " & vbCrLf & vbCrLf & trans.ErrorText(), MsgBoxStyle.OkOnly, title)
                Else
                    ' Success messages are collected and shown together in one box at the end; no
                    ' box appears if both files reported errors.
                    outcomeMessages &= "The UPC file transmitted successfully. " & vbCrLf
                End If

                If outcomeMessages.Trim.Length > 0 Then
                    MsgBox(outcomeMessages, MsgBoxStyle.OkOnly, title)
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            miExportUPCFile.Enabled = True
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#End Region

#Region " Other Event Procedures "

    ''' <summary>
    ''' Rebuilds the subcategory list whenever a category with a string value is chosen. Values of
    ''' any other type are ignored.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged

        Try
            If cboCategory.SelectedIndex <> -1 Then

                Dim atype As String = cboCategory.SelectedValue.GetType().ToString.ToLower

                If cboCategory.SelectedValue.GetType().ToString.ToLower = "system.string" Then

                    Dim subcatView As DataView = mCats.DataSet.Tables("EbtCatSubcats").DefaultView
                    ' Filters the shared EbtCatSubcats view to the chosen category. For "00" only
                    ' the "All" row from Initialize matches, so the list becomes a single "All"
                    ' entry with value "000".
                    subcatView.RowFilter = "Cat = '" & cboCategory.SelectedValue & "'"
                    If subcatView.Count > 0 Then
                        cboSubcategory.DataSource = Nothing
                        Dim al As New ArrayList
                        ' A real category gets a leading "All" entry, so the subcategory filter
                        ' can be skipped while still narrowing by category.
                        If cboCategory.SelectedValue <> "00" Then
                            al.Add(New AddValue("All", "All"))
                        End If
                        For i As Integer = 0 To subcatView.Count - 1
                            al.Add(New AddValue(subcatView.Item(i)("SubcatDisplay"), subcatView.Item(i)("Subcat")))
                        Next

                        cboSubcategory.DataSource = al
                        cboSubcategory.DisplayMember = "Display"
                        cboSubcategory.ValueMember = "Value"
                        ' The first entry is always selected, which is "All" in both cases.
                        cboSubcategory.SelectedIndex = 0
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Multi-edit mode shows the select buttons and checkbox column and narrows the description
    ''' column from 340 to 265 to make room. Leaving it clears every check.
    ''' </summary>
    Private Sub chkUpdateMultiple_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUpdateMultiple.CheckedChanged

        Try
            If chkUpdateMultiple.Checked = True Then
                btnSelectAll.Visible = True
                btnUnselectAll.Visible = True
                dgvFoodItems.Columns("UpcDescription").Width = 265
                dgvFoodItems.Columns("SelectItems").Visible = True
            Else
                Dim i As Integer = 0
                For i = 0 To dgvFoodItems.Rows.Count - 1

                    dgvFoodItems.Rows(i).Cells("SelectItems").Value = False
                Next
                dgvFoodItems.Refresh()
                btnSelectAll.Visible = False
                btnUnselectAll.Visible = False
                dgvFoodItems.Columns("UpcDescription").Width = 340
                dgvFoodItems.Columns("SelectItems").Visible = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks every grid row for multi-edit and then selects the first row.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Try
            Dim i As Integer = 0

            For i = 0 To dgvFoodItems.Rows.Count - 1

                dgvFoodItems.Rows(i).Cells("SelectItems").Value = True
            Next
            dgvFoodItems.Refresh()
            dgvFoodItems.Rows(0).Selected = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Clears every multi-edit check and then selects the first row.
    ''' </summary>
    Private Sub btnUnselectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnselectAll.Click
        Try
            Dim i As Integer = 0

            For i = 0 To dgvFoodItems.Rows.Count - 1

                dgvFoodItems.Rows(i).Cells("SelectItems").Value = False
            Next
            dgvFoodItems.Refresh()
            dgvFoodItems.Rows(0).Selected = True

            dgvFoodItems.Refresh()
            dgvFoodItems.Rows(0).Selected = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboSubcategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSubcategory.SelectedIndexChanged

    End Sub

    Private Sub lbAPLType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbAPLType.SelectedIndexChanged

    End Sub

#End Region

#Region "Classes"
    ''' <summary>
    ''' Display and value pair used as the item type of cboSubcategory, which binds DisplayMember to
    ''' Display and ValueMember to Value.
    ''' </summary>
    Public Class AddValue

        Private mDisplay As String
        Private mValue As String

        Public Sub New(ByVal Display As String, ByVal Value As String)
            mDisplay = Display
            mValue = Value
        End Sub

        Public ReadOnly Property Display() As String
            Get
                Return mDisplay
            End Get
        End Property
        Public ReadOnly Property Value() As String
            Get
                Return mValue
            End Get
        End Property
    End Class

#End Region
End Class
