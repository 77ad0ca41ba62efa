Imports WIC.Reporting

''' <summary>
''' The IneligibilityNotice Report definition. 
''' </summary>
Public Class IneligibilityNoticeReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\IneligibilityNotice.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display a IneligibilityNotice Report. The IneligibilityNotice report
    ''' will be displayed based upon the Selection made by the User.
    ''' </summary>
    Public Sub New(ByVal data As WIC.Participant.IneligibilityNotices, ByVal reportParameters() As IReportParameter)
        ' Prints ineligibility notices for the selected clients.
        MyBase.New()

        Me.Name = "Ineligibility Notice Document"

        ' The file path is set when the type is first used and stays fixed for the process.
        Me.ReportPath = IneligibilityNoticeReportDefinition.ReportName

        ' The caller's parameters are assigned as given; this class adds none of its own.
        Me.Parameters = reportParameters

        Me.Data = data

        ' Every notice definition gets its own mapping instance, so definitions do not share
        ' state through it.
        Me.TTXTableMapping = New IneligibilityNoticeReportMapping

    End Sub

#End Region

End Class
