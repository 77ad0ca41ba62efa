Imports Wic.Participant
Imports Wic.ServiceAgents.ServiceAgentUtils
Imports Wic.BatchProcess
Imports Wic.Calendar
Imports Wic.Common
Imports Wic.Utilities
Imports Wic.Vendor
Imports Wic.LocalCache
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Web.SessionState
Imports System.Xml.Serialization
Imports Wic.CaseloadMgmt.CaseloadMgmt
Imports Wic.ServiceAgents.ServiceAgentMessages

Namespace ParticipantServices
Partial Public Class ParticipantServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol


End Class

End Namespace
