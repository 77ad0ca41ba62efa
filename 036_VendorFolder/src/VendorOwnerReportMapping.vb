' Maps the vendor profile report's OwnerName sub-report onto VendorOwnerListItem data.
Imports WIC.Reporting

Public Class VendorOwnerReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("VendorOwner", "VendorOwnerListItem")
        ' Four pairs, each a report field to an item property, for example OWNERNAME2 to
        ' OwnerName2.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
                               New TTXFieldMapping("CREATEDTTM", "CreateDate"), _
                               New TTXFieldMapping("OWNERNAME1", "OwnerName1"), _
                               New TTXFieldMapping("OWNERNAME2", "OwnerName2"), _
                               New TTXFieldMapping("VENDORID", "VendorId")}

    End Sub
End Class
