Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting

''' <summary>
''' This report provides the details of the VendorList Peer Group Prices Report report
''' </summary>
Public Class PeerGroupPricesReportDefinition
    Inherits TTXReportDefinition
    ''' <summary>
    ''' Resolved once per AppDomain, one folder above the base directory; with base "C:\App\bin\"
    ''' the path is "C:\App\bin\..\Reports\rptPeerGroupPrices.rpt".
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptPeerGroupPrices.rpt"

    Sub New(ByVal foodBasketItems As FoodBasketItems, ByVal reportParameters() As IReportParameter)

        MyBase.Name = "Peer Group Prices"
        MyBase.ReportPath = PeerGroupPricesReportDefinition.ReportName
        MyBase.Parameters = reportParameters
        ' Items of this collection are read through the field mappings below.
        MyBase.Data = foodBasketItems
        MyBase.TTXTableMapping = New PeerGroupPricesReportMapping

    End Sub

End Class

''' <summary>
''' PeerGroupPricesReportMapping Report maps the Data Field definitions between PeerGroupPricesReportDefinition to PeerGroupPrices_ttx.
''' </summary>
''' <remarks>
''' The mapping between BusinessObject data elements and TTX table column names are defined using the 
''' TableColumnMapping member variable.
''' </remarks>
Public Class PeerGroupPricesReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        ' Maps the "PeerGroupPrices_ttx" table to "FoodBasketItem" data.
        MyBase.New("PeerGroupPrices_ttx", "FoodBasketItem")

        ' Upper bound 10 gives eleven slots, 0 to 10; adding a mapping needs a larger bound.
        Dim tmpFieldMappings(10) As TTXFieldMapping

        ' First name is the TTX column, second the business object member.
        tmpFieldMappings(0 ) = New TTXFieldMapping("AVERAGEPRICE","AveragePrice")
        tmpFieldMappings(1 ) = New TTXFieldMapping("DESCRIPTION","Description")
        tmpFieldMappings(2 ) = New TTXFieldMapping("DESCRIPTION2","Description2")
        tmpFieldMappings(3 ) = New TTXFieldMapping("DISTRIBUTIONITEMID","DistributionId")
        tmpFieldMappings(4 ) = New TTXFieldMapping("FOODBASKET","IsInFoodBasket")
        tmpFieldMappings(5 ) = New TTXFieldMapping("LASTMODIFIEDDATE","LastModifiedDate")
        tmpFieldMappings(6 ) = New TTXFieldMapping("LASTMODIFIEDUSER","LastModifiedUser")
        tmpFieldMappings(7 ) = New TTXFieldMapping("MAXPRICE","MaxPrice")
        tmpFieldMappings(8 ) = New TTXFieldMapping("OVERRIDEPRICE","OverridePrice")
        tmpFieldMappings(9 ) = New TTXFieldMapping("PEERGROUP","PeerGroupId")
        tmpFieldMappings(10) = New TTXFieldMapping("QUANTITY","Quantity")

        Me.TTXFieldMappings = tmpFieldMappings

    End Sub
End Class
