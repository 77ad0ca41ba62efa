' Builds a monthly Excel report of maximum reimbursement amounts for one food instrument type,
' with figures for all vendors and one column per peer group. CreateSpreadSheet stores the serial
' number, type and month, works out the month's first and last day as text, reads the template
' name from a vendor statement, and then calls BuildXLS. BuildXLS runs three queries through
' GetReportDataSet, which fill the class fields. It then copies the template to a timestamped
' file, opens it in the Excel instance created with the object, writes the fields into the sheet,
' saves it and leaves Excel visible. The methods share all state through these fields, so the
' selection fields must be set before the queries run, and the queries must finish before the page
' is written.
Imports System
Imports System.IO
Imports System.Text

Imports Microsoft.Office.Interop

Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Reporting
Public Class ExcelMaximumReimbursementAmount

    Const DBQualifier As String = "dbo."
    Dim mReportDate As Date
    ''' <summary>
    ''' Excel starts as soon as the class is constructed. BuildXLS sets this field to Nothing when
    ''' it finishes, whether or not it succeeds.
    ''' </summary>
    Dim mExcelApplication As Excel.Application = New Excel.ApplicationClass
    Dim mExcelFilename As String
    ''' <summary>
    ''' XLSName, XLSPath and XLSDest are set by CreateSpreadSheet and read by CopySpreadSheet.
    ''' XLSName must contain a dot so that it can be split into a base name and an extension.
    ''' </summary>
    Dim XLSName As String
    Dim XLSPath As String
    Dim XLSDest As String

    Private mSelectedSerialNo As String
    Private mSelectedFIType As String
    Private mSelectedMonth As String
    Private mSelectedYear As String
    ''' <summary>
    ''' The four-digit year followed by the zero-padded month, for example the year followed by "07"
    ''' for July. Queries compare it with PRICECYM.
    ''' </summary>
    Private mSelectedYearMonth As String
    ''' <summary>
    ''' mStartDate and mEndDate are MM/dd/yyyy strings that bound PAIDDATE in both redemption
    ''' queries.
    ''' </summary>
    Private mStartDate As String
    Private mEndDate As String
    Private mFITypeDescription As String

    ''' <summary>
    ''' These six totals cover all vendors and are filled by GetAllVendorData. If the query returns
    ''' no row, they keep their earlier values, which are zero on a new instance.
    ''' </summary>
    Private mMaximumReimbAmtAllVendors As Decimal
    Private mTotFoodInstrRdmdCntAllVndrs As Integer
    Private mTotalRedemptionsAllVndrs As Decimal
    Private mAvgFoodInstrAmtAllVndrs As Decimal
    Private mNbrFoodInstrRdmdExceeds As Integer
    Private mValueExcessRdmAmtFoodInstr As Decimal

    ''' <summary>
    ''' The index of the last filled peer group slot, or -1 when there are no peer groups.
    ''' Build_MaxReimburseAmount_Page1 uses it as the upper bound of its loop.
    ''' </summary>
    Private mPeerGroupRows As Integer

    ''' <summary>
    ''' These are parallel arrays with indices 0 to 100, and slot i holds the data for one peer
    ''' group. GetPeerGroups fills them in peer group order.
    ''' </summary>
    Private mPeerGroup(100) As Integer
    Private mMaximumReimbAmt(100) As Decimal
    Private mTotFoodInstrRdmdCntPeerGrp(100) As Integer
    Private mTotalRedemptionsPeerGrp(100) As Decimal
    Private mAvgFoodInstrAmtPeerGrp(100) As Decimal
    Private mStdDevPeerGrp(100) As Decimal

    ''' <summary>
    ''' Sheet columns for the peer groups, starting at D: index 0 is D, index 23 is AA and index 48
    ''' is AZ, for 49 entries in all.
    ''' </summary>
    Private mColumnName() As String = {"D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", _
                           "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", _
                           "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK", _
                           "AL", "AM", "AN", "AO", "AP", "AQ", "AR", "AS", "AT", "AU", "AV", _
                           "AW", "AX", "AY", "AZ"}

