' Produces the quarterly nutritional risk factors at certification report by WIC category. The
' constructor limits the dialog's month choice to March, June, September and December.
' GetReportData treats the chosen month as a quarter end, picks one of three report layouts from
' the selected category, and deserializes the service's XML result into a DataSet.
' GetReportDefinition then supplies heading, report-by, period, user and name parameters together
' with that data.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common

Public Class RiskFactorCertificationsByCategoryInvoker
  Inherits WIC.Windows.Reporting.ReportInvoker

  ''' <summary>
  ''' Holds the dialog's WicCategoryIDs value for the current run, and this value selects the report
  ''' file.
  ''' </summary>
  Public Property WicStatus() As String

  Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As System.Drawing.Icon)
    MyBase.New(ReportType, Icon)
    HelpKeyword = "SO\Generate_Nutritional_Risk_Factors_at_Certification_by_Category_Report_SCREEN.htm"
    PaperOrientation = PaperOrientation.Landscape
    With InterfaceStyle
      .ShowMonthYear = True
      .ShowReportBy = True
      .ShowReportByState = True
      .ShowReportByAll = True
      .ShowAgencyDropDown = True
      .ShowReportDestination = True
      .ShowWicCategoryRadioButtons = True
      .ExcludeBreastfeeding = True
      .ExcludeNonbreastfeeding = True
      .ExcludePregnant = True
      .ExcludeJAN = True
      .ExcludeFEB = True
      .ExcludeAPR = True
      .ExcludeMAY = True
      .ExcludeJUL = True
      .ExcludeAUG = True
      .ExcludeOCT = True
      .ExcludeNOV = True
    End With

  End Sub
  Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
    If TypeOf ReportDialog Is frmReportDialogBase Then

      Dim data As String

      Dim rpt As frmReportDialogBase = DirectCast(ReportDialog, frmReportDialogBase)
      Me.OutputDestination = rpt.OutputDestination
      ' The period shown on the report uses the quarter form of the dialog's display text, and
      ' ReportBy is kept for the REPORTBY parameter.
      Me.ReportPeriod = rpt.DisplayQuarterMonthYear
      Me.ReportBy = rpt.ReportBy
      WicStatus = rpt.WicCategoryIDs
      Select Case WicStatus
        Case "C"
          ReportPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\RiskFactorAtCertByStatusC.rpt"
        Case "I"
          ReportPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\RiskFactorAtCertByStatusI.rpt"
        Case Else
          ReportPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\RiskFactorAtCertByStatusW.rpt"
      End Select

      ' The quarter spans the selected month and the two before it, so June gives months 4 to 6.
      ' Because only quarter-end months can be picked, the start month never drops below 1.
      data = ServiceAgents.ServiceInstance.CaseLoadServices.LoadNutritionalRiskFactorAtCertByCat(rpt.AgencyIDs, CInt(rpt.Year), (CInt(rpt.Month) - 2), CInt(rpt.Month), rpt.ReportBy, WicStatus)
      Return DirectCast(ObjectTranslator.fromXML(data, GetType(System.Data.DataSet)), System.Data.DataSet)
    Else
      Throw New NotSupportedException()
    End If
  End Function
  'Override the GetReportDefinition so we can add parameters to the report that are not referenced in the Selection Criteria.
  Protected Overrides Function GetReportDefinition() As TTXReportDefinition
    Dim retVal As TTXReportDefinition = MyBase.GetReportDefinition
    Dim params As New List(Of ReportParameter)
    params.Add(New ReportParameter("RPTHEADING", Me.StateName))
    ' ENDOFLISTING is always sent as an empty string.
    params.Add(New ReportParameter("ENDOFLISTING", ""))
    params.Add(New ReportParameter("REPORTBY", Me.ReportBy))
    params.Add(New ReportParameter("REPORTPERIOD", Me.ReportPeriod))
    params.Add(New ReportParameter("USERNAME", Me.UserName))
    params.Add(New ReportParameter("RPTSUBNAME", Me.ReportName))
    retVal.Parameters = params.ToArray
    retVal.Data = Me.ReportData
    Return retVal
  End Function

End Class
