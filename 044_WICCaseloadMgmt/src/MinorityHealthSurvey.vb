' Builds the minority health caseload report data. CreateReport first works out the report month
' and the federal fiscal year, then asks the system manager for a temporary table name.
' InsertRecords fills that table with a grouped SELECT INTO of child and women counts per agency
' and race, then reads it back into a typed DataTable for the report. SetReportParms supplies the
' heading, period and end-of-listing values. The temp table is dropped in a Finally block once its
' rows are copied, so the returned DataSet is the only copy of the counts. msFedYear_CCYY must be
' set in CreateReport before InsertRecords runs, because it is the query's only year filter.
Imports CV.WIC
Imports WIC.Common.Utilities
Imports WIC.Common
Imports WIC.Reporting

Public Class MinorityHealthSurvey
    Inherits CaseLoadReportBase

#Region "Constants"

    'Name of this module
    Const msMODULE As String = "RPTMinorityHealth"

    'Name of main report file
    Const msREPORT_NAME As String = "MinorityHealth.rpt"

    'Name of stored procedure used in "DataSource" tag within template
    Const msQueryEthnicity As String = "Ethnicity"

    'The names of the parameters used within template's WhereClause tag
    Const msRPT_HEADING As String = "RPTHEADING"
    Const msPROGRAM_CODE As String = "PROGRAMCODE"
    Const msREPORT_PERIOD As String = "REPORTPERIOD"
    Const msSTART_PERIOD As String = "STARTPERIOD"
    Const msEND_PERIOD As String = "ENDPERIOD"
    Const msEND_OF_LISTING As String = "ENDOFLISTING"
    Const ms_RaceWhere As String = " = 'RACE'"

    'table REFERENCEDICTIONARY
    Const gsTABLE_REFERENCEDICTIONARY_DESCRIPTION As String = "Description"

    'table AGENCY
    Const gsTABLE_AGENCY_AGENCYNAME As String = "Name"

    'table CASELOADCOUNTUNDUPCALENDAR
    Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_ENROLLPARTAGENCYID As String = "EnrollPartAgencyID"

    Const gsTABLE_MEMBER As String = "Member"
    Const gsQualifier As String = ""
    Const gsTABLE_CASELOADCOUNTUNDUPCALENDAR_ENROLLPARTWICSTATUS = "EnrollPartWICStatus"
    Const gsTABLE_RACEETHNICITY As String = "RaceEthnicity"
    Const gsTABLE_REFERENCEDICTIONARY As String = "ReferenceDictionary"
    Const gsTABLE_AGENCY As String = "Agency"
    Const gsTABLE_MEMBER_STATEWICID As String = "STATEWICID"


    Const gsTABLE_REFERENCEDICTIONARY_CATEGORY As String = "Category"
    Public Const gsTABLE_REFERENCEDICTIONARY_EXTERNALID As String = "ExternalID"

    Public Const gsTABLE_MEMBER_AGENCYID As String = "AGENCYID"

    Private Const USERNAME As String = "USERNAME"
#End Region

#Region "Members"

    Private msStartPeriod As String
    Private msEndPeriod As String
    Private msProgramCode As String
    Private msFiscalYear As String
    ''' <summary>
    ''' Defaults to today's date; InsertRecords counts back from it by days to derive the two age
    ''' cutoff dates.
    ''' </summary>
    Private mdCurrMonthEnd As Date = Date.Today
    Private msPrinter As String
    Private miReportDest As Integer
    Private msReportLocation As String
    Private msAgency As String
    Private msReportBy As String
    Private msNextMonthEndDate As String
    Private msEndOfMonth As String
    Private mbInvokedByMonthEnd As InvokedFromTypeEnum
    Private msSelectedCCYYMM As String 'used only in the correction scenario

    Private mdStartAgeCI As Date
    Private mdStartAgeW As Date

    Private mReportData As New ReportData

    Private msCurr_CCYYMM As String

    ''' <summary>
    ''' Federal fiscal year used as the only C.FiscalYear filter in InsertRecords; CreateReport sets
    ''' it either from process control or from the selected month.
    ''' </summary>
    Private msFedYear_CCYY As String
    Private msFedStartDate As String
    Private msFedStart_CCYYMM As String
    ''' <summary>
    ''' Close-out, issuance and 30-day month ends as CCYYMM numbers, taken from process control in
    ''' CreateReport whichever way the report was invoked.
    ''' </summary>
    Private mlCO_CCYYMM As Long
    Private mlISSD_CCYYMM As Long
    Private ml30DY_CCYYMM As Long

    Private msMonthEndCODate As String
    Private msMonthEndDate As String
