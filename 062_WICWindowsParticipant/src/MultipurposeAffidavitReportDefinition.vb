Imports WIC.Reporting

''' <summary>
''' The Multi-purpose Affidavit Form Report definition.
''' </summary>
Public Class MultipurposeAffidavitReportDefinition
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The English report Name
    ''' </summary>
    Private Shared ReadOnly ReportNameEnglish As String

    ''' <summary>
    ''' The Spanish report Name
    ''' </summary>
    Private Shared ReadOnly ReportNameSpanish As String

    ''' <summary>
    ''' Language Spanish 
    ''' </summary>
    Private Const Spanish As String = "A"

#End Region

#Region " Public Methods "


    ''' <summary>
    ''' Two builders keep the English and Spanish file names from being appended to the same
    ''' path.
    ''' </summary>
    Shared Sub New()

        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        MultipurposeAffidavitReportDefinition.ReportNameEnglish = BaseDirectory.Append("..\Reports\Multi-purpose Affidavit Form-English.rpt").ToString

        Dim SpanishBaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        MultipurposeAffidavitReportDefinition.ReportNameSpanish = SpanishBaseDirectory.Append("..\Reports\Multi-purpose Affidavit Form-Spanish.rpt").ToString

    End Sub

    ''' <summary>
    ''' Used to display a Multi-purpose Affidavit Form report.
    ''' </summary>
    Public Sub New(ByVal reportParameters() As IReportParameter, ByVal language As String)
        ' This form takes no data set. Only the parameters and the language code decide what
        ' is printed.
        MyBase.New()

        Me.Name = "Display Report"

        ' Only the exact code "A" selects the Spanish file. Any other code, or Nothing, gives
        ' English; the comparison does not throw on Nothing.
        If language = Spanish Then
            Me.ReportPath = MultipurposeAffidavitReportDefinition.ReportNameSpanish
        Else
            Me.ReportPath = MultipurposeAffidavitReportDefinition.ReportNameEnglish
        End If

        ' No Data or mapping is set, so all content comes from the parameters.
        Me.Parameters = reportParameters

    End Sub

#End Region

End Class
