Partial Class dsVendorGeographicalAreas
    Partial Class CustomAreasDataTable

    End Class

    Partial Class VendorsDataTable

    End Class
End Class
