' Defines the voided food instruments report. The full report file path is fixed once per type.
' Each instance takes typed VoidedFIListItems data and assigns a new
' VoidedFoodInstruementsReportMapping as its table mapping.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Utility
Imports WIC.Reporting


''' <summary>
'''  Purpose  : Displays Voided Food Instrument Report
''' </summary>
Public Class VoidedFoodInstruementsReportDefinition
    Inherits TTXReportDefinition


#Region " Instance Members "
    ''' <summary>
    ''' Initialized once per type, from the application base directory plus "..\Reports\".
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\VoidedFoodInstruments.rpt"
#End Region

    Public Sub New(ByVal data As VoidedFIListItems, ByVal reportParameters As IReportParameter())
        MyBase.Name = "Voided Food Instruments"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = data
        ' Each definition gets its own new mapping instance.
        MyBase.TTXTableMapping = New VoidedFoodInstruementsReportMapping
    End Sub
End Class
