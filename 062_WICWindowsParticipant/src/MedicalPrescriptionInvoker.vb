' Builds the medical prescription report, which lists either special formula items or food items
' depending on the report type given to the constructor. The constructor sets the report file, the
' landscape layout, the dialog options and a help topic. GetReportData fetches rows through the
' service agent when the dialog is a frmReportDialogBase, and otherwise calls ParticipantManager
' directly. It then renames the first table to SpecialFormula_TTX and, for spreadsheet output,
' adds percentage and total columns. GetReportDefinition maps those same column names to captions
' and formats, reading the OutputDestination that GetReportData copied from the dialog.
Imports WIC.Windows.Reporting
Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Text

Public Class MedicalPrescriptionInvoker
    Inherits ReportInvoker

    ''' <summary>
    ''' The grantee drop-down follows IncludeGrantees, the same flag GetReportDefinition uses to
    ''' decide whether grantee columns appear.
    ''' </summary>
    Sub New( _
     ByVal ReportType As CrystalReportTypeEnum, _
     ByVal Icon As System.Drawing.Icon)

        MyBase.New(ReportType, Icon)

        ' The path is the application's base directory followed by
        ' ..\Reports\MedicalPrescription.rpt, so the file sits in a Reports folder beside the
        ' application folder rather than inside it.
        ReportPath = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\MedicalPrescription.rpt").ToString()
        PaperOrientation = WIC.Reporting.PaperOrientation.Landscape
        With MyBase.InterfaceStyle
            .ShowMonthYear = True
            .ShowGranteeDropDown = Me.IncludeGrantees
            .ShowAgencyDropDown = True
            .ShowClinicListBox = True
            .ShowReportDestinationWithSpreadSheet = True
        End With
        ' A report type outside both groups leaves HelpTopicID at whatever the base constructor
        ' set.
        Select Case Me.ReportType
            Case CrystalReportTypeEnum.MedicalSpecialFormulaMonthly, _
                     CrystalReportTypeEnum.MedicalSpecialFormulaCumulative, _
                    CrystalReportTypeEnum.MedicalSpecialFormulaAmendment
                HelpTopicID = "99100"
            Case CrystalReportTypeEnum.MedicalFoodItemsMonthly, _
                     CrystalReportTypeEnum.MedicalFoodItemsCumulative, _
                     CrystalReportTypeEnum.MedicalFoodItemsAmendment
                HelpTopicID = "99000"
        End Select

    End Sub

