' Redeems a household's direct-distribution food benefits. The form loads the household's food
' instruments into the participant grid and shows the selected instrument's balance. It records
' typed or scanned UPC/PLU items against that balance: Verify checks each code, and
' AddRedeemedItem turns it into a balance change and a redeemed-item row held in
' mFoodInstrumentBalance and mRedeemedFoodItems. Checkout saves through the
' DirectDistributionServices agent, can post a QuickBooks sales receipt, prints a receipt and can
' adjust internal inventory. A transaction can be held on the service and later replayed; while
' mGettingReceipt is True, the same methods read the mHeld* fields instead of the text boxes.
' InitializeInterface creates the shared data objects, so it must run before any other work.
Imports System.IO
Imports AxSCANNERLib
Imports System.ComponentModel
Imports WIC.DirectDistribution
Imports WIC.LocalCache

Public Class frmRedemption

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Class Scope Variables "

        '//Member variables
        Private mInventoryLocation As Integer
        Private mInventoryLocationName As String
        Private mHouseholdID As String
        Private mFoodInstrumentID As String
        ''' <summary>
        ''' Holds the household's instruments; PrintReceipt and the food-list print read the
        ''' first-use and last-use dates from its first table row.
        ''' </summary>
        Private mFoodInstruments As FoodInstrumentList
        ''' <summary>
        ''' Balance of the selected instrument; it is rebuilt by GetFoodInstrumentItems whenever the
        ''' participant changes, and redeemed amounts are added to it.
        ''' </summary>
        Private mFoodInstrumentBalance As FoodInstrumentBalance
        ''' <summary>
        ''' Holds both the active UPC catalog and the redeemed rows of the current transaction; it
        ''' is replaced by the service's copy after each save.
        ''' </summary>
        Private mRedeemedFoodItems As RedeemedFoodItems
        ''' <summary>
        ''' Verify sets this to Nothing when it finishes, so later users such as UpdateQuickBooks
        ''' create a new instance first.
        ''' </summary>
        Private mResourceManager As New WIC.Common.ResourceManager
        Private mBrokenRules As New DRALENIA.BPDS.Rules
        ''' <summary>
        ''' Grid row whose instrument is loaded; -1 means none yet, so the first cell change always
        ''' loads items.
        ''' </summary>
        Private mCurrentRowIndex As Integer = -1
        ''' <summary>
        ''' Set by Verify from the active UPC row; 0 means the code is not on the food list, and
        ''' Verify then reports an error.
        ''' </summary>
        Private mCurrentDistributionItemID As Integer
        Private mInventory As Inventory
        ''' <summary>
        ''' "Y" marks a weighed PLU item; a null value in the catalog is read as "N".
        ''' </summary>
        Private mPluInd As String
        Private mUpcDescription As String
        Private mSystemConfiguration As SystemConfiguration
        Private mSystemConfigurationManager As New SystemConfigurationManager
        ''' <summary>
        ''' Filled from GetHeldReciepts by the hold, get and selection handlers and cleared again
        ''' after each use.
        ''' </summary>
        Private mRedeemedHeldReceipts As New RedeemedHeldReciepts
        ''' <summary>
        ''' True only while btnGetReciept_Click replays a held receipt; InitializeInterface,
        ''' GetFoodInstrumentItems, Verify and AddRedeemedItem then skip the controls and use the
        ''' held values.
        ''' </summary>
        Private mGettingReceipt As Boolean = False
        Private mStatewicid As String = String.Empty
        ''' <summary>
        ''' The held code, amount, weight and item ID of the held row being replayed; they are set
        ''' just before each AddRedeemedItem call.
        ''' </summary>
        Private mHeldUPCPLU As String = String.Empty
        Private mHeldRedeemedQty As String = String.Empty
        Private mHeldItemWeight As String = String.Empty
        Private mHeldDistributionItemID As Integer = 0
        ''' <summary>
        ''' Filled by LoadQuickBooksData with each QuickBooks ListID and its quantity on hand; a
        ''' repeated ListID keeps the later value.
        ''' </summary>
        Public mdicListIDQty As New Generic.Dictionary(Of String, Double)
        ''' <summary>
        ''' True when the selected participant has a held receipt; item entry (GroupBox2) is then
        ''' disabled.
        ''' </summary>
        Private mParticipantHasReciept As Boolean = False
        Public mdicUPCQty As New Generic.Dictionary(Of String, Double)

        '//Constants
        Const InitialWindowTitle As String = "Direct Distribution Redemption"
        ''' <summary>
        ''' Transaction type passed to AdjustInventory for each weighed item at checkout.
        ''' </summary>
        Public Const DIST_TRANS_TYPE_ID As String = "10"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Must be set before the form loads, because LoadHousehold requests instruments for this ID;
    ''' getting a held receipt replaces it with the held household.
    ''' </summary>
    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property

    ''' <summary>
    ''' Overwritten whenever a participant row is read; the food-list print sends it as the
    ''' stateWicId parameter.
    ''' </summary>
    Public Property Statewicid() As String
        Get
            Return mStatewicid
        End Get
        Set(ByVal Value As String)
            mStatewicid = Value
        End Set
    End Property

    Public Property InventoryLocation() As Integer
        Get
            Return mInventoryLocation
        End Get
        Set(ByVal Value As Integer)
            mInventoryLocation = Value
        End Set
    End Property

    Public Property InventoryLocationName() As String
        Get
            Return mInventoryLocationName
        End Get
        Set(ByVal Value As String)
            mInventoryLocationName = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Loads the household, the selected instrument's balance, the active UPC catalog and the
    ''' inventory, and resets checkout. It runs from the Load handler and again during replay. On a
    ''' household with no instruments it shows a message and closes the form.
    ''' </summary>
    Private Sub InitializeInterface()
        Try
            Me.Text = InitialWindowTitle

            '//Load the participant data grid
            Dim dsFoodInstrumentList As New dsFoodInstrumentList
            dsFoodInstrumentList = LoadHousehold()
            mFoodInstruments = New FoodInstrumentList(dsFoodInstrumentList)

            If mFoodInstruments.DataSet.FoodInstruments.Rows.Count > 0 Then

                ' Table styles are added only on the first load; during replay the grid already
                ' holds them, and the DataGrid rejects a second style with the same mapping name.
                If Not mGettingReceipt Then

                    dgParticipants.TableStyles.Add(mFoodInstruments.FoodInstrumentsTableStyle)
                    dgParticipants.Mode = WIC.Windows.Common.SelectionMode.ReadOnly
                    dgParticipants.ReadOnly = True

                End If

                ' Participants are shown sorted by serial number, so row 0 is the lowest serial
                ' number.
                dgParticipants.DataSource = mFoodInstruments.FoodInstruments("", "serialno ASC")

                If dgParticipants.DataSource Is Nothing = False Then
                    If mFoodInstruments.FoodInstruments("", "").Count > 0 Then

                        '//Select the first row by default
                        dgParticipants.SelectRow(0)
                        btnViewHistory.Enabled = True
                    Else
                        btnViewHistory.Enabled = False
                    End If
                Else
                    btnViewHistory.Enabled = False
                End If

                ' In normal mode this reads the row just selected; during replay it uses
                ' mFoodInstrumentID from the held receipt.
                GetFoodInstrumentItems()

                ' Get Redeemed Food Items  
                Dim dsRedeemedFoodItems As New dsRedeemedFoodItems
                dsRedeemedFoodItems = LoadActiveUPCs()
                mRedeemedFoodItems = New RedeemedFoodItems(dsRedeemedFoodItems)

                ' If turned on, get food instrument balance from QuickBooks
                If BusinessRules.GetDDEnableQuickBooks() = True Then
                    LoadQuickBooksData()
                End If

                ' Save QuickBooks Data
                If mRedeemedFoodItems.ActiveUPCs("Flag='I'", "").Count > 0 Then
                    mRedeemedFoodItems.DataSet = SaveRedeemedFoodItems(mRedeemedFoodItems.DataSet)
                End If

                If Not mGettingReceipt Then
                    dgFoodItems.TableStyles.Add(mRedeemedFoodItems.RedeemedItemsTableStyle)
                End If

                Dim inventoryManager As New InventoryManager
                ' Loads the inventory of this location; weighed-item costs and the UPC search
                ' dialog both use it.
                mInventory = New Inventory(inventoryManager.LoadActiveInventory(mInventoryLocation))

                ' Checkout stays off until AddRedeemedItem adds a row.
                btnCheckOut.Enabled = False

                ' The scanner is opened only on the first load; during replay it is already
                ' claimed by this form.
                If Not mGettingReceipt Then
                    ActivateScanner()
                End If

            Else
                ' With no instruments there is nothing to redeem, so the dialog is cancelled and
                ' closed.
                MsgBox(mResourceManager.GetString(10596D), MsgBoxStyle.OkOnly)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try

    End Sub

    ' Returns list of participants from local cache
    Private Function LoadHousehold() As dsFoodInstrumentList


        ' The service returns XML; CheckForException runs before parsing so that an error reply is
        ' not read as data.
        Dim rawXml As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.LoadDirectDistributionFoodInstruments(mHouseholdID)
        Dim translator As New WIC.Common.DataSetTranslator
        translator.CheckForException(rawXml)

        Dim r As New StringReader(rawXml)
        Dim ds As New dsFoodInstrumentList
        ds.ReadXml(r)
        Dim fi As dsFoodInstrumentList.FoodInstrumentsRow
        For Each fi In ds.FoodInstruments
            Dim fdtu As DateTime = fi.FirstUseDate.ToString
            Call WIC.Common.Utilities.AdjustCalendarDate(fdtu)
            Dim ldtu As DateTime = fi.LastUseDate.ToString
            Call WIC.Common.Utilities.AdjustCalendarDate(ldtu)
        Next
        Return ds

    End Function

    ''' <summary>
    ''' Loads the balance rows of one instrument with the same fetch, check and parse steps as
    ''' LoadHousehold.
    ''' </summary>
    Private Function LoadFoodInstrumentItems(ByVal foodInstrumentID As Integer) As dsFoodInstrumentBalance

        Dim rawXml As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.LoadDirectDistributionFoodInstrumentItems(foodInstrumentID)
        Dim translator As New WIC.Common.DataSetTranslator
        translator.CheckForException(rawXml)

        Dim r As New StringReader(rawXml)
        Dim ds As New dsFoodInstrumentBalance
        ds.ReadXml(r)
        Return ds

    End Function

    ''' <summary>
    ''' Loads the whole active UPC catalog; it does not depend on the household.
    ''' </summary>
    Private Function LoadActiveUPCs() As dsRedeemedFoodItems
        Dim rawXml As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.LoadDirectDistributionActiveUpcs()
        Dim translator As New WIC.Common.DataSetTranslator
        translator.CheckForException(rawXml)

        Dim r As New StringReader(rawXml)
        Dim ds As New dsRedeemedFoodItems
        ds.ReadXml(r)
        Return ds
    End Function

    ''' <summary>
    ''' Reads every QuickBooks inventory item that has a UPC and copies its price, description,
    ''' size, unit and attribute into the matching active UPC row. Quantities on hand go into
    ''' mdicListIDQty. Any error goes to HandleException instead of propagating, so
    ''' InitializeInterface goes on with the service's catalog.
    ''' </summary>
    Private Sub LoadQuickBooksData()
        ' Gets data from QuickBooks and updates active UPC with info
        ' Writes info to a collection to look up during checkout

        Dim dsSystemConfiguration As New dsSystemConfiguration

        dsSystemConfiguration = mSystemConfigurationManager.LoadSystemConfiguration

        mSystemConfiguration = New SystemConfiguration(dsSystemConfiguration)
        Dim app_id As String = mSystemConfiguration.AppID
        Dim app_name As String = mSystemConfiguration.AppName
        ' Connection string of the form "Computer Name=...;Company Data=...;Version=..." built
        ' from the system configuration.
        Dim sfcName As String = "Computer Name=" + mSystemConfiguration.ComputerName + ";Company Data=" + mSystemConfiguration.QuickBooksDataName + ";Version=" + mSystemConfiguration.QuickBooksVersion

        Dim inventoryQuery As QBPOSFC2Lib.IItemInventoryQuery
        Dim msgSetRequest As QBPOSFC2Lib.IMsgSetRequest
        Dim msgSetResponse As QBPOSFC2Lib.IMsgSetResponse

        Dim sessionManager As New QBPOSFC2Lib.QBPOSSessionManager

        Try
            msgSetRequest = sessionManager.CreateMsgSetRequest(CType("1", Short), CType("0", Short))
            ' The inventory query is appended with no filters set.
            inventoryQuery = msgSetRequest.AppendItemInventoryQueryRq
            ' A failure to open or begin the session is replaced by a message that points to the
            ' configuration screen; the outer Catch passes it to HandleException.
            Try
                sessionManager.OpenConnection(app_id, app_name)
                sessionManager.BeginSession(sfcName)
            Catch Exp As Exception
                'if Problem connecting to QuickBooks
                Throw New Exception("Can't connect to QuickBooks. " + vbCrLf + _
                                        "Please check QuickBooks configuration in Food Package List Search screen (Options > Configure  Direct Distribution). ")
            End Try
            msgSetResponse = sessionManager.DoRequests(msgSetRequest)

            ' Only one request was appended, so only the first response is read.
            Dim msgResponse As QBPOSFC2Lib.IResponse = msgSetResponse.ResponseList.GetAt(0)

            Dim returnList As QBPOSFC2Lib.IItemInventoryRetList = msgResponse.Detail
            Dim itemInventoryRet As QBPOSFC2Lib.IItemInventoryRet

            Dim i As Integer
            For i = 0 To returnList.Count - 1
                itemInventoryRet = returnList.GetAt(i)
                ' Items without a UPC, or with a blank one, cannot be matched to the catalog and
                ' are skipped.
                If Not itemInventoryRet.UPC Is Nothing AndAlso itemInventoryRet.UPC.GetValue.Trim.Length <> 0 Then

                    Dim strUPC As String = itemInventoryRet.UPC.GetValue
                    Dim strListID As String = itemInventoryRet.ListID.GetValue
                    Dim dblPrice As Double = Convert.ToDouble(itemInventoryRet.Price1.GetValue)
                    Dim strItemDesc As String = itemInventoryRet.Desc1.GetValue
                    Dim dblPackageQty As Double
                    Dim strUPCPkgSizeUnits As String
                    Dim dblCVB As Double

                    ' A missing or non-numeric size counts as a package of 1; for example, a size
                    ' of "16" gives PackageQty 16.
                    If Not itemInventoryRet.Size Is Nothing AndAlso IsNumeric(itemInventoryRet.Size.GetValue) Then
                        dblPackageQty = Convert.ToDouble(itemInventoryRet.Size.GetValue)
                    Else
                        dblPackageQty = 1
                    End If

                    ' A blank unit of measure falls back to "PKG".
                    If Not itemInventoryRet.UnitOfMeasure Is Nothing AndAlso itemInventoryRet.UnitOfMeasure.GetValue.Trim.Length <> 0 Then
                        strUPCPkgSizeUnits = itemInventoryRet.UnitOfMeasure.GetValue
                    Else
                        strUPCPkgSizeUnits = "PKG"
                    End If

                    ' The QuickBooks attribute field supplies the CVB value and defaults to 1 when
                    ' it is missing or not numeric.
                    If Not itemInventoryRet.Attribute Is Nothing AndAlso IsNumeric(itemInventoryRet.Attribute.GetValue) Then
                        dblCVB = Convert.ToDouble(itemInventoryRet.Attribute.GetValue)
                    Else
                        dblCVB = 1
                    End If

                    Dim dblInventoryQtyOnHand As Double
                    If Not itemInventoryRet.QuantityOnHand Is Nothing AndAlso IsNumeric(itemInventoryRet.QuantityOnHand.GetValue) Then
                        dblInventoryQtyOnHand = Convert.ToDouble(itemInventoryRet.QuantityOnHand.GetValue)
                    Else
                        dblInventoryQtyOnHand = 0
                    End If

                    ' Adding a key that already exists would throw, so a repeated ListID
                    ' overwrites the earlier quantity.
                    If Not mdicListIDQty.Keys.Contains(strListID) Then
                        mdicListIDQty.Add(strListID, dblInventoryQtyOnHand)
                    Else
                        mdicListIDQty(strListID) = dblInventoryQtyOnHand
                    End If

                    mRedeemedFoodItems.UpdateActiveUpcFromQuickBooks(strUPC, strListID, dblPrice, strItemDesc, dblPackageQty, strUPCPkgSizeUnits, dblCVB)
                End If
            Next i

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            'clean up and close connection QBpS
            sessionManager.EndSession()
            sessionManager.CloseConnection()
            sessionManager = Nothing
            msgSetRequest = Nothing
            msgSetResponse = Nothing
            inventoryQuery = Nothing
        End Try

    End Sub

    ' Saves any codes that were changed on the fly
    Private Function SaveRedeemedFoodItems(ByVal dsRedeemedFoodItems As dsRedeemedFoodItems) As dsRedeemedFoodItems

        Dim rawXml As String = ""
        Dim origObject As Object = dsRedeemedFoodItems
        Dim translator As New WIC.Common.DataSetTranslator
        translator.WriteXMLResponse(origObject, rawXml, "", "")
        rawXml = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.SaveDirectDistributionRedeemedFoodItems(rawXml)
        translator.CheckForException(rawXml)
        Dim r As New StringReader(rawXml)
        Dim ds As New dsRedeemedFoodItems
        ds.ReadXml(r)
        Return ds

    End Function

    Private Sub GetFoodInstrumentItems()

        ' In normal mode the instrument ID (column 0) and state WIC ID (column 2) come from the
        ' current participant row; during replay they were set from the held receipt.
        If Not mGettingReceipt Then
            mCurrentRowIndex = dgParticipants.CurrentCell.RowNumber
            mFoodInstrumentID = Convert.ToInt32(dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 0))
            mStatewicid = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 2)
        End If

        Dim dsFoodInstrumentBalance As New dsFoodInstrumentBalance
        dsFoodInstrumentBalance = LoadFoodInstrumentItems(mFoodInstrumentID)
        mFoodInstrumentBalance = New FoodInstrumentBalance(dsFoodInstrumentBalance)

        ' The grid is unbound first so the new balance table binds fresh and FormatFoodPackageGrid
        ' sees its columns.
        ClearDgFoodPackage()
        dgFoodPackage.DataSource = mFoodInstrumentBalance.FoodInstrumentItems("", "")

        FormatFoodPackageGrid()

    End Sub

    Private Sub ClearDgFoodPackage()
        dgFoodPackage.DataSource = Nothing
        dgFoodPackage.Refresh()
    End Sub

    ''' <summary>
    ''' Sets captions, widths and alignment of the balance grid, hides its key columns, and locks
    ''' headers and cells against editing. Row colors are applied only when the band has columns.
    ''' </summary>
    Private Sub FormatFoodPackageGrid()

        Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn

        dgFoodPackage.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

        If dgFoodPackage.DisplayLayout.Bands(0).Columns.Count > 0 Then
            For Each column In dgFoodPackage.DisplayLayout.Bands(0).Columns
                Select Case column.Key
                    ' Key and flag columns are hidden but kept in the band, so other code can
                    ' still read them from the rows.
                    Case "FoodInstrumentID", "DistributionItemID", "Flag", "PurchaseDate"
                        column.Header.Caption = ""
                        column.Width = 0
                        column.Hidden = True
                    Case "Description"
                        column.Header.Caption = "Description"
                        column.Width = 270
                    Case "IssuedQty"
                        column.Header.Caption = "Issued"
                        column.Width = 58
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center 'Center alignment
                    Case "RedeemedQty"
                        column.Header.Caption = "Redeemed"
                        column.Width = 62
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center 'Center alignment
                    Case "AvailableQty"
                        column.Header.Caption = "Remaining"
                        column.Width = 62
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center 'Center alignment
                End Select

                ' Headers are fixed and disabled so they cannot be sorted or moved;
                ' ForeColorDisabled keeps the disabled text black.
                column.Header.Fixed = True
                column.Header.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button
                column.Header.Enabled = False
                column.Header.Appearance.ForeColorDisabled = Color.Black
                column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
            Next

            ColorCodeFoodList()
        End If
    End Sub

    ''' <summary>
    ''' Marks fully used items: a row with AvailableQty 0 is shown white on red, all others in
    ''' normal colors. It is called after every balance change.
    ''' </summary>
    Private Sub ColorCodeFoodList()

        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow

        For Each row In dgFoodPackage.Rows
            If Convert.ToDouble(row.Cells("AvailableQty").Value) = 0 Then
                row.Appearance.ForeColor = Color.White
                row.Appearance.BackColor = Color.Red
            Else
                row.Appearance.ForeColor = SystemColors.WindowText
                row.Appearance.BackColor = Color.White
            End If
            row.Appearance.BorderColor = SystemColors.Control
        Next

    End Sub

    ''' <summary>
    ''' Unbinds the redeemed grid and empties the RedeemedItems table in place; AddRedeemedItem
    ''' rebinds the grid when it finds DataSource Nothing.
    ''' </summary>
    Private Sub ClearRedeemedItems()

        dgFoodItems.DataSource = Nothing
        dgFoodItems.Refresh()
        mRedeemedFoodItems.DataSet.RedeemedItems.Clear()
        btnCheckOut.Enabled = False

    End Sub

    ''' <summary>
    ''' Collects every broken rule for the current code and quantity, then throws one
    ''' FormVerificationException when any rule exists. Callers such as AddRedeemedItem rely on this
    ''' throw to stop. It also sets mCurrentDistributionItemID, mPluInd and mUpcDescription from the
    ''' active UPC row.
    ''' </summary>
    Protected Sub Verify()

        Dim mda As Boolean = False

        Try
            mBrokenRules.Clear()
            ClearHalo()
            mResourceManager = New WIC.Common.ResourceManager

            Dim strUPCPLU As String = ""
            If Not mGettingReceipt Then
                strUPCPLU = txtUpcPlu.Text
            Else
                strUPCPLU = mHeldUPCPLU
            End If

            ' An empty code and an unknown code both give resource 10591, so the user sees one
            ' message for both.
            If strUPCPLU.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10591D), "", txtUpcPlu.Tag)
            Else
                If mRedeemedFoodItems.ValidUPC(strUPCPLU) Then
                    Dim activeUPCsRow As dsRedeemedFoodItems.ActiveUPCsRow
                    If Not mGettingReceipt Then
                        ' The code is parsed as Int64, so leading zeros are dropped; for example,
                        ' "0001234" looks up UPC 1234.
                        activeUPCsRow = mRedeemedFoodItems.DataSet.ActiveUPCs.FindByUPC(Convert.ToInt64(txtUpcPlu.Text))
                    Else
                        activeUPCsRow = mRedeemedFoodItems.DataSet.ActiveUPCs.FindByUPC(Convert.ToInt64(mHeldUPCPLU))
                    End If
                    If activeUPCsRow.IsDistributionItemIDNull Then
                        mCurrentDistributionItemID = 0
                    Else
                        mCurrentDistributionItemID = activeUPCsRow.DistributionItemID
                    End If
                    If activeUPCsRow.IsPluIndNull Then
                        mPluInd = "N"
                    Else
                        mPluInd = activeUPCsRow.PluInd
                    End If
                    If activeUPCsRow.IsUpcDescriptionNull Then
                        mUpcDescription = ""
                    Else
                        mUpcDescription = activeUPCsRow.UpcDescription
                    End If
                    If Not mGettingReceipt Then
                        ' Weighed PLU items are always counted as one unit.
                        If mPluInd = "Y" Then
                            umeQty.Text = "1"
                        End If
                    End If
                    If mCurrentDistributionItemID = 0 Then ' Not found on Food List
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10592D) + " " + strUPCPLU, "", txtUpcPlu.Tag)
                    End If
                Else
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10591D), "", txtUpcPlu.Tag)
                End If
            End If

            If Not mGettingReceipt Then
                ' The quantity is checked only in normal mode; during replay the amount comes from
                ' the held row.
                If Not umeQty.Text.Length > 0 Or Not IsNumeric(umeQty.Text) Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10593D), "", "Quantity")
                End If
            End If

        Catch Exp As Exception
            ' An unexpected error becomes a rule, so it is also reported through the
            ' FormVerificationException.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Exp.Message, "", "")
        Finally
            mResourceManager = Nothing
            ' Throwing from Finally means the caller gets the verification exception after every
            ' check has been made.
            If mBrokenRules.Count > 0 Then
                Me.DialogResult = DialogResult.None
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the USB scanner by its logical name, claims it with a 1000 ms timeout, and turns on
    ''' decoding and data events so that mActiveScanner_DataEvent receives decoded codes.
    ''' </summary>
    Private Sub ActivateScanner()

        Try
            Dim intReturnCode As Integer = mActiveScanner.Open("STI_USBSCANNER")
            mActiveScanner.Claim(1000)
            mActiveScanner.DeviceEnabled = True
            mActiveScanner.DecodeData = True
            mActiveScanner.DataEventEnabled = True
        Catch Exp As Exception
            Throw Exp
        End Try

    End Sub


    ' Reset scanner posistion and data fields

    Private Sub DeactivateScanner()

        ' The field is set to Nothing afterwards, so a second call (for example, on a repeated
        ' Closing) does nothing.
        If Not mActiveScanner Is Nothing Then
            Try
                mActiveScanner.Close()
            Catch Exp As Exception
                Throw Exp
            Finally
                mActiveScanner = Nothing
            End Try
        End If

    End Sub

    ' Redeem UPC code and add the redeemed items to the Redeemed table
    ' and update the Redeemed Balance in the Food Instrument Balance table

    Private Sub AddRedeemedItem()

        Dim dblExpectedCost As Double

        ' Verify throws on any broken rule, so nothing below runs for an invalid code.
        Verify()

        ' Update redeeman balance
        ' Update redeemed food items 

        Dim itmDescr As String = String.Empty

        If mPluInd = "Y" Then '''Purchases from Vendors. Do not apply amount to inventory.

            Dim dblItemWeight As Double

            If Not mGettingReceipt Then
                Dim captureWeight As New frmCaptureWeight
                captureWeight.ItemDescription = mUpcDescription
                captureWeight.ShowDialog()

                ' Cancelling the weight dialog or entering a weight of 0 ends the add with no
                ' change.
                If captureWeight.DialogResult = DialogResult.OK AndAlso Convert.ToDouble(captureWeight.ItemWeight) > 0 Then
                    dblItemWeight = Convert.ToDouble(captureWeight.ItemWeight)

                    If BusinessRules.GetDDEnableInternalInventory() = True Then
                        ' The expected cost is scaled by 100 and rounded to a whole number before
                        ' it is stored; for example, a cost of 3.49 becomes 349.
                        dblExpectedCost = mInventory.GetExpectedCost(Convert.ToInt64(txtUpcPlu.Text), dblItemWeight) * 100
                        If CInt(dblExpectedCost) = 0 Then
                            MsgBox("Nothing recorded in inventory for this item.", MsgBoxStyle.OkOnly, "Inventoy Alert")
                            Exit Sub
                        End If
                        umeQty.Text = dblExpectedCost
                    End If
                Else
                    Exit Sub
                End If

            Else
                ' During replay the weight and amount stored in the held row are used as they are.
                dblItemWeight = mHeldItemWeight
                dblExpectedCost = CDbl(mHeldRedeemedQty)
            End If

            itmDescr = mFoodInstrumentBalance.ItemDescription(mFoodInstrumentID, mCurrentDistributionItemID)

            mFoodInstrumentBalance.UpdateRedeemedQty(mFoodInstrumentID, mCurrentDistributionItemID, Math.Round(dblExpectedCost, 0), False)

            If Not mGettingReceipt Then
                mRedeemedFoodItems.InsertRedeemedItemsRow(mInventoryLocation, mFoodInstrumentID, Math.Round(dblExpectedCost, 0), txtUpcPlu.Text, _
                                                          dblItemWeight, itmDescr, False)
            Else
                mRedeemedFoodItems.InsertRedeemedItemsRow(mInventoryLocation, mFoodInstrumentID, Math.Round(dblExpectedCost, 0), mHeldUPCPLU, _
                                                          dblItemWeight, itmDescr, False)
            End If

        Else ''''Purchases from QuickBooks. Apply amount to inventory.

            Dim dvActiveUpcs As DataView
            If Not mGettingReceipt Then
                dvActiveUpcs = mRedeemedFoodItems.ActiveUPCs("upc='" & Convert.ToInt64(txtUpcPlu.Text) & "'", "")
            Else
                dvActiveUpcs = mRedeemedFoodItems.ActiveUPCs("upc='" & Convert.ToInt64(mHeldUPCPLU) & "'", "")
            End If

            Dim dblRedeemedQty As Double

            ' The item is looked up in the active UPC view, and PackageQty converts the count into
            ' balance units; for example, 2 packages of size 16 redeem 32.
            If Not dvActiveUpcs.Item(0).Item("PackageQty") Is DBNull.Value Then
                If Not mGettingReceipt Then
                    dblRedeemedQty = Convert.ToDouble(umeQty.Text) * Convert.ToDouble(dvActiveUpcs.Item(0).Item("PackageQty"))
                Else
                    dblRedeemedQty = Convert.ToDouble(mHeldRedeemedQty) / Convert.ToDouble(dvActiveUpcs.Item(0).Item("PackageQty"))
                End If

                ' CVB "Y" items are rounded to whole units with a minimum of 1; for example, 0.4
                ' rounds to 0 and becomes 1, and 2.5 rounds to 2 under banker's rounding.
                If dvActiveUpcs.Item(0).Item("CVB") = "Y" Then
                    dblRedeemedQty = Math.Round(dblRedeemedQty, 0)
                    If dblRedeemedQty = 0 Then
                        dblRedeemedQty = 1
                    End If
                End If
            Else
                ' Without a PackageQty the typed quantity is used as it is.
                dblRedeemedQty = Convert.ToDouble(umeQty.Text)
            End If

            itmDescr = mFoodInstrumentBalance.ItemDescription(mFoodInstrumentID, mCurrentDistributionItemID)

            If Not mGettingReceipt Then
                ' In normal mode the balance receives the converted quantity (32 in the example),
                ' while the redeemed row records the typed count (2).
                mFoodInstrumentBalance.UpdateRedeemedQty(mFoodInstrumentID, mCurrentDistributionItemID, dblRedeemedQty, False)
                mRedeemedFoodItems.InsertRedeemedItemsRow(mInventoryLocation, mFoodInstrumentID, Convert.ToDouble(umeQty.Text), txtUpcPlu.Text, _
                                                          0.0, itmDescr, False)
            Else
                ' During replay the balance is charged with the held amount against the held item
                ' ID, and the replay flag is passed to both calls.
                mFoodInstrumentBalance.UpdateRedeemedQty(mFoodInstrumentID, mHeldDistributionItemID, CDbl(mHeldRedeemedQty), mGettingReceipt)
                mRedeemedFoodItems.InsertRedeemedItemsRow(mInventoryLocation, mFoodInstrumentID, dblRedeemedQty, mHeldUPCPLU, 0.0, itmDescr, mGettingReceipt)
            End If

        End If

        ColorCodeFoodList()

        ' In normal mode the grid is bound only when it is unbound; during replay it is rebound
        ' after each item.
        If Not mGettingReceipt Then
            If dgFoodItems.DataSource Is Nothing Then
                dgFoodItems.DataSource = mRedeemedFoodItems.RedeemedItems("", "")
            End If
        Else     ' mgettingreceipt
            dgFoodItems.DataSource = mRedeemedFoodItems.RedeemedItems("", "")
        End If

        umeQty.Text = ""
        txtUpcPlu.Text = ""

        If mRedeemedFoodItems.RedeemedItems("", "").Count > 0 Then
            btnCheckOut.Enabled = True
        Else
            btnCheckOut.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Prints the checkout receipt. The rows are copied into a separate receipt dataset, each gets
    ''' its unit price, and cash-value balances are shown as currency. Exceptions are rethrown, so
    ''' btnCheckOut_Click skips the steps that follow printing.
    ''' </summary>
    Private Sub PrintReceipt()

        Dim memberName As String
        Dim rptParam As New WIC.Reporting.ReportParameter
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim rptParams() As WIC.Reporting.ReportParameter = CType(Array.CreateInstance(rptParam.GetType(), 4), WIC.Reporting.ReportParameter())

            rptParams(0) = New WIC.Reporting.ReportParameter
            rptParams(0).Name = "RPTHEADING"
            rptParams(0).Value = BusinessRules.GetReportHeading

            rptParams(1) = New WIC.Reporting.ReportParameter
            rptParams(1).Name = "memberName"
            ' Name is built as "Last, First" from columns 3 and 4, plus " M." when column 5 is not
            ' null.
            memberName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3) & ", " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4)
            If dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5) IsNot DBNull.Value Then
                memberName += " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5) & "."
            End If

            rptParams(1).Value = memberName


            rptParams(2) = New WIC.Reporting.ReportParameter
            rptParams(2).Name = "stateWicID"
            rptParams(2).Value = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 2)

            rptParams(3) = New WIC.Reporting.ReportParameter
            rptParams(3).Name = "foodInstrumentID"
            rptParams(3).Value = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 0)

            Dim printedFDTU As String
            ' Both dates come from the first row of the household's instrument table.
            printedFDTU = mFoodInstruments.DataSet.Tables(0).Rows(0).Item("FirstUseDate")
            Dim lastUseDate As String
            lastUseDate = mFoodInstruments.DataSet.Tables(0).Rows(0).Item("LastUseDate")

            ' Placing in separate dataset for report generation
            Dim dsReceipt As New dsRedeemedFoodReceipt
            Dim vwReceiptRow As DataRow
            Dim rowUpcPrice As Double
            Dim rowCount As Integer
            ' Each UPCPrice is written to the source row before its values are copied, so the
            ' redeemed rows in memory also receive the price.
            For Each vwReceiptRow In mRedeemedFoodItems.RedeemedItems("", "").Table.Rows
                rowUpcPrice = mRedeemedFoodItems.GetActiveUpcPriceValue(vwReceiptRow("UPC"))
                If mRedeemedFoodItems.IsCVBUPC(vwReceiptRow("UPC")) Then
                    If rowUpcPrice = 0 Then
                        ' A CVB item with no catalog price gets its price from the redeemed
                        ' amount; for example, RedeemedQty 600 with UpcPackageSizeUnits 200 gives
                        ' rowCount 3 and price (600 / 100) / 3 = 2.
                        rowCount = vwReceiptRow("RedeemedQty") / vwReceiptRow("UpcPackageSizeUnits")
                        vwReceiptRow("UPCPrice") = (vwReceiptRow("RedeemedQty") / 100) / rowCount
                    Else
                        vwReceiptRow("UPCPrice") = rowUpcPrice
                    End If
                Else
                    vwReceiptRow("UPCPrice") = rowUpcPrice
                End If
                dsReceipt.RedeemedItems.Rows.Add(vwReceiptRow.ItemArray)
            Next vwReceiptRow

            ' Populating Available Quantity with formatted cash value
            Dim foodInstrumentViewRow As DataRow
            Dim foodInstrumentDsRow As DataRow
            Dim cvvDollarFormat As String = String.Empty
            Dim serialNum As String = String.Empty
            Dim i As Integer
            i = 0
            serialNum = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 8)

            For Each foodInstrumentViewRow In mFoodInstrumentBalance.FoodInstrumentItems("", "").Table.Rows
                ' Rows are added in the order of the source table, so index i addresses the copy
                ' of the current row in the new table.
                dsReceipt.FoodInstrumentItems.Rows.Add(foodInstrumentViewRow.ItemArray)

                If foodInstrumentViewRow("BaseFoodCategoryID") = "L" Then
                    ' Category "L" balances are in hundredths and are shown as currency; for
                    ' example, 1250 prints as 12.50 in the regional currency format.
                    cvvDollarFormat = FormatCurrency((foodInstrumentViewRow.Item("AvailableQty") / 100), , TriState.True, TriState.UseDefault, TriState.UseDefault)   ' TriState.UseDefault uses the regional settings
                    dsReceipt.FoodInstrumentItems.Rows(i)("AvailableQty") = cvvDollarFormat
                End If

                dsReceipt.FoodInstrumentItems.Rows(i)("SerialNo") = serialNum
                dsReceipt.FoodInstrumentItems.Rows(i)("PrintedFDTU") = printedFDTU
                dsReceipt.FoodInstrumentItems.Rows(i)("LastUseDate") = lastUseDate
                i += 1
            Next foodInstrumentViewRow

            Dim rptName As String
            ' The report file is found one folder above the application base directory.
            rptName = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptRedeemedFoodReceipt.rpt"

            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(dsReceipt, rptParams, rptName, WIC.Shared.Settings.PrinterType.None, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' Posts one cash sales receipt to QuickBooks with a line for each non-PLU redeemed item that
    ''' has a QuickBooks ListID, paid in cash for the total of those lines. Items without a ListID,
    ''' a failed status or an exception produce error text. That text is saved to a timestamped file
    ''' in the startup folder and shown to the user.
    ''' </summary>
    Public Function UpdateQuickBooks() As Boolean
        ' Updates QuickBooks catalog for items in the inventory
        ' This is only run IF the tenders have been checked in. IOW, only if they receive
        ' their food package.


        Dim quickBooksError As String = ""
        Dim strMarketError As String = String.Empty
        Dim sessionManager As New QBPOSFC2Lib.QBPOSSessionManager
        Dim msgSetRequest As QBPOSFC2Lib.IMsgSetRequest
        Dim msgSetResponse As QBPOSFC2Lib.IMsgSetResponse

        ' Declarations
        Dim appId As String
        Dim appName As String
        Dim sfcName As String

        Dim strMemberSwicID As String
        Dim strMemberName As String

        Dim invSale As StreamWriter

        Dim dblAmountTendered As Double = 0

        Try
            Dim dsSystemConfiguration As New dsSystemConfiguration

            dsSystemConfiguration = mSystemConfigurationManager.LoadSystemConfiguration

            mSystemConfiguration = New SystemConfiguration(dsSystemConfiguration)
            appId = mSystemConfiguration.AppID
            appName = mSystemConfiguration.AppName
            sfcName = "Computer Name=" + mSystemConfiguration.ComputerName + ";Company Data=" + mSystemConfiguration.QuickBooksDataName + ";Version=" + mSystemConfiguration.QuickBooksVersion

            msgSetRequest = sessionManager.CreateMsgSetRequest(CType("1", Short), CType("0", Short))
            Dim salesReqHdr As QBPOSFC2Lib.ISalesReceiptAdd
            salesReqHdr = msgSetRequest.AppendSalesReceiptAddRq

            strMemberSwicID = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 2)
            strMemberName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4) & " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3)

            salesReqHdr.SalesReceiptType.SetValue(QBPOSFC2Lib.ENSalesReceiptType.stCASHSALE)
            ' The receipt comment carries the state WIC ID and the name in "First Last" order.
            salesReqHdr.Comments.SetValue("StateWicID=" + strMemberSwicID + vbCrLf + "MemberName=" + strMemberName)

            Dim receiptRow As dsRedeemedFoodItems.RedeemedItemsRow

            ' Retreive the QB ListID from the redeemed items table, which came completely from QB first time around
            Dim activeUPCsRow As dsRedeemedFoodItems.ActiveUPCsRow
            Dim marketListID As String

            For Each receiptRow In mRedeemedFoodItems.DataSet.RedeemedItems
                ' Each row is matched to its active UPC entry to read its ListID, PluInd and
                ' PackageQty.
                activeUPCsRow = mRedeemedFoodItems.DataSet.ActiveUPCs.FindByUPC(Convert.ToInt64(receiptRow.UPC))
                marketListID = ""
                If Not activeUPCsRow.IsQuickBooksListIDNull Then
                    marketListID = activeUPCsRow.QuickBooksListID
                End If

                If activeUPCsRow.PluInd = "N" AndAlso marketListID.Trim.Length > 0 Then
                    Dim itemLineAdd As QBPOSFC2Lib.ISalesReceiptItemAdd
                    itemLineAdd = salesReqHdr.SalesReceiptItemAddList.Append
                    itemLineAdd.ListID.SetValue(marketListID)
                    ' The QuickBooks quantity is in packages; for example, RedeemedQty 32 with
                    ' PackageQty 16 posts 2.
                    itemLineAdd.Qty.SetValue(receiptRow.RedeemedQty / activeUPCsRow.PackageQty)
                    itemLineAdd.Price.SetValue(receiptRow.PaidAmount)
                    ' The running total is rounded to cents at each line; for example, a price of
                    ' 2.99 for 2 packages adds 5.98.
                    dblAmountTendered = Math.Round(dblAmountTendered + receiptRow.PaidAmount * (receiptRow.RedeemedQty / activeUPCsRow.PackageQty), 2)

                    ' UPCs are padded to 13 digits for the listing; for example, "12345" becomes
                    ' "0000000012345".
                    strMarketError += "UPC= " + receiptRow.UPC.PadLeft(13, "0"c) + " Qty= " + CStr(receiptRow.RedeemedQty / activeUPCsRow.PackageQty) + vbCrLf
                ElseIf activeUPCsRow.PluInd = "N" Then
                    If quickBooksError.Trim.Length = 0 Then
                        quickBooksError = "StateWicID=" + strMemberSwicID + " MemberName=" + strMemberName + vbCrLf
                    End If
                    quickBooksError += "Item not in inventory and not added to QB: UPC= " + receiptRow.UPC + " Qty= " + CStr(receiptRow.RedeemedQty) + vbCrLf
                End If
            Next receiptRow

            Dim tenderCashAddLine As QBPOSFC2Lib.ITenderCashAdd
            tenderCashAddLine = salesReqHdr.TenderCashAddList.Append
            ' One cash tender for the posted total, so the receipt is balanced in QuickBooks.
            tenderCashAddLine.TenderAmount.SetValue(dblAmountTendered)

            ' The connection opens only after the request is fully built, so a failure while
            ' building never opens a session.
            sessionManager.OpenConnection(appId, appName)
            sessionManager.BeginSession(sfcName)
            msgSetResponse = sessionManager.DoRequests(msgSetRequest)

            ' QuickBooks data structure in response
            If (msgSetResponse.ResponseList.GetAt(0).StatusCode <> 0) Then
                'the request failed
                quickBooksError = "QuickBooks update error: " + vbCrLf + msgSetResponse.ResponseList.GetAt(0).StatusMessage + vbCrLf
            End If

        Catch Exp As Exception
            ' Appended so that the item listing added in Finally follows this header.
            quickBooksError += "Error.  Did not update QuickBooks.  Items below: " + vbCrLf

            HandleException(Exp, Me.Text)

        Finally
            'clean up and close connection QBpS

            Try
                ' The file and message are produced only when there is error text; a clean post
                ' writes nothing.
                If quickBooksError.Trim.Length > 0 Then

                    Dim fileName As String = System.Windows.Forms.Application.StartupPath + _
                                             "\SalesReceipt_" & System.DateTime.Now.ToString("MMddyyyy_HHmmss") & ".txt"
                    ' The file is named SalesReceipt_ followed by the month, day, year, hour,
                    ' minute and second of the call.
                    invSale = File.CreateText(fileName)

                    ' The listing of posted items is appended so that a manual update has the full
                    ' receipt.
                    quickBooksError += strMarketError
                    invSale.Write(quickBooksError)
                    invSale.Flush()
                    invSale.Close()

                    mResourceManager = New WIC.Common.ResourceManager
                    MsgBox(mResourceManager.GetString(10590D) & vbCrLf + vbCrLf + quickBooksError + vbCrLf + vbCrLf + _
                           "Checkout items stored at the following location for manual update:" + vbCrLf + fileName)

                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                ' The session is ended and closed even when writing the file fails.
                If sessionManager IsNot Nothing Then
                    sessionManager.EndSession()
                    sessionManager.CloseConnection()
                End If
            End Try

            sessionManager = Nothing
            invSale = Nothing

            msgSetRequest = Nothing
            msgSetResponse = Nothing

        End Try

    End Function

