' Builds the pending termination notice definition, picking a letter or postcard layout in English
' or Spanish. All four paths are resolved once in the shared constructor from the application base
' directory. The instance constructor selects one by notice type, then by language, and attaches
' the caller's parameters, the notice list data and a table mapping.
Imports WIC.Reporting
Imports WIC.Windows.Common

''' <summary>
''' The PendingTerminationNotice Report definition, built on TTXReportDefinition.
''' </summary>
Public Class PendingTerminationNoticeReportDefinition
    Inherits TTXReportDefinition
#Region " Public Methods "
    ''' <summary>
    ''' The report name
    ''' </summary>
    Private Shared ReadOnly LetterReportName As String
    Private Shared ReadOnly PostcardReportName As String
    Private Shared ReadOnly SpanishLetterReportName As String
    Private Shared ReadOnly SpanishPostcardReportName As String

    ''' <summary>
    ''' Initializes the report file names.
    ''' </summary>
    Shared Sub New()


        ' Separate builders are needed because Append changes a StringBuilder in place. With a
        ' base directory of C:\App\bin\, this yields
        ' C:\App\bin\..\Reports\PendingTerminationNoticeLetterReport.rpt.
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PendingTerminationNoticeReportDefinition.LetterReportName = BaseDirectory.Append("..\Reports\PendingTerminationNoticeLetterReport.rpt").ToString

        Dim BaseDirectory2 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PendingTerminationNoticeReportDefinition.PostcardReportName = BaseDirectory2.Append("..\Reports\PendingTerminationNoticePostcardReport.rpt").ToString

        Dim BaseDirectory3 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PendingTerminationNoticeReportDefinition.SpanishLetterReportName = BaseDirectory3.Append("..\Reports\SpanishPendingTerminationNoticeLetterReport.rpt").ToString

        Dim BaseDirectory4 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        PendingTerminationNoticeReportDefinition.SpanishPostcardReportName = BaseDirectory4.Append("..\Reports\SpanishPendingTerminationNoticePostcardReport.rpt").ToString

    End Sub

    ''' <summary>
    ''' Used to display a PendingTerminationNotice Report. This report will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal pendingTerminationNoticeListItems As WIC.Participant.PendingTerminationNoticeListItems, ByVal reportParameters() As IReportParameter, ByVal NoticeType As WIC.Windows.Common.NoticeTypeEnumType, ByVal isSpanish As Boolean)

        ' No explicit MyBase.New call appears, so Visual Basic runs the base class's parameterless
        ' constructor implicitly before this line.
        Me.Name = "Pending Termination Notice Report"

        ' Letter with isSpanish True selects SpanishPendingTerminationNoticeLetterReport.rpt, and
        ' PostCard with isSpanish False selects PendingTerminationNoticePostcardReport.rpt. Any
        ' other notice type leaves ReportPath unassigned here.
        If NoticeType = WIC.Windows.Common.NoticeTypeEnumType.Letter Then
            If isSpanish Then
                Me.ReportPath = PendingTerminationNoticeReportDefinition.SpanishLetterReportName
            Else
                Me.ReportPath = PendingTerminationNoticeReportDefinition.LetterReportName
            End If
        ElseIf NoticeType = WIC.Windows.Common.NoticeTypeEnumType.PostCard Then
            If isSpanish Then
                Me.ReportPath = PendingTerminationNoticeReportDefinition.SpanishPostcardReportName
            Else
                Me.ReportPath = PendingTerminationNoticeReportDefinition.PostcardReportName
            End If
        End If

        ' Parameters, Data and the mapping are assigned whichever branch ran, including when no
        ' path was chosen.
        Me.Parameters = reportParameters

        Me.Data = pendingTerminationNoticeListItems

        Me.TTXTableMapping = New PendingTerminationNoticeReportMapping

    End Sub

#End Region

End Class
