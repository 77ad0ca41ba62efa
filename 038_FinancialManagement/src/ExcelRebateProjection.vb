' Builds a rebate projection Excel workbook for one redemption month and base food category,
' optionally limited to one supplier. CreateSpreadSheet derives the month's date bounds, reads the
' template file name from the financial services and calls BuildXLS. BuildXLS creates and fills
' two temp tables: one with redeemed food instrument items and one with rebate schedules in effect
' at month end. It then copies the template to a timestamped file, opens it, and lets
' BuildRebateProjectionPage1 join the tables and write rows, subtotals and supplier totals. The
' workbook is then calculated, saved and shown. All state passes through fields that
' CreateSpreadSheet sets first, and the temp tables and Excel are always released in BuildXLS's
' Finally block.
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop

Imports WIC.ServiceAgents
Imports WIC.Reporting
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Each instance starts Excel when it is constructed, through the mExcelApplication initializer.
''' BuildXLS sets that field to Nothing when it finishes, so an instance serves a single
''' CreateSpreadSheet call.
''' </summary>
Public Class ExcelRebateProjection

    '****************************************************************************************************************
    'Description:   The functionality in this class contained and replicated the population of a spreadsheet 
    'from within the financial module.  This code and functionality will be moved to the reporting module.
    '****************************************************************************************************************

    ' Added a qualifier.
    Private Const DBQualifier As String = "dbo."

    ' Field will hold current date.
    Private mReportDate As String

    ' Work variables for interfacing with Excel.
    Private mExcelApplication As Excel.Application = New Excel.ApplicationClass
    ''' <summary>
    ''' Full path of the timestamped copy made by CopySpreadSheet. BuildXLS opens this file and
    ''' ActiveWorkbook.Save writes back to it, so the template file is left as it was.
    ''' </summary>
    Private mExcelFilename As String
    ''' <summary>
    ''' Template file name from the statement record; CopySpreadSheet splits it at its first dot
    ''' into base name and extension.
    ''' </summary>
    Private mXLSName As String
    ''' <summary>
    ''' Template folder and output folder, both relative to the application base directory and set
    ''' in CreateSpreadSheet before BuildXLS uses them.
    ''' </summary>
    Private mXLSPath As String
    Private mXLSDest As String
    ' The category id to retrieve.
    Private mBaseFoodCategoryId As String
    ''' <summary>
    ''' A value above zero limits the page query to that supplier's rebate rows; zero or less keeps
    ''' every supplier.
    ''' </summary>
    Private mSupplierId As Integer
    ''' <summary>
    ''' Appended to whatever text the template already holds in the RebateP1_Commodity cell.
    ''' </summary>
    Private mBaseFoodCategoryDesc As String

    ' PYR/PMO 1360
    ' "Selected" Month and Year to derive start and end rebate dates.
    Private mSelectedMonth As String
    ''' <summary>
    ''' Year and month come from the yyyyMM RedemptionMonth argument; the month text goes through
    ''' CInt and MonthName, so it must be a valid month number.
    ''' </summary>
    Private mSelectedYear As String
    Private mSelectedYearMonth As String

    ' "System" date parameters.
    Private mSystemMonth As String = Today.Month.ToString.PadLeft(2, "0")
    Private mSystemYear As String = Today.Year.ToString
    ''' <summary>
    ''' Field initializers run in declaration order, so this concatenation needs mSystemYear and
    ''' mSystemMonth to stay declared above it.
    ''' </summary>
    Private mSystemYearMonth As String = mSystemYear & mSystemMonth

    ' Start and End Dates.
    Private mStartDate As String
    ''' <summary>
    ''' Both are MM/dd/yyyy strings embedded as SQL literals: the start is the first of the selected
    ''' month and the end is its last day.
    ''' </summary>
    Private mEndDate As String

    ' PYR 1926 Advanced Changed Time
    Private mChangeDtTime As String

    ' Tempory tables.
    Private mTempFoodDistTable As String
    ''' <summary>
    ''' Filled from GetTempTableName in BuildXLS. DropTempTables uses these names to clean up and
    ''' skips any name that is empty.
    ''' </summary>
    Private mTempRebateTable As String


    ''' <summary>
    ''' Entry point. Stores the parameters, derives the date bounds from RedemptionMonth, loads the
    ''' template name and hands off to BuildXLS. RedemptionMonth must be at least six characters in
    ''' yyyyMM form, because Substring raises an error on shorter text.
    ''' </summary>
    Public Sub CreateSpreadSheet(ByVal RedemptionMonth As String, ByVal BaseFoodCategoryId As String, ByVal SupplierId As Integer, ByVal BaseFoodCategoryDesc As String)

        Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim ReportTemplate As WIC.FinancialManagement.Statement

        ReportTemplate = New WIC.FinancialManagement.Statement
        mBaseFoodCategoryId = BaseFoodCategoryId
        mSupplierId = SupplierId

        ' Save desc.
        mBaseFoodCategoryDesc = BaseFoodCategoryDesc

        ' Set & save the global "Selected" Month/Year.
        mSelectedMonth = RedemptionMonth.Substring(4, 2)
        ' In a yyyyMM value, characters 0 to 3 are the year and 4 to 5 are the month.
        mSelectedYear = RedemptionMonth.Substring(0, 4)
        mSelectedYearMonth = RedemptionMonth

        '  Set the End of the Month.
        mStartDate = mSelectedMonth & "/01/" & mSelectedYear
        Dim dMonth As Integer = CInt(mSelectedMonth)
        Dim dYear As Integer = CInt(mSelectedYear)
        ' DateSerial with day 0 gives the last day of the previous month, so month + 1 with day 0
        ' is the last day of the selected month. February in a leap year gives the 29th. Month 12
        ' asks for month 13, which DateSerial rolls into the next year, so the result is the 31st.
        mEndDate = CType((DateSerial(dYear, dMonth + 1, 0)), String)
        ' The Date is turned into a String and back into a DateTime using the current culture both
        ' ways, then reformatted as MM/dd/yyyy.
        mEndDate = Format(CType(mEndDate, DateTime), "MM/dd/yyyy")
        mChangeDtTime = Format(CType(mEndDate, DateTime), "yyyyMMdd")
        ' The yyyyMMdd end date plus this suffix is the upper bound for
        ' PEERGROUPFOODITEMHISTORY.CHANGEDTTIME in InsertIntoTempFoodDistTable. Because 9 is the
        ' highest digit, the suffix sorts after any HH:mm:ss text on that day when compared as
        ' text.
        mChangeDtTime = mChangeDtTime & " 99:99:99"


        ' Set the report date to the current system date.
        mReportDate = Today().ToString("MM/dd/yyyy")

        ' The statement record fetched from the financial services is translated into the
        ' Statement object, and its StatementTemplateName names the workbook template to copy.
        Try

            ' Retrieve the rebate schedule xls spreadsheet name.
            Translator.fromXML(ServiceInstance.FinancialServices().GetStatement(10004), ReportTemplate)

            'Build the spreadsheet.
            mXLSName = ReportTemplate.StatementTemplateName
            ' The template is read from Reports and the copy is written under
            ' Output\FinancialStatements; both folders are resolved one level above the
            ' application base directory.
            mXLSPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports"
            mXLSDest = AppDomain.CurrentDomain.BaseDirectory & "..\Output\FinancialStatements"

            'Build the Excel Spreadsheet.
            BuildXLS()

        Catch ex As System.Exception
            ' When BuildXLS has run, its Finally block has already released Excel and cleared the
            ' field, so this call returns at once. It matters for failures raised before BuildXLS,
            ' such as the statement lookup, when the Excel started at construction is still
            ' running.
            ReleaseExcel()
            Throw (ex)

        Finally

            Translator = Nothing
            ReportTemplate = Nothing

        End Try

    End Sub


    ''' <summary>
    ''' Runs the build in a fixed order: get two temp table names, create and fill those tables,
    ''' copy the template, open it, write the page, then calculate, save and show Excel. The outer
    ''' Finally drops the temp tables and releases Excel whether or not any step failed.
    ''' </summary>
    Private Sub BuildXLS()

        Try

            Try

                mTempFoodDistTable = ServiceInstance.FinancialServices().GetTempTableName()
                mTempRebateTable = ServiceInstance.FinancialServices().GetTempTableName()

                ' Both names must be non-empty before any table is created or filled. VB's And
                ' evaluates both Len calls.
                If Len(mTempFoodDistTable) > 0 And Len(mTempRebateTable) > 0 Then

                    ' Create work tables.
                    CreateTempFoodDistTable()
                    CreateTempRebateTable()

                    ' Insert rows into work tables.
                    InsertIntoTempFoodDistTable()
                    ' The food distribution table is filled before the rebate table, but the two
                    ' inserts do not depend on each other; only the page query joins them.
                    InsertIntoTempRebateTable()

                End If

            Catch ex As Exception
                ' Any failure while creating or loading the tables is wrapped with this message
                ' and the original exception as inner exception. The Finally below still drops
                ' whichever tables exist.
                Throw New ApplicationException("Error encountered retrieving spreadsheet content.", ex)

            End Try

            ' Copy the spreadsheet.
            If CopySpreadSheet() Then

                ' Open the spreadsheet.
                Me.mExcelApplication.Workbooks.Open(mExcelFilename)
                ' Activating the opened workbook's window matters because every later Range and
                ' Sheets call goes through the Application object, which acts on the active
                ' workbook and sheet.
                Me.mExcelApplication.Windows(1).Activate()

                ' Order matters here. Calculate evaluates the SUM and product formulas written by
                ' the page builder before Save stores the file. Visible is set last because
                ' ReleaseExcel leaves Excel running only when it is visible.
                Try

                    ' Build page.
                    BuildRebateProjectionPage1()

                    ' Select rebate schedule.
                    Me.mExcelApplication.Sheets("Rebate Projection").Select()

                    ' Select first cell.
                    Me.mExcelApplication.Range("A1").Select()

                    ' Calculate Spreadsheet.
                    Me.mExcelApplication.Calculate()

                    ' Save spreadsheet.
                    Me.mExcelApplication.ActiveWorkbook.Save()

                    ' Maximize Excel Application
                    Me.mExcelApplication.Application.WindowState = Excel.XlWindowState.xlMaximized

                    ' Make spreadsheet visible.
                    Me.mExcelApplication.Visible = True

                Catch ex As System.Exception
                    Throw New ApplicationException("Financial report error building Rebate Projection spreadsheet.", ex)

                End Try

            Else
                Throw New ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If


        Catch ex As Exception
            Throw ex

        Finally

            ' Drop temp tables.
            Me.DropTempTables()

            ' If the workbook was made visible, ReleaseExcel leaves Excel open for the user. After
            ' an earlier failure it closes the workbooks without prompts and quits Excel.
            ReleaseExcel()
            mExcelApplication = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Closes the workbooks and quits Excel unless the spreadsheet was shown to the user.
    ''' </summary>
    Private Sub ReleaseExcel()
        ' Returns at once when the field is already Nothing, so the second call from the
        ' CreateSpreadSheet handler has no further effect.
        If mExcelApplication Is Nothing Then Return
        If Not mExcelApplication.Visible Then
            ' Suppressing alerts keeps Close from waiting on a save prompt for the changed
            ' workbook.
            mExcelApplication.DisplayAlerts = False
            mExcelApplication.Workbooks.Close()
            mExcelApplication.Quit()
        End If
        ' The field is cleared in both branches; a visible Excel keeps running on its own.
        mExcelApplication = Nothing
    End Sub


    ''' <summary>
    ''' Builds and issues a CREATE TABLE for the redemption work table. Its column order must match
    ''' the SELECT list in InsertIntoTempFoodDistTable, because that INSERT names no columns.
    ''' </summary>
    Private Sub CreateTempFoodDistTable()
        ' This method will create the temporary table used for
        ' further manipulation and retrieval for the rebate projection spreadsheet report.

        ' Build the create table statement.
        Dim strSQL As String = "CREATE TABLE " & DBQualifier & mTempFoodDistTable & "  ( "

        ' Holds the MM/yyyy text, seven characters, built from the yyyyMM participation date.
        strSQL += "PARTICIPATIONDATE varchar(7), "
        strSQL += "DISTRIBUTIONITEMID numeric(10), "
        strSQL += "DESCRIPTION varchar(60), "
        strSQL += "FORMULASOURCE varchar(135), "
        strSQL += "FORMULATIONBASE varchar(135), "
        strSQL += "FORMULATIONFORMAT varchar(135), "
        strSQL += "FORMULATYPE varchar(135), "
        strSQL += "PEERGROUP numeric(2), "
        strSQL += "AVERAGEPRICE numeric(5,2), "
        strSQL += "ACTUALREDEEMEDDOLLARS numeric(7,2), "
        ' Estimated redeemed units, computed by the CASE expression in
        ' InsertIntoTempFoodDistTable.
        strSQL += "ESTIMATEDNBRUNITSRDM numeric(12), "
        ' The issue date is later matched against each rebate agreement's effective and expiration
        ' dates in the page query.
        strSQL += "ISSUEDDATE datetime "

        strSQL += ") "
        Try

            'Issue the create.
            ServiceInstance.FinancialServices().CreateTable(strSQL)

        Catch ex As System.Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the rebate work table. As with the redemption table, the column order must match the
    ''' SELECT in InsertIntoTempRebateTable, since that INSERT lists no columns.
    ''' </summary>
    Private Sub CreateTempRebateTable()

        ' Build the create table statement.
        Dim strSQL As String = "CREATE TABLE " & DBQualifier & mTempRebateTable & "  ( "
        strSQL += "SUPPLIERID numeric(10), "
        strSQL += "SUPPLIERNAME varchar(50), "
        strSQL += "PRODUCTID numeric(10), "
        strSQL += "PRODUCTDESC varchar(100), "
        ' The rebate per unit keeps five decimal places; the page multiplies it by the estimated
        ' units in column O.
        strSQL += "REBATEPERUNIT numeric(9,5), "
        strSQL += "DISTRIBUTIONITEMID numeric(10), "
        strSQL += "EFFECTIVEDT datetime, "
        strSQL += "EXPIRATIONDT datetime, "
        strSQL += "AGREEMENTID numeric(10), "
        strSQL += "SCHEDULEID numeric(10), "
        strSQL += "UOMCD varchar(3), "
        strSQL += "BASEFOODCATEGORYID char(1) "
        strSQL += ") "

        Try

            'Issue the create.
            ServiceInstance.FinancialServices().CreateTable(strSQL)

        Catch ex As System.Exception
            Throw (ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the redemption work table with paid food instrument items from the selected month and
    ''' base food category. Each row carries the price in effect at month end and an estimate of the
    ''' units redeemed. Category A adds descriptive formula columns and their lookups. Other
    ''' categories get a single space in those columns, so the page query's ordering and comparisons
    ''' still see a value.
    ''' </summary>
    Private Sub InsertIntoTempFoodDistTable()

        ' Build the insert statement.
        Dim strSQL As New StringBuilder

        Try
            strSQL.Append("INSERT INTO " & DBQualifier & mTempFoodDistTable & vbCrLf)

            strSQL.Append("SELECT" & vbCrLf)
            ' RIGHT 2 + '/' + LEFT 4 turns a yyyyMM participation date into MM/yyyy.
            strSQL.Append("     (RIGHT(FIS.PARTICIPATIONDATE, 2)) + '/' + (LEFT(FIS.PARTICIPATIONDATE, 4)) AS PARTICIPATIONDATE," & vbCrLf)
            strSQL.Append("     FII.DISTRIBUTIONITEMID," & vbCrLf)
            strSQL.Append("     F.DESCRIPTION," & vbCrLf)
            ' PYR 1694 Add B&I changes
            If mBaseFoodCategoryId = "A" Then                          ' check for Infant Formula
                ' ISNULL keeps a single space when a lookup finds no description, so the page's
                ' FORMULASOURCE comparisons never meet NULL.
                strSQL.Append("     ISNULL(RDSRC.DESCRIPTION,' ') AS FORMULASOURCE," & vbCrLf)
                strSQL.Append("     ISNULL(RDBAS.DESCRIPTION,' ') AS FORMULATIONBASE," & vbCrLf)
                strSQL.Append("     ISNULL(RDFMT.DESCRIPTION,' ') AS FORMULATIONFORMAT," & vbCrLf)
                strSQL.Append("     ISNULL(RDTYP.DESCRIPTION,' ') AS FORMULATYPE," & vbCrLf)
            Else
                strSQL.Append("     ' ' AS FORMULASOURCE," & vbCrLf)
                strSQL.Append("     ' ' AS FORMULATIONBASE," & vbCrLf)
                strSQL.Append("     ' ' AS FORMULATIONFORMAT," & vbCrLf)
                strSQL.Append("     ' ' AS FORMULATYPE," & vbCrLf)
            End If

            strSQL.Append("     FI.PEERGROUP," & vbCrLf)

            ' PYR-2419 - if average or good price is 0, use override price instead
            strSQL.Append("     CASE WHEN ISNULL(PGFI.OVERRIDEPRICE,0) > 0" & vbCrLf)
            ' A positive override price takes precedence. Otherwise the average price is used,
            ' which is 0 when it is missing.
            strSQL.Append("          THEN ISNULL(PGFI.OVERRIDEPRICE,0)" & vbCrLf)
            strSQL.Append("          ELSE ISNULL(PGFI.AVERAGEPRICE,0)" & vbCrLf)
            strSQL.Append("          END  AS AVERAGEPRICE," & vbCrLf)

            strSQL.Append("     FI.PAIDAMT AS ACTUALREDEEMEDDOLLARS," & vbCrLf)

            'PYR-00806
            strSQL.Append("     CASE WHEN ISNULL(PGFI.AVERAGEPRICE,0) > 0 OR" & vbCrLf)
            ' PYR-2419
            strSQL.Append("               ISNULL(PGFI.OVERRIDEPRICE,0) > 0" & vbCrLf)
            ' The outer test makes sure one of the two prices is positive, and the inner CASE
            ' divides only by a positive one, override first. So neither division can be by zero.
            strSQL.Append("          THEN" & vbCrLf)
            ' 6.8
            strSQL.Append("          CASE WHEN FII.ITEMQUANTITY <= (" & vbCrLf)

            ' PYR-2419 - if average or good price is 0, use override price instead
            strSQL.Append("               CASE WHEN ISNULL(PGFI.OVERRIDEPRICE,0) > 0" & vbCrLf)
            ' The paid amount divided by the chosen price caps the item quantity. Example: 12.00
            ' paid at a price of 4.00 gives 3. An item quantity of 2 stays 2, while a quantity of
            ' 5 becomes ROUND(3) = 3.
            strSQL.Append("               THEN (FI.PAIDAMT / ISNULL(PGFI.OVERRIDEPRICE,0))" & vbCrLf)
            strSQL.Append("               ELSE (FI.PAIDAMT / ISNULL(PGFI.AVERAGEPRICE,0))" & vbCrLf)
            strSQL.Append("               END)" & vbCrLf)
            strSQL.Append("          THEN FII.ITEMQUANTITY" & vbCrLf)
            strSQL.Append("          ELSE (CASE WHEN ISNULL(PGFI.OVERRIDEPRICE,0) > 0" & vbCrLf)
            strSQL.Append("               THEN CONVERT(INT,ROUND(FI.PAIDAMT / ISNULL(PGFI.OVERRIDEPRICE,0),0))" & vbCrLf)
            strSQL.Append("               ELSE CONVERT(INT,ROUND(FI.PAIDAMT / ISNULL(PGFI.AVERAGEPRICE,0),0))" & vbCrLf)
            strSQL.Append("               END)" & vbCrLf)
            strSQL.Append("          END" & vbCrLf)
            ' When neither price is positive, the unit estimate is 0.
            strSQL.Append("     ELSE 0" & vbCrLf)
            strSQL.Append("     END  AS ESTIMATEDNBRUNITSRDM," & vbCrLf)
            strSQL.Append("     FIS.ISSUEDDATE" & vbCrLf)
            strSQL.Append("FROM" & " dbo.FOODINSTRUMENT FI" & vbCrLf)
            strSQL.Append("     JOIN dbo.FOODINSTRUMENTSET FIS ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID" & vbCrLf)
            strSQL.Append("     JOIN dbo.FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID" & vbCrLf)

            ' These tables are comma-joined; their linking conditions are in the WHERE clause
            ' below.
            strSQL.Append("    , dbo.FOODDISTRIBUTIONITEM FDI" & vbCrLf)
            strSQL.Append("    , dbo.FOODITEM F" & vbCrLf)
            ' PYR 1694 Add B&I changes
            If mBaseFoodCategoryId = "A" Then                          ' check for Infant Formula
                ' These outer joins follow dbo.FOODITEM F in the comma list and bind to it, which
                ' is why their ON clause can refer to F.FOODITEMID. Each lookup reads the
                ' REFERENCEDICTIONARY rows of one category, keyed by EXTERNALID.
                strSQL.Append("     LEFT OUTER JOIN dbo.FOODITEMFORMULA FF ON FF.FOODITEMID = F.FOODITEMID" & vbCrLf)
                strSQL.Append("     LEFT OUTER JOIN (SELECT RD.EXTERNALID, RD.DESCRIPTION" & vbCrLf)
                strSQL.Append("                      FROM" & " dbo.REFERENCEDICTIONARY RD" & vbCrLf)
                strSQL.Append("                      WHERE RD.CATEGORY = " & "'FORMULASOURCE'" & vbCrLf)
                strSQL.Append("                     ) RDSRC ON RDSRC.EXTERNALID = FF.SOURCECD" & vbCrLf)
                strSQL.Append("     LEFT OUTER JOIN (SELECT RD.EXTERNALID, RD.DESCRIPTION" & vbCrLf)
                strSQL.Append("                      FROM" & " dbo.REFERENCEDICTIONARY RD" & vbCrLf)
                strSQL.Append("                      WHERE RD.CATEGORY = " & "'FORMULATIONBASE'" & vbCrLf)
                strSQL.Append("                     ) RDBAS ON RDBAS.EXTERNALID = FF.FORMULATIONBASE" & vbCrLf)
                strSQL.Append("     LEFT OUTER JOIN (SELECT RD.EXTERNALID, RD.DESCRIPTION" & vbCrLf)
                strSQL.Append("                      FROM" & " dbo.REFERENCEDICTIONARY RD" & vbCrLf)
                strSQL.Append("                      WHERE RD.CATEGORY = " & "'FORMULATIONFORMAT'" & vbCrLf)
                strSQL.Append("                     ) RDFMT ON RDFMT.EXTERNALID = FF.FORMULATIONFORMAT" & vbCrLf)
                strSQL.Append("     LEFT OUTER JOIN (SELECT RD.EXTERNALID, RD.DESCRIPTION" & vbCrLf)
                strSQL.Append("                      FROM" & " dbo.REFERENCEDICTIONARY RD" & vbCrLf)
                strSQL.Append("                      WHERE RD.CATEGORY = " & "'FORMULATYPE'" & vbCrLf)
                strSQL.Append("                     ) RDTYP ON RDTYP.EXTERNALID = FF.FORMULATYPE" & vbCrLf)
            End If
            strSQL.Append("    ,PEERGROUPFOODITEMHISTORY PGFI" & vbCrLf)

            ' PGH holds, per peer group and distribution item, the latest price-history change at
            ' or before the month-end cutoff. Matching PGFI.CHANGEDTTIME against it below selects
            ' the price row in effect at month end.
            strSQL.Append("    ,(SELECT P.PEERGROUP, P.DISTRIBUTIONITEMID, MAX(P.CHANGEDTTIME) AS MCHANGEDTTIME" & vbCrLf)
            strSQL.Append("      FROM" & " dbo.PEERGROUPFOODITEMHISTORY P" & vbCrLf)
            strSQL.Append("      WHERE P.CHANGEDTTIME <= " & "'" & mChangeDtTime & "'" & vbCrLf)
            strSQL.Append("      GROUP BY P.PEERGROUP, P.DISTRIBUTIONITEMID" & vbCrLf)
            strSQL.Append("     ) PGH " & vbCrLf)

            ' The paid date is bounded, inclusively, by the selected month's MM/dd/yyyy start and
            ' end strings.
            strSQL.Append("WHERE FI.PAIDDATE BETWEEN " & "'" & mStartDate & "' AND '" & mEndDate & "'" & vbCrLf)
            strSQL.Append("  AND FI.PAIDAMT IS NOT NULL" & vbCrLf)
            strSQL.Append("  AND FIS.PARTICIPATIONDATE IS NOT NULL" & vbCrLf)
            strSQL.Append("  AND FIS.ISSUEDDATE IS NOT NULL" & vbCrLf)
            ' Only instruments with COMPLIANCEBUY = 'N' are counted.
            strSQL.Append("  AND FIS.COMPLIANCEBUY = 'N'" & vbCrLf)
            strSQL.Append("  AND FII.DISTRIBUTIONITEMID = FDI.DISTRIBUTIONITEMID" & vbCrLf)
            ' Single quotes in the category id are doubled so the value stays inside the SQL
            ' string literal.
            strSQL.Append("  AND FDI.BASEFOODCATEGORYID = " & "'" & Replace(mBaseFoodCategoryId, "'", "''") & "'" & vbCrLf)

            ' PYR 1694 Add B&I changes ' check for Infant Formula
            strSQL.Append("   AND F.FOODITEMID = FII.FOODITEMID" & vbCrLf)
            If mBaseFoodCategoryId = "A" Then
                ' For category A, the food item's own category must also be A.
                strSQL.Append("   AND F.BASEFOODCATEGORYID = " & "'" & Replace(mBaseFoodCategoryId, "'", "''") & "'" & vbCrLf)
            End If
            strSQL.Append("  AND PGFI.PEERGROUP = FI.PEERGROUP" & vbCrLf)
            strSQL.Append("  AND PGFI.DISTRIBUTIONITEMID = FII.DISTRIBUTIONITEMID" & vbCrLf)
            strSQL.Append("  AND PGH.PEERGROUP = PGFI.PEERGROUP" & vbCrLf)
            strSQL.Append("  AND PGH.DISTRIBUTIONITEMID = PGFI.DISTRIBUTIONITEMID" & vbCrLf)
            ' Together with the two lines above, this keeps only the history row whose change time
            ' equals the per-group maximum from PGH.
            strSQL.Append("  AND PGH.MCHANGEDTTIME = PGFI.CHANGEDTTIME" & vbCrLf)


            If mBaseFoodCategoryId = "A" Then
                ' Category A sorts by formula source code first.
                strSQL.Append("ORDER BY FF.SOURCECD, FIS.PARTICIPATIONDATE, FII.DISTRIBUTIONITEMID" & vbCrLf)
            Else
                strSQL.Append("ORDER BY FIS.PARTICIPATIONDATE, FII.DISTRIBUTIONITEMID" & vbCrLf)
            End If

            ServiceInstance.FinancialServices().InsertDataIntoTable(strSQL.ToString)

        Catch ex As System.Exception
            Throw ex

        Finally

            strSQL = Nothing

        End Try
    End Sub

    ''' <summary>
    ''' Fills the rebate work table with agreement, supplier and product details for each product's
    ''' schedule whose adjusted effective date is the latest one on or before month end. No category
    ''' or supplier filter is applied here; the page query narrows the rows by distribution item,
    ''' issue date and optional supplier.
    ''' </summary>
    Private Sub InsertIntoTempRebateTable()

        ' Build the insert statement.
        Dim strSQL As New StringBuilder

        Try

            strSQL.Append("INSERT INTO" & " dbo." & mTempRebateTable & vbCrLf)

            strSQL.Append("SELECT RA.SUPPLIERID," & vbCrLf)
            strSQL.Append("       S.SUPPLIERNAME," & vbCrLf)
            strSQL.Append("       RAI.PRODUCTID," & vbCrLf)
            strSQL.Append("       M.PRODUCTDESC," & vbCrLf)
            strSQL.Append("       RAI.REBATEPERUNIT," & vbCrLf)
            strSQL.Append("       RARX.DISTRIBUTIONITEMID, RA.EFFECTIVEDT, RA.EXPIRATIONDT, RA.AGREEMENTID," & vbCrLf)
            strSQL.Append("       RS.SCHEDULEID, M.UOMCD, M.BASEFOODCATEGORYID" & vbCrLf)

            strSQL.Append("FROM REBATEAGREEMENT RA," & vbCrLf)
            strSQL.Append("     REBATEAGREEMENTITEM RAI," & vbCrLf)
            strSQL.Append("     REBATEAGREEMENTITEMRX RARX," & vbCrLf)
            strSQL.Append("     REBATESCHEDULE RS," & vbCrLf)
            strSQL.Append("     REBATESUPPLIER S," & vbCrLf)
            strSQL.Append("     REBATEMFCTRPRODUCT M," & vbCrLf)
            ' SRS gives, per product, the latest ADJEFFECTIVEDT among schedules that have started
            ' by mEndDate.
            strSQL.Append("     (SELECT MAX(RS.ADJEFFECTIVEDT) AS MAXDATE," & vbCrLf)
            strSQL.Append("             RAI.PRODUCTID" & vbCrLf)
            strSQL.Append("      FROM  REBATESCHEDULE RS," & vbCrLf)
            strSQL.Append("            REBATEAGREEMENTITEM RAI" & vbCrLf)
            strSQL.Append("      WHERE RS.SUPPLIERID = RAI.SUPPLIERID" & vbCrLf)
            strSQL.Append("        AND RS.AGREEMENTID = RAI.AGREEMENTID" & vbCrLf)
            strSQL.Append("        AND RS.SCHEDULEID = RAI.SCHEDULEID" & vbCrLf)
            strSQL.Append("        AND RS.ADJEFFECTIVEDT <= " & "'" & mEndDate & "'" & vbCrLf)
            strSQL.Append("      GROUP BY RAI.PRODUCTID) SRS" & vbCrLf)
            ' Links each item row to its agreement, schedule, supplier and manufacturer product
            ' through the supplier, agreement, schedule and product ids.
            strSQL.Append("WHERE RARX.SUPPLIERID = RAI.SUPPLIERID" & vbCrLf)
            strSQL.Append("  AND RARX.AGREEMENTID = RAI.AGREEMENTID" & vbCrLf)
            strSQL.Append("  AND RARX.SCHEDULEID = RAI.SCHEDULEID" & vbCrLf)
            strSQL.Append("  AND RARX.PRODUCTID = RAI.PRODUCTID" & vbCrLf)
            strSQL.Append("  AND RARX.SUPPLIERID = RA.SUPPLIERID" & vbCrLf)
            strSQL.Append("  AND RARX.AGREEMENTID = RA.AGREEMENTID" & vbCrLf)
            strSQL.Append("  AND RARX.SUPPLIERID = M.SUPPLIERID" & vbCrLf)
            strSQL.Append("  AND RARX.PRODUCTID = M.PRODUCTID" & vbCrLf)
            strSQL.Append("  AND RARX.SUPPLIERID = S.SUPPLIERID" & vbCrLf)
            strSQL.Append("  AND RARX.AGREEMENTID = RS.AGREEMENTID" & vbCrLf)
            strSQL.Append("  AND RARX.SUPPLIERID = RS.SUPPLIERID" & vbCrLf)
            strSQL.Append("  AND RARX.SCHEDULEID = RS.SCHEDULEID" & vbCrLf)
            ' Keeps only each product's schedule that is current at month end. If two schedules
            ' share that date, rows from both are kept.
            strSQL.Append("  AND RS.ADJEFFECTIVEDT = SRS.MAXDATE" & vbCrLf)
            strSQL.Append("  AND RAI.PRODUCTID = SRS.PRODUCTID" & vbCrLf)

            ServiceInstance.FinancialServices().InsertDataIntoTable(strSQL.ToString)

        Catch ex As System.Exception
            Throw (ex)
        Finally

            strSQL = Nothing

        End Try

    End Sub


    ''' <summary>
    ''' Sends the SQL to the financial services GetDataset call, which returns XML. The translator
    ''' fills a ReportData object from it, and GetReportData supplies the DataSet.
    ''' </summary>
    Private Function GetReportDataSet(ByVal sqlText As String) As DataSet

        'Purpose: Invokes middleware method to retrieve an XML string containing
        '         record data.  The string is then converted back into ADO format and
        '         returned to the calling non-middleware client.

        Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim ReportData As New WIC.Reporting.ReportData
        Dim buf As String

        Try

            buf = ServiceInstance.FinancialServices().GetDataset(sqlText)
            Translator.fromXML(buf, ReportData)

            Return ReportData.GetReportData

        Catch ex As System.Exception
            Throw (ex)

        Finally
            Translator = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Copies the template into the output folder under a name carrying today's date and the
    ''' current time, and keeps that path in mExcelFilename. Returns True on success; any error is
    ''' rethrown to BuildXLS.
    ''' </summary>
    Private Function CopySpreadSheet() As Boolean

        ' This function will read the spreadsheet from the Report Directory and place it in the transaction directory.

        Dim Source As String
        Dim Rebate As String
        Dim Ext As String
        Dim Index As Integer

        Try

            Source = mXLSPath & System.IO.Path.DirectorySeparatorChar & mXLSName

            ' InStr is 1-based and finds the first dot. Example: 'Sched.xls' gives Index 6, base
            ' 'Sched' of five characters and extension 'xls' of 9 - 6 = 3 characters. A name with
            ' no dot gives Index 0, and Mid raises an error on the length of -1.
            Index = InStr(1, mXLSName, ".")

            Rebate = Mid(mXLSName, 1, Index - 1)
            Ext = Right(mXLSName, Len(mXLSName) - Index)

            ' PYR-4092 put time in name too
            mExcelFilename = mXLSDest & "\" & Rebate & "_" & Today.ToString("yyyyMMdd") & "_" & Now.ToString("HHmmss") & "." & Ext

            ' The copy is named base_yyyyMMdd_HHmmss.ext. File.Copy below does not overwrite, so
            ' two runs within the same second would raise an error on the existing file.
            If Not Directory.Exists(mXLSDest) Then
                Directory.CreateDirectory(mXLSDest)
            End If

            File.Copy(Source, mExcelFilename)

            ' Resetting the attributes to normal clears any read-only flag copied from the
            ' template, so the later Save can write the file.
            SetAttr(mExcelFilename, vbNormal)

            Return True

        Catch ex As Exception
            Throw (ex)
        End Try

    End Function


    ''' <summary>
    ''' Fills the header cells, then writes one row per grouped query result into columns A to O,
    ''' starting at row 5. Rows form blocks by participation month within a formula source. Each
    ''' block gets a SUM subtotal row for columns K, M and O, and each source ends with a Supplier
    ''' Totals row that adds those subtotals.
    ''' </summary>
    Private Sub BuildRebateProjectionPage1()

        ' Next sheet row to write; it also marks where a subtotal goes when a block closes.
        Dim sEndRow As Integer
        ' One past the last data row of the current block; it is decremented before use so the SUM
        ' range ends on the last data row.
        Dim sRowCount As Integer
        ' First data row of the current block.
        Dim i As Integer
        Dim DataSet As New DataSet
        Dim strSQL As New System.Text.StringBuilder

        Dim Row As DataRowView
        Dim flgFirstTime As Boolean = True
        Dim lastSource As String = String.Empty
        Dim lastPartDate As String = String.Empty
        ' Number of month subtotals recorded for the current formula source.
        Dim iRowCnt As Integer = 0
        ' Addresses of the K, M and O subtotal cells for the current source, used to build the
        ' Supplier Totals formulas. With 21 slots (0 to 20), a source with more than 21 month
        ' blocks runs past the end of the array and raises an index error.
        Dim aCellFmula(20) As String
        Dim aCellFmulaCostTotal(20) As String
        Dim aCellFmulaRebateTotal(20) As String


        Dim StrFmula As String
        Dim StrFmulaCostTotal As String
        Dim StrFmulaRebateTotal As String
        Dim SupplierName As String

        Dim xCellCount As Integer


        StrFmula = String.Empty
        StrFmulaCostTotal = String.Empty
        StrFmulaRebateTotal = String.Empty

        ' The three named cells below are filled first. Commodity and MonthOf use +=, so the text
        ' is appended to what the template already has in those cells.
        sEndRow = 5

        ' Jump to report date cell.
        mExcelApplication.Range("RebateP1_RunDate").Select()
        ' Write report date into cell.
        mExcelApplication.Range("RebateP1_RunDate").Value = mReportDate

        ' Jump to Commodity cell.
        mExcelApplication.Range("RebateP1_Commodity").Select()
        ' Write description into cell.
        mExcelApplication.Range("RebateP1_Commodity").Value += mBaseFoodCategoryDesc

        ' Jump to Selected month cell.
        mExcelApplication.Range("RebateP1_MonthOf").Select()
        ' Write description into cell.
        mExcelApplication.Range("RebateP1_MonthOf").Value += _
                    MonthName(CInt(mSelectedMonth)) & " " & mSelectedYear

        Try

            strSQL.Append("SELECT" & vbCrLf)
            strSQL.Append("     ISNULL(T2.SUPPLIERNAME,' ') AS SUPPLIERNAME," & vbCrLf)
            strSQL.Append("     T1.PARTICIPATIONDATE," & vbCrLf)
            strSQL.Append("     T1.DISTRIBUTIONITEMID," & vbCrLf)
            strSQL.Append("     T1.DESCRIPTION," & vbCrLf)
            strSQL.Append("     T1.FORMULASOURCE," & vbCrLf)
            strSQL.Append("     T1.FORMULATIONBASE," & vbCrLf)
            strSQL.Append("     T1.FORMULATIONFORMAT," & vbCrLf)
            strSQL.Append("     T1.FORMULATYPE," & vbCrLf)
            strSQL.Append("     T1.PEERGROUP," & vbCrLf)
            strSQL.Append("     T1.AVERAGEPRICE," & vbCrLf)
            strSQL.Append("     SUM(T1.ACTUALREDEEMEDDOLLARS) AS ACTUALREDEEMEDDOLLARS," & vbCrLf)
            strSQL.Append("     ISNULL(T2.REBATEPERUNIT,0.00) AS REBATEPERUNIT," & vbCrLf)
            strSQL.Append("     SUM(T1.ESTIMATEDNBRUNITSRDM) AS ESTIMATEDNBRUNITSRDM" & vbCrLf)
            strSQL.Append("FROM dbo." & mTempFoodDistTable & " T1" & vbCrLf)
            ' The left join keeps every redemption row. A rebate row matches only when its
            ' distribution item agrees and the instrument's issue date falls between the
            ' agreement's effective and expiration dates. Without a match, the supplier name
            ' becomes a space and the rebate per unit becomes 0.00.
            strSQL.Append("     LEFT OUTER JOIN dbo." & mTempRebateTable & " T2 ON T2.DISTRIBUTIONITEMID = T1.DISTRIBUTIONITEMID" & vbCrLf)
            strSQL.Append("     AND T1.ISSUEDDATE BETWEEN T2.EFFECTIVEDT AND T2.EXPIRATIONDT" & vbCrLf)
            ' When a supplier is chosen, this WHERE on T2 drops redemption rows with no matching
            ' rebate row, since their SUPPLIERID is NULL.
            If mSupplierId > 0 Then
                strSQL.Append("WHERE T2.SUPPLIERID = " & mSupplierId & vbCrLf)
            End If


            ' Grouping sums redeemed dollars and estimated units per supplier, month, item,
            ' formula columns, peer group, price and rebate rate. An item matched by two
            ' suppliers' rows yields one row for each.
            strSQL.Append("GROUP BY" & vbCrLf)
            strSQL.Append("      T2.SUPPLIERNAME," & vbCrLf)
            strSQL.Append("      T1.PARTICIPATIONDATE," & vbCrLf)
            strSQL.Append("      T1.DISTRIBUTIONITEMID," & vbCrLf)
            strSQL.Append("      T1.DESCRIPTION," & vbCrLf)
            strSQL.Append("      T1.FORMULASOURCE," & vbCrLf)
            strSQL.Append("      T1.FORMULATIONBASE," & vbCrLf)
            strSQL.Append("      T1.FORMULATIONFORMAT," & vbCrLf)
            strSQL.Append("      T1.FORMULATYPE," & vbCrLf)
            strSQL.Append("      T1.PEERGROUP," & vbCrLf)
            strSQL.Append("      T1.AVERAGEPRICE," & vbCrLf)
            strSQL.Append("      T2.REBATEPERUNIT" & vbCrLf)
            ' PYR 1694 group by For Infant Formula
            strSQL.Append("ORDER BY T1.FORMULASOURCE, T1.PARTICIPATIONDATE, T1.DESCRIPTION, PEERGROUP" & vbCrLf)

            ' Results come ordered by formula source, then participation date, description and
            ' peer group, which is the order the block logic below relies on. For categories other
            ' than A every source is a single space, so there is one source group.
            DataSet = GetReportDataSet(strSQL.ToString)


            ' Iterates the first table's default view in query order.
            For Each Row In DataSet.Tables(0).DefaultView


                ' A break happens when the participation month or the formula source differs from
                ' the previous row.
                If (lastPartDate <> Row("PARTICIPATIONDATE")) Or (lastSource <> Row("FORMULASOURCE")) Then

                    ' The first row only records its source, month and starting row; there is no
                    ' block to close yet.
                    If flgFirstTime Then
                        SupplierName = Row("SUPPLIERNAME")
                        lastSource = Row("FORMULASOURCE")
                        lastPartDate = Row("PARTICIPATIONDATE")
                        i = sEndRow
                        sRowCount = sEndRow
                        flgFirstTime = False
                    Else
                        ' A month change and a source change both close the current month block
                        ' with a subtotal row.
                        If lastPartDate <> Row("PARTICIPATIONDATE") Or (lastPartDate = Row("PARTICIPATIONDATE") And lastSource <> Row("FORMULASOURCE")) Then
                            ' Example: data rows 5, 6 and 7 leave sEndRow and sRowCount at 8, with
                            ' i = 5. sRowCount drops to 7, so K8 gets =SUM(K5:K7).
                            If sRowCount > i Then
                                sRowCount -= 1
                            End If

                            'used these ranges 4/23/04 too  K7:K9
                            'Sum cost column.
                            mExcelApplication.Range("K" & sEndRow).Select()
                            mExcelApplication.Range("K" & sEndRow).Value = "=SUM(K" & i & ":K" & sRowCount & ")"
                            mExcelApplication.Range("K" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                            'M7:M9 (mulitply)
                            'Sum rebate per commodity column.
                            mExcelApplication.Range("M" & sEndRow).Select()
                            mExcelApplication.Range("M" & sEndRow).Value = "=SUM(M" & i & ":M" & sRowCount & ")"
                            mExcelApplication.Range("M" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                            'O7:O9 (mulitply)
                            'Sum total rebate due.
                            mExcelApplication.Range("O" & sEndRow).Select()
                            mExcelApplication.Range("O" & sEndRow).Value = "=SUM(O" & i & ":O" & sRowCount & ")"
                            mExcelApplication.Range("O" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                            ' Save off the calculated formula cell.
                            aCellFmula(iRowCnt) = "K" & sEndRow
                            ' The subtotal addresses are kept so the Supplier Totals row can add
                            ' them. sEndRow += 2 leaves one blank row after the subtotal.
                            aCellFmulaCostTotal(iRowCnt) = "M" & sEndRow
                            aCellFmulaRebateTotal(iRowCnt) = "O" & sEndRow
                            lastPartDate = Row("PARTICIPATIONDATE")
                            iRowCnt += 1
                            sEndRow += 2
                        End If

                        ' lastSource still holds the previous source here, because it is updated
                        ' only inside this branch.
                        If lastSource <> Row("FORMULASOURCE") Then

                            ' write subtotal line

                            For xCellCount = 0 To (iRowCnt - 1)
                                ' The first subtotal starts the formula with '=' and each later
                                ' one is appended with '+'. Example: subtotals in K8 and K12 give
                                ' =K8+K12.
                                If xCellCount = 0 Then
                                    ' Here is my fix for the zero total when only one line...


                                    If (aCellFmula(xCellCount) = "") Then
                                        StrFmula = ""
                                        StrFmulaCostTotal = ""
                                        StrFmulaRebateTotal = ""
                                    Else
                                        StrFmula = "=" & aCellFmula(xCellCount)
                                        StrFmulaCostTotal = "=" & aCellFmulaCostTotal(xCellCount)
                                        StrFmulaRebateTotal = "=" & aCellFmulaRebateTotal(xCellCount)
                                    End If

                                Else
                                    StrFmula = StrFmula & "+" & aCellFmula(xCellCount)
                                    StrFmulaCostTotal = StrFmulaCostTotal & "+" & aCellFmulaCostTotal(xCellCount)
                                    StrFmulaRebateTotal = StrFmulaRebateTotal & "+" & aCellFmulaRebateTotal(xCellCount)

                                End If
                            Next

                            mExcelApplication.Range("B" & sEndRow).Select()
                            ' The Supplier Totals row lands two rows below the last month
                            ' subtotal.
                            mExcelApplication.Range("B" & sEndRow).Value = "Supplier Totals"

                            mExcelApplication.Range("K" & sEndRow).Select()
                            mExcelApplication.Range("K" & sEndRow).Value = StrFmula
                            mExcelApplication.Range("K" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble

                            mExcelApplication.Range("M" & sEndRow).Select()
                            mExcelApplication.Range("M" & sEndRow).Value = StrFmulaCostTotal
                            mExcelApplication.Range("M" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble

                            mExcelApplication.Range("O" & sEndRow).Select()
                            mExcelApplication.Range("O" & sEndRow).Value = StrFmulaRebateTotal
                            mExcelApplication.Range("O" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble

                            ' The arrays and formula strings are cleared so the next source starts
                            ' its totals from empty. sEndRow += 3 leaves two blank rows before its
                            ' first data row.
                            Array.Clear(aCellFmula, 0, 20)
                            Array.Clear(aCellFmulaCostTotal, 0, 20)
                            Array.Clear(aCellFmulaRebateTotal, 0, 20)

                            SupplierName = Row("SUPPLIERNAME")
                            lastSource = Row("FORMULASOURCE")
                            StrFmula = ""
                            StrFmulaCostTotal = ""
                            StrFmulaRebateTotal = ""
                            iRowCnt = 0
                            sEndRow += 3

                        End If

                        ' The next block starts at the current row.
                        i = sEndRow
                        sRowCount = sEndRow

                    End If
                End If

                ' Start Data Entry.

                'Cell 1: supplier name.
                mExcelApplication.Range("A" & sEndRow).Select()
                ' Columns A to L and N take query values directly; M and O hold formulas that
                ' refer to this row.
                mExcelApplication.Range("A" & sEndRow).Value = Row("SUPPLIERNAME")

                'Cell 2: participation month/year.
                mExcelApplication.Range("B" & sEndRow).Select()
                mExcelApplication.Range("B" & sEndRow).Value = Row("PARTICIPATIONDATE")

                'Cell 3: distribution item.
                mExcelApplication.Range("C" & sEndRow).Select()
                mExcelApplication.Range("C" & sEndRow).Value = Row("DISTRIBUTIONITEMID")

                'Cell 4: distribution desc.
                mExcelApplication.Range("D" & sEndRow).Select()
                mExcelApplication.Range("D" & sEndRow).Value = Row("DESCRIPTION")

                'Cell 4a: distribution formulation.
                mExcelApplication.Range("E" & sEndRow).Select()
                mExcelApplication.Range("E" & sEndRow).Value = Row("FORMULASOURCE")
                mExcelApplication.Range("F" & sEndRow).Select()
                mExcelApplication.Range("F" & sEndRow).Value = Row("FORMULATIONBASE")
                mExcelApplication.Range("G" & sEndRow).Select()
                mExcelApplication.Range("G" & sEndRow).Value = Row("FORMULATIONFORMAT")
                mExcelApplication.Range("H" & sEndRow).Select()
                mExcelApplication.Range("H" & sEndRow).Value = Row("FORMULATYPE")

                'Cell 5: distribution peer group.
                mExcelApplication.Range("I" & sEndRow).Select()
                mExcelApplication.Range("I" & sEndRow).Value = Row("PEERGROUP")

                ' Cell 6: average price.
                mExcelApplication.Range("J" & sEndRow).Select()
                mExcelApplication.Range("J" & sEndRow).Value = Row("AVERAGEPRICE")

                ' Cell 7: supplier cost of food.
                mExcelApplication.Range("K" & sEndRow).Select()
                mExcelApplication.Range("K" & sEndRow).Value = Row("ACTUALREDEEMEDDOLLARS")

                ' Cell 8: supplier redeemed units.
                mExcelApplication.Range("L" & sEndRow).Select()
                mExcelApplication.Range("L" & sEndRow).Value = Row("ESTIMATEDNBRUNITSRDM")

                ' Cell 9: (average * redeemed quanity) (calculated)
                mExcelApplication.Range("M" & sEndRow).Select()
                ' Column M is the price times the estimated units. Example: J = 4.00 and L = 3
                ' give 12.00.
                mExcelApplication.Range("M" & sEndRow).Value = "=J" & sEndRow & "*L" & sEndRow

                ' Cell 10: (set-off per unit) [dollar amount]
                mExcelApplication.Range("N" & sEndRow).Select()
                mExcelApplication.Range("N" & sEndRow).Value = Row("REBATEPERUNIT")

                ' Cell 11: Total (calculated) (redeemed quanity * set-offper unit)
                mExcelApplication.Range("O" & sEndRow).Select()
                ' Column O is the estimated units times the rebate per unit. Example: L = 3 and N
                ' = 1.25 give 3.75.
                mExcelApplication.Range("O" & sEndRow).Value = "=L" & sEndRow & "*N" & sEndRow

                ' Increment rows counts (so we can decide when to write subtotals in 'K,M,O) ranges
                sEndRow += 1
                ' Both counters advance for each data row, so sRowCount stays one past the block's
                ' last data row.
                sRowCount += 1

            Next

            ' Finish spreadsheet, last subtotal (which is lost in the logic above).

            If sEndRow > 5 Then



                ' After the loop the last block and the last source are still open. sEndRow above
                ' 5 means at least one data row was written, and they are closed here the same way
                ' as in the loop. With no rows, only the header cells are written.
                If sRowCount > i Then
                    sRowCount -= 1
                End If

                'used these ranges 4/23/04 too  K7:K9
                'Sum cost column.
                mExcelApplication.Range("K" & sEndRow).Select()
                mExcelApplication.Range("K" & sEndRow).Value = "=SUM(K" & i & ":K" & sRowCount & ")"
                mExcelApplication.Range("K" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                'M7:M9 (mulitply)
                'Sum rebate per commodity column.
                mExcelApplication.Range("M" & sEndRow).Select()
                mExcelApplication.Range("M" & sEndRow).Value = "=SUM(M" & i & ":M" & sRowCount & ")"
                mExcelApplication.Range("M" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                'O7:O9 (mulitply)
                'Sum total rebate due.
                mExcelApplication.Range("O" & sEndRow).Select()
                mExcelApplication.Range("O" & sEndRow).Value = "=SUM(O" & i & ":O" & sRowCount & ")"
                mExcelApplication.Range("O" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous

                ' Save off the calculated formula cell.
                aCellFmula(iRowCnt) = "K" & sEndRow
                aCellFmulaCostTotal(iRowCnt) = "M" & sEndRow
                aCellFmulaRebateTotal(iRowCnt) = "O" & sEndRow
                iRowCnt += 1
                sEndRow += 2

                ' write subtotal line

                For xCellCount = 0 To (iRowCnt - 1)
                    If xCellCount = 0 Then
                        ' Here is my fix for the zero total when only one line...


                        If (aCellFmula(xCellCount) = "") Then
                            StrFmula = ""
                            StrFmulaCostTotal = ""
                            StrFmulaRebateTotal = ""
                        Else
                            StrFmula = "=" & aCellFmula(xCellCount)
                            StrFmulaCostTotal = "=" & aCellFmulaCostTotal(xCellCount)
                            StrFmulaRebateTotal = "=" & aCellFmulaRebateTotal(xCellCount)
                        End If

                    Else
                        StrFmula = StrFmula & "+" & aCellFmula(xCellCount)
                        StrFmulaCostTotal = StrFmulaCostTotal & "+" & aCellFmulaCostTotal(xCellCount)
                        StrFmulaRebateTotal = StrFmulaRebateTotal & "+" & aCellFmulaRebateTotal(xCellCount)

                    End If
                Next

                ' Final Supplier Totals row, two rows below the last subtotal.
                mExcelApplication.Range("B" & sEndRow).Select()
                mExcelApplication.Range("B" & sEndRow).Value = "Supplier Totals"

                mExcelApplication.Range("K" & sEndRow).Select()
                mExcelApplication.Range("K" & sEndRow).Value = StrFmula
                mExcelApplication.Range("K" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble

                mExcelApplication.Range("M" & sEndRow).Select()
                mExcelApplication.Range("M" & sEndRow).Value = StrFmulaCostTotal
                mExcelApplication.Range("M" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble

                mExcelApplication.Range("O" & sEndRow).Select()
                mExcelApplication.Range("O" & sEndRow).Value = StrFmulaRebateTotal
                mExcelApplication.Range("O" & sEndRow).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlDouble


            End If

        Catch ex As System.Exception
            Throw (ex)
        Finally
            DataSet = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Drops each temp table whose name is set. The sysobjects and IsUserTable check skips a table
    ''' that was never created instead of raising an error. BuildXLS calls this from its Finally
    ''' block, so it runs after both success and failure.
    ''' </summary>
    Private Sub DropTempTables()

        ' Drop temp tables.
        Dim strSQL As String

        Try

            If Len(mTempFoodDistTable) > 0 Then
                strSQL = "if exists (select * from dbo.sysobjects "
                strSQL += "where id = object_id(N'[dbo].[" & mTempFoodDistTable & "]') "
                strSQL += "and OBJECTPROPERTY(id, N'IsUserTable') = 1) "
                strSQL += "drop table [dbo].[" & mTempFoodDistTable & "]"

                ServiceInstance.FinancialServices().DropTable(strSQL)
            End If

            If Len(mTempRebateTable) > 0 Then
                strSQL = "if exists (select * from dbo.sysobjects "
                strSQL += "where id = object_id(N'[dbo].[" & mTempRebateTable & "]') "
                strSQL += "and OBJECTPROPERTY(id, N'IsUserTable') = 1) "
                strSQL += "drop table [dbo].[" & mTempRebateTable & "]"

                ServiceInstance.FinancialServices().DropTable(strSQL)
            End If

        Catch ex As System.Exception
            Throw (ex)
        End Try

    End Sub

End Class
