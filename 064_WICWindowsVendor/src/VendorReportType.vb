''' <summary>
''' Statement ids of the vendor spreadsheet reports read through VendorServices.GetStatement, next
''' to 90001 (maximum reimbursement amount) and 90003 (cost containment certification).
''' </summary>
Public Enum VendorReportType As Integer
    FoodSalesAudit = 90002
End Enum
