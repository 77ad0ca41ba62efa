' Checks whether a vendor already has a visit scheduled on a given calendar day by querying the
' Vendors table of a dsMonitoringVisit dataset.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq

 
Public Class MonitoringVisitSchedule
    Inherits WIC.Common.BusinessManagerBase

    Public Shared Function IsAlreadyScheduledForDate(dsVendors As dsMonitoringVisit, _
                                    selectedDate As Date, selectedVendor As String) As Boolean
        Dim AlreadyScheduledForDateCheck As Boolean = False

        Try
            ' Queries a copy of the Vendors table and selects the NextVisit value of every row
            ' whose VENDORID equals selectedVendor.
            Dim MyQuery = From Vendor In dsVendors.Vendors.Copy
                          Where Vendor.Field(Of String)(dsVendors.Vendors.VENDORIDColumn.ColumnName) = selectedVendor
                          Select Vendor.Field(Of Object)(dsVendors.Vendors.NextVisitColumn.ColumnName)

            ' check if any VendorVisit exists for the selected date
            If MyQuery.Any(Function(otherDate As Date) otherDate.Date = selectedDate.Date) Then
                ' Only the date part is compared, so a visit at 09:00 and a selected time of 15:30
                ' on the same day still count as a match.
                AlreadyScheduledForDateCheck = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
        ' The result is False when the vendor has no rows at all.
        Return AlreadyScheduledForDateCheck
    End Function
End Class
