' Builds the non-participation reminder report definition, choosing among four layouts by notice
' type (letter or postcard) and by language. The shared constructor computes all four paths once,
' before the class is first used. Each instance then picks one path and attaches the caller's
' parameters, the notice list data and a table mapping. Notice type is checked first, and the
' Spanish flag only chooses within that type.
Imports Wic.Common
Imports WIC.Reporting
Imports WIC.Windows.Common

''' <summary>
''' The Non-Participation Reminder Letter Report definition. 
''' </summary>
Public Class NonParticipationReminderLetterReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly LetterReportName As String
    ''' <summary>
    ''' These ReadOnly shared fields can be assigned only in the shared constructor, which fills all
    ''' four before any instance constructor runs.
    ''' </summary>
    Private Shared ReadOnly LetterReportNameSpanish As String
    Private Shared ReadOnly PostcardReportName As String
    Private Shared ReadOnly PostcardReportNameSpanish As String

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    Shared Sub New()
        ' A fresh StringBuilder is used for each path because Append mutates the builder; sharing
        ' one would append every file name onto the same string.
        Dim LetterBaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        NonParticipationReminderLetterReportDefinition.LetterReportName = LetterBaseDirectory.Append("..\Reports\NonParticipationReminderLetterReport.rpt").ToString
        Dim LetterBaseDirectorySpanish As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        NonParticipationReminderLetterReportDefinition.LetterReportNameSpanish = LetterBaseDirectorySpanish.Append("..\Reports\NonParticipationReminderLetterReportSpanish.rpt").ToString
        Dim PostcardBaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        NonParticipationReminderLetterReportDefinition.PostcardReportName = PostcardBaseDirectory.Append("..\Reports\NonParticipationReminderNoticePostcardReport.rpt").ToString
        Dim PostcardBaseDirectorySpanish As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        NonParticipationReminderLetterReportDefinition.PostcardReportNameSpanish = PostcardBaseDirectorySpanish.Append("..\Reports\NonParticipationReminderNoticePostcardReportSpanish.rpt").ToString

        ' This array holds one entry, parReportName, set to a fixed heading, and like the paths it
        ' is built once per application domain.
        ReportParameters = New IReportParameter() _
        {New ReportParameter("parReportName", "Non-Participation Reminder Letter Report")}
    End Sub

    ''' <summary>
    ''' Used to display a Non-Participation Reminder Letter Report. The Non-Participation Reminder Letter report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal nonParticipationRemainderNoticeListItems As WIC.Participant.NonParticipationRemainderNoticeListItems, ByVal reportParameters() As IReportParameter, ByVal noticeType As WIC.Windows.Common.NoticeTypeEnumType, ByVal IsSpanish As Boolean)
        MyBase.New()

        Me.Name = "Non-Participation Reminder Letter Report"

        ' For example, Letter with IsSpanish True selects
        ' NonParticipationReminderLetterReportSpanish.rpt, and PostCard with IsSpanish False
        ' selects NonParticipationReminderNoticePostcardReport.rpt. A notice type that is neither
        ' Letter nor PostCard leaves ReportPath unassigned by this constructor.
        If noticeType = NoticeTypeEnumType.Letter Then
            If IsSpanish Then
                Me.ReportPath = NonParticipationReminderLetterReportDefinition.LetterReportNameSpanish
            Else
                Me.ReportPath = NonParticipationReminderLetterReportDefinition.LetterReportName
            End If
        ElseIf noticeType = NoticeTypeEnumType.PostCard Then
            If IsSpanish Then
                Me.ReportPath = NonParticipationReminderLetterReportDefinition.PostcardReportNameSpanish
            Else
                Me.ReportPath = NonParticipationReminderLetterReportDefinition.PostcardReportName
            End If
        End If

        ' Parameters, Data and the mapping are set after the branch, so they are assigned
        ' whichever path was chosen, or if none was.
        Me.Parameters = reportParameters

        Me.Data = nonParticipationRemainderNoticeListItems

        ' A new mapping object is created per instance, so each definition holds its own.
        Me.TTXTableMapping = New NonParticipationReminderLetterReportMapping

    End Sub

#End Region

End Class