#End Region

#Region " Private Event Handlers "

    ''' <summary>
    ''' For each weighed PLU row, records an inventory transaction of type DIST_TRANS_TYPE_ID with
    ''' that row's weight. The inventory is saved once, and only when at least one row was adjusted;
    ''' the saved dataset replaces the local one.
    ''' </summary>
    Private Sub AdjustCashValueInventory()

        ' Adjust the CVV with our inventory
        Dim doSave As Boolean
        Dim row As dsRedeemedFoodItems.RedeemedItemsRow

        For Each row In mRedeemedFoodItems.DataSet.RedeemedItems.Rows
            If mRedeemedFoodItems.IsPLU(row.UPC) Then
                mInventory.AdjustInventory(row.UPC, DIST_TRANS_TYPE_ID, DateTime.Now, row.ItemWeight)
                doSave = True
            End If
        Next row

        ' If inventory has changes, save
        If doSave = True Then
            Dim inventoryManager As New InventoryManager
            mInventory.Dataset = inventoryManager.SaveInventory(mInventory.Dataset)
        End If

    End Sub

    ''' <summary>
    ''' Sets help and icon, loads the interface, then applies the held-receipt and QuickBooks
    ''' settings to the buttons.
    ''' </summary>
    Private Sub frmDirectDistributionRedemption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "800400")

            mResourceManager = New WIC.Common.ResourceManager
            Me.Icon = mResourceManager.GetIcon(4196D)

            ' The handler is detached while InitializeInterface selects the first row, so the
            ' held-receipt lookup is not run during initialization.
            RemoveHandler dgParticipants.SelectionChanged, AddressOf dgParticipants_SelectionChanged
            InitializeInterface()
            AddHandler dgParticipants.SelectionChanged, AddressOf dgParticipants_SelectionChanged

            dgParticipants.SelectRow(0)

            ' A held receipt for the first participant blocks item entry until it is processed.
            If mParticipantHasReciept Then
                Me.GroupBox2.Enabled = False
            End If

            ' Holding and getting receipts are offered only when QuickBooks is enabled.
            If Not BusinessRules.GetDDEnableQuickBooks() Then
                Me.btnHoldReciept.Enabled = False
                Me.btnGetReciept.Enabled = False
            End If

        Catch Exp As Exception
            HandleException(Exp, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads another participant's balance only when the row really changed. It asks before
    ''' dropping redeemed items and puts the old row back when the user declines.
    ''' </summary>
    Private Sub dgParticipants_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgParticipants.CurrentCellChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            If dgParticipants.CurrentCell.RowNumber <> mCurrentRowIndex Then
                If mRedeemedFoodItems.RedeemedItems("", "").Count > 0 Then
                    If MsgBox("Selecting another participant will clear the existing redeemed items.  Would you like to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        GetFoodInstrumentItems()
                        ClearRedeemedItems()
                    Else
                        dgParticipants.Select(mCurrentRowIndex)
                    End If
                Else
                    GetFoodInstrumentItems()
                End If
            End If
        Catch Exp As Exception
            HandleException(Exp, Me.Text)

        Finally
            ' The held-receipt list filled by the selection handler is not kept between
            ' selections.
            mRedeemedHeldReceipts.Clear()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgParticipants_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgParticipants.MouseUp
        Dim mousePosition As New Point(e.X, e.Y)
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = CType(sender, System.Windows.Forms.DataGrid).HitTest(mousePosition)

        ' if they clicked the row
        If hti.Type <> System.Windows.Forms.DataGrid.HitTestType.None AndAlso hti.Type <> System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
            dgParticipants.Select(dgParticipants.CurrentRowIndex)
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Checkout is enabled from the row count even when the add failed, so a rejected item leaves
    ''' the earlier items ready to check out.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            AddRedeemedItem()
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            If mRedeemedFoodItems.RedeemedItems("", "").Count > 0 Then
                btnCheckOut.Enabled = True
            Else
                btnCheckOut.Enabled = False
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Undoes the selected redeemed row. Column 0 gives the UPC, column 1 the row ID and column 3
    ''' the quantity. The quantity is passed negated to UpdateRedeemedQty, and then the row is
    ''' deleted.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Try
            Dim dblAdjustedQty As Double
            Dim upc As String
            Dim intDistributionItemID As Integer
            Dim intRowFoodItemID As Integer

            If mRedeemedFoodItems.RedeemedItems("", "").Count > 0 Then
                upc = Convert.ToString(dgFoodItems.Item(dgFoodItems.CurrentCell.RowNumber, 0))
                intRowFoodItemID = Convert.ToInt32(dgFoodItems.Item(dgFoodItems.CurrentCell.RowNumber, 1))
                intDistributionItemID = mRedeemedFoodItems.GetDistributionItemID(upc)
                dblAdjustedQty = Convert.ToDouble(dgFoodItems.Item(dgFoodItems.CurrentCell.RowNumber, 3))

                ' Rollback redeemed balance
                mFoodInstrumentBalance.UpdateRedeemedQty(mFoodInstrumentID, intDistributionItemID, -(dblAdjustedQty), False)

                ' Delete Redeemed Food item from the Redeemed Food Items table
                mRedeemedFoodItems.DeleteFoodItemsRow(intRowFoodItemID)

                ColorCodeFoodList()

            End If
            If mRedeemedFoodItems.RedeemedItems("", "").Count = 0 Then

                btnCheckOut.Enabled = False
            Else

                btnCheckOut.Enabled = True
            End If
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try

    End Sub

    Private Sub umeQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles umeQty.KeyPress
        Try
            ' Enter in the quantity box adds the item; any other key is allowed only when
            ' IsNumericCharacter accepts it.
            If e.KeyChar = ChrW(13) Then
                AddRedeemedItem()
            Else
                ' Only numeric characters are accepted
                e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
            End If

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try

    End Sub

    Private Sub txtUpcPlu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtUpcPlu.KeyPress
        Try

            ' UPC/PLU should allow numeric characters
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A decoded scan is added at once with quantity 1 when none was typed, and both inputs are
    ''' cleared afterwards.
    ''' </summary>
    Private Sub mActiveScanner_DataEvent(ByVal sender As Object, ByVal e As AxSCANNERLib._DScannerEvents_DataEventEvent) Handles mActiveScanner.DataEvent
        Try
            If Me.mActiveScanner.DecodeData Then
                Me.txtUpcPlu.Text = Me.mActiveScanner.ScanData

                If umeQty.Text.Trim.Length = 0 Then
                    umeQty.Text = 1
                End If

                AddRedeemedItem()
                Me.txtUpcPlu.Text = ""
                umeQty.Text = ""
            End If


        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            ' The scanner disables data events after each delivery, so they are turned back on
            ' here, even after a failed add.
            Me.mActiveScanner.DataEventEnabled = True
        End Try
    End Sub

    Private Sub mActiveScanner_ErrorEvent(ByVal sender As Object, ByVal e As AxSCANNERLib._DScannerEvents_ErrorEventEvent) Handles mActiveScanner.ErrorEvent
        Try
            ' Turned back on so the next scan can still raise a data event.
            Me.mActiveScanner.DataEventEnabled = True
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        End Try
    End Sub

    Private Sub frmRedemption_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the scanner claim when the form closes.
        DeactivateScanner()
    End Sub

    ''' <summary>
    ''' Checkout runs in a fixed order. The transaction is saved first, then QuickBooks is posted,
    ''' then the receipt is printed, then inventory is adjusted, and last the items are cleared.
    ''' PrintReceipt reads the in-memory rows, so it must come before ClearRedeemedItems. An
    ''' exception at any step skips all later steps.
    ''' </summary>
    Private Sub btnCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOut.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Save Direct Distribution Transaction

            mRedeemedFoodItems.DataSet = SaveRedeemedFoodItems(mRedeemedFoodItems.DataSet)

            ' Do QuickBooks processing, if so configured
            If BusinessRules.GetDDEnableQuickBooks() = True Then
                UpdateQuickBooks()
            End If

            ' Print receipt
            PrintReceipt()

            ' Adjust internal inventory, if so configured
            If BusinessRules.GetDDEnableInternalInventory() = True Then
                AdjustCashValueInventory()
            End If

            ' Clear items redeemed from screen
            ClearRedeemedItems()

            MsgBox("Checkout Complete", MsgBoxStyle.OkOnly, Me.Text)
            ' After a checkout the cancel button only closes the form.
            btnCancel.Text = "Close"

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the selected instrument's food list. The serial number (column 8) and the first-use
    ''' and last-use dates are written into every balance row in place, and the balance dataset is
    ''' sent to the report named by FoodListReportName.
    ''' </summary>
    Private Sub btnPrintFoodList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFoodList.Click
        Dim memberName As String
        Dim rptParam As New WIC.Reporting.ReportParameter
        Me.Cursor = Cursors.WaitCursor
        Dim crParams() As WIC.Reporting.ReportParameter

        Try

            crParams = CType(Array.CreateInstance(rptParam.GetType(), 4), WIC.Reporting.ReportParameter())

            crParams(0) = New WIC.Reporting.ReportParameter
            crParams(0).Name = "memberName"
            memberName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3) & ", " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4)
            If dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5) IsNot DBNull.Value Then
                memberName += " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5) & "."
            End If

            crParams(0).Value = memberName

            crParams(1) = New WIC.Reporting.ReportParameter
            crParams(1).Name = "printDate"
            ' The print date uses the month/day/year pattern.
            crParams(1).Value = DateTime.Now.ToString("MM/dd/yyyy")

            crParams(2) = New WIC.Reporting.ReportParameter
            crParams(2).Name = "stateWicId"
            crParams(2).Value = Statewicid

            crParams(3) = New WIC.Reporting.ReportParameter
            crParams(3).Name = "reportHeading"
            crParams(3).Value = BusinessRules.GetReportHeading

            Dim strFoodListReportName As String = mFoodInstrumentBalance.FoodListReportName
            Dim strSerialNum As String
            Dim printedFDTU As String
            Dim lastUseDate As String
            strSerialNum = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 8)
            printedFDTU = mFoodInstruments.DataSet.Tables(0).Rows(0).Item("FirstUseDate")
            lastUseDate = mFoodInstruments.DataSet.Tables(0).Rows(0).Item("LastUseDate")

            Dim foodInstrumentRow As DataRow
            Dim i As Integer
            i = 0
            For Each foodInstrumentRow In mFoodInstrumentBalance.FoodInstrumentItems("", "").Table.Rows
                mFoodInstrumentBalance.DataSet.FoodInstrumentItems.Rows(i)("SerialNo") = strSerialNum
                mFoodInstrumentBalance.DataSet.FoodInstrumentItems.Rows(i)("PrintedFDTU") = printedFDTU
                mFoodInstrumentBalance.DataSet.FoodInstrumentItems.Rows(i)("LastUseDate") = lastUseDate
                i += 1
            Next foodInstrumentRow

            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(mFoodInstrumentBalance.DataSet, crParams, strFoodListReportName, WIC.Shared.Settings.PrinterType.None, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            crParams = Nothing
            rptParam = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the history dialog for the selected participant, passing the state WIC ID, the
    ''' household and a "First Last" name; it does nothing when no row is selected.
    ''' </summary>
    Private Sub btnViewHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewHistory.Click
        Dim frmViewHistory As New frmViewHistory

        Try
            If Me.dgParticipants.DataSource Is Nothing = False Then
                If dgParticipants.CurrentRowIndex >= 0 Then

                    frmViewHistory.StateWicID = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 2)
                    frmViewHistory.HouseholdID = mHouseholdID

                    ' Set Member Name
                    frmViewHistory.ParticipantName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4) & " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3)

                    ' Show Dialog box
                    frmViewHistory.ShowDialog()
                End If
            End If
        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            frmViewHistory = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' The search dialog shares mInventory. A chosen code is placed in txtUpcPlu and focus moves to
    ''' the quantity, so Enter then adds it.
    ''' </summary>
    Private Sub btnUPCPLUSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUPCPLUSearch.Click
        Dim frmUpcPluSearch As New frmUpcPluSearch

        frmUpcPluSearch.Inventory = mInventory
        frmUpcPluSearch.CommonInput = True

        If frmUpcPluSearch.ShowDialog() = DialogResult.OK Then
            If frmUpcPluSearch.SelectedUPCCode <> "" Then
                txtUpcPlu.Text = frmUpcPluSearch.SelectedUPCCode
                umeQty.Focus()
            End If
        End If

        frmUpcPluSearch = Nothing

    End Sub

    ''' <summary>
    ''' Saves the current redeemed rows as one held receipt and closes the form. The service may
    ''' keep only one held receipt, from any household, so it refuses when any receipt is already
    ''' held. Each row's RedeemedQty is stored in ITEMPRICE, which replay reads back as
    ''' mHeldRedeemedQty.
    ''' </summary>
    Private Sub btnHoldReciept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoldReciept.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim msg As String = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetHeldReciepts()

            'currently only allows one held reciept
            translator.fromXML(msg, CObj(mRedeemedHeldReceipts))

            If Not mRedeemedHeldReceipts Is Nothing AndAlso mRedeemedHeldReceipts.Count > 0 Then
                MsgBox("There is already a suspended transaction on file. You must process it before holding another receipt.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            If mRedeemedFoodItems.RedeemedItems("", "").Count = 0 Then
                MsgBox("There is no receipt to hold.", MsgBoxStyle.Information, Me.Text)
            Else
                mRedeemedHeldReceipts.Clear()
                Dim dtr As DataRow
                For Each dtr In mRedeemedFoodItems.RedeemedItems("", "").Table.Rows
                    Dim redeemedRcpt As New RedeemedHeldReciept
                    redeemedRcpt.HouseholdId = mHouseholdID
                    redeemedRcpt.StateWICID = mStatewicid
                    redeemedRcpt.UPCCD = dtr("UPC")
                    redeemedRcpt.BenefitNumber = dtr("FoodInstrumentID")
                    redeemedRcpt.DISTRIBUTIONITEMID = dtr("DISTRIBUTIONITEMID")
                    redeemedRcpt.ITEMPRICE = dtr("RedeemedQty")
                    redeemedRcpt.ITEMWeight = dtr("ItemWeight")

                    mRedeemedHeldReceipts.Add(redeemedRcpt)
                    redeemedRcpt = Nothing
                Next
                translator.toXML(mRedeemedHeldReceipts, msg)
                msg = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.SaveHeldReciepts(msg)
                ' The form closes only when the reply contains no "Error" text or is empty;
                ' otherwise the rows stay on screen.
                If msg.IndexOf("Error") = -1 Or msg = "" Then
                    Me.Close()
                End If
            End If

        Catch Exp As Exception
            HandleException(Exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            mRedeemedHeldReceipts.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Replays the held receipt. The form switches to that household and instrument, rebuilds the
    ''' interface in replay mode, and reruns AddRedeemedItem for each held row. Replay is refused
    ''' while items are in progress. Once replay mode has begun, Finally deletes every held entry
    ''' from the service.
    ''' </summary>
    Private Sub btnGetReciept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetReciept.Click
        Me.Cursor = Cursors.WaitCursor
        Dim rval As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Dim i As Integer
            Dim currentRowNbr As Integer
            mRedeemedHeldReceipts.Clear()
            rval = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetHeldReciepts()
            translator.fromXML(rval, CObj(mRedeemedHeldReceipts))

            If Not mRedeemedHeldReceipts Is Nothing AndAlso mRedeemedHeldReceipts.Count > 0 Then
                If mRedeemedFoodItems.RedeemedItems("", "").Count > 0 Then
                    MsgBox("Please cancel or complete the in-progress check out before getting the held receipt.", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                ' Household, state WIC ID and instrument come from the first held entry;
                ' InitializeInterface then loads that household.
                mHouseholdID = mRedeemedHeldReceipts(0).HouseholdId
                mStatewicid = mRedeemedHeldReceipts(0).StateWICID
                mFoodInstrumentID = mRedeemedHeldReceipts(0).BenefitNumber
                mGettingReceipt = True

                ' Detached so rebuilding and reselecting rows do not run the held-receipt check,
                ' which would disable entry for this very receipt.
                RemoveHandler dgParticipants.SelectionChanged, AddressOf dgParticipants_SelectionChanged
                InitializeInterface()

                If Not dgParticipants.DataSource Is Nothing Then
                    If dgParticipants.RowCount > 0 Then

                        For i = 0 To dgParticipants.RowCount - 1

                            ' Selects the row whose state WIC ID (column 2) and instrument ID
                            ' (column 0) match the held receipt.
                            If dgParticipants.Item(i, 2) = mStatewicid AndAlso dgParticipants.Item(i, 0) = mFoodInstrumentID Then
                                mCurrentRowIndex = i
                                dgParticipants.Select(mCurrentRowIndex)

                            End If

                        Next i

                    End If

                End If


                For currentRowNbr = 0 To mRedeemedHeldReceipts.Count - 1
                    mHeldUPCPLU = mRedeemedHeldReceipts(currentRowNbr).UPCCD
                    mHeldRedeemedQty = mRedeemedHeldReceipts(currentRowNbr).ITEMPRICE
                    mHeldItemWeight = mRedeemedHeldReceipts(currentRowNbr).ITEMWeight
                    mHeldDistributionItemID = mRedeemedHeldReceipts(currentRowNbr).DISTRIBUTIONITEMID

                    Dim actUPCsRow As dsRedeemedFoodItems.ActiveUPCsRow
                    actUPCsRow = mRedeemedFoodItems.DataSet.ActiveUPCs.FindByUPC(Convert.ToInt64(mHeldUPCPLU))
                    ' mPluInd is set before AddRedeemedItem so that the replay takes the right
                    ' branch; Verify sets it again from the same row.
                    If actUPCsRow.IsPluIndNull Then
                        mPluInd = "N"
                    Else
                        mPluInd = actUPCsRow.PluInd
                    End If

                    AddRedeemedItem()

                Next currentRowNbr


                AddHandler dgParticipants.SelectionChanged, AddressOf dgParticipants_SelectionChanged

                mParticipantHasReciept = False  'Added to avoid check of Redeemed Held Receipts prior to redeeming items in current receipt
                Me.GroupBox2.Enabled = True

            Else
                MsgBox("There is no suspended transaction on file.", MsgBoxStyle.Information, Me.Text)
            End If

        Catch Exp As Exception
            HandleException(Exp, Me.Text)

        Finally
            ' Entries are deleted one by one and only when replay mode was entered; a refusal
            ' before that point leaves the held receipt on the service.
            If mGettingReceipt Then
                Dim redeemedHeldRct As RedeemedHeldReciept
                For Each redeemedHeldRct In mRedeemedHeldReceipts
                    translator.toXML(redeemedHeldRct, rval)
                    WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.DeleteHeldReciept(rval)
                Next
            End If

            ' Resetting the flag returns the form to reading its input controls.
            mGettingReceipt = False
            mRedeemedHeldReceipts.Clear()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each participant selection. It reads the instrument ID and state WIC ID of the row,
    ''' fetches all held receipts, and warns and disables item entry when one belongs to this
    ''' participant.
    ''' </summary>
    Private Sub dgParticipants_SelectionChanged() Handles dgParticipants.SelectionChanged
        Dim heldReciept As Integer = 0
        Dim participantName As String = String.Empty
        Dim rval As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        mFoodInstrumentID = Convert.ToInt32(dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 0))
        mStatewicid = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 2)
        ' Column 0, the food instrument id, is compared with the held receipt's BenefitNumber.
        heldReciept = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 0) ' check to see if the user has a reciept on hold

        ' The name is "First Last", or "First M. Last" when column 5 has a value.
        If dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5).ToString = "" Then
            participantName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4) & " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3)

        Else
            participantName = dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 4) & " " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 5) & ". " & dgParticipants.Item(dgParticipants.CurrentCell.RowNumber, 3)

        End If

        ' see if there is a held reciept from this user
        rval = WIC.ServiceAgents.ServiceInstance.DirectDistributionServices.GetHeldReciepts()
        translator.fromXML(rval, CObj(mRedeemedHeldReceipts))
        mParticipantHasReciept = False

        If Not mRedeemedHeldReceipts Is Nothing AndAlso mRedeemedHeldReceipts.Count > 0 Then
            Dim i As Integer
            For i = 0 To mRedeemedHeldReceipts.Count - 1
                ' A held receipt matches only when both its state WIC ID and its BenefitNumber
                ' equal the selected row's values; the first match ends the search.
                If mRedeemedHeldReceipts(i).StateWICID = mStatewicid AndAlso mRedeemedHeldReceipts(i).BenefitNumber = heldReciept Then
                    MsgBox("Participant " + participantName + " has a receipt on hold.", MsgBoxStyle.Information, Me.Text)
                    mParticipantHasReciept = True
                    Exit For
                End If

            Next i

        End If

        If mParticipantHasReciept Then
            Me.GroupBox2.Enabled = False
        Else
            Me.GroupBox2.Enabled = True

        End If


    End Sub

#End Region

End Class