#Region "Spreadsheet builder"

    ''' <summary>
    ''' Entry point. Month is 1 to 12. The method derives every date and key field from Month and
    ''' Year before BuildXLS runs any query.
    ''' </summary>
    Public Sub CreateSpreadSheet(ByVal SerialNo As String, ByVal FIType As String, _
                                ByVal Month As Integer, ByVal Year As Integer)
        Dim State As New WIC.Vendor.Statement
        Dim objTrans As Translator = Nothing

        objTrans = New Translator
        Try

            mSelectedSerialNo = SerialNo
            mSelectedFIType = FIType
            ' Padding makes month 7 become "07", which both the year-month key and the MM/dd start
            ' date need.
            mSelectedMonth = Month.ToString.PadLeft(2, "0")
            mSelectedYear = Year.ToString
            mSelectedYearMonth = mSelectedYear & mSelectedMonth
            mStartDate = mSelectedMonth & "/01/" & mSelectedYear

            ' Day 0 of the next month is the last day of the chosen month. Month 2 in a leap year
            ' gives day 29, and Month 12 becomes day 0 of month 13, which is 12/31 of the same
            ' year.
            mEndDate = DateSerial(Year, Month + 1, 0)
            ' DateSerial's Date was stored as a culture-dependent string, so it is converted back
            ' and reformatted to MM/dd/yyyy to match mStartDate.
            mEndDate = Format(CDate(mEndDate), "MM/dd/yyyy")
            mReportDate = Today

            ' The vendor service returns this statement as XML, and the Translator fills State
            ' from it. Only its template file name is used here.
            objTrans.fromXML(ServiceInstance.VendorServices.GetStatement(90001), State)

            ' The template folder and the output folder are both one level above the application's
            ' base directory.
            XLSPath = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports"
            XLSName = State.StatementTemplateName
            XLSDest = System.AppDomain.CurrentDomain.BaseDirectory + "..\Output\Vendor\CostContainment"

            Me.BuildXLS()

        Catch ex As Exception
            Throw ex
        Finally
            objTrans = Nothing
            State = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Relies on the fields that CreateSpreadSheet sets. Any exception during a query is wrapped,
    ''' so a bad type or a data failure surfaces as "Error encountered retrieving spreadsheet
    ''' content."
    ''' </summary>
    Public Sub BuildXLS()

        Try
            Try

                Me.GetFIDescription()
                Me.GetAllVendorData()
                Me.GetPeerGroups()

            Catch ex As Exception
                Throw New ApplicationException("Error encountered retrieving spreadsheet content.", ex)
            End Try

            ' CopySpreadSheet either returns True or throws, so the Else branch below runs only if
            ' that behaviour changes.
            If Me.CopySpreadSheet() Then
                mExcelApplication.Workbooks.Open(mExcelFilename)
                ' Activating the new workbook's window makes the later application-level Sheets
                ' and Range calls act on this copy.
                mExcelApplication.Windows(1).Activate()

                Try

                    Me.Build_MaxReimburseAmount_Page1()

                    mExcelApplication.Range("A1").Select()
                    ' Recalculates any template formulas that depend on the cells just written
                    ' before the file is saved.
                    mExcelApplication.Calculate()
                    mExcelApplication.ActiveWorkbook.Save()

                    mExcelApplication.Application.WindowState = Excel.XlWindowState.xlMaximized
                    ' On success the workbook stays open and Excel stays visible for the user.
                    ' Only the failure path closes Excel.
                    mExcelApplication.Visible = True

                Catch ex As Exception
                    Throw New ApplicationException("Vendor report error building Maximum Reimbursement Amounts spreadsheet.", ex)
                End Try
            Else
                Throw New ApplicationException("Error encountered creating spreadsheet. Destination path not found.")
            End If
            Return


        Catch ex As Exception
            Try
                ' With alerts off, closing the workbooks cannot stop on a save prompt. Errors
                ' during this cleanup are ignored so that the original exception is the one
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

    End Sub

#End Region

    ''' <summary>
    ''' Every query inserts the type through this function. Parsing as Long lets only digits, with
    ''' an optional sign, reach the SQL text, and normalises the input, so " 042" becomes "42".
    ''' Input that is not numeric throws ArgumentException before any query runs.
    ''' </summary>
    Private Function FITypeSql() As String
        Dim value As Long
        If Not Long.TryParse(mSelectedFIType, value) Then
            Throw New ArgumentException("Invalid food instrument type.")
        End If
        Return value.ToString
    End Function

    ''' <summary>
    ''' Joins each item of the type as quantity and description, separated by ", ". For example,
    ''' rows (2, MILK) and (1, CEREAL) give "2 MILK, 1 CEREAL". The text is appended to
    ''' mFITypeDescription's current value.
    ''' </summary>
    Private Sub GetFIDescription()
        Dim sql As StringBuilder = New StringBuilder

        Dim ds As DataSet = New DataSet
        Dim rowView As DataRowView
        Dim delim As String = ""
        Try
            sql.Append(" SELECT FIT.FOODINSTRUMENTTYPE," & vbCrLf)
            sql.Append("	   FITI.DISTRIBUTIONITEMID," & vbCrLf)
            sql.Append("	   FITI.QUANTITY," & vbCrLf)
            sql.Append("	   FDI.DESCRIPTION" & vbCrLf)
            sql.Append(" FROM dbo.FOODINSTRUMENTTYPE FIT," & vbCrLf)
            sql.Append("	 FOODINSTRUMENTTYPEITEM FITI," & vbCrLf)
            sql.Append("	 FOODDISTRIBUTIONITEM FDI" & vbCrLf)
            sql.Append(" WHERE fit.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append("  AND FIT.FOODINSTRUMENTTYPE = FIT.FOODINSTRUMENTTYPE" & vbCrLf)
            sql.Append("  AND FITI.FOODINSTRUMENTTYPE = FIT.FOODINSTRUMENTTYPE" & vbCrLf)
            sql.Append("  AND FDI.DISTRIBUTIONITEMID = FITI.DISTRIBUTIONITEMID" & vbCrLf)
            sql.Append(" ORDER BY FIT.FOODINSTRUMENTTYPE" & vbCrLf)
            ds = Me.GetReportDataSet(sql.ToString)

            For Each rowView In ds.Tables(0).DefaultView
                mFITypeDescription += delim
                mFITypeDescription = mFITypeDescription & rowView("QUANTITY") & " " & rowView("DESCRIPTION")
                delim = ", "
            Next

        Catch ex As Exception
            Throw ex
        Finally
            ds = Nothing
            sql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Computes the all-vendor figures for the type and month. MR takes the highest PRICE and
    ''' AVGPRICE over all peer groups. ER counts and sums the month's paid instruments and measures
    ''' how far each paid amount goes above that highest price.
    ''' </summary>
    Private Sub GetAllVendorData()
        Dim sql As StringBuilder = New StringBuilder
        Dim ds As DataSet = New DataSet
        Dim rowView As DataRowView

        Try
            sql.Append(" SELECT MR.FOODINSTRUMENTTYPE," & vbCrLf)
            sql.Append("  		' ' AS PEERGROUP," & vbCrLf)
            sql.Append("  		'ALL VENDORS' AS PGDESC," & vbCrLf)
            sql.Append(" 		1.00 AS AVSTANDARDDEVIATION," & vbCrLf)
            sql.Append(" 	   MR.MAXPRICE AS AVMAXPRICE," & vbCrLf)
            sql.Append(" 	   MR.MAXAVGPRICE AS AVAVGPRICE," & vbCrLf)
            sql.Append("       CASE WHEN ER.TOTALRDMCNT IS NULL" & vbCrLf)
            sql.Append("          THEN 0" & vbCrLf)
            sql.Append("          ELSE ER.TOTALRDMCNT END AS TOTALRDMCNT," & vbCrLf)
            sql.Append("       CASE WHEN ER.TOTALRDMAMT IS NULL" & vbCrLf)
            sql.Append("          THEN 0" & vbCrLf)
            sql.Append("          ELSE ER.TOTALRDMAMT END AS TOTALRDMAMT," & vbCrLf)
            sql.Append(" 	   COALESCE(ER.EXCEEDCNT, 0) AS EXCEEDCNT," & vbCrLf)
            sql.Append(" 	   COALESCE(ER.EXCEEDAMT, 0) AS EXCEEDAMT" & vbCrLf)
            sql.Append(" FROM (" & vbCrLf)
            ' Grouping by type while filtering to a single type gives at most one MR row, so the
            ' loop below assigns at most once.
            sql.Append(" 	 SELECT P.FOODINSTRUMENTTYPE, MAX(P.PRICE) AS MAXPRICE, MAX(P.AVGPRICE) AS MAXAVGPRICE" & vbCrLf)
            sql.Append(" 	 FROM dbo.PEERGROUPFOODINSTTYPEPRICEHIST P" & vbCrLf)
            sql.Append(" WHERE P.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append(" AND P.PRICECYM = '" & mSelectedYearMonth & "'" & vbCrLf)
            sql.Append(" GROUP BY P.FOODINSTRUMENTTYPE" & vbCrLf)
            sql.Append(" 	 ) MR" & vbCrLf)
            sql.Append("  	 LEFT OUTER JOIN (" & vbCrLf)
            sql.Append(" 	 SELECT FI2.FOODINSTRUMENTTYPE," & vbCrLf)
            sql.Append(" 	 		COUNT(FI2.FOODINSTRUMENTTYPE) AS TOTALRDMCNT," & vbCrLf)
            sql.Append(" 			SUM(FI2.PAIDAMT) AS TOTALRDMAMT," & vbCrLf)
            ' A redemption counts only when it is strictly above the maximum. With a maximum of
            ' 20.00 and paid amounts of 25.00, 20.00 and 18.00, EXCEEDCNT is 1 and EXCEEDAMT is
            ' 5.00.
            sql.Append(" 			SUM((CASE WHEN(FI2.PAIDAMT > P1.PRICE) THEN 1 ELSE 0 END)) AS EXCEEDCNT," & vbCrLf)
            sql.Append(" 			SUM((CASE WHEN(FI2.PAIDAMT > P1.PRICE) THEN FI2.PAIDAMT - P1.PRICE ELSE 0 END)) AS EXCEEDAMT" & vbCrLf)
            sql.Append(" 	 FROM dbo.FOODINSTRUMENT FI2," & vbCrLf)
            sql.Append(" 	 	  	 (" & vbCrLf)
            sql.Append(" 			 SELECT P.FOODINSTRUMENTTYPE," & vbCrLf)
            sql.Append(" 				   MAX(P.PRICE) AS PRICE," & vbCrLf)
            sql.Append("  					MAX(P.AVGPRICE) AS AVGPRICE" & vbCrLf)
            sql.Append(" 			 FROM dbo.PEERGROUPFOODINSTTYPEPRICEHIST P" & vbCrLf)
            sql.Append("     		 WHERE P.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append(" 	 		   AND P.PRICECYM = " & mSelectedYearMonth & vbCrLf)
            sql.Append(" 			 GROUP BY P.FOODINSTRUMENTTYPE" & vbCrLf)
            sql.Append(" 			 ) P1" & vbCrLf)
            sql.Append(" 	 WHERE FI2.PAIDDATE BETWEEN '" & mStartDate & "' AND '" & mEndDate & "'" & vbCrLf)
            sql.Append(" 	   AND FI2.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append(" 	   AND P1.FOODINSTRUMENTTYPE = FI2.FOODINSTRUMENTTYPE" & vbCrLf)
            sql.Append(" 	 GROUP BY FI2.FOODINSTRUMENTTYPE" & vbCrLf)
            ' ER is left-joined to MR, so a month with no redemptions of this type still returns
            ' the price row, with zero counts and totals.
            sql.Append(" 	 ) ER ON ER.FOODINSTRUMENTTYPE = MR.FOODINSTRUMENTTYPE " & vbCrLf)
            sql.Append(" WHERE MR.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append(" ORDER BY MR.FOODINSTRUMENTTYPE" & vbCrLf)
            ds = Me.GetReportDataSet(sql.ToString)

            For Each rowView In ds.Tables(0).DefaultView
                ' The result columns are assigned straight to typed fields. The CASE and COALESCE
                ' expressions in the query keep the count and amount columns from being NULL.
                mMaximumReimbAmtAllVendors = rowView("AVMAXPRICE")
                mTotFoodInstrRdmdCntAllVndrs = rowView("TOTALRDMCNT")
                mTotalRedemptionsAllVndrs = rowView("TOTALRDMAMT")
                mAvgFoodInstrAmtAllVndrs = rowView("AVAVGPRICE")
                mNbrFoodInstrRdmdExceeds = rowView("EXCEEDCNT")
                mValueExcessRdmAmtFoodInstr = rowView("EXCEEDAMT")

            Next
        Catch ex As Exception
            Throw ex
        Finally
            sql = Nothing
            ds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Reads one row per peer group that has a price for the type and month, with that group's
    ''' standard deviation, maximum and average price. The left join supplies the group's count and
    ''' paid total, which become 0 and .00 when the group had no redemptions.
    ''' </summary>
    Private Sub GetPeerGroups()
        Dim rowPtr As Integer = 0
        Dim sql As StringBuilder = New StringBuilder
        Dim ds As DataSet = New DataSet
        Dim rowView As DataRowView

        Try
            sql.Append(" SELECT PGPFITPH.FOODINSTRUMENTTYPE," & vbCrLf)
            sql.Append("     --PGPFITPH.PRICECYM," & vbCrLf)
            sql.Append("	PGPFITPH.PEERGROUP," & vbCrLf)
            sql.Append("	PG.DESCRIPTION," & vbCrLf)
            sql.Append("	PG.STANDARDDEVIATION AS PGSTANDARDDEVIATION," & vbCrLf)
            sql.Append("   	PGPFITPH.PRICE AS PGMAXPRICE," & vbCrLf)
            sql.Append("   	PGPFITPH.AVGPRICE AS PGAVGPRICE," & vbCrLf)
            sql.Append("    CASE WHEN ER.TOTALRDMCNT IS NULL" & vbCrLf)
            sql.Append("    THEN 0" & vbCrLf)
            sql.Append("    ELSE ER.TOTALRDMCNT END AS TOTALRDMCNT," & vbCrLf)
            sql.Append("    CASE WHEN ER.TOTALRDMAMT IS NULL" & vbCrLf)
            sql.Append("    THEN .00" & vbCrLf)
            sql.Append("    ELSE ER.TOTALRDMAMT END AS TOTALRDMAMT" & vbCrLf)
            sql.Append(" FROM dbo.PEERGROUPFOODINSTTYPEPRICEHIST PGPFITPH" & vbCrLf)
            sql.Append("     JOIN dbo.PEERGROUP PG on pg.PEERGROUP = PGPFITPH.PEERGROUP" & vbCrLf)
            sql.Append(" 	   LEFT OUTER JOIN (" & vbCrLf)
            sql.Append("	 SELECT FI2.FOODINSTRUMENTTYPE, FI2.PEERGROUP," & vbCrLf)
            sql.Append("	 		COUNT(FI2.FOODINSTRUMENTTYPE) AS TOTALRDMCNT," & vbCrLf)
            sql.Append("			SUM(FI2.PAIDAMT) AS TOTALRDMAMT" & vbCrLf)
            sql.Append("	 FROM dbo.FOODINSTRUMENT FI2" & vbCrLf)
            sql.Append("	 WHERE FI2.PAIDDATE BETWEEN '" & mStartDate & "' AND '" & mEndDate & "'" & vbCrLf)
            sql.Append("	   AND FI2.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append("	 GROUP BY FI2.FOODINSTRUMENTTYPE, FI2.PEERGROUP" & vbCrLf)
            sql.Append("	 ) ER ON ER.FOODINSTRUMENTTYPE = PGPFITPH.FOODINSTRUMENTTYPE AND ER.PEERGROUP = PGPFITPH.PEERGROUP" & vbCrLf)
            sql.Append(" WHERE PGPFITPH.FOODINSTRUMENTTYPE = " & FITypeSql() & vbCrLf)
            sql.Append("  AND PGPFITPH.PRICECYM = '" & mSelectedYearMonth & "'" & vbCrLf)
            sql.Append(" ORDER BY PGPFITPH.FOODINSTRUMENTTYPE, PGPFITPH.PEERGROUP" & vbCrLf)
            ds = Me.GetReportDataSet(sql.ToString)
            ' Starting at -1 means an empty result leaves the page loop with nothing to write.
            mPeerGroupRows = -1

            For Each rowView In ds.Tables(0).DefaultView
                mPeerGroup(rowPtr) = rowView("PeerGroup")
                mTotFoodInstrRdmdCntPeerGrp(rowPtr) = rowView("TOTALRDMCNT")
                mTotalRedemptionsPeerGrp(rowPtr) = rowView("TOTALRDMAMT")
                mAvgFoodInstrAmtPeerGrp(rowPtr) = rowView("PGAVGPRICE")
                mStdDevPeerGrp(rowPtr) = rowView("PGSTANDARDDEVIATION")
                mMaximumReimbAmt(rowPtr) = rowView("PGMAXPRICE")
                ' After the loop this holds the last index written, which is one less than the
                ' number of rows.
                mPeerGroupRows = rowPtr
                rowPtr = rowPtr + 1
            Next
            ds = Nothing

        Catch ex As Exception
            Throw ex
        Finally
            sql = Nothing
            ds = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Sends the SQL text to the vendor service, which returns XML. The Translator loads that XML
    ''' into a ReportData, and the DataSet it exposes is returned. Every query in the class goes
    ''' through this function.
    ''' </summary>
    Private Function GetReportDataSet(ByVal sqlText As String) As DataSet
        Dim Translator As New Translator
        Dim rept As New ReportData
        Dim strXML As String

        Try
            strXML = ServiceInstance.VendorServices.GetDataSet(sqlText)
            Translator.fromXML(strXML, rept)

            GetReportDataSet = rept.GetReportData
        Catch ex As Exception
            Throw ex
        Finally
            Translator = Nothing
        End Try
    End Function

    Private Function CopySpreadSheet() As Boolean
        Dim Buff As String
        Dim dotPos As Integer
        Dim shortname As String
        Dim TD As String

        Try
            TD = XLSPath + System.IO.Path.DirectorySeparatorChar + XLSName

            ' The name is split at its first dot. For "Report.xls", shortname is "Report" and Buff
            ' is "xls", so the copy becomes Report_yyyyMMdd_HHmmss.xls in XLSDest.
            dotPos = InStr(1, XLSName, ".")
            shortname = Mid(XLSName, 1, dotPos - 1)
            Buff = Right(XLSName, Len(XLSName) - dotPos)
            ' The date and time stamp gives each run its own file. File.Copy below does not
            ' overwrite, so two runs in the same second with the same template would collide.
            mExcelFilename = XLSDest + "\" + shortname + "_" + Today.ToString("yyyyMMdd") + "_" + Now.ToString("HHmmss") + "." + Buff

            If Not (System.IO.Directory.Exists(XLSDest)) Then
                System.IO.Directory.CreateDirectory(XLSDest)
            End If
            System.IO.File.Copy(TD, mExcelFilename)
            ' Resets the copy's attributes so that a read-only template does not produce a
            ' read-only copy, which the later Save would reject.
            FileSystem.SetAttr(mExcelFilename, vbNormal)

            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Writes into the template's "Maximum Reimbursement Amounts" sheet. The header and all-vendor
    ''' values go into MaxReimbP1_ named ranges, and each peer group fills rows 13 to 18 of its own
    ''' column.
    ''' </summary>
    Private Sub Build_MaxReimburseAmount_Page1()

        Dim indx As Integer
        Try

            mExcelApplication.Sheets("Maximum Reimbursement Amounts").Select()
            mExcelApplication.Range("MaxReimbP1_RunDate").Select()
            mExcelApplication.Range("MaxReimbP1_RunDate").Value = Today.ToString("MM/dd/yyyy")
            mExcelApplication.Range("MaxReimbP1_SerialNo").Select()
            mExcelApplication.Range("MaxReimbP1_SerialNo").Value = mSelectedSerialNo
            mExcelApplication.Range("MaxReimbP1_FITypeID").Select()
            mExcelApplication.Range("MaxReimbP1_FITypeID").Value = mSelectedFIType
            mExcelApplication.Range("MaxReimbP1_MonthOf").Select()
            ' mSelectedMonth such as "07" is converted back to 7 so that MonthName can produce the
            ' month's name for the "Month of" cell.
            mExcelApplication.Range("MaxReimbP1_MonthOf").Value = MonthName(CInt(mSelectedMonth)) & " " & mSelectedYear
            mExcelApplication.Range("MaxReimbP1_FITypeDescription").Select()
            mExcelApplication.Range("MaxReimbP1_FITypeDescription").Value = mFITypeDescription

            mExcelApplication.Range("MaxReimbP1_MaximumReimbAmtAllVendors").Select()
            mExcelApplication.Range("MaxReimbP1_MaximumReimbAmtAllVendors").Value = mMaximumReimbAmtAllVendors
            mExcelApplication.Range("MaxReimbP1_TotFoodInstrRdmdCntAllVndrs").Select()
            mExcelApplication.Range("MaxReimbP1_TotFoodInstrRdmdCntAllVndrs").Value = mTotFoodInstrRdmdCntAllVndrs
            mExcelApplication.Range("MaxReimbP1_TotalRedemptionsAllVndrs").Select()
            mExcelApplication.Range("MaxReimbP1_TotalRedemptionsAllVndrs").Value = mTotalRedemptionsAllVndrs
            mExcelApplication.Range("MaxReimbP1_AvgFoodInstrAmtAllVndrs").Select()
            mExcelApplication.Range("MaxReimbP1_AvgFoodInstrAmtAllVndrs").Value = mAvgFoodInstrAmtAllVndrs
            mExcelApplication.Range("MaxReimbP1_NbrFoodInstrRdmdExceeds").Select()
            mExcelApplication.Range("MaxReimbP1_NbrFoodInstrRdmdExceeds").Value = mNbrFoodInstrRdmdExceeds
            mExcelApplication.Range("MaxReimbP1_ValueExcessRdmAmtFoodInstr").Select()
            mExcelApplication.Range("MaxReimbP1_ValueExcessRdmAmtFoodInstr").Value = mValueExcessRdmAmtFoodInstr

            ' Peer group slot i goes to column mColumnName(i): slot 0 fills D13 to D18 and slot 1
            ' fills E13 to E18. Rows 13 to 18 hold the group, maximum price, count, paid total,
            ' average price and standard deviation.
            For indx = 0 To mPeerGroupRows
                mExcelApplication.Range(mColumnName(indx) + "13").Select()
                mExcelApplication.Range(mColumnName(indx) + "13").Value = mPeerGroup(indx)
                mExcelApplication.Range(mColumnName(indx) + "14").Select()
                mExcelApplication.Range(mColumnName(indx) + "14").Value = mMaximumReimbAmt(indx)
                mExcelApplication.Range(mColumnName(indx) + "15").Select()
                mExcelApplication.Range(mColumnName(indx) + "15").Value = mTotFoodInstrRdmdCntPeerGrp(indx)
                mExcelApplication.Range(mColumnName(indx) + "16").Select()
                mExcelApplication.Range(mColumnName(indx) + "16").Value = mTotalRedemptionsPeerGrp(indx)
                mExcelApplication.Range(mColumnName(indx) + "17").Select()
                mExcelApplication.Range(mColumnName(indx) + "17").Value = mAvgFoodInstrAmtPeerGrp(indx)
                mExcelApplication.Range(mColumnName(indx) + "18").Select()
                mExcelApplication.Range(mColumnName(indx) + "18").Value = mStdDevPeerGrp(indx)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
