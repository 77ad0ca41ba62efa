' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FinancialServices: the operations of FinancialServices that no manager serves, written from their callers
' (038 FinancialManagement): printing a rebate invoice asks whether the supplier has an invoice for the period
' (049 DBRebateInvoice).

Imports WIC.FinancialManagement

Namespace Global.WicServicesStandIn.Operations

    Public Class FinancialServices

        ''' <summary>
        ''' The supplier's latest other invoice of the redemption month and year given (frmPrintRebateInvoice): its id,
        ''' month and year come back, all 0 when there is none, so the caller finds the period it asked for only when
        ''' an invoice exists.
        ''' </summary>
        Public Function CheckForPreviousInvoiceThisPeriod(ByVal supplierId As Integer, ByRef invoiceId As Integer, ByRef month As Integer, ByRef year As Integer) As Boolean
            Dim invoice As New DBRebateInvoice()
            invoice.SupplierID = supplierId
            invoice.InvoiceID = invoiceId
            invoice.RedeemedMo = month
            invoice.RedeemedYr = year
            Dim previous As DBRebateInvoice = invoice.CheckForPreviousInvoiceThisPeriod()
            invoiceId = previous.InvoiceID
            month = previous.RedeemedMo
            year = previous.RedeemedYr
            Return previous.InvoiceID <> 0
        End Function

    End Class

End Namespace
