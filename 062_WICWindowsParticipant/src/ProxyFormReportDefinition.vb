Imports WIC.Reporting

''' <summary>
''' The Proxy Form Report definition.
''' </summary>
Public Class ProxyFormReportDefinition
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
    ''' Two builders keep the English and Spanish file names on separate paths. Both are fixed
    ''' once per process.
    ''' </summary>
    Shared Sub New()

        Dim BaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ProxyFormReportDefinition.ReportNameEnglish = BaseDirectory.Append("..\Reports\Proxy Form-English.rpt").ToString

        Dim SpanishBaseDirectory As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ProxyFormReportDefinition.ReportNameSpanish = SpanishBaseDirectory.Append("..\Reports\Proxy Form-Spanish.rpt").ToString

    End Sub

    ''' <summary>
    ''' Used to display a Proxy Form Report. 
    ''' </summary>
    Public Sub New(ByVal reportParameters() As IReportParameter, ByVal language As String)
        ' The proxy form takes no data set. Only parameters and the language code decide the
        ' output.
        MyBase.New()

        Me.Name = "Display Report"

        ' Only the exact code "A" selects Spanish. Any other code, or Nothing, falls through
        ' to the English file without an error.
        If language = Spanish Then
            Me.ReportPath = ProxyFormReportDefinition.ReportNameSpanish
        Else
            Me.ReportPath = ProxyFormReportDefinition.ReportNameEnglish
        End If


        ' No Data or mapping is assigned, so the form is filled from the parameters alone.
        Me.Parameters = reportParameters

    End Sub

#End Region

End Class
