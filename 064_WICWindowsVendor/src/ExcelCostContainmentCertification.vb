' Produces a monthly vendor cost containment certification workbook: vendor counts and payment
' totals are queried through the vendor service and written into a copy of an Excel template.
' CreateSpreadSheet fixes the month's date strings and the template and output paths, then calls
' BuildXLS. BuildXLS runs the two data queries, copies the template to a timestamped file, opens
' it in Excel and fills three sheets by named ranges and cell addresses. Query results reach the
' sheet builders only through the class fields, so both Get methods must run before any Build
' method. Each instance holds one Excel application and supports one run.
Imports WIC.Reporting
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports System.IO
Imports Microsoft.Office.Interop.Excel

Public Class ExcelCostContainmentCertification

    Private Const DBQualifier As String = "dbo."
    Private mReportDate As Date
    ''' <summary>
    ''' A new Excel instance is started when this object is constructed; BuildXLS sets this
    ''' reference to Nothing in its Finally, so a second BuildXLS on the same instance would find it
    ''' empty.
    ''' </summary>
    Private mExcelApplication As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
    ''' <summary>
    ''' Full path of the timestamped copy that CopySpreadSheet writes and BuildXLS opens.
    ''' </summary>
    Private mExcelFilename As String
    ''' <summary>
    ''' Template file name, template folder and output folder, set by CreateSpreadSheet and read by
    ''' CopySpreadSheet.
    ''' </summary>
    Private XLSName As String
    Private XLSPath As String
    Private XLSDest As String

    ''' <summary>
    ''' Selected period as text: two-digit month, year, and their yyyyMM concatenation, which both
    ''' queries use to choose between the past-month filter and the current-status filter.
    ''' </summary>
    Private mSelectedMonth As String
    Private mSelectedYear As String
    Private mSelectedYearMonth As String
    ''' <summary>
    ''' System year and month are captured from Today at construction. Field initializers run in
    ''' declaration order, so mSystemMonth and mSystemYear must stay above mSystemYearMonth, which
    ''' concatenates them. PadLeft to width 2 turns month 3 into "03".
    ''' </summary>
    Private mSystemMonth As String = Today.Month.ToString.PadLeft(2, _
                  Global.Microsoft.VisualBasic.ChrW(48))
    Private mSystemYear As String = Today.Year.ToString
    Private mSystemYearMonth As String = mSystemYear & mSystemMonth
    ''' <summary>
    ''' MM/dd/yyyy strings spliced into the SQL as the first and last day of the selected month.
    ''' </summary>
    Private mStartDate As String
    Private mEndDate As String

    ''' <summary>
    ''' Parallel arrays indexed by result row of the peer group query; each has indices 0 through
    ''' 100, so at most 101 peer groups fit.
    ''' </summary>
    Private mPeerGroup(100) As Integer
    Private mPeerGroupDesc(100) As String
    Private mRegularVendorCount(100) As Integer
    Private mAbove50VendorCount(100) As Integer
    Private mTotalVendorCount(100) As Integer
    ''' <summary>
    ''' Index of the last filled array slot, not a count: three peer groups leave it at 2, and page
    ''' 2 loops from 0 to this value.
    ''' </summary>
    Private mPeerGroupRows As Integer

    ''' <summary>
    ''' Page 1 totals, accumulated with += across the grouped query rows; nothing resets them, so
    ''' GetPage1Data should run only once per instance.
    ''' </summary>
    Private mN1_CNTREGVENDORS As Integer = 0
    Private mN2_AMTREGVENDORS As Decimal = 0
    Private mN3_CNTABV50VENDORS As Integer = 0
    Private mN3A_CNTABV50VENDORS_NONPHARM As Integer = 0
    Private mN3A1_CNTABV50VENDORS_NONPHARM_WIC As Integer = 0
    Private mN3A2_CNTABV50VENDORS_NONPHARM_OTHER As Integer = 0
    Private mN3B_CNTABV50VENDORS_PHARMACY As Integer = 0
    Private mN4_AMTABV50VENDORS As Decimal = 0
    Private mN4A_AMTABV50VENDORS_NONPHARM As Decimal = 0
    Private mN4B_AMTABV50VENDORS_PHARMACY As Decimal = 0
    ''' <summary>
    ''' Number of peer groups with at least one above-50 vendor, counted in GetPage2Data.
    ''' </summary>
    Private mN5NumberPGAbove50Vendors As Integer = 0

    ' (1) Retreive Line Information
    ' (2) Open spreadsheet for writing.
    '
    Public Sub CreateSpreadSheet(ByVal Month As Integer, _
                                 ByVal Year As Integer)

        ' Entry point. It turns Month and Year into the period strings used by both queries and
        ' looks up the template name from a vendor statement record fetched by id. It then sets
        ' the folders relative to the application base directory and calls BuildXLS. Month is
        ' expected to be 1 to 12.
        Dim oStatement As New WIC.Vendor.Statement
        Dim oTranslator As New Translator
        Try
            ' Format the dates for SQL Usage.
            mSelectedMonth = Month.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48))
            mSelectedYear = Year.ToString
            mSelectedYearMonth = mSelectedYear & mSelectedMonth
            mStartDate = mSelectedMonth & "/01/" & mSelectedYear
            ' DateSerial with day 0 gives the last day of the month before Month + 1, which is the
            ' selected month. For Month 12 the value 13 rolls into the next year, and day 0 then
            ' lands on the last day of December of the selected year. Format renders the result as
            ' MM/dd/yyyy.
            mEndDate = DateSerial(Year, Month + 1, 0)
            mEndDate = Format(CDate(mEndDate), "MM/dd/yyyy")

            ' Retrieve report creation date.  Used when creating
            ' unique filename
            '
            mReportDate = Today

            ' The service returns the statement as XML, which is deserialized into oStatement;
            ' only its template file name is used here.
            oTranslator.fromXML(ServiceInstance.VendorServices().GetStatement(90003), _
                oStatement)

            ' Both folders are siblings of the base directory; CopySpreadSheet creates XLSDest on
            ' demand.
            XLSPath = AppDomain.CurrentDomain.BaseDirectory & "..\Reports"
            XLSName = oStatement.StatementTemplateName
            XLSDest = AppDomain.CurrentDomain.BaseDirectory & "..\Output\Vendor\CostContainment"
            BuildXLS()
        Catch ex As Exception
            Throw ex

        Finally
            oTranslator = Nothing
            oStatement = Nothing
        End Try

    End Sub ' CreateSpreadSheet

    ''' <summary>
    ''' Runs the pipeline in order: load data, copy the template, open the copy, fill the three
    ''' sheets, recalculate and save. Any failure closes the workbooks without prompting and quits
    ''' Excel before rethrowing. On success Excel stays open and visible for the user, and only the
    ''' .NET reference is dropped.
    ''' </summary>
    Public Sub BuildXLS()

        Try
            ' Data retrieval errors are wrapped in their own message so they can be told apart
            ' from workbook errors; Excel has no workbook open at this point.
            Try
                GetPage1Data()
                GetPage2Data()
            Catch ex As Exception
                Throw New ApplicationException("Error encountered retrieving spreadsheet content.", ex)
            End Try

            If CopySpreadSheet() Then
                ' Opens the copy rather than the template, so the file in the Reports folder is
                ' left unchanged.
                mExcelApplication.Workbooks.Open(mExcelFilename)
                mExcelApplication.Windows(1).Activate()
                Try
                    Build_CostContainmentCertification_Page1()
                    Build_CostContainmentCertification_Page2()
                    Build_CostContainmentCertification_Page3()

                    ' Activate the first page of the worksheet and enable
                    ' XLS visbility.
                    mExcelApplication.Sheets("Profile of Vendors").Select()
                    mExcelApplication.Range("A1").Select()

                    ' Calculate refreshes any template formulas that depend on the values just
                    ' written before Save writes the file.
                    mExcelApplication.Calculate()
                    mExcelApplication.ActiveWorkbook.Save()
                    mExcelApplication.Application.WindowState = XlWindowState.xlMaximized
                    mExcelApplication.Visible = True
                Catch ex As Exception
                    Throw New ApplicationException("Error encountered building Cost Containment Certification spreadsheet.", ex)
                End Try
            Else
                Throw New ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If

        Catch ex As Exception
            Try
                ' DisplayAlerts is turned off so closing unsaved workbooks does not wait on a
                ' dialog. Errors during cleanup are swallowed so the original exception is the one
                ' rethrown.
                mExcelApplication.DisplayAlerts = False
                mExcelApplication.Workbooks.Close()
                mExcelApplication.Quit()
            Catch
            End Try
            Throw ex
        Finally
            mExcelApplication = Nothing
        End Try
    End Sub ' _BuildXLS

    ''' <summary>
    ''' Runs one grouped query over vendors and their payments for the selected month and sums its
    ''' rows into the page 1 fields. The inner vendor subquery marks a vendor Y when annual WIC food
    ''' sales exceed half of annual food sales, and N otherwise, including when either figure is
    ''' NULL. For example, sales of 1000 with WIC sales of 600 give Y, while WIC sales of exactly
    ''' 500 give N because the test is strictly greater.
    ''' </summary>
    Private Sub GetPage1Data()
        Dim oSql As New System.Text.StringBuilder
        Dim ds As New DataSet
        Dim oRowView As DataRowView

        ' SQL to retrieve vendor list for a given month
        oSql.Append(" SELECT V.ABOVE50PCT," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'N'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N1_CNTREGVENDORS," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN  V.ABOVE50PCT = 'N'" & vbCrLf)
        oSql.Append("         THEN ISNULL(FI.VENDORREDEMPTIONS,0) ELSE 0 END) AS N2_AMTREGVENDORS," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N3_CNTABV50VENDORS," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND  V.VENDORTYPE <> 'P'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N3A_CNTABV50VENDORS_NONPHARM," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND  V.VENDORTYPE = 'W'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N3A1_CNTABV50VENDORS_NONPHARM_WIC," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND  V.VENDORTYPE <> 'P'" & vbCrLf)
        oSql.Append("         AND  V.VENDORTYPE <> 'W'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N3A2_CNTABV50VENDORS_NONPHARM_OTHER," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND  V.VENDORTYPE = 'P'" & vbCrLf)
        oSql.Append("         THEN 1 ELSE 0 END) AS N3B_CNTABV50VENDORS_PHARMACY," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         THEN ISNULL(FI.VENDORREDEMPTIONS,0) ELSE 0 END) AS N4_AMTABV50VENDORS," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND V.VENDORTYPE <> 'P'" & vbCrLf)
        oSql.Append("         THEN ISNULL(FI.VENDORREDEMPTIONS,0) ELSE 0 END) AS N4A_AMTABV50VENDORS_NONPHARM," & vbCrLf)
        oSql.Append("     SUM(CASE WHEN V.ABOVE50PCT = 'Y'" & vbCrLf)
        oSql.Append("         AND V.VENDORTYPE = 'P'" & vbCrLf)
        oSql.Append("         THEN ISNULL(FI.VENDORREDEMPTIONS,0) ELSE 0 END) AS N4B_AMTABV50VENDORS_PHARMACY" & vbCrLf)
        oSql.Append(" FROM" & vbCrLf)
        oSql.Append("     (SELECT V.VENDORID," & vbCrLf)
        oSql.Append("             V.STORETYPEID," & vbCrLf)
        oSql.Append("             S.VENDORTYPE," & vbCrLf)
        oSql.Append("             CASE WHEN V.ANNUALFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                 AND V.ANNUALWICFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                 AND (V.ANNUALWICFOODSALES) > (V.ANNUALFOODSALES * .5 )" & vbCrLf)
        oSql.Append("             THEN 'Y'" & vbCrLf)
        oSql.Append("             ELSE 'N' END AS ABOVE50PCT" & vbCrLf)
        oSql.Append("      FROM dbo.VENDOR V" & vbCrLf)
        ' The LEFT JOIN keeps vendors without a store type. Their VENDORTYPE is NULL, so both the
        ' <> 'P' and the = 'P' tests are unknown. Such vendors therefore count toward N3 and N4
        ' but toward none of the pharmacy or non-pharmacy splits.
        oSql.Append("             LEFT OUTER JOIN dbo.STORETYPE S on S.STORETYPEID = V.STORETYPEID" & vbCrLf)

        ' Past months are rebuilt from contract and event history as of mEndDate, while the
        ' current or a later month uses the vendor's present status flags. Both strings are a
        ' four-digit year followed by a two-digit month, so string order matches calendar order:
        ' month 12 of one year sorts before month 01 of the next.
        If mSelectedYearMonth < mSystemYearMonth Then
            ' A vendor qualifies if it was contracted by the month end and has no EVENT or
            ' FOLLOWUPACTIVITY row of type 8 or 25 starting on or before that date.
            oSql.Append("  WHERE DATEINITCONTRACT <= '" & mEndDate & "'" & vbCrLf)
            oSql.Append("    AND NOT EXISTS (SELECT 1" & vbCrLf)
            oSql.Append("                    FROM dbo.EVENT e" & vbCrLf)
            oSql.Append("                    WHERE e.VENDORID = v.VENDORID" & vbCrLf)
            oSql.Append("                      AND e.TYPE IN (8, 25)" & vbCrLf)
            oSql.Append("                      AND e.STARTDATE <= '" & mEndDate & "')" & vbCrLf)
            oSql.Append("    AND NOT EXISTS (SELECT 1" & vbCrLf)
            oSql.Append("                    FROM dbo.FOLLOWUPACTIVITY f" & vbCrLf)
            oSql.Append("                    WHERE f.VENDORID = v.VENDORID" & vbCrLf)
            oSql.Append("                      AND f.TYPE IN (8, 25)" & vbCrLf)
            oSql.Append("                      AND f.STARTDATE <= '" & mEndDate & "')" & vbCrLf)
        Else
            oSql.Append("  WHERE v.CURRENTSTATUS in ('3', '7')" & vbCrLf)
            oSql.Append("    AND v.CURRENTLYENROLLED = 'Y'" & vbCrLf)
        End If

        oSql.Append("     ) V" & vbCrLf)
        oSql.Append(vbTab & "  LEFT OUTER JOIN" & vbCrLf)
        ' Payments are totalled per vendor over PAIDDATE from the first to the last day of the
        ' month, inclusive. Vendors with no payments get NULL from the outer join, which ISNULL
        ' turns into 0 in the outer sums.
        oSql.Append("     (SELECT FI2.VENDORID," & vbCrLf)
        oSql.Append("             SUM(FI2.PAIDAMT) AS VENDORREDEMPTIONS" & vbCrLf)
        oSql.Append("      FROM FOODINSTRUMENT FI2" & vbCrLf)
        oSql.Append("      WHERE FI2.PAIDDATE BETWEEN '" & mStartDate & "' AND '" & mEndDate & "'" & vbCrLf)
        oSql.Append("      GROUP BY FI2.VENDORID" & vbCrLf)
        oSql.Append("     ) FI ON FI.VENDORID = V.VENDORID" & vbCrLf)
        ' Grouping by store type and vendor type as well as ABOVE50PCT yields several rows per
        ' flag, so the loop below adds each row into the totals rather than assigning.
        oSql.Append(" GROUP BY ABOVE50PCT, V.STORETYPEID, V.VENDORTYPE" & vbCrLf)
        oSql.Append(" ORDER BY ABOVE50PCT" & vbCrLf)

        Try
            ds = GetReportDataSet(oSql.ToString())
            For Each oRowView In ds.Tables(0).DefaultView

                ' DBNull columns are skipped so a NULL aggregate never reaches the numeric fields.
                If Not oRowView("N1_CNTREGVENDORS") Is System.DBNull.Value Then
                    mN1_CNTREGVENDORS += oRowView("N1_CNTREGVENDORS")
                End If

                If Not oRowView("N2_AMTREGVENDORS") Is System.DBNull.Value Then
                    mN2_AMTREGVENDORS += oRowView("N2_AMTREGVENDORS")
                End If

                If Not oRowView("N3_CNTABV50VENDORS") Is System.DBNull.Value Then
                    mN3_CNTABV50VENDORS += oRowView("N3_CNTABV50VENDORS")
                End If

                If Not oRowView("N3A_CNTABV50VENDORS_NONPHARM") Is System.DBNull.Value Then
                    mN3A_CNTABV50VENDORS_NONPHARM += oRowView("N3A_CNTABV50VENDORS_NONPHARM")
                End If

                If Not oRowView("N3A1_CNTABV50VENDORS_NONPHARM_WIC") Is System.DBNull.Value Then
                    mN3A1_CNTABV50VENDORS_NONPHARM_WIC += oRowView("N3A1_CNTABV50VENDORS_NONPHARM_WIC")
                End If

                If Not oRowView("N3A2_CNTABV50VENDORS_NONPHARM_OTHER") Is System.DBNull.Value Then
                    mN3A2_CNTABV50VENDORS_NONPHARM_OTHER += oRowView("N3A2_CNTABV50VENDORS_NONPHARM_OTHER")
                End If

                If Not oRowView("N3B_CNTABV50VENDORS_PHARMACY") Is System.DBNull.Value Then
                    mN3B_CNTABV50VENDORS_PHARMACY += oRowView("N3B_CNTABV50VENDORS_PHARMACY")
                End If

                If Not oRowView("N4_AMTABV50VENDORS") Is System.DBNull.Value Then
                    mN4_AMTABV50VENDORS += oRowView("N4_AMTABV50VENDORS")
                End If

                If Not oRowView("N4A_AMTABV50VENDORS_NONPHARM") Is System.DBNull.Value Then
                    mN4A_AMTABV50VENDORS_NONPHARM += oRowView("N4A_AMTABV50VENDORS_NONPHARM")
                End If

                If Not oRowView("N4B_AMTABV50VENDORS_PHARMACY") Is System.DBNull.Value Then
                    mN4B_AMTABV50VENDORS_PHARMACY += oRowView("N4B_AMTABV50VENDORS_PHARMACY")
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            ds = Nothing
            oSql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the peer group arrays with one entry per PEERGROUP row and counts the peer groups that
    ''' have above-50 vendors. The vendor split mirrors page 1 under the same past-month or
    ''' current-status filter. REGULARVENDORS counts every vendor not above the 50 percent line,
    ''' including those with NULL sales, and ABOVE50VENDORS counts the rest.
    ''' </summary>
    Private Sub GetPage2Data()
        Dim row_count As Integer = 0
        Dim oSql As New System.Text.StringBuilder
        Dim ds As New DataSet
        Dim oRowView As DataRowView

        ' SQL to retrieve vendor list for a given month
        oSql.Append(" SELECT PG.PEERGROUP," & vbCrLf)
        oSql.Append("        PG.DESCRIPTION," & vbCrLf)
        oSql.Append("        V.REGULARVENDORS," & vbCrLf)
        oSql.Append("        V.ABOVE50VENDORS" & vbCrLf)
        oSql.Append(" FROM dbo.PEERGROUP PG" & vbCrLf)
        oSql.Append("     LEFT OUTER JOIN" & vbCrLf)
        oSql.Append("     (" & vbCrLf)
        oSql.Append("      SELECT V.PEERGROUP," & vbCrLf)
        oSql.Append("             SUM(CASE WHEN  V.ANNUALFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                       AND  V.ANNUALWICFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                       AND (V.ANNUALWICFOODSALES) > (V.ANNUALFOODSALES * .5 )" & vbCrLf)
        oSql.Append("                 THEN 0 ELSE 1 END) AS REGULARVENDORS," & vbCrLf)
        oSql.Append("             SUM(CASE WHEN  V.ANNUALFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                       AND  V.ANNUALWICFOODSALES IS NOT NULL" & vbCrLf)
        oSql.Append("                       AND (V.ANNUALWICFOODSALES) > (V.ANNUALFOODSALES * .5 )" & vbCrLf)
        oSql.Append("                 THEN 1 ELSE 0 END) AS ABOVE50VENDORS" & vbCrLf)
        oSql.Append("      FROM dbo.VENDOR V" & vbCrLf)

        If mSelectedYearMonth < mSystemYearMonth Then
            oSql.Append("      WHERE DATEINITCONTRACT <= '" & mEndDate & "'" & vbCrLf)
            oSql.Append("        AND NOT EXISTS (SELECT 1" & vbCrLf)
            oSql.Append("                        FROM dbo.EVENT e" & vbCrLf)
            oSql.Append("                        WHERE e.VENDORID = v.VENDORID" & vbCrLf)
            oSql.Append("                          AND e.TYPE IN (8, 25)" & vbCrLf)
            oSql.Append("                          AND e.STARTDATE <= '" & mEndDate & "')" & vbCrLf)
            oSql.Append("        AND NOT EXISTS (SELECT 1" & vbCrLf)
            oSql.Append("                        FROM dbo.FOLLOWUPACTIVITY f" & vbCrLf)
            oSql.Append("                        WHERE f.VENDORID = v.VENDORID" & vbCrLf)
            oSql.Append("                          AND f.TYPE IN (8, 25)" & vbCrLf)
            oSql.Append("                          AND f.STARTDATE <= '" & mEndDate & "')" & vbCrLf)
        Else
            oSql.Append("      WHERE v.CURRENTSTATUS in ('3', '7')" & vbCrLf)
            oSql.Append("        AND v.CURRENTLYENROLLED = 'Y'" & vbCrLf)
        End If

        oSql.Append("      GROUP BY V.PEERGROUP" & vbCrLf)
        ' The LEFT JOIN from PEERGROUP keeps peer groups with no qualifying vendors; their counts
        ' come back NULL and are stored as 0 below.
        oSql.Append("     ) V ON V.PEERGROUP = PG.PEERGROUP" & vbCrLf)

        Try

            ds = GetReportDataSet(oSql.ToString())

            For Each oRowView In ds.Tables(0).DefaultView
                mPeerGroup(row_count) = CType(oRowView("PEERGROUP"), Integer)
                mPeerGroupDesc(row_count) = CType(oRowView("DESCRIPTION"), String)

                If Not oRowView("REGULARVENDORS") Is System.DBNull.Value Then
                    mRegularVendorCount(row_count) = CType(oRowView("REGULARVENDORS"), Integer)
                Else
                    mRegularVendorCount(row_count) = 0
                End If

                If Not oRowView("ABOVE50VENDORS") Is System.DBNull.Value Then
                    mAbove50VendorCount(row_count) = CType(oRowView("ABOVE50VENDORS"), Integer)
                Else
                    mAbove50VendorCount(row_count) = 0
                End If

                ' A peer group adds one to mN5NumberPGAbove50Vendors however many above-50 vendors
                ' it has; above-50 counts of 3, 0 and 1 across three groups give 2.
                If mAbove50VendorCount(row_count) > 0 Then
                    mN5NumberPGAbove50Vendors += 1
                End If

                mTotalVendorCount(row_count) = mRegularVendorCount(row_count) + _
                            mAbove50VendorCount(row_count)

                ' Updated on every row, so after the loop it holds the last index used.
                mPeerGroupRows = row_count
                row_count += 1

            Next

        Catch ex As Exception
            Throw ex
        Finally
            ds = Nothing
            oSql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sends the SQL text to the vendor service, which returns the result as XML. Translator
    ''' deserializes that XML into a ReportData, whose GetReportData supplies the DataSet read by
    ''' both Get methods.
    ''' </summary>
    Private Function GetReportDataSet( _
            ByVal sqlText As String) As DataSet

        Dim oTranslator As New Translator
        Dim oReportData As New ReportData
        Try

            Dim dataXml As String = ServiceInstance.VendorServices.GetDataSet(sqlText)

            oTranslator.fromXML(dataXml, oReportData)

            Return oReportData.GetReportData()

        Catch ex As Exception
            Throw ex
        Finally
            oTranslator = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Copies the template into the output folder under a name stamped with today's date and the
    ''' current time, stores that path in mExcelFilename and returns True. Any failure propagates as
    ''' an exception.
    ''' </summary>
    Private Function CopySpreadSheet() As Boolean
        Dim xlsFullPath As String
        Dim ix As Integer
        Dim basefilename As String
        Dim extension As String

        Try
            ' Make the source path file object.
            xlsFullPath = XLSPath & IO.Path.DirectorySeparatorChar & XLSName

            ' Extract the filename and extension.
            ix = InStr(1, XLSName, ".")
            basefilename = Mid(XLSName, 1, ix - 1)
            extension = Right(XLSName, Len(XLSName) - ix)

            ' Add a unique run identifier to the report name.

            mExcelFilename = XLSDest & "\" & basefilename _
                & "_" & Today.ToString("yyyyMMdd") _
                & "_" & Now.ToString("HHmmss") _
                & "." & extension

            ' Make the destination directory if it doesn't exist
            If Not (System.IO.Directory.Exists(XLSDest)) Then
                ' CreateDirectory also creates any missing parent folders of XLSDest.
                System.IO.Directory.CreateDirectory(XLSDest)
            End If

            System.IO.File.Copy(xlsFullPath, mExcelFilename)
            ' Resetting the attributes to Normal clears a read-only flag the copied file may
            ' carry, so the later ActiveWorkbook.Save can write it.
            SetAttr(mExcelFilename, FileAttribute.Normal)

            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Fills the Profile of Vendors sheet from the page 1 fields by workbook names defined in the
    ''' template; a range name missing from the template makes Range throw, and BuildXLS then wraps
    ''' the error.
    ''' </summary>
    Private Sub Build_CostContainmentCertification_Page1()
        Try

            Try
                mExcelApplication.Sheets("Profile of Vendors").Select()

                ' Now populate all the of the Report Header Information
                '=================================================================
                ' Report Date
                mExcelApplication.Range("CertificationP1_RunDate").Select()
                mExcelApplication.Range("CertificationP1_RunDate").Value = Today.ToString("MM/dd/yyyy")

                ' Month of Report
                mExcelApplication.Range("CertificationP1_MonthOf").Select()
                ' MonthName takes an Integer, so the two-digit string such as "04" is converted
                ' implicitly to 4.
                mExcelApplication.Range("CertificationP1_MonthOf").Value = MonthName(mSelectedMonth) & " " & mSelectedYear

                ' Question 1
                mExcelApplication.Range("CertificationP1_Question1").Select()
                ' Questions 1, 2 and 4 append the month and year to the text already in the
                ' template cell. This relies on a fresh copy: writing to the same workbook twice
                ' would append twice.
                mExcelApplication.Range("CertificationP1_Question1").Value = _
                    mExcelApplication.Range("CertificationP1_Question1").Value _
                    & MonthName(mSelectedMonth) & " " & mSelectedYear & ":"

                ' Question 2
                mExcelApplication.Range("CertificationP1_Question2").Select()
                mExcelApplication.Range("CertificationP1_Question2").Value = _
                    mExcelApplication.Range("CertificationP1_Question2").Value _
                        & MonthName(mSelectedMonth) & " " & mSelectedYear & ":"

                ' Question 4
                mExcelApplication.Range("CertificationP1_Question4").Select()
                mExcelApplication.Range("CertificationP1_Question4").Value = _
                    mExcelApplication.Range("CertificationP1_Question4").Value _
                    & MonthName(mSelectedMonth) & " " & mSelectedYear & ":"

                ' L6
                mExcelApplication.Range("CertificationP1_R6L_NbrRegVendors").Select()
                ' Each count or amount lands in the cell named for its report line; amounts are
                ' Decimal sums of PAIDAMT for the month.
                mExcelApplication.Range("CertificationP1_R6L_NbrRegVendors").Value = mN1_CNTREGVENDORS

                ' L7
                mExcelApplication.Range("CertificationP1_R7L_AmtPdRegVendors").Select()
                mExcelApplication.Range("CertificationP1_R7L_AmtPdRegVendors").Value = mN2_AMTREGVENDORS

                ' L8
                mExcelApplication.Range("CertificationP1_R8L_NbrAbv50Vendors").Select()
                mExcelApplication.Range("CertificationP1_R8L_NbrAbv50Vendors").Value = mN3_CNTABV50VENDORS

                ' D9
                mExcelApplication.Range("CertificationP1_R9C_NbrAbv50NonPhar").Select()
                mExcelApplication.Range("CertificationP1_R9C_NbrAbv50NonPhar").Value = mN3A_CNTABV50VENDORS_NONPHARM

                ' R10
                mExcelApplication.Range("CertificationP1_R10R_NbrAbv50NonPharWicOnly").Select()
                mExcelApplication.Range("CertificationP1_R10R_NbrAbv50NonPharWicOnly").Value = mN3A1_CNTABV50VENDORS_NONPHARM_WIC

                ' R11
                mExcelApplication.Range("CertificationP1_R11R_NbrAbv50NonPharOther").Select()
                mExcelApplication.Range("CertificationP1_R11R_NbrAbv50NonPharOther").Value = mN3A2_CNTABV50VENDORS_NONPHARM_OTHER

                ' R12
                mExcelApplication.Range("CertificationP1_R12C_NbrAbv50Pharmacy").Select()
                mExcelApplication.Range("CertificationP1_R12C_NbrAbv50Pharmacy").Value = mN3B_CNTABV50VENDORS_PHARMACY

                mExcelApplication.Range("CertificationP1_R12C_NbrAbv50Pharmacy").Select()
                mExcelApplication.Range("CertificationP1_R12C_NbrAbv50Pharmacy").Value = mN3B_CNTABV50VENDORS_PHARMACY

                ' L14
                mExcelApplication.Range("CertificationP1_R14L_AmtPdAbv50Vendors").Select()
                mExcelApplication.Range("CertificationP1_R14L_AmtPdAbv50Vendors").Value = mN4_AMTABV50VENDORS

                ' D15
                mExcelApplication.Range("CertificationP1_R15C_AmtPdAbv50NonPhar").Select()
                mExcelApplication.Range("CertificationP1_R15C_AmtPdAbv50NonPhar").Value = mN4A_AMTABV50VENDORS_NONPHARM

                ' D16
                mExcelApplication.Range("CertificationP1_R16C_AmtPdAbv50Pharmacy").Select()
                mExcelApplication.Range("CertificationP1_R16C_AmtPdAbv50Pharmacy").Value = mN4B_AMTABV50VENDORS_PHARMACY

                ' L18
                mExcelApplication.Range("CertificationP1_R18L_NbrPeerGrpAbv50Vendors").Select()
                mExcelApplication.Range("CertificationP1_R18L_NbrPeerGrpAbv50Vendors").Value = mN5NumberPGAbove50Vendors

            Catch ex As Exception
                Throw ex
            End Try
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the peer group table on the Peer Group Structure sheet starting at row 10, using
    ''' row 10 of the template as the model row for formatting.
    ''' </summary>
    Private Sub Build_CostContainmentCertification_Page2()
        Dim xColNo As Integer
        ' rowLetter holds the model row number as a string for Rows(); nextRow is the target row
        ' and advances by one per peer group.
        Dim rowLetter As String = "10"
        Dim nextRow As Integer = 10

        Try
            Try
                ' Key off the second page so a copy, paste of the Peer Group
                ' table can be performed.
                mExcelApplication.Sheets("Peer Group Structure").Select()

                ' Now populate the header information
                '=================================================================
                ' Report Date
                mExcelApplication.Range("CertificationP2_RunDate").Select()
                mExcelApplication.Range("CertificationP2_RunDate").Value = Today.ToString("MM/dd/yyyy")

                ' Month of Report
                mExcelApplication.Range("CertificationP2_MonthOf").Select()
                mExcelApplication.Range("CertificationP2_MonthOf").Value = MonthName(mSelectedMonth) & " " & mSelectedYear

                ' Copy each row of the peer group.
                For xColNo = 0 To mPeerGroupRows
                    mExcelApplication.Rows(rowLetter).Select()
                    mExcelApplication.Rows(rowLetter).Copy()
                    mExcelApplication.Rows(CStr(nextRow)).Select()
                    mExcelApplication.ActiveSheet.Paste()

                    ' Merging is repeated on each pasted row so the description spans B to F.
                    mExcelApplication.Cells.Range("B" & nextRow & ":" & "F" & nextRow).MergeCells = True

                    ' Populate the page 2 row
                    mExcelApplication.Range("A" & nextRow).Select()
                    mExcelApplication.Range("A" & nextRow).Value = mPeerGroup(xColNo)

                    mExcelApplication.Range("B" & nextRow).Select()
                    mExcelApplication.Range("B" & nextRow).Value = mPeerGroupDesc(xColNo)

                    mExcelApplication.Range("G" & nextRow).Select()
                    mExcelApplication.Range("G" & nextRow).Value = mRegularVendorCount(xColNo)

                    mExcelApplication.Range("H" & nextRow).Select()
                    mExcelApplication.Range("H" & nextRow).Value = mAbove50VendorCount(xColNo)

                    mExcelApplication.Range("I" & nextRow).Select()
                    mExcelApplication.Range("I" & nextRow).Value = mTotalVendorCount(xColNo)

                    nextRow += 1
                Next xColNo

                ' Re-activate the first Page 2 row before moving on.
                mExcelApplication.Range("A1").Select()

            Catch ex As Exception
                Throw ex
            End Try
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the run date and report month on the Average Payments sheet; no query data is
    ''' written there.
    ''' </summary>
    Private Sub Build_CostContainmentCertification_Page3()

        Try
            Try
                ' Select the 3rd page
                mExcelApplication.Sheets("Average Payments").Select()

                ' Now populate all the of the Report Header Information
                '=================================================================
                ' Report Date
                mExcelApplication.Range("CertificationP3_RunDate").Select()
                mExcelApplication.Range("CertificationP3_RunDate").Value = Today.ToString("MM/dd/yyyy")

                ' Month of Report
                mExcelApplication.Range("CertificationP3_MonthOf").Select()
                mExcelApplication.Range("CertificationP3_MonthOf").Value = MonthName(mSelectedMonth) & " " & mSelectedYear

                ' Leaves this sheet's selection at A1 before BuildXLS switches back to the first
                ' sheet.
                mExcelApplication.Range("A1").Select()

            Catch ex As Exception
                Throw ex
            End Try
        Finally
        End Try
    End Sub
End Class
