Imports WIC.Reporting

''' <summary>
''' The PendingCertifications Report definition. 
''' </summary>
Public Class PendingCertificationsReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String

#End Region

#Region "Property Overrides"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The shared constructor runs before first use, so the path is ready for every instance.
    ''' </summary>
    Shared Sub New()
        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ' Resolves to PendingCertificationReport.rpt in the Reports folder one level above the
        ' base directory.
        PendingCertificationsReportDefinition.ReportName = BaseDirectory.Append("..\Reports\PendingCertificationReport.rpt").ToString
    End Sub

    ''' <summary>
    ''' Used to display a PendingCertifications Report. The Pending Certifications report
    ''' will be displayed based upon the criteria selected from the user.
    ''' </summary>
    Public Sub New(ByVal PendingCertificationListItems As WIC.Participant.PendingCertificationListItems, ByVal reportParameters() As IReportParameter)
        ' Lists pending certifications for the criteria the user picked. The caller supplies
        ' both the items and the parameters.
        MyBase.New()

        Me.Name = "Pending Certifications Report"

        Me.ReportPath = PendingCertificationsReportDefinition.ReportName

        Me.Parameters = reportParameters

        Me.Data = PendingCertificationListItems

        ' A fresh mapping per definition.
        Me.TTXTableMapping = New PendingCertificationsReportMapping

    End Sub

#End Region

End Class
