' Copies one civil money penalty list item per call into a report detail row, keyed by the column
' names the layout expects.
Imports WIC.Vendor
Imports WIC.Reporting
Public Class CivilMoneyPenaltiesReportMapping : Inherits HeaderDetailTTXTableMapping
    'setting the RowIn() function as overrides.
    Protected Overrides Function RowIn(ByVal source As Object, ByVal currentCount As Integer, ByVal row As WIC.Reporting.DetailRow) As Boolean
        With CType(source, CivilMoneyPenaltyListItems)
            Dim item As CivilMoneyPenaltyListItem = .Item(currentCount)
            row.Item("ColUnit") = item.SummonsComplaintNbr
            row.Item("ColVendorName") = item.VendorName
            row.Item("ColLocNum") = item.LocationNumber
            row.Item("ColMailingAdd") = item.MailingAddress
            row.Item("ColDueDate") = item.PaymentDueDate
            row.Item("ColServedDate") = item.ServedDate
            row.Item("ColNoPenalty") = item.PenaltyAmount
            ' Only the paid amount is formatted as text here; 1234.5 becomes "$1,234.50" and 0
            ' becomes "$0.00".
            row.Item("ColNoPaid") = item.PaymentAmount.ToString("$##,##0.00")
            row.Item("ColStatus") = item.PaymentStatDescription
            'Allow processing rows
            Return True
        End With
    End Function
End Class
