' Fills the FNS798 rebate and direct-ship outlay worksheets of an Excel workbook through the
' shared interop object mExcelApplication, and holds the helpers the report build relies on.
' Build_FNS798_OutlayWorksheet reads the class-level AccountingPeriod and FiscalBeginDateCYM
' values and the two-dimensional amount arrays, then writes a titled 24-row month grid onto the
' chosen sheet. CopySpreadSheet copies the template workbook to a timestamped file and records its
' path in mOutputExcelFilename. GetHeadingData fills the state and agency fields through
' GetDataset, which sends SQL text to a web service and turns the XML it returns into a DataSet.
' GetMonthAlph, DropTheCents and IsEbt are small lookups and conversions.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Reporting
Imports WIC.Security.BusinessObjects
Imports WIC.ServiceAgents
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.Utilities

Partial Public Class ExcelFNS798

#Region "  Constants  "

    ''' <summary>
    ''' Plain holder for the statement's period, contact, file-location and date settings; every
    ''' field is a String except the final-closeout flag.
    ''' </summary>
    Private Class Statement798Info
        Public mFiscalYear As String
        Public mAccountingPeriod As String
        Public mCertifyingOfficer As String
        Public mTelephone As String
        Public mExcelFileName As String
        Public mExcelFilePath As String
        Public mExcelDestination As String
        Public mCurrentCYM As String
        Public mPriorCYM As String
        Public mCloseoutCYM As String
        Public mProcessControlCloseoutCYM As String
        Public mIsFinalCloseoutReport As Boolean
        Public mNextCYM As String
        Public mStartDateCYM As String
        Public mEndDateCYM As String
        Public mStartDateCYMD As String
        Public mEndDateCYMD As String
        Public mFiscalBeginDateCYMD As String
        Public mFiscalBeginDateCYM As String
        Public mFiscalEndDateCYMD As String
        Public mFiscalEndDateCYM As String
        Public mThroughDateCYMD As String
        Public mThroughDateCYM As String
    End Class

    ''' <summary>
    ''' Only the five members from InfantFruitAndVegetable onward have cases in
    ''' Build_FNS798_OutlayWorksheet, and the implicit values run from 0 for Formula up to 6 for
    ''' DirectShip.
    ''' </summary>
    Private Enum WorkSheetTypeEnum
        Formula = 0     ' not yet implemented
        Milk            ' not yet implemented
        InfantFruitAndVegetable
        InfantMeat
        Juice
        Cereal
        DirectShip
    End Enum


#End Region

#Region "  Class Member Variables  "

#End Region

#Region "  Build_FNS798_OutlayWorksheet  "

    ''' <summary>
    ''' Selects the sheet for the given type, writes its title, copies template row 4 into rows 5 to
    ''' 28, and then writes a month label plus twelve amounts into each of those rows. Row r of the
    ''' sheet takes array row r minus 4 of the matching amount array.
    ''' </summary>
    Private Sub Build_FNS798_OutlayWorksheet( _
        ByVal WorkSheetType As WorkSheetTypeEnum)

        'This method prepares the excel file and fill the data into the excel file. 
        Dim viAmountRowCount As Integer
        Dim vsSheetName As String = String.Empty
        Dim viMonthListCount As Integer
        Dim viCurrentRowCount As Integer
        Dim viExcelRowCounter As Integer
        Dim vsDateFormat As String
        Dim vsMonthName As String
        Dim viExcelColumnCounter As Integer
        Dim vdAmount As Double
        Dim viMonth As Integer
        Dim viMonthStart As Integer
        Dim viMonthCount As Integer
        Dim vsAccountingPeriod As String

        Try

            ' AccountingPeriod is taken as YYYYMM and reshaped for CDate; for example 202309
            ' becomes 09/2023, which parses as September 2023 under a month-first culture.
            vsAccountingPeriod = Mid(AccountingPeriod, 5, 2) & "/" & Mid(AccountingPeriod, 1, 4)

            ' There is no Case Else, so for Formula or Milk the sheet name stays empty.
            Select Case WorkSheetType
                Case WorkSheetTypeEnum.InfantFruitAndVegetable
                    vsSheetName = Report798Page6InfantFruitAndVegetable
                Case WorkSheetTypeEnum.InfantMeat
                    vsSheetName = Report798Page7InfantMeat
                Case WorkSheetTypeEnum.Juice
                    vsSheetName = Report798Page8Juice
                Case WorkSheetTypeEnum.Cereal
                    vsSheetName = Report798Page9Cereal
                Case WorkSheetTypeEnum.DirectShip
                    vsSheetName = Report798Page10DirectShip
            End Select

            With mExcelApplication
                .Sheets(vsSheetName).Select()
                ' The same heading cell is used for every sheet type; the title ends with the
                ' upper-cased month name and year, for example FOR MONTH ENDING SEPTEMBER 2023.
                .Range(Page3CellHeadingMilkRebate).Select()

                Select Case WorkSheetType
                    Case WorkSheetTypeEnum.InfantFruitAndVegetable
                        .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY INFANT FRUIT AND VEGETABLE REBATE WORKSHEET FOR MONTH ENDING " & UCase(Me.GetMonthAlph(DateAndTime.Month(CDate(vsAccountingPeriod)))) & " " & DateAndTime.Year(CDate(vsAccountingPeriod))
                    Case WorkSheetTypeEnum.InfantMeat
                        .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY INFANT MEAT REBATE WORKSHEET FOR MONTH ENDING " & UCase(Me.GetMonthAlph(DateAndTime.Month(CDate(vsAccountingPeriod)))) & " " & DateAndTime.Year(CDate(vsAccountingPeriod))
                    Case WorkSheetTypeEnum.Juice
                        .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY JUICE REBATE WORKSHEET FOR MONTH ENDING " & UCase(Me.GetMonthAlph(DateAndTime.Month(CDate(vsAccountingPeriod)))) & " " & DateAndTime.Year(CDate(vsAccountingPeriod))
                    Case WorkSheetTypeEnum.Cereal
                        .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY CEREAL REBATE WORKSHEET FOR MONTH ENDING " & UCase(Me.GetMonthAlph(DateAndTime.Month(CDate(vsAccountingPeriod)))) & " " & DateAndTime.Year(CDate(vsAccountingPeriod))
                    Case WorkSheetTypeEnum.DirectShip
                        .Range(Page3CellHeadingMilkRebate).Value = "WIC MONTHLY DIRECT SHIPPED ITEMS WORKSHEET FOR MONTH ENDING " & UCase(Me.GetMonthAlph(DateAndTime.Month(CDate(vsAccountingPeriod)))) & " " & DateAndTime.Year(CDate(vsAccountingPeriod))
                End Select


                ' the reason they insert rows here is because the twelve columns for the months need to have a 13th blank column to add the total of quarters for each year
                For viAmountRowCount = 1 To 24
                    ' Each pass inserts a blank row 5, which pushes earlier copies down, and
                    ' pastes row 4 onto it. After 24 passes rows 5 to 28 all carry row 4's content
                    ' and format, and row 4 itself is unchanged.
                    .Rows("5").Select()
                    .Selection.Insert()
                    .Rows("4").Select()
                    .Selection.Copy()
                    .Rows("5").Select()
                    .ActiveSheet.Paste()
                Next

                ' This is plain arithmetic on the year-month number; for example 202310 gives
                ' 202307, which steps back three months within the same year.
                mBeginDate = FiscalBeginDateCYM - 3

                ' Right yields the month and Left yields the four-digit year; 202307 gives month 7
                ' and viMonthCount 2023.
                viMonth = Right(mBeginDate, 2)
                viMonthStart = viMonth
                viMonthCount = Left(mBeginDate, 4)


                '  beginning building the dates first 12 months of the 25 is begin date going back 1 year + 12 months
                For viAmountRowCount = 1 To 24
                    ' Grid rows run from 5 to 28, matching the rows inserted above.
                    viCurrentRowCount = 4 + viAmountRowCount
                    ' The year never changes inside this loop; it only makes a parseable date such
                    ' as 7/01/2023, and only the month of that date is read back.
                    vsDateFormat = CStr(viMonth) & "/01" & "/" & CStr(viMonthCount)
                    vsMonthName = GetMonthAlph(DateAndTime.Month(CDate(vsDateFormat)))
                    ' the row starts in the 5th row
                    .Range("A" & CStr(viCurrentRowCount)).Select()
                    .Range("A" & CStr(viCurrentRowCount)).Value = UCase(vsMonthName)
                    ' The next label is the start month plus the row offset, wrapped into 1 to 12.
                    ' With start 7, offset 6 gives 13 and becomes 1, and offset 18 gives 25 and
                    ' becomes 1. The labels therefore run July to June twice. Since the start is
                    ' at most 12 and the offset at most 24, the two subtractions always land in
                    ' range.
                    viMonth = viMonthStart + viAmountRowCount
                    If viMonth >= 25 Then
                        viMonth = viMonth - 24
                    End If

                    If viMonth >= 13 Then
                        viMonth = viMonth - 12
                    End If

                    ' fill up the month columns with the real data
                    For viMonthListCount = 1 To 12
                        Select Case WorkSheetType
                            Case WorkSheetTypeEnum.InfantFruitAndVegetable
                                vdAmount = Me.mInfantFruitAndVegetableAmount(viAmountRowCount, viMonthListCount)

                            Case WorkSheetTypeEnum.InfantMeat
                                vdAmount = Me.mInfantMeatAmount(viAmountRowCount, viMonthListCount)

                            Case WorkSheetTypeEnum.Juice
                                vdAmount = Me.mJuiceAmount(viAmountRowCount, viMonthListCount)

                            Case WorkSheetTypeEnum.Cereal
                                vdAmount = Me.mCerealAmount(viAmountRowCount, viMonthListCount)

                            Case WorkSheetTypeEnum.DirectShip
                                vdAmount = Me.mDirectShipAmount(viAmountRowCount, viMonthListCount)

                        End Select

                        ' no idea why they have a special row for each column instead of doing some sort of loop like they have done elsewhere
                        Select Case viMonthListCount
                            ' Array columns 1 to 9 go to sheet columns F through N, and columns 10
                            ' to 12 go to C through E. In every case a zero amount is written as
                            ' an empty string, so the cell shows blank instead of 0.
                            Case 1
                                .Range("F" & CStr(viCurrentRowCount)).Select()
                                If vdAmount = 0 Then
                                    .Range("F" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("F" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If
                            Case 2
                                .Range("G" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("G" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("G" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 3
                                .Range("H" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("H" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("H" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 4
                                .Range("I" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("I" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("I" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 5
                                .Range("J" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("J" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("J" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 6
                                .Range("K" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("K" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("K" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 7
                                .Range("L" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("L" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("L" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 8
                                .Range("M" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("M" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("M" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 9
                                .Range("N" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("N" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("N" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 10
                                ' From here on the three highest array columns fill the leftmost
                                ' amount columns C, D and E, ahead of column 1 in F.
                                .Range("C" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("C" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("C" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 11
                                .Range("D" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("D" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("D" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                            Case 12
                                .Range("E" & CStr(viCurrentRowCount)).Select()

                                If vdAmount = 0 Then
                                    .Range("E" & CStr(viCurrentRowCount)).Value = ""
                                Else
                                    .Range("E" & CStr(viCurrentRowCount)).Value = vdAmount
                                End If

                        End Select
                    Next
                Next

                ' Once the grid is filled, the row 3 label is set and A1 is selected, so the sheet
                ' opens scrolled to its top.
                .Range("A3").Value = ColARow3ActualOutlays
                .Range("A1").Select()
            End With

        Catch ex As Exception
            ' Every failure, including an unknown sheet name or an unparseable date, leaves
            ' through Utilities.Rethrow.
            Utilities.Rethrow(ex)
        End Try
    End Sub

#End Region

#Region "  GetHeadingData  "

    ''' <summary>
    ''' Reads the state profile and the state office agency in one query and copies the first
    ''' returned row into the class's state and agency fields.
    ''' </summary>
    Private Function GetHeadingData() As Integer

        'This function is to retrieve the FNS798 heading data.

        Dim voDataset As DataSet = New DataSet()
        Dim vsbSQLText As StringBuilder = New StringBuilder()
        Dim vsStateAgencyId As String

        Try
            vsbSQLText.Length = 0
            ' The agency id comes from BusinessRules and is the only value that filters the query.
            vsStateAgencyId = BusinessRules.StateOfficeAgencyId()

            vsbSQLText.Length = 0
            vsbSQLText.Append("SELECT s.STATECD, s.NAME, s.FEDSTATECD, s.StateLocation, ")
            vsbSQLText.Append(" a.NAME AS AgencyName, a.ADDRESS, a.CITY, a.ZIPCode ")
            ' The two tables are listed without a join condition, so each STATEPROFILE row is
            ' paired with the matched agency row, and only row 0 of the result is read.
            vsbSQLText.Append("  FROM dbo.STATEPROFILE s, dbo.AGENCY a ")
            vsbSQLText.Append(" WHERE a.AGENCYID = " & SQLFormat(vsStateAgencyId))
            voDataset = GetDataset(vsbSQLText.ToString)


            ' An empty result raises ApplicationException, which the Catch passes on through
            ' Rethrow, so the heading fields are never half-filled from an empty set.
            If voDataset.Tables(0).Rows.Count = 0 Then
                Throw New ApplicationException("Financial report state profile missing.")
            End If

            ' DataRow item lookup falls back to a case-insensitive name match, so StateCD finds
            ' the STATECD column selected above.
            Me.mStateCode = IsItNull(voDataset.Tables(0).Rows(0).Item("StateCD"))
            Me.mStateName = IsItNull(voDataset.Tables(0).Rows(0).Item("Name"))
            Me.mFederalStateCode = IsItNull(voDataset.Tables(0).Rows(0).Item("FedStateCD"))
            Me.mStateLocCode = IsItNull(voDataset.Tables(0).Rows(0).Item("StateLocation"))
            Me.mAgencyName = IsItNull(voDataset.Tables(0).Rows(0).Item("AgencyName"))
            Me.mAgencyAddress = IsItNull(voDataset.Tables(0).Rows(0).Item("Address"))
            Me.mAgencyCity = IsItNull(voDataset.Tables(0).Rows(0).Item("City"))
            Me.mAgencyZipCode = IsItNull(voDataset.Tables(0).Rows(0).Item("ZipCode"))

        Catch ex As Exception
            Utilities.Rethrow(ex)
        Finally
            voDataset = Nothing
        End Try
    End Function

#End Region

#Region "  CopySpreadSheet  "

    ''' <summary>
    ''' Copies the template workbook from XLSPath to XLSDest under a timestamped name and stores the
    ''' new path in mOutputExcelFilename for later use.
    ''' </summary>
    Private Function CopySpreadSheet() As Boolean

        'This method creates the excel file.
        Dim viLoopCount As Integer
        Dim vsFilename As String
        Dim vsFileExtension As String
        Dim vsExcelFullFilename As String

        Try

            vsExcelFullFilename = XLSPath & Path.DirectorySeparatorChar & XLSName
            ' InStr finds the first dot; for FNS798.xls that is position 7, giving the base name
            ' FNS798 and the extension xls. A name with several dots keeps everything after the
            ' first dot as its extension. A name with no dot gives InStr 0, so Mid receives length
            ' -1 and throws.
            viLoopCount = InStr(1, XLSName, ".")
            vsFilename = Mid(XLSName, 1, viLoopCount - 1)
            vsFileExtension = Right(XLSName, Len(XLSName) - viLoopCount)
            ' The result has the form XLSDest\base_yyyyMMdd_HHmmss.ext. Names only differ per
            ' second, and File.Copy without overwrite throws if that name already exists.
            mOutputExcelFilename = XLSDest & "\" & vsFilename & "_" & DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss") & "." & vsFileExtension

            ' The destination folder is created on demand so that the copy does not fail when it
            ' is missing.
            If Not Directory.Exists(XLSDest) Then Directory.CreateDirectory(XLSDest)
            File.Copy(vsExcelFullFilename, Me.mOutputExcelFilename)
            ' Setting the Normal attribute clears attributes such as read-only that the copy may
            ' carry over from the template.
            SetAttr(Me.mOutputExcelFilename, FileAttribute.Normal)

            ' True is returned only when the copy succeeds; any failure is rethrown instead of
            ' returning False.
            CopySpreadSheet = True

        Catch ex As Exception
            Utilities.Rethrow(ex)
        End Try
    End Function

#End Region

#Region "  DropTheCents  "

    ''' <summary>
    ''' Truncates toward zero by cutting the number's text at its decimal point. For example 1234.56
    ''' becomes the text 1234., which converts back to 1234, and -12.7 becomes -12. A value whose
    ''' text has no dot is returned unchanged; this also holds under a culture that writes a comma
    ''' as the decimal separator.
    ''' </summary>
    Private Function DropTheCents(ByVal amountParameter As Double) As Double

        'This method just drop the cents from the total amount in the excel file.
        Dim vdAmount As Double
        Dim lvlIndex As Long = 1

        lvlIndex = InStr(lvlIndex, amountParameter, ".", CompareMethod.Text)

        If (lvlIndex > 0) Then
            vdAmount = Left(amountParameter, lvlIndex)
        Else
            vdAmount = amountParameter
        End If

        Return vdAmount
    End Function

#End Region

#Region "  GetMonthName  "

    ''' <summary>
    ''' Maps 1 to 12 onto English month names; any other number returns an empty string.
    ''' </summary>
    Function GetMonthAlph(ByVal viMonth As Integer) As String

        'This method return the month name based on the month code passed into this method. 
        Dim vsMonthName As String = String.Empty

        Select Case viMonth
            Case 1
                vsMonthName = "January"
            Case 2
                vsMonthName = "February"
            Case 3
                vsMonthName = "March"
            Case 4
                vsMonthName = "April"
            Case 5
                vsMonthName = "May"
            Case 6
                vsMonthName = "June"
            Case 7
                vsMonthName = "July"
            Case 8
                vsMonthName = "August"
            Case 9
                vsMonthName = "September"
            Case 10
                vsMonthName = "October"
            Case 11
                vsMonthName = "November"
            Case 12
                vsMonthName = "December"
        End Select

        Return vsMonthName
    End Function

#End Region

#Region "  GetDataset  "

    ''' <summary>
    ''' The SQL text is run remotely by the web service, which returns the result as an XML string.
    ''' The Translator fills a ReportData object from that XML, and ReportData supplies the DataSet.
    ''' </summary>
    Private Function GetDataset(ByVal SQLText As String) As DataSet

        'This function queries the database to get the dataset. 

        Dim item As String
        Dim rd As New ReportData()
        Dim t As New DRALENIA.BPDS.DataAccess.Translator()

        item = mWebServiceInstance.GetDataset(SQLText)

        t.fromXML(item, rd)
        Return (rd.GetReportData())
    End Function

#End Region

#Region "  IsEBT  "

    ''' <summary>
    ''' Loads the service sites from local reference data and returns True at the first site whose
    ''' CanIssueEbt is set. It returns False when no site qualifies or the collection is empty.
    ''' </summary>
    Private Function IsEbt() As Boolean

        'This method determines whether the agency has eligible sites to use the EBT.  
        Dim vlocalService As LocalReferenceData
        Dim voServiceSites As ServiceSites


        vlocalService = New LocalReferenceData()
        voServiceSites = New ServiceSites

        Try

            ' Sites are loaded into voServiceSites through the ServiceSiteMapping mappings, with
            ' Nothing and False as the remaining arguments.
            vlocalService.GetData(LocalReferenceData.TableEnum.ServiceSites, Mapping.ServiceSiteMapping.GetMappings, voServiceSites, Nothing, False)

            For Each vSite As ServiceSite In voServiceSites

                If vSite.CanIssueEbt Then
                    Return True
                End If

            Next

            Return False

        Catch ex As Exception
            ' Load or enumeration failures are rethrown, so the caller never gets a False result
            ' that stands for an error.
            Utilities.Rethrow(ex)
        Finally
            voServiceSites = Nothing
            vlocalService = Nothing
        End Try
    End Function

#End Region

End Class
