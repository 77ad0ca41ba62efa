' Builds a filled-in FNS-798 Excel workbook by driving Excel through COM interop. Callers set the
' period and file properties, all stored in StatementInfo, and then call BuildXLS once. BuildXLS
' gathers heading data, then loads report content into the member arrays, copies a blank template,
' opens the copy and fills each sheet from those arrays. It then recalculates, saves and shows the
' workbook to the user. If any step fails, Excel is closed without prompts and the exception is
' passed on to the caller.
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.IO

Imports WIC.Security
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.LocalCache
Imports WIC.Shared

Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class ExcelFNS798

#Region " Variable Declaration "

     ''' <summary>
     ''' An Excel instance starts as soon as this object is constructed, before the constructor body
     ''' runs. BuildXLS sets this field to Nothing in its Finally block, so each object can build
     ''' only one workbook.
     ''' </summary>
     Private mExcelApplication As Excel.Application = New Excel.ApplicationClass

#Region " Spreadsheet Properties "
     '=======================================================================================================
     '   Output something compatible with Excel
     '=======================================================================================================
     Private mOutputExcelFilename As String
#End Region

     ''' <summary>
     ''' Declared with upper bound 14, so each per-period array has fifteen slots, indexes 0 through
     ''' 14. Amounts are kept as strings, not numbers.
     ''' </summary>
     Private mAdjGrossOblgs(14) As String
     Private mEstmtRebates(14) As String
     Private mGrossOutlays(14) As String
     ''' <summary>
     ''' A single value rather than an array. GetParticipationReportContent fetches it only when the
     ''' accounting period is the fiscal year's end month.
     ''' </summary>
     Private mUnliquidatedOblg As String
     Private mRebatesBilled(14) As String
     Private mProgramIncome(14) As String
     Private mOtherCredits(14) As String
     ' Month closed indicator above stored as 'Y' or 'N'
     Private mMonthsClosed(14) As String

     ' Total persons served are total for month '' Note: only using mMonths array positions
     Private mPregnant(14) As String
     ''' <summary>
     ''' Participant counts by category use the same fifteen-slot layout as the financial arrays
     ''' above.
     ''' </summary>
     Private mFullyBreastFeeding(14) As String
     Private mPartialBreastFeeding(14) As String
     Private mPostpartum(14) As String
     Private mInfantsFullyBreastfed(14) As String
     Private mInfantsPartiallyBreastfed(14) As String
     Private mInfantsFullyFormulaFed(14) As String
     Private mFormulaFed(14) As String
     Private mChildren(14) As String
     ''' <summary>
     ''' One unduplicated count for the whole report, not a per-month array.
     ''' </summary>
     Private mMigrantUndupCount As String

     ''' <summary>
     ''' Two-dimensional Double arrays of 25 by 15 cells (bounds 24 and 14), one per outlay
     ''' worksheet type. Unset cells stay at the Double default of zero.
     ''' </summary>
     Private mObligationAmount(24, 14) As Double
     Private mFormulaRebateAmount(24, 14) As Double
     Private mMileRebateAmount(24, 14) As Double
     Private mInfantFruitAndVegetableAmount(24, 14) As Double
     Private mInfantMeatAmount(24, 14) As Double
     Private mJuiceAmount(24, 14) As Double
     Private mCerealAmount(24, 14) As Double
     Private mDirectShipAmount(24, 14) As Double

     ''' <summary>
     ''' State and agency identifying fields used for the report heading.
     ''' </summary>
     Private mStateCode As String
     Private mStateName As String
     Private mFederalStateCode As String
     Private mStateLocCode As String
     Private mAgencyName As String
     Private mAgencyAddress As String
     Private mAgencyCity As String
     Private mAgencyZipCode As String
     Private mBeginDate As String

     ''' <summary>
     ''' Backing store for every Statement Info property below. Each property reads and writes a
     ''' field of this one object.
     ''' </summary>
     Private StatementInfo As New Statement798Info
     ''' <summary>
     ''' Starts as a plain Object and is replaced by whatever the constructor receives.
     ''' </summary>
     Private mWebServiceInstance As New Object
     Private Const StandardDateFormat As String = "MM/dd/yyyy"
     Private Const gsQualifier As String = "dbo."
     ''' <summary>
     ''' Single-letter food category codes, one for each rebate worksheet type that is keyed by
     ''' category.
     ''' </summary>
     Private Const FormulaCategory As String = "A"
     Private Const MilkCategory As String = "B"
     Private Const JuiceCategory As String = "F"
     Private Const CerealCategory As String = "G"
     Private Const InfantFruitAndVegetableCategory As String = "M"
     Private Const InfantMeatCategory As String = "O"
     ''' <summary>
     ''' Breastfeeding status codes stored as strings. Note that the values are not consecutive: 3
     ''' is absent.
     ''' </summary>
     Public Const FullyBreastfeedingCode As String = "1"
     Public Const PartiallyBreastfeedingLessThanMaxCode As String = "2"
     Public Const NotApplicableBreastfeedingCode As String = "4"
     Public Const PartiallyBreastfeedingMoreThanMaxCode As String = "5"
     ''' <summary>
     ''' The fiscal year ends in month "09" and starts in month "10". For example, FiscalYear "2015"
     ''' joined with gsENDMONTH gives "201509", the period that triggers the unliquidated obligation
     ''' lookup.
     ''' </summary>
     Private Const gsENDMONTH As String = "09"
     Private Const gsSTARTMONTH As String = "10"
     Public Const gsWIC_PROGRAMCODE As String = "0"
     Public Const gsFARMERSMRKT_PROGRAMCODE As String = "1"

#End Region

#Region " Properties "

#Region " Statement Info Properties "
     ''' <summary>
     ''' Every String setter in this region trims its value. Passing Nothing makes Value.Trim throw
     ''' a NullReferenceException.
     ''' </summary>
     Public Property FiscalYear() As String
         Get
             Return StatementInfo.mFiscalYear
         End Get
         Set(ByVal Value As String)
             StatementInfo.mFiscalYear = Value.Trim
         End Set
     End Property
     ''' <summary>
     ''' Trimming matters here because this value is compared exactly with FiscalYear &amp;
     ''' gsENDMONTH when the content is gathered.
     ''' </summary>
     Public Property AccountingPeriod() As String
         Get
             Return StatementInfo.mAccountingPeriod
         End Get
         Set(ByVal Value As String)
             StatementInfo.mAccountingPeriod = Value.Trim
         End Set
     End Property
     Public Property CertifyingOfficer() As String
         Get
             Return StatementInfo.mCertifyingOfficer
         End Get
         Set(ByVal Value As String)
             StatementInfo.mCertifyingOfficer = Value.Trim
         End Set
     End Property
     Public Property Telephone() As String
         Get
             Return StatementInfo.mTelephone
         End Get
         Set(ByVal Value As String)
             StatementInfo.mTelephone = Value.Trim
         End Set
     End Property
     ''' <summary>
     ''' XLSName, XLSPath and XLSDest hold the Excel file name, path and destination in
     ''' StatementInfo, ready for the template copy step.
     ''' </summary>
     Public Property XLSName() As String
         Get
             Return StatementInfo.mExcelFileName
         End Get
         Set(ByVal Value As String)
             StatementInfo.mExcelFileName = Value.Trim
         End Set
     End Property
     Public Property XLSPath() As String
         Get
             Return StatementInfo.mExcelFilePath
         End Get
         Set(ByVal Value As String)
             StatementInfo.mExcelFilePath = Value.Trim
         End Set
     End Property
     Public Property XLSDest() As String
         Get
             Return StatementInfo.mExcelDestination
         End Get
         Set(ByVal Value As String)
             StatementInfo.mExcelDestination = Value.Trim
         End Set
     End Property
     Public Property CurrentMonth() As String
         Get
             Return StatementInfo.mCurrentCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mCurrentCYM = Value.Trim
         End Set
     End Property
     Public Property PriorMonth() As String
         Get
             Return StatementInfo.mPriorCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mPriorCYM = Value.Trim
         End Set
     End Property
     Public Property CloseoutMonth() As String
         Get
             Return StatementInfo.mCloseoutCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mCloseoutCYM = Value.Trim
         End Set
     End Property
     ''' <summary>
     ''' A Boolean flag, so it is stored unchanged with no trimming.
     ''' </summary>
     Public Property IsFinalCloseOutReport() As Boolean
         Get
             Return StatementInfo.mIsFinalCloseoutReport
         End Get
         Set(ByVal Value As Boolean)
             StatementInfo.mIsFinalCloseoutReport = Value
         End Set
     End Property
     Public Property ProcessCtlCloseOutCYM() As String
         Get
             Return StatementInfo.mProcessControlCloseoutCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mProcessControlCloseoutCYM = Value.Trim
         End Set
     End Property
     Public Property NextMonth() As String
         Get
             Return StatementInfo.mNextCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mNextCYM = Value.Trim
         End Set
     End Property
     Public Property StartDateCYM() As String
         Get
             Return StatementInfo.mStartDateCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mStartDateCYM = Value.Trim
         End Set
     End Property
     Public Property StartDateCYMD() As String
         Get
             Return StatementInfo.mStartDateCYMD
         End Get
         Set(ByVal Value As String)
             StatementInfo.mStartDateCYMD = Value.Trim
         End Set
     End Property
     Public Property EndDateCYM() As String
         Get
             Return StatementInfo.mEndDateCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mEndDateCYM = Value.Trim
         End Set
     End Property
     Public Property EndDateCYMD() As String
         Get
             Return StatementInfo.mEndDateCYMD
         End Get
         Set(ByVal Value As String)
             StatementInfo.mEndDateCYMD = Value.Trim
         End Set
     End Property
     Public Property FiscalBeginDateCYMD() As String
         Get
             Return StatementInfo.mFiscalBeginDateCYMD
         End Get
         Set(ByVal Value As String)
             ' This setter, unlike its neighbours, stores the value as given without trimming, and
             ' Nothing is accepted.
             StatementInfo.mFiscalBeginDateCYMD = Value
         End Set
     End Property
     Public Property FiscalEndDateCYMD() As String
         Get
             Return StatementInfo.mFiscalEndDateCYMD
         End Get
         Set(ByVal Value As String)
             StatementInfo.mFiscalEndDateCYMD = Value.Trim
         End Set
     End Property
     Public Property FiscalBeginDateCYM() As String
         Get
             Return StatementInfo.mFiscalBeginDateCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mFiscalBeginDateCYM = Value.Trim
         End Set
     End Property
     Public Property FiscalEndDateCYM() As String
         Get
             Return StatementInfo.mFiscalEndDateCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mFiscalEndDateCYM = Value.Trim
         End Set
     End Property
     Public Property ThroughDateCYM() As String
         Get
             Return StatementInfo.mThroughDateCYM
         End Get
         Set(ByVal Value As String)
             StatementInfo.mThroughDateCYM = Value.Trim
         End Set
     End Property
     Public Property ThroughDateCYMD() As String
         Get
             Return StatementInfo.mThroughDateCYMD
         End Get
         Set(ByVal Value As String)
             StatementInfo.mThroughDateCYMD = Value.Trim
         End Set
     End Property