#End Region


#Region "Public Properties"

    Public Property StartPeriod() As String
        Get
            Return msStartPeriod
        End Get
        Set(ByVal Value As String)
            msStartPeriod = Value
        End Set
    End Property

    Public Property EndPeriod() As String
        Get
            Return msEndPeriod
        End Get
        Set(ByVal Value As String)
            msEndPeriod = Value
        End Set
    End Property

    ''' <summary>
    ''' Agency ID matched against C.EnrollPartAgencyID when ReportBy is LocalOffice; single quotes
    ''' are doubled before it is spliced into the SQL.
    ''' </summary>
    Public Property Agency() As String
        Get
            Return msAgency
        End Get
        Set(ByVal Value As String)
            msAgency = Value
        End Set
    End Property

    Public Property ReportLocation() As String
        Get
            Return msReportLocation
        End Get
        Set(ByVal Value As String)
            msReportLocation = Value
        End Set
    End Property


    Public Property SelectedCCYYMM() As String
        Get
            Return msSelectedCCYYMM
        End Get
        Set(ByVal Value As String)
            msSelectedCCYYMM = Value
        End Set
    End Property

#End Region

    Public Function CreateReport() As ReportData

        Dim sReportTemplate As String

        'Initialize MonthEndDate. and report parameters for this date.

        Dim sTempTable As String

        PopulateDateValues()
        ' CLng needs each YYYYMM string to be numeric, so an empty or non-numeric value throws
        ' here before any table work begins.
        mlCO_CCYYMM = CLng(mProcessControl.CloseMonthEndDateYYYYMM)
        mlISSD_CCYYMM = CLng(mProcessControl.CurrentMonthEndDateYYYYMM)
        ml30DY_CCYYMM = CLng(mProcessControl.PriorMonthEndDateYYYYMM)

        'Set the start dates, month ends for 30 Day, Issuance and Close Out
        'set these for both cases when run from month end or from LRO
        msMonthEndCODate = mProcessControl.CloseMonthEndDate
        ' A month-end run takes the federal values straight from process control; any other run
        ' works from mSelectedYearMonth, so a past month is reported against the fiscal year
        ' derived for that month.
        If mInvokedFrom = InvokedFromTypeEnum.RtoMnthEnd Then

            msMonthEndDate = mMonthEndDate

            'declare like this so that concatenation works correctly
            msCurr_CCYYMM = mProcessControl.CurrentMonthEndDateYYYYMM

            msFedStartDate = mProcessControl.FederalCurrentYearStartDate

            msFedStart_CCYYMM = mProcessControl.FederalStartCCYYMM
            msFedYear_CCYY = mProcessControl.FederalYear
        Else
            msMonthEndDate = mMonthEndDate
            msCurr_CCYYMM = mSelectedYearMonth
            msFedStartDate = DetermineFedStartDate(mProcessControl.FederalCurrentYearStartDate, mSelectedYearMonth)
            msFedStart_CCYYMM = DetermineFedStartCCYYMM(msFedStartDate, mSelectedYearMonth)
            ' Fiscal year is the start year plus one: a start CCYYMM of 202310 gives Left$ "2023",
            ' which becomes "2024".
            msFedYear_CCYY = CStr(CDbl(Microsoft.VisualBasic.Left$(msFedStart_CCYYMM, 4)) + 1)
        End If


        'This code works within the .Net Framework
        'and removes the requirement to change the rpt file when updating the 
        'temporary table name.

        Dim oManager As New WIC.Utilities.SystemManager
        sTempTable = oManager.GetTempTableName
        oManager = Nothing

        'Create temp table and return the table name
        Try
        ' An empty name skips both the insert and the parameters, leaving mReportData as it was,
        ' though DropTable is still called with that name.
        If Len(sTempTable) > 0 Then

            'Insert all records into temp table
            mReportData.SetReportData(InsertRecords(sTempTable))

            'Set individual report parameter fields (not used in queries)
            mReportData.SetReportParameters(SetReportParms())

            sReportTemplate = "SELECT * FROM " & sTempTable

        End If

        Finally
        'Drop the temp table
        DropTable(sTempTable)
        End Try
        ' The same mReportData instance is returned on every call, so a repeat call overwrites its
        ' data and parameters.
        Return mReportData

    End Function

    Private Function InsertRecords(ByVal sTempTable As String) As DataSet

        Try

            Dim dcCol As DataColumn
            Dim dtTemp As DataTable
            Dim bTableAdded As Boolean
            Dim dsTemp As DataSet
            Dim sSql As String
            Dim drSourceRow As DataRow
            Dim i As Int16

            sSql = String.Empty

            ' 1825 is 5 × 365 and 5475 is 15 × 365 days back from mdCurrMonthEnd; ChangeDateByX is
            ' given and returns the date as a string.
            mdStartAgeCI = CDate(ChangeDateByX(CStr(mdCurrMonthEnd), -1825))
            mdStartAgeW = CDate(ChangeDateByX(CStr(mdCurrMonthEnd), -5475))

            sSql = sSql + " "
            bTableAdded = False

            ' Overwrites the blank set above, so the query text starts here.
            sSql = "SELECT " & vbNewLine

            sSql = sSql + "C.EnrollPartAgencyID AS AgencyID, "
            sSql = sSql + "A.Name AS AgencyName, " & vbNewLine
            sSql = sSql + "M.RACEETHNICITY AS RaceCode, " & vbNewLine
            sSql = sSql + " R.RaceDescription as RaceName, " & vbNewLine
            sSql = sSql + "SUM((CASE WHEN (C.EnrollPartWICStatus IN ('I', 'C')) THEN 1 " & vbNewLine
            sSql = sSql + "ELSE 0 " & vbNewLine
            sSql = sSql + "END)" & vbNewLine
            sSql = sSql + ") AS ChildCnt," & vbNewLine
            sSql = sSql + "SUM((CASE WHEN (C.EnrollPartWICStatus IN ('P', 'B', 'N')) THEN 1 " & vbNewLine
            sSql = sSql + "ELSE 0 " & vbNewLine
            sSql = sSql + "END)" & vbNewLine
            sSql = sSql + ") AS WomenCnt" & vbNewLine
            ' SELECT INTO creates the temp table itself, so a table with this name must not
            ' already exist when the statement runs.
            sSql = sSql + "into dbo." & sTempTable & " "

            bTableAdded = True

            ' Replace turns "A." into "A, ", giving the alias plus a comma; the last one, "R.",
            ' becomes "R ", so the FROM list reads Agency A, CaseloadCountUndupFederal C, Member
            ' M, RaceEthnicity R, joined implicitly in the WHERE.
            sSql = sSql + "FROM Agency " & Replace("A.", ".", ", ") & vbNewLine
            sSql = sSql + "CaseloadCountUndupFederal " & Replace("C.", ".", ", ") & vbNewLine
            sSql = sSql + "Member " & Replace("M.", ".", ", ") & vbNewLine
            sSql = sSql + "RaceEthnicity " & Replace("R.", ".", " ") & vbNewLine
            sSql = sSql + "WHERE " & vbNewLine

            ' The year is spliced in unquoted, so it must be a plain numeric string.
            sSql = sSql + "C.FiscalYear = " & msFedYear_CCYY & vbNewLine

            If ReportBy = StateOfficeReportEnum.LocalOffice Then
                sSql = sSql + " AND C.EnrollPartAgencyID = '" & Replace(Agency, "'", "''") & "'" & vbNewLine
            End If
            ' These three equalities are the joins; a member whose RACEETHNICITY has no
            ' RaceEthnicity row, or whose agency has no Agency row, is left out of every count.
            sSql = sSql + "  AND C.EnrollPartAgencyID = A.AGENCYID" & vbNewLine

            sSql = sSql + "  AND M.STATEWICID = C.StateWICID" & vbNewLine

            sSql = sSql + "  AND R.WICRACEETHNICITYCD  = M.RACEETHNICITY" & vbNewLine

            ' Produces one output row per agency and race code pair, with the agency name and race
            ' description carried along.
            sSql = sSql + "GROUP BY M.RACEETHNICITY, " & vbNewLine
            sSql = sSql + "C.EnrollPartAgencyID," & vbNewLine
            sSql = sSql + "A.Name," & vbNewLine
            sSql = sSql + "R.RaceDescription " & vbNewLine

            Dim drNew As DataRow

            dtTemp = New DataTable

            ' Creates and fills the temp table on the server; the next call reads it back in full.
            DBHelper.ExecuteNonQuery(sSql)

            dsTemp = DBHelper.ExecuteDataSet("select * from dbo." & sTempTable)

            dtTemp.TableName = "MinorityHealth_ttx"

            Dim dsRecordset As New DataSet

            'AgencyId column
            dcCol = New DataColumn
            ' Names must match the SELECT aliases because rows are copied by name below; MaxLength
            ' caps string values, so a longer database value throws when assigned.
            dcCol.ColumnName = "AgencyId"
            dcCol.DataType = GetType(String)
            dcCol.MaxLength = 3
            dtTemp.Columns.Add(dcCol)

            'AgencyName column
            dcCol = New DataColumn
            dcCol.ColumnName = "AgencyName"
            dcCol.DataType = GetType(String)
            dcCol.MaxLength = 50
            dtTemp.Columns.Add(dcCol)

            'Race code column
            dcCol = New DataColumn
            dcCol.ColumnName = "RaceCode"
            dcCol.DataType = GetType(String)
            dcCol.MaxLength = 3
            dtTemp.Columns.Add(dcCol)

            'Race name column
            dcCol = New DataColumn
            dcCol.ColumnName = "RaceName"
            dcCol.DataType = GetType(String)
            dcCol.MaxLength = 150
            dtTemp.Columns.Add(dcCol)

            'ChildCount column
            dcCol = New DataColumn
            dcCol.ColumnName = "ChildCnt"
            dcCol.DataType = GetType(Integer)
            dtTemp.Columns.Add(dcCol)

            'WomenCount column
            dcCol = New DataColumn
            dcCol.ColumnName = "WomenCnt"
            dcCol.DataType = GetType(Integer)
            dtTemp.Columns.Add(dcCol)

            For Each drSourceRow In (dsTemp.Tables(0).Rows)

                drNew = dtTemp.NewRow()
                ' Loops over the source column count but takes names from dtTemp by position, so
                ' the source must not have more columns than the six defined above.
                For i = 0 To dsTemp.Tables(0).Columns.Count - 1

                    drNew(dtTemp.Columns(i).ColumnName) = drSourceRow(dtTemp.Columns(i).ColumnName)

                Next

                dtTemp.Rows.Add(drNew)

            Next

            dsRecordset.Tables.Add(dtTemp)
            Return dsRecordset

        Catch ex As Exception
            Throw ex
        Finally
            ' The connection stays open while a transaction is active so the surrounding
            ' transaction can keep using it.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Private Function SetReportParms() As ReportParameter()

        Dim oParm As New ReportParameter
        ' Dim oParms(2) creates three slots, indexes 0 to 2.
        Dim oParms(2) As ReportParameter

        'Create the report parameters for a given month end date.
        'Parameters are defined as Type ParameterType and the name of each parameter
        'corresponds with the name of the corresponding crystal report parameter.

        oParms(0) = New ReportParameter
        oParms(0).Name = msRPT_HEADING
        oParms(0).Value = mReportHeading

        oParms(1) = New ReportParameter
        oParms(1).Name = msREPORT_PERIOD
        ' Built from mMonthEndDate: a month end in March 2024 gives "Month of March, 2024".
        oParms(1).Value = "Month of " & MonthName(Month(mMonthEndDate)) & ", " & Year(mMonthEndDate)

        oParms(2) = New ReportParameter
        oParms(2).Name = msEND_OF_LISTING
        oParms(2).Value = "Y"

        Return oParms

    End Function

    ''' <summary>
    ''' Clears the values that StartPeriod and EndPeriod expose and sets the program code back to
    ''' "0".
    ''' </summary>
    Private Sub Initialize()

        msProgramCode = "0"
        msStartPeriod = ""
        msEndPeriod = ""

    End Sub

End Class
