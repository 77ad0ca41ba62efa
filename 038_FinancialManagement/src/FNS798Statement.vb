' Builds two Excel financial spreadsheets. FNS798Statement takes a fiscal year, an accounting
' period in YYYYMM form, an officer and a phone number. It reads the template name and
' process-control data through two late-bound service objects, works out month codes and date
' windows from the period, and loads them all into an ExcelFNS798 before calling BuildXLS.
' FundBudget fills an ExcelFundBudget with fund details and an October-to-September window, then
' builds from statement 33333. Set the properties and service objects before calling either
' CreateSpreadSheet.
Imports Wic.FinancialManagement
Imports Wic.Utilities
Imports Wic.Shared
Imports Wic.ServiceAgents
Imports DRALENIA.BPDS.DataAccess

#Region "FNS798Statement"
Public Class FNS798Statement
	''' <summary>
	''' Holds the four statement values that the properties below read and write.
	''' </summary>
	Private Class FNS798StatementInfo
		Public mFiscalYear As String
		Public mAccountingPeriod As String
		Public mCertifyingOfficer As String
		Public mTelephone As String
	End Class

#Region "Class Members"
	Private mStatementInfo As FNS798StatementInfo = New FNS798StatementInfo
	''' <summary>
	''' Declared As Object, so GetStatement and GetProcessControlInfo are bound at run time. The
	''' default plain Object has neither member, so callers must assign real service objects before
	''' CreateSpreadSheet.
	''' </summary>
	Private mFinancialsWebServiceInstance As Object = New Object
	Private mSystemWebServiceInstance As Object = New Object

	''' <summary>
	''' The last day of a month is formatted with this pattern and then parsed back with CDate to
	''' get its day number.
	''' </summary>
	Private Const StandardDateFormat As String = "MM/dd/yyyy"
	''' <summary>
	''' Passed to GetStatement to fetch the record whose StatementTemplateName names the workbook
	''' template.
	''' </summary>
	Private Const FNS798StatementId As String = "11111"

#End Region

#Region "Properties"

	Public Property FiscalYear() As String
		Get
			Return mStatementInfo.mFiscalYear
		End Get
		Set(ByVal Value As String)
			' Each setter trims its value, so assigning Nothing throws instead of storing Nothing.
			mStatementInfo.mFiscalYear = Value.Trim
		End Set
	End Property

	Public Property AccountingPeriod() As String
		Get
			Return mStatementInfo.mAccountingPeriod
		End Get
		Set(ByVal Value As String)
			mStatementInfo.mAccountingPeriod = Value.Trim
		End Set
	End Property

	Public Property CertifyingOfficer() As String
		Get
			Return mStatementInfo.mCertifyingOfficer
		End Get
		Set(ByVal Value As String)
			mStatementInfo.mCertifyingOfficer = Value.Trim
		End Set
	End Property

	Public Property Telephone() As String
		Get
			Return mStatementInfo.mTelephone
		End Get
		Set(ByVal Value As String)
			mStatementInfo.mTelephone = Value.Trim
		End Set
	End Property


	Public Property FinancialsWebServiceInstance() As Object
		Get
			Return mFinancialsWebServiceInstance
		End Get
		Set(ByVal Value As Object)
			mFinancialsWebServiceInstance = Value
		End Set
	End Property

	Public Property SystemWebServiceInstance() As Object
		Get
			Return mSystemWebServiceInstance
		End Get
		Set(ByVal Value As Object)
			mSystemWebServiceInstance = Value
		End Set
	End Property

#End Region