#Region " Methods "

    ''' <summary>
    ''' Returns True only for the three special formula types. Together with ReturnFoodItems it
    ''' gives the pair of flags passed to both data calls: for the six listed types exactly one flag
    ''' is True, and for any other type both are False.
    ''' </summary>
    Private Function ReturnSpecialFormulaItems() As Boolean
        Select Case Me.ReportType
            Case CrystalReportTypeEnum.MedicalSpecialFormulaMonthly, _
                        CrystalReportTypeEnum.MedicalSpecialFormulaCumulative, _
                        CrystalReportTypeEnum.MedicalSpecialFormulaAmendment
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Function ReturnFoodItems() As Boolean
        Select Case Me.ReportType
            Case CrystalReportTypeEnum.MedicalFoodItemsMonthly, _
                        CrystalReportTypeEnum.MedicalFoodItemsCumulative, _
                        CrystalReportTypeEnum.MedicalFoodItemsAmendment
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Both branches end in a DataSet, so the renaming and the spreadsheet columns below apply to
    ''' either source.
    ''' </summary>
    Protected Overrides Function GetReportData(ByVal ReportDialog As Form) As System.Data.DataSet
        Dim ListItems As New MedicalPrescriptionListItems

        Dim rptdlgbase As WIC.Windows.Common.frmReportDialogBase
        Dim dsReportData As DataSet = Nothing
        ' The dialog branch filters by the selected year, month and grantee, agency and clinic
        ' IDs, and stores the dialog's output destination and period text for use in
        ' GetReportDefinition.
        If TypeOf ReportDialog Is WIC.Windows.Common.frmReportDialogBase Then

            rptdlgbase = CType(ReportDialog, WIC.Windows.Common.frmReportDialogBase)
            OutputDestination = rptdlgbase.OutputDestination
            ReportPeriod = rptdlgbase.DisplayMonthYear
            ListItems = ServiceAgents.Instance.ParticipantServicesAgent().GetMedicalPrescriptionsReportData(rptdlgbase.Year, rptdlgbase.Month, rptdlgbase.GranteeIDs, rptdlgbase.AgencyIDs, rptdlgbase.ServiceSiteIDs, ReturnSpecialFormulaItems(), ReturnFoodItems())
            dsReportData = ObjectTranslator.toDataSet(ListItems, GetType(MedicalPrescriptionListItems), GetType(MedicalPrescriptionListItem))

        Else

            ' For a FromDate in March the period reads "Month of March" followed by the four-digit
            ' year. This branch passes Nothing for all three ID lists.
            ReportPeriod = "Month of " & FromDate.ToString("MMMM yyyy")
            Dim ParticipantSvc As New WIC.Participant.ParticipantManager
            ParticipantSvc.DBHelper = Me.DBHelper
            dsReportData = ParticipantSvc.GetMedicalPrescriptionsReportData(CStr(FromDate.Year), CStr(FromDate.Month), Nothing, Nothing, Nothing, ReturnSpecialFormulaItems(), ReturnFoodItems())

        End If

        ' Returning early keeps the table and column steps below from running on a missing
        ' DataSet.
        If dsReportData Is Nothing Then Return Nothing

        If dsReportData.Tables.Count > 0 Then
            ' This name must equal the TTXTableMapping name built in GetReportDefinition, or the
            ' fields will not bind to the table.
            dsReportData.Tables(0).TableName = "SpecialFormula_TTX"
        End If

        ' 2015-04-20, new columns: Infant%, W&C%, Total
        If OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet AndAlso dsReportData.Tables.Count > 0 Then

            Dim rpItem As New MedicalPrescriptionListItem
            ' Column names come from property lambdas, so renaming a MedicalPrescriptionListItem
            ' property renames the column read here as well.
            Dim dvField As String = WIC.Common.Utilities.GetPropertyName(Function() rpItem.InfantCount)
            Dim womChilField As String = WIC.Common.Utilities.GetPropertyName(Function() rpItem.WomenChildCount)
            Dim ptcrCYMField As String = WIC.Common.Utilities.GetPropertyName(Function() rpItem.ParticipationCYM)
            ' The ParticipationCYM column is removed from spreadsheet output, so it never reaches
            ' the sheet.
            dsReportData.Tables(0).Columns.Remove(dsReportData.Tables(0).Columns(ptcrCYMField))
            '"Infant %"
            Dim dvPercField As String = "InfantPercent"
            '"W&C %"
            Dim womChilPercField As String = "WomenChildPercent"
            '"Total"
            Dim TotalField As String = "TotalCount"

            ' These three names must match the literal strings used for the same fields in
            ' GetReportDefinition.
            dsReportData.Tables(0).Columns.Add(New DataColumn(dvPercField, GetType(System.Double)))
            dsReportData.Tables(0).Columns.Add(New DataColumn(womChilPercField, GetType(System.Double)))
            dsReportData.Tables(0).Columns.Add(New DataColumn(TotalField, GetType(System.Double)))

            For rowIndex As Int32 = 0 To dsReportData.Tables(0).Rows.Count - 1
                Dim r As DataRow = dsReportData.Tables(0).Rows(rowIndex)
                Dim dvCount As Double = 0
                Dim womChilCount As Double = 0
                Dim total As Double = 0
                ' A null count makes the cast throw, and the Catch then counts it as 0.
                Try
                    ' the DB call might return nulls
                    dvCount = CType(r(dvField), Double)
                Catch ex As Exception
                    dvCount = 0
                End Try
                Try
                    ' the DB call might return nulls
                    womChilCount = CType(r(womChilField), Double)
                Catch ex As Exception
                    womChilCount = 0
                End Try
                'total
                total = dvCount + womChilCount

                ' Example: 30 infants and 10 women and children give a total of 40, an Infant
                ' value of 0.75 and a W&C value of 0.25. A zero total stores 0 in all three
                ' columns, so nothing is divided by zero.
                If total > 0 Then
                    r(dvPercField) = dvCount / total
                    r(womChilPercField) = womChilCount / total
                    r(TotalField) = total
                Else
                    r(dvPercField) = 0
                    r(womChilPercField) = 0
                    r(TotalField) = 0
                End If
            Next
            ' Marks the edited rows as unchanged, so the added values do not remain as pending
            ' edits.
            dsReportData.Tables(0).AcceptChanges()
        End If
        Return dsReportData
    End Function

    ''' <summary>
    ''' Takes the base's default parameters and renames any one called RPTPERIOD to REPORTPERIOD.
    ''' Every other parameter passes through untouched.
    ''' </summary>
    Private Function GetReportParameters(ByVal Definition As TTXReportDefinition) As List(Of ReportParameter)
        Dim rparms As List(Of ReportParameter)
        rparms = Definition.GetDefaultCrystalParameters(False)
        For Each rptParam As ReportParameter In rparms
            If rptParam.Name = "RPTPERIOD" Then
                rptParam.Name = "REPORTPERIOD"
            End If
        Next
        Return rparms
    End Function

    ''' <summary>
    ''' Starts from the base definition and replaces its table mapping and parameters. The field
    ''' order added below is the column order reported by GetColumnOrdinals.
    ''' </summary>
    Protected Overrides Function GetReportDefinition() As TTXReportDefinition

        Dim FieldDefinitions As List(Of TTXFieldMapping)
        Dim rdTTX As TTXReportDefinition = MyBase.GetReportDefinition
        Dim rparms As List(Of ReportParameter)
        rparms = GetReportParameters(rdTTX)

        Dim rpField As New MedicalPrescriptionListItem
        Dim GranteeID As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeId)
        Dim GranteeName As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeName)
        Dim AgencyID As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.AgencyId)
        Dim AgencyName As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.AgencyName)
        Dim ClinicID As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.ServiceSiteId)
        Dim ClinicName As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.ServiceSiteName)
        Dim PrescriptionItem As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.Description)


        Dim InfantCount As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.InfantCount)
        Dim InfantCntPerc As String = "InfantPercent"
        Dim WomenChilCount As String = WIC.Common.Utilities.GetPropertyName(Function() rpField.WomenChildCount)
        Dim WomenChilCntPerc As String = "WomenChildPercent"
        Dim TotalCnt As String = "TotalCount"

        FieldDefinitions = New List(Of TTXFieldMapping)

        If Me.IncludeGrantees Then
            FieldDefinitions.Add(New TTXFieldMapping(GranteeID, GranteeID, "Grantee ID", "@"))
            FieldDefinitions.Add(New TTXFieldMapping(GranteeName, GranteeName, "Grantee Name", "@"))
        End If
        FieldDefinitions.Add(New TTXFieldMapping(AgencyID, AgencyID, "Agency ID", "@"))
        FieldDefinitions.Add(New TTXFieldMapping(AgencyName, AgencyName, "Agency Name", "@"))
        FieldDefinitions.Add(New TTXFieldMapping(ClinicID, ClinicID, "Clinic ID", "@"))
        FieldDefinitions.Add(New TTXFieldMapping(ClinicName, ClinicName, "Clinic Name", "@"))


        ' The first name depends on the destination: spreadsheet output uses the property name,
        ' while other output uses the literal "Descrption". The second name is always the property
        ' name.
        FieldDefinitions.Add(New TTXFieldMapping(If(Me.OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet, PrescriptionItem, "Descrption"), PrescriptionItem, "Prescription Item", "@"))
        FieldDefinitions.Add(New TTXFieldMapping(InfantCount, InfantCount, "Infant Count", "##0", ContentAlignment.BottomRight))
        ' The percent columns hold fractions from 0 to 1, as computed in GetReportData.
        FieldDefinitions.Add(New TTXFieldMapping(InfantCntPerc, InfantCntPerc, "Infant %", "0.0 %", ContentAlignment.BottomRight))
        FieldDefinitions.Add(New TTXFieldMapping(WomenChilCount, WomenChilCount, "Women & Child Count", "##0", ContentAlignment.BottomRight))
        FieldDefinitions.Add(New TTXFieldMapping(WomenChilCntPerc, WomenChilCntPerc, "Women & Child %", "0.0 %", ContentAlignment.BottomRight))
        FieldDefinitions.Add(New TTXFieldMapping(TotalCnt, TotalCnt, "Total", "##0", ContentAlignment.BottomRight))
        ' The table name matches the one GetReportData assigns to the first table.
        Dim tmapping As New TTXTableMapping("SpecialFormula_TTX", "")
        tmapping.TTXFieldMappings = FieldDefinitions.ToArray()
        rdTTX.TTXTableMapping = tmapping

        ' For spreadsheet output, DBUtil.SetOrdinals is given ReportData and this mapping's
        ' ordinals, so the sheet columns line up with the field order above.
        If OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet Then
            DBUtil.SetOrdinals(Me.ReportData, rdTTX.GetColumnOrdinals())
        End If

        rdTTX.Parameters = rparms.ToArray()
        Return rdTTX
    End Function

#End Region

End Class
