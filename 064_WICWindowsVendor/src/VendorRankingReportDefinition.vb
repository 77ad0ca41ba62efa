' Configures a vendor ranking report ordered by either the number or the value of checks redeemed;
' the same list items and ranking table mapping serve both orders, and a flag picks the title and
' the .rpt path.
Imports Wic.Reporting

Public Class VendorRankingReportDefinition
    Inherits TTXReportDefinition

#Region "Report Constants"

    ''' <summary>
    ''' Both paths are computed once by inline shared initializers from the application base
    ''' directory.
    ''' </summary>
    Shared ReadOnly ReportByNumberName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptVendorRankingByNumber.rpt"

    Shared ReadOnly ReportByValueName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptVendorRankingByValue.rpt"

#End Region

#Region "Constructor"

    Public Sub New(ByVal vendorRankingListItems As WIC.Vendor.VendorRankingListItems, ByVal reportParameters As IReportParameter(), _
            ByVal isByNumber As Boolean)
        ' True gives rptVendorRankingByNumber.rpt and false gives rptVendorRankingByValue.rpt;
        ' each title matches its file.
        If isByNumber Then
            MyBase.Name = "Vendor Ranking by Number of Checks Redeemed"
            MyBase.ReportPath = ReportByNumberName
        Else
            MyBase.Name = "Vendor Ranking by Value of Checks Redeemed"
            MyBase.ReportPath = ReportByValueName
        End If
        MyBase.Parameters = reportParameters
        MyBase.Data = vendorRankingListItems
        MyBase.TTXTableMapping = New VendorRankingReportMapping

    End Sub

#End Region

End Class