#End Region

#End Region

#Region " Constants "
     'Worksheet Headings
     Public Const Report798Page1 As String = "798 - Page 1"
     ''' <summary>
     ''' Sheet names and headings. BuildXLS uses Report798Page1 to select the first sheet by name,
     ''' so these names must match the tab names in the template.
     ''' </summary>
     Public Const Report798MonthlyReport As String = "MONTHLY REPORT "
     Public Const Report798AnnualCloseoutReport As String = "ANNUAL CLOSEOUT REPORT "
     Public Const Report798Page2 As String = "798 - Page 2"
     Public Const Report798Page3 As String = "Actual Outlays Worksheet"
     Public Const Report798Heading As String = "WIC MONTHLY ACTUAL OUTLAYS WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page4 As String = "Formula Rebate Worksheet"
     Public Const Report798Page4Heading As String = "WIC MONTHLY FORMULA REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page5 As String = "Milk Rebate Worksheet"
     Public Const Report798Page5Heading As String = "WIC MONTHLY MILK REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page6InfantFruitAndVegetable As String = "Infant Fruit and Vegetable"
     Public Const Report798Page6Heading As String = "WIC MONTHLY INFANT FRUIT AND VEGETABLE REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page7InfantMeat As String = "Infant Meat Rebate Worksheet"
     Public Const Report798Page7Heading As String = "WIC MONTHLY INFANT MEAT REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page8Juice As String = "Juice Rebate Worksheet"
     Public Const Report798Page8Heading As String = "WIC MONTHLY JUICE REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page9Cereal As String = "Cereal Rebate Worksheet"
     Public Const Report798Page9Heading As String = "WIC MONTHLY CEREAL REBATE WORKSHEET FOR MONTH ENDING"
     Public Const Report798Page10DirectShip As String = "Direct Shipped Items Worksheet"
     Public Const Report798Page10Heading As String = "WIC MONTHLY DIRECT SHIPPED ITEMS WORKSHEET FOR MONTH ENDING"

     'Page 1 Cells
     Public Const Page1CellStateName As String = "FNS798P1_State"
     ''' <summary>
     ''' Named ranges in the template for the Page 1 cells. A name that ends in an underscore is a
     ''' stem rather than a complete name; the _CLOSED names share those stems.
     ''' </summary>
     Public Const Page1CellLocation As String = "FNS798P1_Loc"
     Public Const Page1CellFederalFiscalYear As String = "FNS798P1_Year"
     Public Const Page1CellReportMonthYear As String = "FNS798P1_RptMthYr"
     Public Const Page1CellDateSubd As String = "FNS798P1_DATESUBD"
     Public Const Page1CellStateCode As String = "FNS798P1_CODE"
     Public Const Page1CellMontlyOrAnnualCloseout As String = "FNS798P1_MONTHLY_OR_ANNUALCLOSEOUT"
     Public Const Page1CellGrossOblg As String = "FNS798P1_GROSSOBLG_"
     Public Const Page1CellGrossOblgClosed As String = "FNS798P1_GROSSOBLG_CLOSED"
     Public Const Page1CellEstmRebates As String = "FNS798P1_ESTMTREBATES_"
     Public Const Page1CellEstmRebatesClosed As String = "FNS798P1_ESTMTREBATES_CLOSED"
     Public Const Page1CellGrossOutlays As String = "FNS798P1_GROSSOUTLAYS_"
     Public Const Page1CellUnliquidatedOblg As String = "FNS798P1_UNLIQUIDATEDOBLG"
     Public Const Page1CellRebateBilled As String = "FNS798P1_REBATESBILLED_"
     Public Const Page1CellProgramIncome As String = "FNS798P1_PROGRAMINCOME_"
     Public Const Page1CellOtherCredits As String = "FNS798P1_OTHERCREDITS_"
     Public Const Page1CellMonthClosed As String = "FNS798P1_CLOSED_"
     Public Const Page1CellAnnualNetCost As String = "FNS798P1_ANNUALNETCOST_"
     Public Const Page1CellNetFedOblg As String = "FNS798P1_NETFEDOBLG_"
     Public Const Page1CellNetFedOutlays As String = "FNS798P1_NETFEDOUTLAYS_"
     Public Const Page1CellPregnant As String = "FNS798P1_PREGNANT_"
     Public Const Page1CellFullyBreastFeeding As String = "FNS798P1_FULLY_BREASTFEEDING_"
     Public Const Page1CellPartialBreastFeeding As String = "FNS798P1_PARTIAL_BREASTFEEDING_"
     Public Const Page1CellPostPartum As String = "FNS798P1_POSTPARTUM_"
     Public Const Page1CellInfantsFullyBreastfed As String = "FNS798P1_INFANTS_FULLY_BREASTFED_"
     Public Const Page1CellInfantsPartiallyBreastfed As String = "FNS798P1_INFANTS_PARTIALLY_BREASTFED_"
     Public Const Page1CellInfantsFullyFormulaFed As String = "FNS798P1_INFANTS_FULLY_FORMULAFED_"
     Public Const Page1CellChildren As String = "FNS798P1_CHILDREN_"
     Public Const Page1CellNetFedCostFood As String = "FNS798P1_NETFEDCOST_FOOD"
     Public Const Page1CellNetFedCostNSA As String = "FNS798P1_NETFEDCOST_NSA"

     'Page 2 Cells
     Public Const Page1CellCertOfficer As String = "FNS798P2_CertOfficer"
     ''' <summary>
     ''' Named ranges on the second page for the certifying officer's phone, net federal cost and
     ''' remarks.
     ''' </summary>
     Public Const Page2CellTelephone As String = "FNS798P2_Phone"
     Public Const Page2CellNetFedCostFood As String = "FNS798P2_NETFEDCOST_FOOD"
     Public Const Page2CellNetFedCostNSA As String = "FNS798P2_NETFEDCOST_NSA"
     Public Const Page2CellRemarks As String = "FNS798P2_Remarks"

     'Page 3 Cells
     Public Const Page3CellHeadingOblig As String = "FNS798P3_HDG_OBLIGATIONS"

     ' Page 4 Cells
     Public Const Page3CellHeadingFormulaRebate As String = "FNS798P4_HDG_FORMULAREBATE"

     ' Page 5 Cells
     Public Const Page3CellHeadingMilkRebate As String = "FNS798P5_HDG_MILKREBATE"

     ' Rows
     Public Const ColARow3ActualOutlays As String = "ACTUAL OUTLAYS"

