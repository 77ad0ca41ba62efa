''' <summary>
''' Holds the filter, summary and display choices for one EBT redemption query, with no logic of its
''' own. Category and Subcategory start as empty strings. The other string properties start as
''' Nothing, and the field lists as Nothing until assigned.
''' </summary>
Public Class EBTRedemptionParameter

    Enum SummaryOptions
        None
        PaidAmount
        ClaimedAmount
        RedeemedQuantity
        UPCCount
        ClaimedVsPaid
    End Enum

    Property Name As String
    Property AvailableFields As System.Collections.Generic.List(Of Object)
    Property DisplayFields As System.Collections.Generic.List(Of Object)
    Property StartDate As Date
    Property EndDate As Date
    Property VendorSelectIndex As Integer
    Property PurchaseSelection As WIC.Common.Utilities.PurchaseType
    Property CardNumber As String
    Property UPCCode As String
    Property ApplyCutoff As Boolean
    Property SummaryOption As SummaryOptions
    Property Category() As String = String.Empty
    Property Subcategory() As String = String.Empty
    Property ParticipationMonth As String

End Class
