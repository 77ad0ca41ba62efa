' Declares the InterviewManager class in the WIC.Common namespace, with no members.
Imports System.Web

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports DRALENIA.BPDS.Logging
Imports DRALENIA.BPDS.Utility
Imports DRALENIA.BPDS.ValueGenerator
Imports RALRIVEL.Common.Mapping


Namespace WIC.Common
''' <summary>
''' Instances carry no state and expose no behavior beyond what Object provides.
''' </summary>
Public Class InterviewManager

End Class
End Namespace
