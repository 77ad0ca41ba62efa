' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: the operations of FoodInstrumentService that no manager method serves, written from
' their callers: the EBT categories and subcategories (066 frmCatSubcatMaint, through the agent's GetEbtCatSubcatDataset,
' whose offline branch loads them with 050's EbtCategories) and their save (frmCatSubcatMaint, frmAddCategory send the
' data set's XML with each row's flag and read the saved data set back), by 050's EbtCategories.

Imports WIC.FoodInstruments

Namespace Global.WicServicesStandIn.Operations

    Public Class FoodInstrumentService

        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As DataSet
            Dim categories As New EbtCategories(New dsFoodInstruments())
            categories.LoadCatSubcats(LoadOnlyUnused)
            Return categories.DataSet
        End Function

        Public Function SaveEBTCatsSubcats(ByVal dsXML As String) As DataSet
            Dim data As New dsFoodInstruments()
            data.ReadXml(New StringReader(dsXML))
            Dim categories As New EbtCategories(data)
            categories.SaveCatSubcats()
            Return categories.DataSet
        End Function

    End Class

End Namespace
