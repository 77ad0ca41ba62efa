' Declares DirectDistributionServiceAgent as a ServiceAgentBase subclass that adds no members of
' its own.
Imports WIC.Common.ServiceInstanceFactory
Imports System.Web.Services

Imports ICSharpCode.SharpZipLib
Public Class DirectDistributionServiceAgent
    Inherits ServiceAgentBase

End Class
