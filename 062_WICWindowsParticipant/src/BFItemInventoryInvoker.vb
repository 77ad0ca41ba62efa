' Produces the breastfeeding item inventory report in one pass from CreateReport. It shows a
' selection dialog, fetches consigned-item detail for the chosen clinics, products and dates, and
' fetches inventory list and receipt data for the chosen products. In detail mode it merges the
' inventory list and the receipts into one row per receipt. It then sends the definition straight
' to the report manager. The user ID given to the constructor is printed as the report's user
' name.
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Inventory

Public Class BFItemInventoryInvoker
   Inherits ReportInvoker

   ''' <summary>
   ''' Holds the user ID from the constructor, sent as the USERNAME report parameter.
   ''' </summary>
   Private mUserId As String

   ''' <summary>
   ''' The getter always returns the fixed description, so a value set here is stored only in the
   ''' base class and is not returned by this getter.
   ''' </summary>
   Public Overrides Property ReportDescription() As String
       Get
           Return RPT_DESC
       End Get
       Set(ByVal value As String)
           MyBase.ReportDescription = value
       End Set
   End Property

   Public Overrides ReadOnly Property ReportGroup() As String
       Get
           Return Nothing
       End Get
   End Property

   ''' <summary>
   ''' As with the description, the getter always returns the fixed name and ignores what the setter
   ''' stored in the base.
   ''' </summary>
   Public Overrides Property ReportName() As String
       Get
           Return RPT_NAME
       End Get
       Set(ByVal value As String)
           MyBase.ReportName = value
       End Set
   End Property


   Private Const RPT_DESC As String = "Lists breastfeeding items currently available in inventory."
   Private Const RPT_NAME As String = "Breastfeeding Item Inventory"

   Public Property UserId() As String
       Get
           Return mUserId
       End Get
       Set(ByVal value As String)
           mUserId = value
       End Set
   End Property

   Public Sub New(ByVal userId As String)
       MyBase.New()
       Me.UserId = userId


   End Sub
   ''' <summary>
   ''' Shows the dialog and returns quietly on anything but OK. Otherwise it collects data and
   ''' builds the parameters, then sends the report with fixed laser printer, landscape and
   ''' no-duplex settings. The dialog is disposed in every case.
   ''' </summary>
   Public Overrides Sub CreateReport()

       Dim fBreastfeedingInvReportDialog As New frmBreastfeedingItemInventoryReport
       Dim PrintSettings As New PrintSettings
       Dim arrClinicId As String()
       Dim arrProductId As String()
       Dim translator As New DRALENIA.BPDS.DataAccess.Translator
       Dim detailBean As New WIC.Inventory.BFInventoryConsignedReportListItems
       Dim objInvManager As New WIC.Inventory.InventoryManager
       Dim objInvInfo As New WIC.Inventory.InventoryInfo
       Dim productIdArr As String()
       Dim SortByArr As String()
       Dim objListItems As WIC.Inventory.InventoryReportListItems
       Dim objRcvlistItems As WIC.Inventory.InventoryReceivedItems
       Dim sortedObjRcvlistItems As WIC.Inventory.InventoryReceivedItems
       Dim RcvdListItem As WIC.Inventory.InventoryReceivedItem
       Dim objListItem As WIC.Inventory.InventoryReportListItem
       Dim RcvdFilters As DRALENIA.BPDS.DataAccess.Filters
       Dim iListItems As New WIC.Inventory.InventoryReportListItems
       Dim Cnt As Int32

       fBreastfeedingInvReportDialog.Text = "Generate Breastfeeding Inventory Item Report"

       Try

           If fBreastfeedingInvReportDialog.ShowDialog() <> DialogResult.OK Then
               Exit Sub
           Else

               ' The dialog returns comma-separated clinic and product IDs, which are split into
               ' arrays for the service calls.
               arrClinicId = Split(fBreastfeedingInvReportDialog.SelectedClinicIds, ",")
               arrProductId = Split(fBreastfeedingInvReportDialog.SelectedProductIds, ",")

               detailBean = WIC.ServiceAgents.Instance.InventoryServicesAgent.GetBFInventoryConsignedReportListItems(arrClinicId, arrProductId, CDate(fBreastfeedingInvReportDialog.uccFromDate.Value), CDate(fBreastfeedingInvReportDialog.uccToDate.Value))

               ' Two sort keys, S and K, are passed unchanged to the inventory info call together
               ' with the selected product IDs.
               SortByArr = "S,K".Split(",")
               productIdArr = fBreastfeedingInvReportDialog.SelectedProductIds.Split(",")
               objInvInfo = WIC.ServiceAgents.Instance.InventoryServicesAgent.GetBFInventoryInfo(SortByArr, productIdArr)
               objListItems = objInvInfo.InventoryReportListItems
               objRcvlistItems = objInvInfo.InventoryReceivedItems

               ' In detail mode each inventory item is expanded into one row per receipt of the
               ' same product. An item with no matching receipts produces no detail rows.
               If fBreastfeedingInvReportDialog.CtlReportType1.radDetail.Checked Then

                   For Each listItem As InventoryReportListItem In objListItems
                       Cnt = 0
                       RcvdFilters = New DRALENIA.BPDS.DataAccess.Filters
                       ' Receipts are matched to the inventory item by ProductId equality only.
                       RcvdFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProductId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, listItem.ProductId), DRALENIA.BPDS.DataAccess.ComparerType.AND_)
                       sortedObjRcvlistItems = objRcvlistItems.Search(RcvdFilters)


                       For Each RcvdListItem In sortedObjRcvlistItems
                           objListItem = New InventoryReportListItem
                           objListItem.ProductId = listItem.ProductId
                           ' Only the first receipt row of each product carries the stock counts
                           ' and product descriptions. Later rows carry just ProductId,
                           ' ReceivedDate and UnitsReceived, so the totals are not repeated.
                           If Cnt = 0 Then
                               objListItem.PendingReceipt = listItem.PendingReceipt
                               objListItem.UnitsConsigned = listItem.UnitsConsigned
                               objListItem.UnitsOnHand = listItem.UnitsOnHand
                               objListItem.UnitsOrdered = listItem.UnitsOrdered

                               objListItem.SubClass = listItem.SubClass


                               objListItem.SubClassTypeDescription = listItem.SubClassTypeDescription
                               objListItem.SubClassUseCode = listItem.SubClassUseCode
                               objListItem.SubClassUseDescription = listItem.SubClassUseDescription
                               objListItem.SubClassUseType = listItem.SubClassUseType
                               objListItem.Quantity = listItem.Quantity
                               objListItem.ManufacturerName = listItem.ManufacturerName
                               objListItem.Brand = listItem.Brand
                               objListItem.BrandType = listItem.BrandType
                           End If

                           objListItem.ReceivedDate = RcvdListItem.ReceivedDate
                           objListItem.UnitsReceived = RcvdListItem.Quantity
                           iListItems.Add(objListItem)
                           Cnt = Cnt + 1
                       Next


                   Next

               Else
                   ' Summary mode uses the inventory list as returned, without receipt rows.
                   iListItems = objListItems
               End If

               Dim reportParams As New List(Of WIC.Reporting.ReportParameter)
               reportParams.Add(New WIC.Reporting.ReportParameter("RPTHEADING", WIC.LocalCache.BusinessRules.GetReportHeading))
               ' The report title follows the same detail or summary choice that shaped the rows.
               reportParams.Add(New WIC.Reporting.ReportParameter("RPTNAME", If(fBreastfeedingInvReportDialog.CtlReportType1.radDetail.Checked, "Breastfeeding Item Inventory Report - Detail", "Breastfeeding Item Inventory Report - Summary")))
               reportParams.Add(New WIC.Reporting.ReportParameter("FromDate", fBreastfeedingInvReportDialog.uccFromDate.Value))
               reportParams.Add(New WIC.Reporting.ReportParameter("ToDate", fBreastfeedingInvReportDialog.uccToDate.Value))
               reportParams.Add(New WIC.Reporting.ReportParameter("USERNAME", UserId))

               ' The last argument tells the definition whether to lay out the report as detail or
               ' as summary.
               Dim reportDef As WIC.Reporting.IReportDefinition = New BFInventoryConsignedDetailReportDefinition(detailBean, iListItems, reportParams.ToArray(), fBreastfeedingInvReportDialog.CtlReportType1.radDetail.Checked)
               WIC.Windows.Reporting.ReportManager.SendReport(reportDef, _
                                               fBreastfeedingInvReportDialog.ctlReportDestination.OutputDestination, _
                                               WIC.Shared.Settings.PrinterType.Laser, _
                                               WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.None)

           End If

       Catch ex As Exception
           Throw ex
       Finally
           PrintSettings = Nothing
           detailBean = Nothing
           fBreastfeedingInvReportDialog.Dispose()
       End Try
   End Sub

End Class
