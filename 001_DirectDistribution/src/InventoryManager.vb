' Loads and saves inventory for a location through the direct distribution service, which
' exchanges XML strings that are turned into dsInventory datasets. Each call follows the same
' order. The service returns XML, CheckForException inspects that response, and only then is it
' read into a new dataset through a StringReader.
Imports WIC.Common.DataSetTranslator
Imports WIC.DirectDistribution
Imports WIC.ServiceAgents

Public Class InventoryManager

    Public Function LoadCompleteInventory(ByVal LocationId As Integer) As dsInventory
        Dim response As String = ServiceInstance.DirectDistributionServices.LoadCVBCompleteInventory(LocationId)

        Dim t As New WIC.Common.DataSetTranslator()
        t.CheckForException(response)

        Dim sr As New System.IO.StringReader(response)
        Dim ds As New dsInventory
        ds.ReadXml(sr)
        Return ds
    End Function

    Public Function LoadActiveInventory(ByVal LocationId As Integer) As dsInventory
        Dim response As String = ServiceInstance.DirectDistributionServices.LoadCVBActiveInventory(LocationId)

        Dim ds As New dsInventory()
        Dim t As New WIC.Common.DataSetTranslator()
        t.CheckForException(response)

        Dim sr As New System.IO.StringReader(response)
        ds.ReadXml(sr)

        Return ds
    End Function

    Public Function SaveInventory(ByVal dsInventory As dsInventory) As dsInventory
        Dim saveInventoryXML As String = String.Empty

        Dim saveInventoryObject As Object = dsInventory

        Dim t As New WIC.Common.DataSetTranslator()

        ' The dataset goes in as Object, with an empty XML string and two empty strings, and
        ' saveInventoryXML is then sent as the save request.
        t.WriteXMLResponse(saveInventoryObject, saveInventoryXML, "", "")

        Dim response As String
        response = ServiceInstance.DirectDistributionServices.SaveCVBInventory(saveInventoryXML)
        t.CheckForException(response)

        Dim sr As New System.IO.StringReader(response)
        ' The returned dataset is rebuilt from the service reply, not taken from the argument, so
        ' callers should keep using it after a save.
        Dim ds As New dsInventory()
        ds.ReadXml(sr)
        Return ds
    End Function

End Class
