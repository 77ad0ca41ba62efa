' Reads and writes the system configuration through the direct distribution service as XML. Both
' methods follow the same order: get the response string, run CheckForException on it, then read
' it into a new dsSystemConfiguration.
Imports WIC.Common.DataSetTranslator
Imports WIC.DirectDistribution
Imports WIC.ServiceAgents

Public Class SystemConfigurationManager

    Public Function LoadSystemConfiguration() As dsSystemConfiguration
        Dim response As String = ServiceInstance.DirectDistributionServices.GetSystemConfiguration()

        Dim t As New WIC.Common.DataSetTranslator()
        t.CheckForException(response)

        Dim sr As New System.IO.StringReader(response)
        Dim ds As New dsSystemConfiguration
        ds.ReadXml(sr)
        Return ds
    End Function

    Public Function SaveSystemConfiguration(ByVal dsSystemConfiguration As dsSystemConfiguration) As dsSystemConfiguration
        Dim SystemConfigurationXML As String = String.Empty

        Dim systemConfigurationObject As Object = dsSystemConfiguration

        Dim t As New WIC.Common.DataSetTranslator()

        ' The dataset goes in as Object together with SystemConfigurationXML, which is then sent
        ' as the save request.
        t.WriteXMLResponse(systemConfigurationObject, SystemConfigurationXML, "", "")

        Dim response As String
        response = ServiceInstance.DirectDistributionServices.SaveSystemConfiguration(SystemConfigurationXML)
        t.CheckForException(response)

        Dim sr As New System.IO.StringReader(response)
        ' The caller gets a dataset rebuilt from the service reply rather than the one passed in.
        Dim ds As New dsSystemConfiguration()
        ds.ReadXml(sr)
        Return ds
    End Function

End Class
