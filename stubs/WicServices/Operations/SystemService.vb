' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.SystemService: the operations of SystemService that the manager serves under another name, written from
' their callers: the process control dates of the financial reports (038 FNS798Statement) are 022 SystemManager's
' GetProcessControlInformation; whether a clinic is online (IsClinicOnline, which Select Clinic and the start ask) is
' what the agent's offline branch answers: not flagged offline in the database (SystemManager.ClinicIsOffline); the
' grantees (GetGrantee, which the report dialogs read as a dsGrantee's XML) are SystemManager's GetGrantee(dsGrantee);
' the update manifest (GetUpdateManifest, whose versions WicApploader compares with its program's before an online start)
' lists the programs deployed with the server (the program folder it was started from) and their assembly versions; the
' largest request it takes (GetMaxRequestLength, which 064's image and document windows size their files by) is the
' ASP.NET default the agent's offline branch reads too, in bytes, as plain text (this server sets no limit of its own).
' A communication template saved (SaveCommunicationData, from 061 frmEditCommunicationTemplate) comes as the XML of a
' CommunicationData and is saved by SystemManager.SaveCommunicationData; its answer, the template's and the sender's ids,
' goes back as the XML of a string, which the window reads with FromXMLToObject.

Namespace Global.WicServicesStandIn.Operations

    Public Class SystemService

        Public Function GetProcessControlInfo() As WIC.Utilities.ProcessControl
            Return New WIC.Utilities.SystemManager().GetProcessControlInformation()
        End Function

        Public Function IsClinicOnline(ByVal agencyId As String, ByVal serviceSiteId As String) As Boolean
            Return Not New WIC.Utilities.SystemManager().ClinicIsOffline(agencyId, serviceSiteId, True)
        End Function

        Public Function GetGrantee() As String
            Return New WIC.Utilities.SystemManager().GetGrantee(New WIC.Utilities.dsGrantee()).GetXml()
        End Function

        Public Function SaveCommunicationData(ByVal CommDataXML As String) As String
            Dim data = CType(WIC.Common.Utilities.FromXMLToObject(CommDataXML, GetType(WIC.Utilities.CommunicationData)), WIC.Utilities.CommunicationData)
            Return WIC.Common.Utilities.FromObjectToXML(New WIC.Utilities.SystemManager().SaveCommunicationData(data))
        End Function

        Public Function GetMaxRequestLength() As String
            Return (CLng(New System.Web.Configuration.HttpRuntimeSection().MaxRequestLength) * 1024L).ToString()
        End Function

        Public Function GetUpdateManifest() As String
            Dim apps As New System.Text.StringBuilder()
            For Each exe As String In System.IO.Directory.GetFiles(CStr(AppDomain.CurrentDomain.GetData("bin")), "*.exe")
                Try
                    Dim version As String = System.Reflection.AssemblyName.GetAssemblyName(exe).Version.ToString()
                    apps.AppendFormat("<Application><Assemblies><ApplicationAssembly><Name>{0}</Name><Version>{1}</Version></ApplicationAssembly></Assemblies></Application>", System.Security.SecurityElement.Escape(System.IO.Path.GetFileName(exe)), version)
                Catch ex As BadImageFormatException
                End Try
            Next
            Return "<ServerManifest><Applications>" & apps.ToString() & "</Applications></ServerManifest>"
        End Function

    End Class

End Namespace
