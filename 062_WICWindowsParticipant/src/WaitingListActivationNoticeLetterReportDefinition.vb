' Builds the waiting list activation notice letter definition in English or Spanish. The report
' paths and one-entry parameter arrays are shared read-only fields initialised inline. The
' constructor sets the data first, then lets the language flag choose the path, display name and
' parameter array together, and finally attaches the table mapping.
Imports WIC.Reporting

#Region " WaitingListActivationNoticeLetterReportDefinition "

Public Class WaitingListActivationNoticeLetterReportDefinition
    Inherits TTXReportDefinition

#Region " Constants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\WaitingListActivationListNoticeLetter.rpt"
    ''' <summary>
    ''' This path is built in the same way as the English path, differing only in its file name
    ''' suffix.
    ''' </summary>
    Private Shared ReadOnly SpanishReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\WaitingListActivationListNoticeLetter_Spanish.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter = New IReportParameter() _
      {New ReportParameter("parReportName", " ")}
    ''' <summary>
    ''' Both arrays carry parReportName set to a single space, and each language branch assigns its
    ''' own array.
    ''' </summary>
    Private Shared ReadOnly SpanishReportParameters() As IReportParameter = New IReportParameter() _
          {New ReportParameter("parReportName", " ")}

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a WaitingList Activation Notice Letter Report, in English or Spanish.
    ''' </summary>
    Public Sub New(ByVal waitingListActivationListItems As WIC.Participant.WaitingListActivationListItems, ByVal isSpanish As Boolean)
        'ECR 8117 : changes based on the spanish
        Me.Data = waitingListActivationListItems
        ' The flag switches path, title and parameters together, so all three always come from the
        ' same language.
        If isSpanish Then
            Me.ReportPath = WaitingListActivationNoticeLetterReportDefinition.SpanishReportName
            Me.Name = "Aviso de Lista Elegible"
            Me.Parameters = WaitingListActivationNoticeLetterReportDefinition.SpanishReportParameters
        Else
            Me.ReportPath = WaitingListActivationNoticeLetterReportDefinition.ReportName
            Me.Name = "WaitingList Activation Notice"
            Me.Parameters = WaitingListActivationNoticeLetterReportDefinition.ReportParameters
        End If

        ' The same mapping type is used for both languages.
        Me.TTXTableMapping = New WaitingListActivationNoticeLetterReportMapping

    End Sub
#End Region

End Class

#End Region
