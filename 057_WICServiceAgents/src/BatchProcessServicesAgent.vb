''' <summary>
''' Fetches the site list and runs bank file processing either through the remote batch process
''' service or, when not online, through a local BatchProcessManager. On the remote path each reply
''' is an XML string that goes to ExceptionTranslator.CheckForException and then, if not empty, is
''' read into a result object by the Translator. The local path returns the manager's results
''' directly.
''' </summary>
Public Class BatchProcessServicesAgent
    Inherits WIC.ServiceAgents.ServiceAgentBase

    Dim mOnline As Boolean

    Public Function GetSiteList() As List(Of String)
        Dim retVal As New List(Of String)
        If IsOnLine Then
            Dim Conversion As New DRALENIA.BPDS.DataAccess.Translator
            Dim responseXML As String = String.Empty
            Dim results As New Common.GenericListOfString

            responseXML = ServiceInstance.BatchProcessService.GetSiteList
            WIC.Common.ExceptionTranslator.CheckForException(responseXML)
            If responseXML <> String.Empty Then
                Conversion.fromXML(responseXML, results)
            End If
            ' With an empty reply, results is never filled, so this returns the list from a
            ' GenericListOfString that fromXML never populated.
            retVal = results.GetList()
        Else
            Dim batchManager As New WIC.BatchProcess.BatchProcessManager
            retVal = batchManager.GetSiteList()
        End If
        Return retVal
    End Function

    Public Function BankFileProcess(stateOrItoSite As String, fileDate As DateTime, ByRef Style As MsgBoxStyle, UserID As String) As String
        Dim retVal As String = ""
        If IsOnLine = True Then
            Dim Conversion As New DRALENIA.BPDS.DataAccess.Translator
            Dim responseXML As String = String.Empty
            Dim results As New Common.MessageBoxData
            ' These defaults are what the caller gets when the reply is empty, because fromXML is
            ' skipped and the preset Prompt and Style stay in place.
            results.Prompt = "Error retrieving data."
            results.Style = CInt(MsgBoxStyle.Exclamation).ToString

            responseXML = ServiceInstance.BatchProcessService.BankFileProcess(stateOrItoSite, fileDate, UserID)
            WIC.Common.ExceptionTranslator.CheckForException(responseXML)
            If responseXML <> String.Empty Then
                Conversion.fromXML(responseXML, results)
            End If

            retVal = results.Prompt
            ' Style travels as a numeric string, so Exclamation is sent as "48" and parses back to
            ' 48; a non-numeric Style in the reply makes Integer.Parse throw.
            Style = Integer.Parse(results.Style)
        Else
            Dim batchManager As New WIC.BatchProcess.BatchProcessManager
            retVal = batchManager.BankFileProcess(stateOrItoSite, fileDate, Style, UserID)

        End If
        Return retVal
    End Function

End Class