#Region "Methods"
	''' <summary>
	''' Expects AccountingPeriod as YYYYMM. Every ExcelFNS798 property is set first, because
	''' BuildXLS runs last.
	''' </summary>
	Public Sub CreateSpreadSheet()
		Dim ExcelFNS798 As ExcelFNS798
		Dim Statement As New WIC.FinancialManagement.Statement
		Dim ProcessControl As ProcessControl
		Dim CloseOutYr As String
		Dim CloseOutMon As String
		Dim tDay As String

		Dim XML As Translator
		ProcessControl = New ProcessControl
		ExcelFNS798 = New ExcelFNS798(mFinancialsWebServiceInstance)


		Try

			' The year and month stay strings and are converted implicitly wherever DateSerial and
			' the arithmetic need numbers.
			CloseOutYr = Left(AccountingPeriod, 4)
			CloseOutMon = Right(AccountingPeriod, 2)
			ExcelFNS798.FiscalYear = FiscalYear
			ExcelFNS798.AccountingPeriod = AccountingPeriod
			ExcelFNS798.CertifyingOfficer = CertifyingOfficer
			ExcelFNS798.Telephone = Telephone
			XML = New Translator
			XML.fromXML(mFinancialsWebServiceInstance.GetStatement(FNS798StatementId), Statement)
			ExcelFNS798.XLSName = Statement.StatementTemplateName
			ExcelFNS798.XLSPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports"
			ExcelFNS798.XLSDest = AppDomain.CurrentDomain.BaseDirectory & "..\Output\FinancialStatements"

			' CloseMonthEndDateYYYYMM and the federal start and stop MMDD values below all come
			' from this process-control record.
			XML.fromXML(mSystemWebServiceInstance.GetProcessControlInfo(), ProcessControl)
			ExcelFNS798.ProcessCtlCloseOutCYM = ProcessControl.CloseMonthEndDateYYYYMM
			ExcelFNS798.CurrentMonth = AccountingPeriod
			' DateSerial rolls an out-of-range month into the next or previous year. For 202401,
			' month 0 gives PriorMonth 202312 and month -1 gives CloseoutMonth 202311. For 202412,
			' month 13 gives NextMonth 202501.
			ExcelFNS798.PriorMonth = DateSerial(CloseOutYr, CloseOutMon - 1, 1).Year.ToString & DateSerial(CloseOutYr, CloseOutMon - 1, 1).Month.ToString.PadLeft(2, "0")
			ExcelFNS798.CloseoutMonth = DateSerial(CloseOutYr, CloseOutMon - 2, 1).Year.ToString & DateSerial(CloseOutYr, CloseOutMon - 2, 1).Month.ToString.PadLeft(2, "0")
			ExcelFNS798.NextMonth = DateSerial(CloseOutYr, CloseOutMon + 1, 1).Year.ToString & DateSerial(CloseOutYr, CloseOutMon + 1, 1).Month.ToString.PadLeft(2, "0")

			' The string month is compared numerically with each Case. October through December
			' set the fiscal window from the period's own year plus one. The other months use the
			' prior year through the period's year.
			Select Case CloseOutMon
				Case 10
					' Subtracting 200 from the MMDD number moves its month back two and keeps the
					' day, padded to four digits. A start of 1001 would give 0801, so
					' StartDateCYMD becomes 20240801 for 2024.
					ExcelFNS798.StartDateCYMD = CloseOutYr & CStr(ProcessControl.FederalStartMMDD - 200).PadLeft(4, "0"c)
					' The first of next month minus one day gives the month's last day. For 202410
					' that is 10/31/2024, so EndDateCYMD is 20241031.
					tDay = DateSerial(CloseOutYr, CloseOutMon + 1, 1).AddDays(-1).ToString(StandardDateFormat)
					ExcelFNS798.EndDateCYMD = CloseOutYr & (CloseOutMon) & DateAndTime.Day(CDate(tDay))

					ExcelFNS798.FiscalBeginDateCYMD = CloseOutYr & ProcessControl.FederalStartMMDD
					ExcelFNS798.FiscalBeginDateCYM = Mid(ExcelFNS798.FiscalBeginDateCYMD, 1, 6)

					' Numeric addition first (2024 + 1 = 2025), then the stop MMDD is appended.
					ExcelFNS798.FiscalEndDateCYMD = CDbl(CloseOutYr) + 1 & ProcessControl.FederalStopMMDD
					ExcelFNS798.FiscalEndDateCYM = Mid(ExcelFNS798.FiscalEndDateCYMD, 1, 6)

				Case 11
					ExcelFNS798.StartDateCYMD = CloseOutYr & CStr(ProcessControl.FederalStartMMDD - 100).PadLeft(4, "0"c)
					tDay = DateSerial(CloseOutYr, CloseOutMon + 1, 1).AddDays(-1).ToString(StandardDateFormat)
					ExcelFNS798.EndDateCYMD = CloseOutYr & (CloseOutMon) & DateAndTime.Day(CDate(tDay))

					ExcelFNS798.FiscalBeginDateCYMD = CloseOutYr & ProcessControl.FederalStartMMDD
					ExcelFNS798.FiscalBeginDateCYM = Mid(ExcelFNS798.FiscalBeginDateCYMD, 1, 6)

					ExcelFNS798.FiscalEndDateCYMD = CDbl(CloseOutYr) + 1 & ProcessControl.FederalStopMMDD
					ExcelFNS798.FiscalEndDateCYM = Mid(ExcelFNS798.FiscalEndDateCYMD, 1, 6)

				Case 12
					ExcelFNS798.StartDateCYMD = CloseOutYr & ProcessControl.FederalStartMMDD
					tDay = DateSerial(CloseOutYr, CloseOutMon + 1, 1).AddDays(-1).ToString(StandardDateFormat)
					ExcelFNS798.EndDateCYMD = CloseOutYr & (CloseOutMon) & DateAndTime.Day(CDate(tDay))

					ExcelFNS798.FiscalBeginDateCYMD = CloseOutYr & ProcessControl.FederalStartMMDD
					ExcelFNS798.FiscalBeginDateCYM = Mid(ExcelFNS798.FiscalBeginDateCYMD, 1, 6)

					ExcelFNS798.FiscalEndDateCYMD = CDbl(CloseOutYr) + 1 & ProcessControl.FederalStopMMDD
					ExcelFNS798.FiscalEndDateCYM = Mid(ExcelFNS798.FiscalEndDateCYMD, 1, 6)

				Case Else
					' For months 01 to 09 both the start and the fiscal begin fall in the previous
					' calendar year, and the fiscal end falls in this one.
					ExcelFNS798.StartDateCYMD = (CDbl(CloseOutYr) - 1) & ProcessControl.FederalStartMMDD
					tDay = DateSerial(CloseOutYr, CloseOutMon + 1, 1).AddDays(-1).ToString(StandardDateFormat)
					ExcelFNS798.EndDateCYMD = CloseOutYr & (CloseOutMon) & DateAndTime.Day(CDate(tDay))

					ExcelFNS798.FiscalBeginDateCYMD = (CDbl(CloseOutYr) - 1) & ProcessControl.FederalStartMMDD
					ExcelFNS798.FiscalBeginDateCYM = Mid(ExcelFNS798.FiscalBeginDateCYMD, 1, 6)

					ExcelFNS798.FiscalEndDateCYMD = CloseOutYr & ProcessControl.FederalStopMMDD
					ExcelFNS798.FiscalEndDateCYM = Mid(ExcelFNS798.FiscalEndDateCYMD, 1, 6)
			End Select

			'closeout data
			ExcelFNS798.StartDateCYM = Mid(ExcelFNS798.StartDateCYMD, 1, 6)
			' The first six characters give YYYYMM.
			ExcelFNS798.EndDateCYM = Mid(ExcelFNS798.EndDateCYMD, 1, 6)
			'year-to-date data
			ExcelFNS798.ThroughDateCYM = ExcelFNS798.EndDateCYM
			' Year-to-date runs through the same day as the closeout end.
			ExcelFNS798.ThroughDateCYMD = ExcelFNS798.EndDateCYMD

			' Both sides are six-digit YYYYMM strings, so comparing them as text keeps date order.
			' It marks the final closeout only in the fiscal end month, and only if that month is
			' not later than the processed closeout month.
			If ExcelFNS798.CurrentMonth = ExcelFNS798.FiscalEndDateCYM AndAlso
			   ExcelFNS798.CurrentMonth <= ExcelFNS798.ProcessCtlCloseOutCYM Then
				ExcelFNS798.IsFinalCloseOutReport = True
			End If

			ExcelFNS798.BuildXLS()

		Catch ex As Exception
			Throw ex
		Finally
			' Drops the references whether the build succeeded or threw.
			ExcelFNS798 = Nothing
			ProcessControl = Nothing
			Statement = Nothing
		End Try

	End Sub

