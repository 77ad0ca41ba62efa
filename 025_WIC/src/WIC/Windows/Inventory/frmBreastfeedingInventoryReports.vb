' Lists the breastfeeding inventory reports and produces the one the user double-clicks. Load
' fills the list: the first two rows carry ReportInvoker objects in their Tag and build their own
' reports, while rows 2, 3 and 4 are plain text rows that the double-click handler sends by
' position to the two private generators. Each generator shows a destination dialog and, on OK,
' fetches XML from the inventory service and translates it into a typed item collection. It then
' builds three report parameters and sends a report definition to the printer, a PDF file or the
' viewer. The staff member's full name is captured at load and passed both to the invokers and as
' the USERNAME parameter.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Inventory
Imports WIC.Windows.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Participant


Namespace WIC.Windows.Inventory
Public Class frmBreastfeedingInventoryReports
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Holds the current user's FullName, set in Load before the list is built, because the invoker
    ''' rows are constructed with it and every generated report receives it as USERNAME.
    ''' </summary>
    Private mStaffMember As String 'UserName of the logged user
    Private Const DialogTitle As String = "Breastfeeding Inventory Reports"


#Region "Event Handlers"

    ''' <summary>
    ''' The help path and staff name are read before the Try, so only the title, icon and list
    ''' building are reported through HandleException; the cursor is reset after the Try either way.
    ''' </summary>
    Private Sub frmBreastfeedingInventoryReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim authManger As New AuthenticationManager
        Cursor = Cursors.WaitCursor
        ' Set NameSpace for the HelpProvider Object
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(HelpIntegration.MainExecutableEnum.WICWin, HelpIntegration.MainExecutableModeEnum.NA)

        ' Must run before AddItemsToReportList, otherwise the invokers would be created with an
        ' empty staff name.
        mStaffMember = authManger.CurrentUser.FullName

        Try
            Text = DialogTitle
            Icon = mResourceManager.GetIcon(ImageName.ReportFolderIcon)
            AddItemsToReportList()

        Catch eX As Exception
            HandleException(eX, Me.Text)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub lstReportSelection_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportSelection.DoubleClick

        Dim selectedItem As ListViewItem
        Dim invoker As ReportInvoker

        Cursor = Cursors.WaitCursor
        Try
            ' If nothing is selected, Item(0) raises an exception that the Catch below passes to
            ' HandleException.
            selectedItem = lstReportSelection.SelectedItems.Item(0)
            Dim selectedItemTag As Object = selectedItem.Tag
            ' Tagged rows come from AddItemToList and build their own report; untagged rows are
            ' the three text rows, which can only be told apart by position.
            If Not selectedItemTag Is Nothing AndAlso TypeOf selectedItemTag Is ReportInvoker Then
                invoker = CType(selectedItemTag, ReportInvoker)
                invoker.CreateReport()
            Else

                ' These indexes depend on the insertion order in AddItemsToReportList: rows 0 and
                ' 1 are invokers, 2 is multiple-use pending ("M"), 3 is single-use pending ("S")
                ' and 4 is the detail listing; any other index does nothing.
                Select Case selectedItem.Index

                    Case 2
                        GenerateBreastPumpsPendingReceiptReport("M")

                    Case 3
                        GenerateBreastPumpsPendingReceiptReport("S")

                    Case 4
                        GenerateMultipleuseBreastPumpDetailListingReport()

                End Select
            End If
        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

#End Region

