' Builds the waiting list activation postcard definition from one fixed report path and a shared
' parameter array created in the shared constructor. Unlike its sibling definitions, it hands the
' name, path, parameters and data to a four-argument base constructor and sets only the table
' mapping itself.
Imports WIC.Reporting

#Region " WaitingListActivationNoticePostCardReport "

Public Class WaitingListActivationNoticePostCardReportDefinition
    Inherits TTXReportDefinition

#Region " Constants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter

#End Region

#Region " Public Methods "

    Shared Sub New()
        ' The path is resolved once per application domain, from the base directory plus the
        ' relative Reports folder.
        Dim Basedirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        WaitingListActivationNoticePostCardReportDefinition.ReportName = Basedirectory.Append("..\Reports\WaitingListActivationListNoticePostCard.rpt").ToString
        ' The array holds one entry, parReportName, set to a single space.
        WaitingListActivationNoticePostCardReportDefinition.ReportParameters = New IReportParameter() _
               {New ReportParameter("parReportName", " ")}
    End Sub
    ''' <summary>
    ''' Used to display a WaitingList Activation Notice PostCard Report.
    ''' </summary>
    Public Sub New(ByVal waitingListActivationListItems As WIC.Participant.WaitingListActivationListItems)
        ' The shared fields are already filled here because the shared constructor completes
        ' before any instance constructor runs.
        MyBase.New("WaitingList Activation Notice",
                    ReportName,
                    ReportParameters,
                    waitingListActivationListItems)

        Me.TTXTableMapping = New WaitingListActivationNoticePostCardReportMapping

    End Sub
#End Region

End Class

#End Region
