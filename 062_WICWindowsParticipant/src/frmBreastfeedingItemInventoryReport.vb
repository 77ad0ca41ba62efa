Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DotNet.Framework
Imports DRALENIA.BPDS.DotNet.UserInterface
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Inventory

''' <summary>
''' Staff screen that collects clinics, breastfeeding items, a date range, a report type and a
''' destination for the inventory report.
''' </summary>
Public Class frmBreastfeedingItemInventoryReport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"
    Private mResource As New WIC.Common.ResourceManager
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' These are set only after a successful verification in btnOK_Click.
    ''' </summary>
    Private mFromDate, mToDate As Date
    Private mReportmanager As New ReportManager

    'Class Constants
    Private Const Title As String = "Generate Breastfeeding Item Inventory Report"
    Private Const EnterKey As String = "13"

#End Region


    '================================================
    'Constructor
    '================================================
#Region "Constructor"
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region


#Region "Properties"

    '********************************************************************************
    'Name: SelectedClinicIds
    'Description: Returns a list of selected clinic ids.
    '********************************************************************************
    ReadOnly Property SelectedClinicIds() As String
        Get
            ' This returns the ids as one string. Verify treats a blank result as no clinic
            ' selected.
            Return CtlAvailableClinics.SelectedClinicIds()
        End Get
    End Property

    '********************************************************************************
    'Name: SelectedProductIds
    'Description: Returns a list of selected breastfeeding item ids.
    '********************************************************************************
    ReadOnly Property SelectedProductIds() As String
        Get
            Return SelectedBFItems()
        End Get
    End Property

#End Region


#Region "Screen Functions"

    Private Sub InitializeInterface()
        Try
            'Set the form title
            Me.Text = Title
        Catch ex As Exception
            Throw (ex)
        Finally
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Checks that both dates, at least one clinic and at least one item are entered. All
    ''' broken rules are collected into one FormVerificationException.
    ''' </summary>
    Public Sub Verify()

        Dim lstrMessages As String
        Dim lstrTemp As String

        ' Halos and rules from the previous attempt are cleared first, so only the current
        ' problems are highlighted.
        ClearHalo()
        mBrokenRules.Clear()

        Try
            'Make sure that both parts of the date range are entered
            If uccFromDate.Value Is System.DBNull.Value Then
                ' Message 10041 holds a {Control Label} placeholder, which is filled from the
                ' label's Tag. The control's own Tag is passed as the last argument.
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResource.GetString(10041D).Replace("{Control Label}", lblFrom.Tag), "", uccFromDate.Tag))
            End If
            If uccToDate.Value Is System.DBNull.Value Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResource.GetString(10041D).Replace("{Control Label}", lblTo.Tag), "", uccToDate.Tag))
            End If

            'Make sure that at least one Clinic item was selected from the list.
            If CtlAvailableClinics.SelectedClinicIds().Trim() = String.Empty Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResource.GetString(10041D).Replace("{Control Label}", "Clinic(s)"), "", CtlAvailableClinics.Tag))
            End If

            'Make sure that at least one Breastfeeding Item value was selected from the list.
            If SelectedBFItems().Trim() = String.Empty Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResource.GetString(10041D).Replace("{Control Label}", "Breastfeeding Item(s)"), "", lstBFItem.Tag))
            End If

        Catch ex As Exception
            ' A failure during the checks becomes an error rule. That way it still reaches the
            ' Finally block and is raised as a verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' Verify throws only when at least one rule was broken. Otherwise it returns
            ' normally, and callers go on to read the controls.
            If mBrokenRules.Count > 0 Then
                'Show error messages to the end user
                Throw (New FormVerificationException(mBrokenRules))
            End If
        End Try
    End Sub

    '********************************************************************************
    'Name: LoadBFItems
    'Description: Loads list/combo box controls
    '********************************************************************************
    Private Sub LoadBFItems()
        Dim lDataAccess As New WIC.LocalCache.LocalReferenceData
        Dim lProducts As New WIC.Inventory.ProductListItems
        Dim litems As New WIC.Inventory.ProductListItems
        Dim lFilters As DRALENIA.BPDS.DataAccess.Filters
        Dim ldoXlate As New DRALENIA.BPDS.DataAccess.Translator
        Dim lXML As String

        Try
            '----Refresh ProductList
            'fetch data
            lXML = WIC.ServiceAgents.ServiceInstance.InventoryServices().GetProducts()

            'populate the collection with data via the nice helper method
            ldoXlate.fromXML(lXML, lProducts)

            'Filter out breastfeeding items they're all that are interesting.
            If lProducts IsNot Nothing Then
                lFilters = New DRALENIA.BPDS.DataAccess.Filters()
                ' This narrows the products by ProductClass and SubClass. How the And and Or
                ' comparers combine is decided by Filters.Search.
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProductClass", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "BF"), DRALENIA.BPDS.DataAccess.ComparerType.And)
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("SubClass", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "S"), DRALENIA.BPDS.DataAccess.ComparerType.Or)
                ' If no product data came back, litems stays the empty collection created
                ' above, and the list box binds to nothing.
                litems = lProducts.Search(lFilters)
                lFilters = Nothing
            End If

            'Populate List Box
            With lstBFItem
                ' A fresh BindingContext keeps this list's position and selection separate
                ' from any other control bound to the same data.
                .BindingContext = New BindingContext
                .DisplayMember = "ProductName"
                .ValueMember = "ProductId"
                .DataSource = litems
                ' This clears the first item that binding selects by default, so the user must
                ' pick items explicitly.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw (ex)
        Finally
            'remove the data reference
            litems = Nothing
        End Try
    End Sub

    '********************************************************************************
    'Name: SelectedBFItems
    'Description: Returns a list of selected BF Items in the format required by NBS.
    '********************************************************************************
    Private Function SelectedBFItems() As String
        ' Builds a comma-joined list of ProductIds. For example, selected ids 12 and 37 give
        ' "12,37". No selection gives an empty string.
        Dim lstrList As String = String.Empty
        Dim i As Integer

        Try

            If lstBFItem.SelectedItems.Count > 0 Then
                'Loop thru list box and extract selected items
                For i = 0 To lstBFItem.SelectedItems.Count - 1
                    If lstrList <> String.Empty Then
                        lstrList &= "," & CType(lstBFItem.SelectedItems(i), WIC.Inventory.ProductListItem).ProductId.ToString()
                    Else
                        lstrList = CType(lstBFItem.SelectedItems(i), WIC.Inventory.ProductListItem).ProductId.ToString()
                    End If
                Next
            End If
        Catch ex As Exception
            Throw (ex)
        End Try

        Return lstrList

    End Function


    ''' <summary>
    ''' Fetches breastfeeding inventory for the selected items and builds detail or summary
    ''' rows. It then sends the report to the chosen destination.
    ''' </summary>
    Private Sub GenerateBreastfeedingInventoryReport()
        Dim lInventoryInfo As New WIC.Inventory.InventoryInfo
        Dim linventoryReportListItems As WIC.Inventory.InventoryReportListItems
        Dim linventoryReceivedItems As WIC.Inventory.InventoryReceivedItems
        Dim linventoryReceivedListItems As WIC.Inventory.InventoryReceivedItems
        Dim lSel As DRALENIA.BPDS.DataAccess.Filters
        Dim lInventoryReportListItem As WIC.Inventory.InventoryReportListItem
        Dim linventoryReportListItemsforDetailsReport As New WIC.Inventory.InventoryReportListItems
        Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim lReportEngine As New ReportEngine
        Dim lPrintSettings As New PrintSettings
        Dim lReportParameter As New WIC.Reporting.ReportParameter

        Try
            'Get subclass values into an name-value pair parameter list
            Dim lstrSubclassList As String = "S,K"
            ' "S,K" splits into {"S", "K"}, the subclasses sent to the inventory service.
            Dim lstrSubclasses As String() = lstrSubclassList.Split(",")

            'Get selected items as drawn from BF item list into a multiprdItem name-value pair parameter list
            Dim lstrSelectedBFItems As String() = SelectedBFItems.Split(",")

            'Get the inventory data for all BF items selected
            lInventoryInfo = WIC.ServiceAgents.Instance.InventoryServicesAgent().GetBFInventoryInfo(lstrSubclasses, lstrSelectedBFItems)
            linventoryReportListItems = lInventoryInfo.InventoryReportListItems
            linventoryReceivedItems = lInventoryInfo.InventoryReceivedItems

            'if Detail Report is selected populate linventoryReportListItemsforDetailsReport with the required information
            If CtlReportType1.radDetail.Checked = True Then
                For Each lInventoryReportListItem In linventoryReportListItems

                    'get the inventoryReceivedItem for each inventoryReportListItem
                    lSel = New DRALENIA.BPDS.DataAccess.Filters()
                    lSel.Add(New DRALENIA.BPDS.DataAccess.Filter("ProductId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, lInventoryReportListItem.ProductId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    linventoryReceivedListItems = linventoryReceivedItems.Search(lSel)

                    'For each recorded transaction for the item create a new line for a detail report.
                    For Each linventoryReceivedItem As WIC.Inventory.InventoryReceivedItem In linventoryReceivedListItems
                        Dim linventoryReportListItemTemp As New WIC.Inventory.InventoryReportListItem
                        linventoryReportListItemTemp = CType(lInventoryReportListItem.Copy(), WIC.Inventory.InventoryReportListItem)
                        linventoryReportListItemTemp.ReceivedDate = linventoryReceivedItem.ReceivedDate
                        linventoryReportListItemTemp.UnitsReceived = linventoryReceivedItem.Quantity
                        linventoryReportListItemsforDetailsReport.Add(linventoryReportListItemTemp)
                    Next
                Next
            Else
                'if Summary Report is selected then just take the summary line added to linventoryReportListItem
                linventoryReportListItemsforDetailsReport = linventoryReportListItems
            End If

            'If  inventory items exist
            If Not linventoryReportListItemsforDetailsReport Is Nothing AndAlso linventoryReportListItemsforDetailsReport.Count > 0 Then
                'Setup report parameters
                Dim reportArray As WIC.Reporting.ReportParameter() = System.Array.CreateInstance(lReportParameter.GetType(), 2)

                reportArray(0) = New WIC.Reporting.ReportParameter()
                reportArray(0).Name = "parReportName"
                reportArray(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

                reportArray(1) = New WIC.Reporting.ReportParameter()
                reportArray(1).Name = "parSubClass"
                ' parSubClass is always "S", even though data is fetched for subclasses S and
                ' K.
                reportArray(1).Value = "S"


                'Send report to specified destination
                If ctlReportDestination.OutputDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New BreastfeedingInventoryReportDefinition(linventoryReportListItemsforDetailsReport, reportArray, CtlReportType1.radDetail.Checked), WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                ElseIf ctlReportDestination.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New BreastfeedingInventoryReportDefinition(linventoryReportListItemsforDetailsReport, reportArray, CtlReportType1.radDetail.Checked), WIC.Reporting.OutputFileFormat.Excel, Nothing)
                ElseIf ctlReportDestination.OutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New BreastfeedingInventoryReportDefinition(linventoryReportListItemsforDetailsReport, reportArray, CtlReportType1.radDetail.Checked), WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Landscape, False)
                End If
            Else 'Nothing to report
                MsgBox(mResource.GetString(10204D), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)

            End If

        Catch ex As Exception
            ' Errors are reported here and not rethrown, so callers never see a failure from
            ' this method.
            HandleException(ex, Me.Text)
        Finally
            lReportEngine = Nothing
            lPrintSettings = Nothing
            lReportParameter = Nothing

            linventoryReportListItems = Nothing
            lInventoryInfo = Nothing
            lSel = Nothing
            lTranslator = Nothing
            linventoryReportListItemsforDetailsReport = Nothing
        End Try

    End Sub

#End Region


#Region "Form Event Handlers"

    '********************************************************************************
    'Name: CtlAvailableClinics_Load
    'Event: CtlAvailableClinics.Load
    '********************************************************************************
    Private Sub CtlAvailableClinics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtlAvailableClinics.Load
        ' Loading is done when the clinic control loads. The DesignMode check keeps the
        ' service call out of the designer.
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeInterface()

            'Load the breastfeeding items if we are not in design mode.
            If Not DesignMode Then
                LoadBFItems()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '********************************************************************************
    'Name: btnOK_Click
    'Event: btnOK.Click
    'Description: If the entries have been validated, closes the screen with OK.
    '********************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Verify throws when an entry is invalid. The dates and DialogResult below are
            ' then left unset and the screen stays open.
            ClearHalo()

            'Clear the broken rules collection
            mBrokenRules.Clear()

            'Verify Entry
            Verify()

            'Assign the date range
            mFromDate = uccFromDate.Value
            ' Verify has already rejected DBNull here, so both values convert to Date.
            mToDate = uccToDate.Value

            'Set form's DialogResult to OK
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '********************************************************************************
    'Name: btnCancel_Click
    'Event: btnCancel.Click
    'Description: Close the screen
    '********************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' btnCancel also carries DialogResult.Cancel, so closing here returns Cancel to a
        ' modal caller.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Close the form
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

    Private Sub frmBreastfeedingItemInventoryReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In order for Context Sensitive help to operate correctly the HelpNamespace and HelpKeyword(Me) properties must
        ' be set in the Form_Load method.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        ' This replaces the help keyword set in InitializeComponent with one that includes the
        ' Common\ folder.
        HelpProvider1.SetHelpKeyword(Me, "Common\Generate_Breastfeeding_Item_Inventory_Report_SCREEN.htm")
    End Sub

    Private Sub frmBreastfeedingItemInventoryReport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' EnterKey is the string "13", so this comparison relies on the implicit conversion of
        ' Option Strict Off to match character code 13. KeyPreview is set in the designer, so
        ' the form sees the key before the focused control does.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub
End Class
