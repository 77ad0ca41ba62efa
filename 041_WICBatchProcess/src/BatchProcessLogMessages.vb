Imports System.Text
''' <summary>
''' Object for holding Batch Process Log Messages
''' </summary>
Public Class BatchProcessLogMessages
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As BatchProcessLogMessage
        Get
            Return CType(MyBase.Item(index), BatchProcessLogMessage)
        End Get
    End Property

    ''' <summary>
    ''' Gets all log messages in the collection in a formatted string.
    ''' </summary>
    Public Function GetFormattedLogMessage() As String
        ' Each entry becomes one line, "<LogDateTime>: <LogMessage>", in collection order with no
        ' sorting. An empty collection returns "".
        Dim sbLogMessage As StringBuilder = New StringBuilder()
        ' Iterate through each message and put it in the string buffer
        For Each lItem As BatchProcessLogMessage In Me
            ' The date is formatted with the current culture's default date and time format.
            sbLogMessage.Append(lItem.LogDateTime)
            sbLogMessage.Append(": ")
            sbLogMessage.Append(lItem.LogMessage)
            sbLogMessage.Append(ControlChars.NewLine)
        Next

        ' Return the formatted string
        Return sbLogMessage.ToString()
    End Function
End Class
