' Maps the vendor profile report's VendorNote sub-report onto VendorNote items, and passes
' VendorNote as both names to the base call.
Imports WIC.Reporting

Public Class VendorNotesReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("VendorNote", "VendorNote")
        ' Upper-case report fields pair with note properties, such as VENDORNOTEID with
        ' VendorNoteId and UPDATERECORD with UpdateRecordCode, so both sides must match their
        ' sources.
        Me.TTXFieldMappings = New TTXFieldMapping() { _
                     New TTXFieldMapping("CREATEDTTM", "CreateDate"), _
                     New TTXFieldMapping("CREATEUSERID", "CreateUserId"), _
                     New TTXFieldMapping("DESCRIPTION", "Description"), _
                     New TTXFieldMapping("MODIFYDTTM", "ModifyDate"), _
                     New TTXFieldMapping("MODIFYUSERID", "ModifyUserId"), _
                     New TTXFieldMapping("TEXT", "Text"), _
                     New TTXFieldMapping("UPDATERECORD", "UpdateRecordCode"), _
                     New TTXFieldMapping("USERID", "UserId"), _
                     New TTXFieldMapping("VENDORID", "VendorId"), _
                     New TTXFieldMapping("VENDORNOTEID", "VendorNoteId")}

    End Sub
End Class
