' Builds the data and parameters for one of three caseload participation reports: reported,
' redeemed or high-risk outreach, chosen by the inherited ReportType. GetReportData is the entry
' point. It calls PopulateDateValues, then CreateReport, which fixes the reporting month, federal
' year start and report file name in instance fields. It then calls CreateReportParameters and
' GetDataset, which both read those fields, so that order must be kept. GetDataset runs a stored
' procedure or EXEC statement for the report type and copies its first result table into a freshly
' shaped DataTable, and everything is gathered into one ReportData held in a field and returned.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Data
Imports WIC.BusinessLayer
Imports WIC.Reporting

''' <summary>
''' Relies on CaseLoadReportBase for the inherited values read here, such as ReportType, ReportBy,
''' mSelectedYearMonth, mProcessControl, mInvokedFrom and the CCYYMM month strings.
''' </summary>
Public Class RPTRdmdRptdOutreach
    Inherits CaseLoadReportBase

    ''' <summary>
    ''' Last day of the reporting month, set by CreateReport; CreateReportParameters parses it back
    ''' with CDate to build the period text.
    ''' </summary>
    Private msMonthEndDate As String
    Private mMonthEndCODate As String
    Private mCurrCCYYMM As String
    Private mFedStartDate As String
    Private mFedStartCCYYMM As String
    ''' <summary>
    ''' The close-out, 30-day and issue months are kept as Long so the month header labels can
    ''' compare them numerically with each fiscal month.
    ''' </summary>
    Private mCOCCYYMM As Long
    Private mISSDCCYYMM As Long
    Private m30DYCCYYMM As Long
    ''' <summary>
    ''' Holds one of the three .rpt file names once CreateReport matches ReportType, and drives the
    ''' table naming and column layout in GetDataset.
    ''' </summary>
    Private mReportName As String
    Private mbInvokedByMonthEnd As Boolean
    ''' <summary>
    ''' Created once per instance and filled by GetReportData, so repeated calls overwrite and
    ''' return the same object.
    ''' </summary>
    Private mReportData As ReportData = New ReportData()

    Private Const msMOD_NAME As String = "RPTRdmdRptdOutReach"
    Private Const msREPORT_REDEEMED As String = "RedeemedParticipation.rpt"
    Private Const msREPORT_REPORTED As String = "ReportedParticipation.rpt"
    Private Const msREPORT_HIGHRISK_OUTREACH As String = "ReportedPartHIRiskOutReach.rpt"

    Private Const msQRY_PARTICIPATION As String = "QRY_PARTICIPATION"
    Private Const msQRY_PROCESS_CONTROL As String = "QRY_PROCESS_CONTROL"

    ''' <summary>
    ''' ReportType is compared against these codes; a value matching none leaves mReportName
    ''' unchanged.
    ''' </summary>
    Private Const msREPORT_TYPE_REDEEMED As String = "1"
    Public Const msREPORT_TYPE_REPORTED As String = "2"
    Public Const msREPORT_TYPE_HIGHRISK_OUTREACH As String = "3"

    Private Const USERNAME As String = "USERNAME"
    ''' <summary>
    ''' PopulateDateValues is called before CreateReport, which reads the inherited issue, 30-day
    ''' and close-out month values. CreateReport must precede the two builders because they read the
    ''' month end date, federal start month and report name it sets.
    ''' </summary>
    Public Function GetReportData() As ReportData
        Try

            Call PopulateDateValues()
            ' ------------------------------------------------------------
            ' create the string that will be used to create the report
            ' ------------------------------------------------------------
            Call CreateReport()
            '-----------------------------------------------------------
            'Populate ReportData class for return 
            '-----------------------------------------------------------
            mReportData.SetReportParameters(Me.CreateReportParameters())
            mReportData.SetReportData(Me.GetDataset())

        Catch ex As Exception
            ' this message will be logged at the next level
            WIC.Common.Utilities.Rethrow(ex)
        End Try
        Return mReportData
    End Function

    ''' <summary>
    ''' Converts the inherited month strings to numbers and picks the reporting month. A month-end
    ''' run uses the process control's current month; otherwise the user-selected month is used. It
    ''' also maps ReportType to a report file name, and its results are all left in instance fields
    ''' rather than returned.
    ''' </summary>
    Public Function CreateReport() As Integer

        Try

            ' CLng throws if any of these inherited strings is blank or not numeric, and the Catch
            ' passes that exception up.
            mISSDCCYYMM = CLng(mCurrentIssueMonthCCYYMM)
            m30DYCCYYMM = CLng(mPriorMonth30DayCCYYMM)
            mCOCCYYMM = CLng(mCloseOutMothCCYYMM)

            If mInvokedFrom = WIC.Common.InvokedFromTypeEnum.MonthReports Then
                ' Builds a first-of-month date from the process control's current month end, e.g.
                ' a month end in March 2024 becomes "3/01/2024", then asks GetMonthEndDate for
                ' that month's last day.
                msMonthEndDate = WIC.Common.Utilities.GetMonthEndDate(CDate(CStr(Month(mProcessControl.CurrentMonthEndDate)) & "/01/" & CStr(Year(mProcessControl.CurrentMonthEndDate))))
                mCurrCCYYMM = mCurrentIssueMonthCCYYMM
                mFedStartDate = mProcessControl.FederalCurrentYearStartDate
                mFedStartCCYYMM = mFederalStartCCYYMM
            Else
                ' mSelectedYearMonth must be CCYYMM with at least six characters: "202403" becomes
                ' "03/01/2024", giving the end of March 2024.
                msMonthEndDate = WIC.Common.Utilities.GetMonthEndDate(CDate(mSelectedYearMonth.Substring(4, 2) & "/01/" & mSelectedYearMonth.Substring(0, 4)))
                mCurrCCYYMM = mSelectedYearMonth
                ' For a chosen month the federal year start is recomputed from the process
                ' control's start date and that month, rather than taken as is.
                mFedStartDate = WIC.Common.Utilities.DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mCurrCCYYMM)
                mFedStartCCYYMM = WIC.Common.Utilities.DetermineFedStartCCYYMM(mFedStartDate, mCurrCCYYMM)
            End If

            '---------------------------------------
            'Error check 
            '---------------------------------------
            If msMonthEndDate = "" Then
            Else

                ' Only reached when a month end date was produced; the chosen name later picks the
                ' result table name and column layout in GetDataset.
                Select Case ReportType
                    Case msREPORT_TYPE_REPORTED
                        mReportName = msREPORT_REPORTED
                    Case msREPORT_TYPE_REDEEMED
                        mReportName = msREPORT_REDEEMED
                    Case msREPORT_TYPE_HIGHRISK_OUTREACH
                        mReportName = msREPORT_HIGHRISK_OUTREACH
                End Select

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Returns 27 parameters. There are three fixed ones (heading, period, user name), then a pair
    ''' for each calendar month: an HD1 label with the two-digit year, and an HD2 status tag.
    ''' </summary>
    Private Function CreateReportParameters() As ReportParameter()
        Dim paramList As ReportParameter()
        Dim paramTemplate As ReportParameter = New ReportParameter

        ' 27 = 3 fixed entries + 12 months × 2 header entries, filling indexes 0 to 26.
        paramList = Array.CreateInstance(paramTemplate.GetType(), 27)

        paramList(0) = New ReportParameter
        paramList(0).Name = "RPTHEADING"
        paramList(0).Value = mReportHeading

        paramList(1) = New ReportParameter
        paramList(1).Name = "REPORTPERIOD"
        ' For a month end of 31 March 2024 this yields "Month of March 2024".
        paramList(1).Value = "Month of " & MonthName(Month(CDate(msMonthEndDate)), False) & " " & CStr(Year(CDate(msMonthEndDate)))

        paramList(2) = New ReportParameter
        paramList(2).Name = USERNAME
        ' A missing staff member is replaced with an empty string so the USERNAME parameter always
        ' has a value.
        If mStaffMember Is Nothing Then
            mStaffMember = String.Empty
        End If
        paramList(2).Value = mStaffMember

        Dim x As Integer
        Dim FiscalYear As String
        ' x starts at 2 and is advanced before each use, so the month entries occupy indexes 3 to
        ' 26.
        x = 2
        For i As Integer = 1 To 12
            x += 1
            paramList(x) = New ReportParameter
            paramList(x).Name = UCase(MonthName(i, True)) & "HD1"
            ' Months 10 to 12 belong to the federal start year and months 1 to 9 to the next year.
            ' With mFedStartCCYYMM "202310", October gives "OCT 23" and January gives "JAN 24".
            ' With "200810", January is 8+1=9, padded to "JAN 09".
            paramList(x).Value = UCase(MonthName(i, True)) & " " & IIf(i > 9, Mid(mFedStartCCYYMM, 3, 2), Mid(mFedStartCCYYMM, 3, 2) + 1).ToString.PadLeft(2, "0")

            x += 1
            paramList(x) = New ReportParameter
            paramList(x).Name = UCase(MonthName(i, True)) & "HD2"

            ' Builds the CCYYMM of this month within the federal year, e.g. start "202310" and i=3
            ' gives 2023+1 followed by "03", i.e. "202403".
            FiscalYear = IIf(i > 9, Left(mFedStartCCYYMM, 4), Left(mFedStartCCYYMM, 4) + 1) & CStr(i).PadLeft(2, "0")

            ' Months after the current reporting month get a blank tag. Otherwise C/O is checked
            ' first, so a month at or before close-out is tagged C/O even if it also equals the
            ' 30-day or issue month. Example: start 202310, current 202403, close-out 202401,
            ' 30-day 202402, issue 202403 gives October to January C/O, February 30DY, March ISSD,
            ' and April to September blank.
            If FiscalYear <= CLng(mCurrCCYYMM) Then
                paramList(x).Value = IIf(FiscalYear <= mCOCCYYMM, "C/O", IIf(FiscalYear = m30DYCCYYMM, "30DY", IIf(FiscalYear = mISSDCCYYMM, "ISSD", "")))
            Else
                paramList(x).Value = ""
            End If

        Next i

        Return paramList

    End Function

    ''' <summary>
    ''' Shadows hides any inherited GetDataset. Fetches the raw rows for the current ReportType and
    ''' copies them into a new table. That table has GroupID if present, then ID and name columns, a
    ''' status column, Priority, twelve monthly counts from October to September, an average and
    ''' twelve monthly percentages.
    ''' </summary>
    Private Shadows Function GetDataset() As DataSet

        Dim iNdx As Integer = 0

        Try


            Dim crDs As DataSet = Nothing
            Dim reportDataColumn As DataColumn
            Dim reportDataRow As DataRow
            Dim sm As SystemManager
            ' Create parameter list
            ' ---------------------
            Select Case ReportType
                Case msREPORT_TYPE_REPORTED 'Reported Participation Report
                    'Create parameter list
                    '09/15/2014 QA3900 Remove inner function
                    Dim sprocParams As List(Of String())

                    ' Each stored-procedure parameter is a four-element string array: name, data
                    ' type enum as text, size (blank where none is given), and value.
                    sprocParams = New List(Of String())()
                    Dim stParameter As String() = New String(3) {}

                    stParameter(0) = "@ReportBy"
                    stParameter(1) = CStr(CInt(ParamDataTypeEnum.Integer))
                    stParameter(2) = String.Empty
                    stParameter(3) = CStr(ReportBy)
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    stParameter(0) = "@ReportingCYM"
                    stParameter(1) = CInt(ParamDataTypeEnum.SmallInteger)
                    stParameter(2) = "6"
                    stParameter(3) = mSelectedYearMonth
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    stParameter(0) = "@GranteeID"
                    stParameter(1) = CInt(ParamDataTypeEnum.Integer)
                    stParameter(2) = String.Empty
                    ' A blank grantee id is sent as "0" rather than an empty string, since the
                    ' parameter is typed as an integer.
                    stParameter(3) = CStr(IIf(mGranteeId.Trim().Length = 0, "0", mGranteeId))
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    stParameter(0) = "@AgencyID"
                    stParameter(1) = CInt(ParamDataTypeEnum.Char)
                    stParameter(2) = "3"
                    stParameter(3) = AgencyId
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    stParameter(0) = "@ServiceSiteID"
                    stParameter(1) = CInt(ParamDataTypeEnum.Char)
                    stParameter(2) = "4000"
                    stParameter(3) = ServiceSiteId
                    sprocParams.Add(stParameter)

                    sm = New SystemManager()
                    ' Both this branch and the high-risk one go through
                    ' SystemManager.GetSprocDataSet with the parameter arrays, while the redeemed
                    ' branch builds an EXEC statement instead.
                    crDs = sm.GetSprocDataSet("dbo.uspReportedParticipationMonthly", sprocParams.ToArray())

                Case msREPORT_TYPE_REDEEMED 'Redeeemed Participation Report

                    ' Builds a literal EXEC statement of the form "EXEC
                    ' uspRedeemedParticipationMonthly <level>, '<CCYYMM>', <agency or NULL>", e.g.
                    ' "EXEC uspRedeemedParticipationMonthly 0, '202403', NULL" for a state report
                    ' with no agency.
                    Dim szSQL As String = "EXEC "

                    szSQL &= "uspRedeemedParticipationMonthly "

                    ' Translates the ReportBy level into the numeric code the procedure takes as
                    ' its first argument; the numbers are not the order in which the enum members
                    ' are listed.
                    Select Case ReportBy
                        Case StateOfficeReportEnum.Country
                            szSQL &= "1"
                        Case StateOfficeReportEnum.Agency
                            szSQL &= "4"
                        Case StateOfficeReportEnum.State
                            szSQL &= "0"
                        Case StateOfficeReportEnum.Grantee
                            szSQL &= "2"
                        Case StateOfficeReportEnum.Site
                            szSQL &= "3"
                    End Select

                    ' Each single quote in the value is doubled so the value stays inside one SQL
                    ' string literal.
                    szSQL &= ", '" & Replace(mSelectedYearMonth, "'", "''") & "', "

                    ' A blank agency id is sent as SQL NULL rather than an empty string.
                    If mAgencyId.Trim() <> "" Then
                        szSQL &= "'" & Replace(mAgencyId, "'", "''") & "'"
                    Else
                        szSQL &= "NULL"
                    End If
                    crDs = DBHelper.ExecuteDataSet(szSQL)

                Case msREPORT_TYPE_HIGHRISK_OUTREACH 'High Risk outreach report
                    'Create parameter list
                    '09/15/2014 QA3900 Remove inner function
                    Dim sprocParams As List(Of String())


                    sprocParams = New List(Of String())()
                    Dim stParameter As String() = New String(3) {}

                    stParameter(0) = "@ReportBy"
                    stParameter(1) = CStr(CInt(ParamDataTypeEnum.Integer))
                    stParameter(2) = String.Empty
                    stParameter(3) = CStr(ReportBy)
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    ' The high-risk procedure takes the selected month as an integer end month
                    ' plus the report level and agency, with no grantee or site filter.
                    stParameter(0) = "@reptEndMonthInt"
                    stParameter(1) = CStr(CInt(ParamDataTypeEnum.Integer))
                    stParameter(2) = String.Empty
                    stParameter(3) = SelectedYearMonth
                    sprocParams.Add(stParameter)

                    stParameter = New String(3) {}
                    stParameter(0) = "@AgencyID"
                    stParameter(1) = CInt(ParamDataTypeEnum.Char)
                    stParameter(2) = "3"
                    stParameter(3) = AgencyId
                    sprocParams.Add(stParameter)

                    sm = New SystemManager()
                    crDs = sm.GetSprocDataSet("dbo.uspHighRiskOutreach", sprocParams.ToArray())

            End Select

            ' Renames the first result table to the same name the output table is given below;
            ' only Tables(0) is used further on.
            Select Case mReportName
                Case msREPORT_REPORTED
                    crDs.Tables(0).TableName = "ReportedParticipation"
                Case msREPORT_REDEEMED
                    crDs.Tables(0).TableName = "RedeemedParticipation_ttx"
                Case msREPORT_HIGHRISK_OUTREACH
                    crDs.Tables(0).TableName = "ReportedPartHIRiskOutReach_ttx"
            End Select


            ' A separate DataSet and table are built so the output has a fixed column order and
            ' types regardless of how the procedure shapes its result.
            Dim newDs As New DataSet()

            Dim reportDataTable As New DataTable()

            ' set the table name for report
            Select Case mReportName
                Case msREPORT_REPORTED
                    reportDataTable.TableName = "ReportedParticipation"
                Case msREPORT_REDEEMED
                    reportDataTable.TableName = "RedeemedParticipation_ttx"
                Case msREPORT_HIGHRISK_OUTREACH
                    reportDataTable.TableName = "ReportedPartHIRiskOutReach_ttx"
            End Select

            ' ReportName on the returned ReportData comes from here, so it is only set when
            ' GetDataset runs.
            mReportData.ReportName = mReportName

            '-------------------------------------------------------------------
            'Add columns to datatable
            '-------------------------------------------------------------------
            If crDs.Tables(0).Columns("GroupID") IsNot Nothing Then

                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "GroupID"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 12
                reportDataTable.Columns.Add(reportDataColumn)

            End If

            ' Column order matters: the copy loop below matches columns by position in this table,
            ' so the reported report's extra grantee, site, clinic, Indent and WICStatusDesc
            ' columns shift everything after them.
            If mReportName = msREPORT_REPORTED Then
                'Grantee ID column
                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "GranteeID"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 6
                reportDataTable.Columns.Add(reportDataColumn)

                ' Grantee Name value

                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "GranteeName"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 50
                reportDataTable.Columns.Add(reportDataColumn)
            End If

            'Agency ID column
            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AgencyID"
            reportDataColumn.DataType = GetType(System.String)
            reportDataColumn.MaxLength = 3
            reportDataTable.Columns.Add(reportDataColumn)

            ' Agency name value

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AgencyName"
            reportDataColumn.DataType = GetType(System.String)
            reportDataColumn.MaxLength = 50
            reportDataTable.Columns.Add(reportDataColumn)

            If mReportName = msREPORT_REPORTED Then
                'ServiceSite ID column
                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "ServiceSiteID"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 3
                reportDataTable.Columns.Add(reportDataColumn)

                ' clinic name value

                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = ClinicNameColumn
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 50
                reportDataTable.Columns.Add(reportDataColumn)

                'Indentation Column
                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "Indent"
                reportDataColumn.DataType = GetType(System.Int32)
                reportDataTable.Columns.Add(reportDataColumn)

                'Status Category
                reportDataColumn = New DataColumn
                reportDataColumn.ColumnName = "WICStatusDesc"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 30
                reportDataTable.Columns.Add(reportDataColumn)
            Else
                'Status Category
                reportDataColumn = New DataColumn
                ' Redeemed and high-risk reports carry a one-character WicStatus instead of the
                ' reported report's status description.
                reportDataColumn.ColumnName = "WicStatus"
                reportDataColumn.DataType = GetType(System.String)
                reportDataColumn.MaxLength = 1
                reportDataTable.Columns.Add(reportDataColumn)
            End If
            'ADDITIONAL COLUMNS FROM sproc result 
            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "Priority"
            reportDataColumn.DataType = GetType(System.String)
            reportDataTable.Columns.Add(reportDataColumn)

            ' Monthly counts run October to September, matching the federal year order of the
            ' header parameters.
            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "OctCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "NovCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "DecCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JanCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "FebCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "MarCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AprCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "MayCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JunCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JulCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AugCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "SepCnt"
            reportDataColumn.DataType = GetType(System.Int32)
            reportDataTable.Columns.Add(reportDataColumn)

            ' The average and the monthly percentages are Decimal, while the counts are Int32.
            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AvgCnt"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "OctPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "NovPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "DecPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JanPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "FebPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "MarPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AprPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "MayPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JunPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "JulPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "AugPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            reportDataColumn = New DataColumn
            reportDataColumn.ColumnName = "SepPct"
            reportDataColumn.DataType = GetType(System.Decimal)
            reportDataTable.Columns.Add(reportDataColumn)

            '-------------------------------------------------------------------
            'Populate data from sproc result
            '_------------------------------------------------------------------
            iNdx = 0
            ' The inner loop runs once for each result column but takes each name from the new
            ' table at the same position and reads that name from the result row. So the first N
            ' new columns (N = result column count) must all exist in the result, and any later
            ' new columns stay DBNull.
            For Each dr As DataRow In crDs.Tables(0).Rows
                iNdx = iNdx + 1
                reportDataRow = reportDataTable.NewRow
                For i As Integer = 0 To crDs.Tables(0).Columns.Count - 1
                    reportDataRow(reportDataTable.Columns(i).ColumnName) = dr(reportDataTable.Columns(i).ColumnName)
                Next i
                reportDataTable.Rows.Add(reportDataRow)
            Next dr

            ' Only the rebuilt table is returned; the raw procedure result is dropped.
            newDs.Tables.Add(reportDataTable)
            Return newDs

        Catch ex As Exception
            ' this message will be logged at the next level
            Throw ex

        Finally
            ' Closes the shared connection after the query unless a transaction is in progress, so
            ' an open transaction keeps its connection.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function


End Class