#Region "Private methods"

    ''' <summary>
    ''' Builds the rows in a fixed order, and every row uses image 0 of a one-image list.
    ''' </summary>
    Private Sub AddItemsToReportList()
        Dim IL As New ImageList

        Try

            IL.Images.Add(mResourceManager.GetImage(ImageName.ReportFolderImage))

            lstReportSelection.LargeImageList = IL
            lstReportSelection.SmallImageList = IL

            AddItemToList(New BreastPumpInventoryInvoker(mStaffMember))
            AddItemToList(New BFItemInventoryInvoker(mStaffMember))
            ' Items(2) is correct only because exactly two invoker rows were added first; adding
            ' or removing an invoker shifts these indexes and the Select Case in the double-click
            ' handler.
            lstReportSelection.Items.Add(mResourceManager.GetString(ResourceKey.MultipleUseBreastPumpsPendingReceiptLabel))
            lstReportSelection.Items(2).ImageIndex = 0
            lstReportSelection.Items(2).SubItems.Add(mResourceManager.GetString(ResourceKey.MultipleUseBreastPumpsPendingReceiptDescription))

            lstReportSelection.Items.Add(mResourceManager.GetString(ResourceKey.SingleUseBreastPumpsPendingReceiptLabel))
            lstReportSelection.Items(3).ImageIndex = 0
            lstReportSelection.Items(3).SubItems.Add(mResourceManager.GetString(ResourceKey.SingleUseBreastPumpsPendingReceiptDescription))

            lstReportSelection.Items.Add(mResourceManager.GetString(ResourceKey.MultipleUseBreastPumpDetailListingLabel))
            lstReportSelection.Items(4).ImageIndex = 0
            lstReportSelection.Items(4).SubItems.Add(mResourceManager.GetString(ResourceKey.MultipleUseBreastPumpDetailListingDescription))

        Catch eX As Exception
            HandleException(eX, Me.Text)
        Finally
            ' Only the local reference is cleared; the ListView still holds the ImageList assigned
            ' above.
            IL = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Adds a row with image 0 and the description as its subitem, and stores the invoker in Tag so
    ''' a double-click can call CreateReport without any index lookup.
    ''' </summary>
    Private Sub AddItemToList(ByVal invoker As ReportInvoker)

        Dim theItem As ListViewItem
        theItem = lstReportSelection.Items.Add(invoker.ReportName, 0)
        theItem.SubItems.Add(invoker.ReportDescription)
        theItem.Tag = invoker

    End Sub

    ''' <summary>
    ''' Any subClassUse other than "S" gets the multiple-use title and help page, but the value is
    ''' passed unchanged to the service and as the SubClassUse parameter.
    ''' </summary>
    Private Sub GenerateBreastPumpsPendingReceiptReport(ByVal subClassUse As String)

        Dim theParam As ReportParameter
        Dim theParams() As ReportParameter
        Dim theFrm As frmReportDialogWithDestination
        Dim theItems As BreastPumpPendingReceiptsListItems
        Dim translator As Translator

        theFrm = New frmReportDialogWithDestination
        theParam = New WIC.Reporting.ReportParameter
        theItems = New BreastPumpPendingReceiptsListItems
        translator = New Translator

        Try
            theFrm.CtlNoticeType.Visible = False 'Hide the control for notice details
            theFrm.Text = IIf(subClassUse = "S", "Generate Single-use Breast Pumps Pending Receipt Report", "Generate Multiple-use Breast Pumps Pending Receipt Report")
            theFrm.HelpNameSpace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(HelpIntegration.MainExecutableEnum.WICWin, HelpIntegration.MainExecutableModeEnum.NA)
            If subClassUse = "S" Then
                theFrm.HelpProvider = "SO\Generate_Single-use_Breastpumps_Pending_Receipt_Report_SCREEN.htm"
            Else
                theFrm.HelpProvider = "SO\Generate_Multiple-use_Breastpumps_Pending_Receipt_Report_SCREEN.htm"
            End If
            ' Data is fetched only after the user confirms the dialog; Cancel returns without
            ' calling the service.
            If theFrm.ShowDialog() = DialogResult.OK Then

                ' The service returns XML, and Translator fills theItems in place.
                translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.GetBreastPumpPendingReceiptsListItems(subClassUse), CObj(theItems))

                ' An empty result shows a message instead of an empty report; the detail listing
                ' below has no such check.
                If theItems.Count > 0 Then

                    ' ReDim with upper bound 2 gives three slots, indexes 0 to 2.
                    ReDim theParams(2)
                    theParams(0) = New ReportParameter
                    theParams(0).Name = "RPTHEADING"
                    theParams(0).Value = LocalCache.BusinessRules.GetReportHeading()
                    theParams(1) = New ReportParameter
                    theParams(1).Name = "SubClassUse"
                    theParams(1).Value = subClassUse
                    theParams(2) = New ReportParameter
                    theParams(2).Name = "USERNAME"
                    theParams(2).Value = mStaffMember

                    ' Both the printer and the viewer use portrait layout; a destination matching
                    ' none of the three branches produces no output.
                    If theFrm.ReportDestination = OutputDestination.Printer Then

                        ReportManager.SendReportToPrinter(New BreastPumpPendingReceiptsReportDefinition(theItems, theParams), PrinterType.Laser, 1, PaperOrientation.Portrait, DuplexSetting.Duplex)
                    ElseIf (theFrm.ReportDestination = OutputDestination.File) Then

                        ReportManager.SendReportToFile(New BreastPumpPendingReceiptsReportDefinition(theItems, theParams), OutputFileFormat.PDF, Nothing)
                    ElseIf (theFrm.ReportDestination = OutputDestination.Viewer) Then
                        ReportManager.SendReportToViewer(New BreastPumpPendingReceiptsReportDefinition(theItems, theParams), PrinterType.Laser, 1, PaperOrientation.Portrait, False)
                    End If
                Else

                    MsgBox(mResourceManager.GetString(ResourceKey.NoNoticesMeetCriteriaSpecifyMessage), MsgBoxStyle.Exclamation, Me.Text)

                End If

            End If

        Catch eX As Exception
            ' Rethrown to the double-click handler, which reports it; the Finally still disposes
            ' the dialog.
            Throw eX
        Finally
            theParams = Nothing
            theItems = Nothing
            ' Disposing here releases the dialog whether the user cancelled, the result was empty
            ' or the call failed.
            theFrm.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same flow as the pending-receipt report, but uses landscape layout and an
    ''' RPTNAME parameter in place of SubClassUse, and builds the report even when no rows come
    ''' back.
    ''' </summary>
    Private Sub GenerateMultipleuseBreastPumpDetailListingReport()
        Dim theFrm As New frmReportDialogWithDestination
        Dim theItems As MultiuseBreastpumpDetailListItems
        Dim PrntSettings As New PrintSettings
        Dim theParam As New ReportParameter
        Dim theParams() As ReportParameter
        Dim translator As New Translator
        theItems = New MultiuseBreastpumpDetailListItems
        Try

            theFrm.Text = "Generate Multiple-use Breast Pump Detail Listing"
            theFrm.HelpNameSpace = AppDomain.CurrentDomain.BaseDirectory & GetHelpPath(HelpIntegration.MainExecutableEnum.WICWin, HelpIntegration.MainExecutableModeEnum.NA)
            theFrm.HelpProvider = "SO\Generate_Multiple-use_Breastpump_Detail_Listing_SCREEN.htm"

            theFrm.CtlNoticeType.Visible = False 'Hide the control for notice details

            If theFrm.ShowDialog() = DialogResult.OK Then

                ' This service call takes no subclass filter.
                translator.fromXML(ServiceAgents.ServiceInstance.InventoryServices.GetMultipleUseBreastpumpDetailListItems(), CObj(theItems))

                ReDim theParams(2)
                theParams(0) = New ReportParameter
                theParams(0).Name = "RPTHEADING"
                theParams(0).Value = LocalCache.BusinessRules.GetReportHeading
                theParams(1) = New ReportParameter
                theParams(1).Name = "RPTNAME"
                theParams(1).Value = "Multiple-use Breast Pump Detail Listing"
                theParams(2) = New ReportParameter
                theParams(2).Name = "USERNAME"
                theParams(2).Value = mStaffMember
                If theFrm.ReportDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(New MultiUseBreastPumpDetailReportDefinition(theItems, theParams), PrinterType.Laser, 1, PaperOrientation.Landscape, DuplexSetting.Duplex)
                ElseIf (theFrm.ReportDestination = OutputDestination.File) Then
                    ReportManager.SendReportToFile(New MultiUseBreastPumpDetailReportDefinition(theItems, theParams), OutputFileFormat.PDF, Nothing)
                ElseIf (theFrm.ReportDestination = OutputDestination.Viewer) Then

                    ReportManager.SendReportToViewer(New MultiUseBreastPumpDetailReportDefinition(theItems, theParams), PrinterType.Laser, 1, PaperOrientation.Landscape, False)
                End If

            End If
        Catch eX As Exception
            Throw eX
        Finally

            PrntSettings = Nothing
            theParams = Nothing
            theItems = Nothing
            ' The dialog is disposed on every path, including when an exception is rethrown.
            theFrm.Dispose()
        End Try

    End Sub

#End Region
End Class
End Namespace