#End Region

#Region " Constructors "
     ''' <summary>
     ''' Keeps the supplied service object for later use. The Excel application has already been
     ''' created by the field initializer at this point.
     ''' </summary>
     Public Sub New(ByVal ServiceInstance As Object)
         mWebServiceInstance = ServiceInstance
     End Sub
#End Region

#Region " Main Processing Method "
     ''' <summary>
     ''' Control flow: heading data, then content, then the template copy. Only if the copy succeeds
     ''' is the workbook opened, filled sheet by sheet, recalculated, saved and shown. Any exception
     ''' from these steps reaches the outer Catch, which shuts Excel down before rethrowing.
     ''' </summary>
     Public Sub BuildXLS()
         Try
             'Set up heading information
             GetHeadingData()

             'Get spreadsheet content
             Try
                 ' Content errors are wrapped in an ApplicationException whose message adds a
                 ' prefix, and the original is kept as InnerException. Errors from GetHeadingData
                 ' are not wrapped here.
                 GetSpreadsheetContent()
             Catch ex As Exception
                 Throw New ApplicationException("Financial report content missing. " & vbCrLf & ex.Message, ex)
             End Try

             'Copy blank template
             If CopySpreadSheet() Then
                 'Open copied file
                 mExcelApplication.Workbooks.Open(mOutputExcelFilename)
                 ' Activating the first window makes the later Sheets and Range selections act on
                 ' the workbook just opened.
                 mExcelApplication.Windows(1).Activate()

                 'Fill in budget workbook's sheets
                 Build_FNS798_Page1()
                 ' Sheets are filled in page order. The last five share one builder, chosen by the
                 ' WorkSheetTypeEnum value, each reading the data gathered earlier for that type.
                 Build_FNS798_Page2()
                 Build_FNS798_Page3()
                 Build_FNS798_Page4()
                 Build_FNS798_Page5()
                 Build_FNS798_OutlayWorksheet(WorkSheetTypeEnum.InfantFruitAndVegetable)
                 Build_FNS798_OutlayWorksheet(WorkSheetTypeEnum.InfantMeat)
                 Build_FNS798_OutlayWorksheet(WorkSheetTypeEnum.Juice)
                 Build_FNS798_OutlayWorksheet(WorkSheetTypeEnum.Cereal)
                 Build_FNS798_OutlayWorksheet(WorkSheetTypeEnum.DirectShip)

                 ' Page 1 is selected with A7 chosen before saving, so that is where the user
                 ' lands when Excel becomes visible.
                 mExcelApplication.Sheets(Report798Page1).Select()
                 mExcelApplication.Range("A7").Select()

                 'Recalculate and save workbook with changes to budget contract sheets
                 mExcelApplication.Calculate()
                 ' Calculate runs before Save so the saved file holds current formula results for
                 ' the values just written.
                 mExcelApplication.ActiveWorkbook.Save()

                 'Maximize Excel window
                 mExcelApplication.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

                 'Let user see complied data in Excel
                 mExcelApplication.Visible = True
             Else
                 ' Raised when CopySpreadSheet returns False. The outer Catch then closes Excel
                 ' like any other failure.
                 Throw New System.ApplicationException("Financial report error building 798 excel sheet.")
             End If

         Catch ex As Exception
             ' Clean up anything
             Try
                 ' Turning off alerts stops Close from prompting to save changes. The empty Catch
                 ' swallows cleanup errors so that the original exception is the one rethrown.
                 mExcelApplication.DisplayAlerts = False
                 mExcelApplication.Workbooks.Close()
                 mExcelApplication.Quit()
             Catch
             End Try
             ' Passes the original exception on to the caller, after Excel has been told to close.
             WIC.Common.Utilities.Rethrow(ex)

         Finally
             ' Runs on success and on failure alike. On success Excel stays open and visible for
             ' the user and only this reference is dropped; any later use of mExcelApplication in
             ' this object would find Nothing.
             mExcelApplication = Nothing

         End Try
     End Sub
#End Region

#Region " Get Data Method "
     ''' <summary>
     ''' Fills all member arrays before any sheet is written: participation first, then obligations,
     ''' then one outlay pass for each worksheet type.
     ''' </summary>
     Private Sub GetSpreadsheetContent()

         Try
             'Participation worksheet data
             GetParticipationReportContent()

             'Obligation worksheet data
             GetObligationWorksheetContent()

             'Worksheet outlays
             GetWorksheetOutlays(WorkSheetTypeEnum.Formula)
             ' The same routine runs once for each WorkSheetTypeEnum value. Formula and Milk are
             ' gathered here even though BuildXLS fills those sheets through Build_FNS798_Page4
             ' and Build_FNS798_Page5.
             GetWorksheetOutlays(WorkSheetTypeEnum.Milk)
             GetWorksheetOutlays(WorkSheetTypeEnum.InfantFruitAndVegetable)
             GetWorksheetOutlays(WorkSheetTypeEnum.InfantMeat)
             GetWorksheetOutlays(WorkSheetTypeEnum.Juice)
             GetWorksheetOutlays(WorkSheetTypeEnum.Cereal)
             GetWorksheetOutlays(WorkSheetTypeEnum.DirectShip)

         Catch ex As Exception
             ' Rethrows to BuildXLS, which wraps the error with the "Financial report content
             ' missing" message.
             WIC.Common.Utilities.Rethrow(ex)
         End Try
     End Sub

     ''' <summary>
     ''' Gathers the Page 1 financial lines in sequence, then the status counts and the migrant
     ''' unduplicated count.
     ''' </summary>
     Private Sub GetParticipationReportContent()

         Try
             'Agency Obligations
             GetAdjGrossObligations()

             'Estimated Rebates
             GetEstmtRebates()

             'Agency Gross Outlays
             GetGrossOutlays()

             'Get Unliquidated Obligations on the September report
             If AccountingPeriod = FiscalYear & gsENDMONTH Then
                 ' Runs only for the end-of-year period, for example AccountingPeriod "201509"
                 ' with FiscalYear "2015". For any other period this call is skipped.
                 GetUnliquidatedOblg()
             End If

             'Agency Rebates Billed
             GetRebatesBilled()

             'Agency Program Income
             GetProgramIncome()

             'Agency Other Credits
             GetOtherCredits()

             'Status Counts
             GetStatusCounts()

             'Migrant Undup Count
             GetMigrantUndupCount()

         Catch ex As Exception
             WIC.Common.Utilities.Rethrow(ex)
         End Try
     End Sub

     ''' <summary>
     ''' Fetches the least and greatest paid dates for food voucher cost before fetching the food
     ''' cost data itself, in that order.
     ''' </summary>
     Private Sub GetObligationWorksheetContent()
         Try
             'Pick up dates of greatest and least food voucher cost
             GetMinMaxPaidDates()

             'Food Cost Data
             GetFoodObligations()

         Catch exp As Exception
             ' Passes any failure up to GetSpreadsheetContent, which in turn rethrows it to
             ' BuildXLS.
             WIC.Common.Utilities.Rethrow(exp)
         End Try
     End Sub
#End Region

 End Class
