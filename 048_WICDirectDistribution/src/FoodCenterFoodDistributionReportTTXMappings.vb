' Sets up a Crystal report of food distributed, defined by TTX field mappings, for a food center,
' an agency or the whole state. Everything happens in the constructor, in this order: it picks the
' report file and the subheading and ID from ReportBy and ReportType, fills the header values, and
' builds the column list. It then attaches the data, sets column ordinals only for Excel output,
' and builds the parameters last, because the RPTSUBHEADING parameter reads the SubName chosen
' earlier.
Imports System.Drawing
Imports System.Text
Imports WIC.Reporting
Imports WIC.Common
Imports WIC.LocalCache
Public Class FoodCenterFoodDistributionReportTTXMappings
    Inherits TTXReportDefinition

    ''' <summary>
    ''' ReportBy switches between detail and summary layouts, and it is compared to "Detail" three
    ''' times, so the .rpt file, the ID and the UPC columns always agree.
    ''' </summary>
    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal ReportPeriod As String, ByVal OutputDestination As OutputDestination, ByVal UserName As String, _
                                     ByVal ReportData As DataSet, ByVal ReportBy As String)
        MyBase.New()

        Name = ResourceManager.GetReportTitle(CrystalReportTypeEnum.FoodCenterDistribution)
        ' Any ReportBy other than "Detail", including Nothing, takes the summary file. The path is
        ' appended straight after BaseDirectory, and "..\" climbs one level, so the Reports folder
        ' sits beside the application's base directory.
        If ReportBy = "Detail" Then
            ReportPath = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptDIRFoodDistributionDetail.rpt").ToString()
        Else
            ReportPath = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\rptDIRFoodDistributionSummary.rpt").ToString()
        End If
        ' Each of the three report types yields an ID and a subheading, for example
        ' StateFoodDistribution with "Detail" gives DD009. Any other ReportType leaves SubName and
        ' ID as this constructor found them.
        If ReportType = CrystalReportTypeEnum.FoodCenterDistribution Then
            If ReportBy = "Detail" Then
                SubName = "UPC Detail by Food Center"
                ID = "DD005"
            Else
                SubName = "UPC Summary by Food Center"
                ID = "DD006"
            End If
        ElseIf ReportType = CrystalReportTypeEnum.AgencyFoodDistribution Then
            If ReportBy = "Detail" Then
                ID = "DD007"
                SubName = "UPC Detail by Agency"
            Else
                SubName = "UPC Summary by Agency"
                ID = "DD008"
            End If
        ElseIf ReportType = CrystalReportTypeEnum.StateFoodDistribution Then
            If ReportBy = "Detail" Then
                ID = "DD009"
                SubName = "UPC Detail for the State"
            Else
                SubName = "UPC Summary for the State"
                ID = "DD010"
            End If
        End If

        StateName = BusinessRules.GetReportHeading()
        Period = ReportPeriod
        MyBase.UserName = UserName
        MyBase.OutputDestination = OutputDestination
        PaperOrientation = PaperOrientation.Landscape

        ' The table is named DIRFoodDistributed with an empty second argument, and each field
        ' below passes the same name twice, followed by its column heading and "@".
        Dim TTXTableMapping_DirectDist As New TTXTableMapping("DIRFoodDistributed", String.Empty)
        Dim TTXFields_DirectDist As New List(Of TTXFieldMapping)
        TTXFields_DirectDist.Add(New TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        TTXFields_DirectDist.Add(New TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))
        TTXFields_DirectDist.Add(New TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Food Center ID", "@"))
        TTXFields_DirectDist.Add(New TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Food Center Name", "@"))
        TTXFields_DirectDist.Add(New TTXFieldMapping("BaseFoodCategoryDescription", "BaseFoodCategoryDescription", "Base Food Category", "@"))
        TTXFields_DirectDist.Add(New TTXFieldMapping("ItemDescription", "ItemDescription", " Food Distribution Item Description", "@"))
        ' The detail layout gets two extra UPC columns, so it has nine fields and the summary
        ' layout has seven.
        If ReportBy = "Detail" Then
            TTXFields_DirectDist.Add(New TTXFieldMapping("UPCDescription", "UPCDescription", "UPC Description", "@"))
            TTXFields_DirectDist.Add(New TTXFieldMapping("UPCCD", "UPCCD", "UPC", "@", System.Drawing.ContentAlignment.MiddleRight))
        End If
        ' Quantity is added after the conditional block, so it is the last column in both layouts
        ' and, like UPC, is right-aligned.
        TTXFields_DirectDist.Add(New TTXFieldMapping("RedeemedQty", "RedeemedQty", "Quantity Distributed", "@", System.Drawing.ContentAlignment.MiddleRight))
        TTXTableMapping_DirectDist.TTXFieldMappings = TTXFields_DirectDist.ToArray

        TTXTableMapping = TTXTableMapping_DirectDist

        ' Data for report
        Me.Data = ReportData

        ' Column ordinals in ReportData are set from GetColumnOrdinals only when the output goes
        ' to Excel. Other destinations keep the dataset's column order unchanged.
        If (Me.OutputDestination = OutputDestination.Excel) Then
            DBUtil.SetOrdinals(ReportData, GetColumnOrdinals())
        End If

        Dim defaultParms As List(Of ReportParameter) = GetDefaultCrystalParameters(True)

        ' The subheading is sent as a parameter as well as being kept in SubName, so it must be
        ' chosen before this point.
        defaultParms.Add(New ReportParameter("RPTSUBHEADING", SubName))
        Parameters = defaultParms.ToArray()
    End Sub
End Class