#End Region

End Class
#End Region

 ''' <summary>
 ''' Fund budget spreadsheet. Its three trimmed properties feed ExcelFundBudget.
 ''' </summary>
 Public Class FundBudget
   Private Structure FundBudgetStruct
     Public Fund As String
     Public FundName As String
     Public AccountingPeriod As String
   End Structure

   Private mFundBudget As FundBudgetStruct

#Region "Properties"

   Public Property AccountingPeriod() As String
     Get
       Return mFundBudget.AccountingPeriod
     End Get
     Set(ByVal Value As String)
       mFundBudget.AccountingPeriod = Value.Trim
     End Set
   End Property

   Public Property Fund() As String
     Get
       Return mFundBudget.Fund
     End Get
     Set(ByVal Value As String)
       mFundBudget.Fund = Value.Trim
     End Set
   End Property

   Public Property FundName() As String
     Get
       Return mFundBudget.FundName
     End Get
     Set(ByVal Value As String)
       mFundBudget.FundName = Value.Trim
     End Set
   End Property

#End Region

#Region "Methods"
   ''' <summary>
   ''' Expects AccountingPeriod as YYYYMM. Unlike FNS798Statement, it uses the shared
   ''' ServiceInstance rather than injected service objects.
   ''' </summary>
   Public Sub CreateSpreadSheet()
     Dim ExcelFundBudget As ExcelFundBudget
     Dim aYear, CloseOutMon As Integer
     Dim MonthBegin As Date
     Dim FinancialStatement As WIC.FinancialManagement.Statement
     Dim XML As Translator

     Try
       FinancialStatement = New WIC.FinancialManagement.Statement
       ExcelFundBudget = New ExcelFundBudget

       ExcelFundBudget.FundID = Fund
       ExcelFundBudget.FundName = FundName
       ExcelFundBudget.AccountingPeriod = AccountingPeriod
       CloseOutMon = Right(AccountingPeriod, 2)
       aYear = Left(AccountingPeriod, 4)
       ' FiscalYear gets the period's calendar year, before aYear is reused for the fiscal year.
       ExcelFundBudget.FiscalYear = aYear
       MonthBegin = CDate(CloseOutMon & "/01/" & aYear)
       ' The last four characters of the fiscal year for the first of the period's month replace
       ' aYear.
       aYear = Right(WIC.Common.Utilities.GetFiscalYearForDate(MonthBegin).ToString, 4)
       ' The window is fixed from October to September. If aYear is 2024, it runs from 202310 to
       ' 202409.
       ExcelFundBudget.FedStartDateCYM = aYear - 1 & "10"
       ExcelFundBudget.FedEndDateCYM = aYear & "09"

       XML = New Translator
       ' Only the template name is taken from statement 33333. Output goes to the same Reports and
       ' Output folders as FNS798.
       XML.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetStatement(33333), FinancialStatement)
       ExcelFundBudget.XLSName = FinancialStatement.StatementTemplateName
       ExcelFundBudget.XLSPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports"
       ExcelFundBudget.XLSDest = AppDomain.CurrentDomain.BaseDirectory & "..\Output\FinancialStatements"
       ExcelFundBudget.BuildXLS()
       XML = Nothing
     Catch ex As Exception
       Throw ex
     End Try
   End Sub
#End Region

 End Class
