Namespace WIC.Windows.Inventory
''' <summary>
''' Numbers of the WIC.Common.ResourceManager texts of the inventory windows: the rows of the
''' breastfeeding inventory report list and their messages.
''' </summary>
Public Enum ResourceKey
    ''' <summary>"A value must be selected for {Control Label}."</summary>
    SelectValueNeeded = 10122
    ''' <summary>"No data was found for the selected criteria."</summary>
    NoNoticesMeetCriteriaSpecifyMessage = 10200
    ''' <summary>"Multiple-use Breast Pumps Pending Receipt"</summary>
    MultipleUseBreastPumpsPendingReceiptLabel = 33002
    ''' <summary>"Lists the multiple-use breast pumps ordered and not yet received."</summary>
    MultipleUseBreastPumpsPendingReceiptDescription = 33003
    ''' <summary>"Single-use Breast Pumps Pending Receipt"</summary>
    SingleUseBreastPumpsPendingReceiptLabel = 33004
    ''' <summary>"Lists the single-use breast pumps ordered and not yet received."</summary>
    SingleUseBreastPumpsPendingReceiptDescription = 33005
    ''' <summary>"Multiple-use Breast Pump Detail Listing"</summary>
    MultipleUseBreastPumpDetailListingLabel = 33006
    ''' <summary>"Lists each multiple-use breast pump with its location and status."</summary>
    MultipleUseBreastPumpDetailListingDescription = 33007
End Enum
End Namespace
