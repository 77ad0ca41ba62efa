' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.VendorAlertService: the operations of the vendor alert service (013 Alert's online branch) that 059's
' VendorAlertDataManager, the manager of its offline branch, holds under other names: an alert travels as the XML of
' Alert.Data, as the manager reads it.

Namespace Global.WicServicesStandIn.Operations

    Public Class VendorAlertService

        Public Function AddAlert(ByVal alertXml As String) As Integer
            Return New WIC.Vendor.VendorAlertDataManager().AddData(alertXml)
        End Function

        Public Sub EditAlert(ByVal alertXml As String, ByVal selectedVendorOnly As Boolean)
            Call New WIC.Vendor.VendorAlertDataManager().EditData(alertXml, selectedVendorOnly)
        End Sub

        Public Sub RemoveAlert(ByVal alertXml As String)
            Call New WIC.Vendor.VendorAlertDataManager().RemoveData(alertXml)
        End Sub

    End Class

End Namespace
