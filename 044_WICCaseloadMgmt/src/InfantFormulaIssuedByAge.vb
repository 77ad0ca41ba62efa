' Counts the infants issued contract, non-contract or medical/special formula in one participation
' month, split into thirteen age bands, and turns those counts into rows for a printed report and
' for a spreadsheet. LoadInfantFormulaIssuedByAge runs one parameterised query through
' FormulaQuery. It sorts the returned members by formula kind and age in memory. It then appends
' one flat row of 39 count columns, plus optional agency and clinic fields, to the typed dataset
' held in mDS. GetInfantFormulaIssuedExcelDataset reads the first row of that table and spreads it
' into one spreadsheet row per band plus a total row. The header and column-format functions
' supply the captions and Excel formats that go with those rows.
Option Explicit On

Imports WIC.Common
Imports System.Data.SqlClient
Imports WIC.Reporting

''' <summary>
''' Holds one typed dataset that the load fills and returns. The spreadsheet method reads whatever
''' dataset is passed to it rather than mDS, so it sees the load's counts only when it is given the
''' dataset the load returned.
''' </summary>
Public Class InfantFormulaIssuedByAge
    Inherits BusinessManagerBase

    ''' <summary>
    ''' The load appends to this dataset and never replaces it, so each call adds another row to
    ''' InfantFormulaIssuedByAge while earlier rows stay in place.
    ''' </summary>
    Private mDS As dsInfantFormulaIssuedByAge2
    ''' <summary>
    ''' Composed once per application domain from the base directory, one folder up and then into
    ''' Reports; the path is only built here and is not checked for existence.
    ''' </summary>
    Public Shared ReadOnly InfantFormulaIssuedByAgeReportPath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\InfantFormulaIssuedByAge.rpt"

    ''' <summary>
    ''' Gives direct access to mDS, so a caller can swap the dataset between loads; the getter hands
    ''' back the same instance the load writes into.
    ''' </summary>
    Public Property Dataset() As dsInfantFormulaIssuedByAge2
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsInfantFormulaIssuedByAge2)
            mDS = Value
        End Set
    End Property

    ''' <summary>
    ''' The dataset is stored as given. If it is Nothing, nothing fails until the load touches its
    ''' InfantFormulaIssuedByAge table.
    ''' </summary>
    Public Sub New(ByVal InfantFormulaIssuedByAgeDataset As dsInfantFormulaIssuedByAge2)
        mDS = InfantFormulaIssuedByAgeDataset
    End Sub

    ''' <summary>
    ''' Adds one InfantFormulaIssuedByAge row for the participation month (yyyymm) to the dataset:
    ''' for each age band the number of infants (WIC status I) whose benefit sets of that month carry
    ''' an unvoided instrument with contract (Contact..), non-contract (NonContact..) or
    ''' medical/special (Medical..) formula; an infant counts once per formula kind and band. The
    ''' age is in whole months on the first day of the month: band 01 is under one month, 12 is one
    ''' month up to two, ... 1112 eleven up to twelve, 1212 twelve or more. By Clinic the sets of the
    ''' agency's clinic are counted and the row carries both ids and names, by Agency those of the
    ''' agency with its id and name, by State all of them.
    ''' </summary>
    Public Function LoadInfantFormulaIssuedByAge(ByVal AgencyId As String, ByVal ClinicID As String, ByVal participationDate As Integer, ByVal rby As StateOfficeReportEnum) As dsInfantFormulaIssuedByAge2
        ' A Clinic report also filters by agency, so byAgency is true for both Agency and Clinic.
        ' A State report leaves both flags false and both filters empty, and the query reads empty
        ' filters as no restriction.
        Dim byAgency As Boolean = (rby = StateOfficeReportEnum.Agency OrElse rby = StateOfficeReportEnum.Clinic)
        Dim byClinic As Boolean = (rby = StateOfficeReportEnum.Clinic)
        ' A Nothing id becomes an empty string, which also means no restriction. For example, a
        ' Clinic report with ClinicID Nothing counts every site of the agency, yet still writes an
        ' empty ClinicID into the row.
        Dim agencyFilter As String = If(byAgency, If(AgencyId, ""), "")
        Dim clinicFilter As String = If(byClinic, If(ClinicID, ""), "")
        Try
            ' DISTINCT on member, birth date and formula type collapses an infant's many
            ' instrument and item rows to one row per formula type, so several instruments with
            ' the same formula do not raise the count. Each optional filter is written as "@param
            ' = '' OR column = @param", so a single statement serves State, Agency and Clinic
            ' runs.
            Dim issued As DataTable = FormulaQuery( _
                "SELECT DISTINCT FIS.STATEWICID, M.DATEOFBIRTH, FF.FORMULATYPE " & _
                "FROM FOODINSTRUMENTSET FIS " & _
                "JOIN MEMBER M ON M.STATEWICID = FIS.STATEWICID " & _
                "JOIN FOODINSTRUMENT FI ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID " & _
                "JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID " & _
                "JOIN FOODITEMFORMULA FF ON FF.FOODITEMID = FII.FOODITEMID " & _
                "WHERE FIS.WICSTATUS = 'I' AND FIS.PARTICIPATIONDATE = @ParticipationDate AND FI.VOIDEDDATE IS NULL " & _
                "AND M.DATEOFBIRTH IS NOT NULL AND (@AgencyId = '' OR FIS.AGENCYID = @AgencyId) " & _
                "AND (@ClinicId = '' OR FIS.SERVICESITEID = @ClinicId)", _
                participationDate, agencyFilter, clinicFilter)

            ' The yyyymm integer is split by integer division and remainder. For example, 201403
            ' gives year 2014, month 3, and a monthStart of 2014-03-01. A month outside 1 to 12
            ' makes the Date constructor throw, and that exception goes to the caller after the
            ' Finally runs.
            Dim monthStart As New Date(participationDate \ 100, participationDate Mod 100, 1)
            ' Keys join the formula prefix to the band, such as "Medical34", which matches the
            ' dataset column names filled below; each list collects the distinct state WIC ids for
            ' that column.
            Dim infants As New Dictionary(Of String, List(Of String))
            ' Each result row is one combination of member, birth date and formula type; the loop
            ' routes it first by formula kind and then by age.
            For Each dr As DataRow In issued.Rows
                Dim prefix As String
                ' The type code is trimmed before it is compared with the three flags, so padded
                ' codes still match. Any other formula type skips the row, and the infant is not
                ' counted for that type.
                Select Case CStr(dr("FORMULATYPE")).Trim
                    Case WIC.Common.Enums.FormulaTypeEnum.ContactFlag : prefix = "Contact"
                    Case WIC.Common.Enums.FormulaTypeEnum.NonContactFlag : prefix = "NonContact"
                    Case WIC.Common.Enums.FormulaTypeEnum.SpecialFlag : prefix = "Medical"
                    Case Else : Continue For
                End Select
                ' This value is never null here, because the query leaves out members with no
                ' birth date.
                Dim dob As Date = CDate(dr("DATEOFBIRTH"))
                ' Counts calendar months from the birth month to the report month. For 201403 and
                ' a birth date of 2013-11-15, that is (2014 - 2013) * 12 + 3 - 11 = 4 before the
                ' day adjustment.
                Dim months As Integer = (monthStart.Year - dob.Year) * 12 + monthStart.Month - dob.Month
                ' A month is not complete on the 1st unless the birthday is the 1st, so one is
                ' taken off otherwise. Born 2013-11-15 gives 4 - 1 = 3 whole months; born
                ' 2013-11-01 keeps 4.
                If dob.Day > 1 Then months -= 1
                ' Under one month goes to "01"; this includes a birth date later in the report
                ' month itself, which yields -1. Twelve or more goes to "1212". Otherwise the band
                ' is the month count followed by the next one, so 3 gives "34" and 10 gives
                ' "1011".
                Dim band As String = If(months < 1, "01", If(months >= 12, "1212", months.ToString & (months + 1).ToString))
                If Not infants.ContainsKey(prefix & band) Then infants(prefix & band) = New List(Of String)
                ' Because codes are trimmed, two stored types that differ only by padding can
                ' bring the same infant twice under one prefix; the Contains check keeps that
                ' infant once. An infant issued two different kinds still appears in two lists.
                If Not infants(prefix & band).Contains(CStr(dr("STATEWICID"))) Then infants(prefix & band).Add(CStr(dr("STATEWICID")))
            Next

            ' Builds one new row per call. Every count column is written below, so none stays null
            ' and the spreadsheet conversion's null check passes for rows built here.
            Dim row As DataRow = mDS.InfantFormulaIssuedByAge.NewRow()
            ' Every one of the three kinds gets all thirteen bands, whether or not any infant fell
            ' into them.
            For Each prefix As String In New String() {"Contact", "NonContact", "Medical"}
                ' These suffixes must match both the keys built above and the column names of the
                ' typed table; a band missing from the dictionary is written as "0".
                For Each band As String In New String() {"01", "12", "23", "34", "45", "56", "67", "78", "89", "910", "1011", "1112", "1212"}
                    ' Counts are stored as text, so five infants become "5"; the spreadsheet
                    ' conversion parses them back with Integer.Parse.
                    row(prefix & band) = If(infants.ContainsKey(prefix & band), infants(prefix & band).Count, 0).ToString
                Next
            Next
            ' Agency and clinic columns are filled only at those report levels, so a State row
            ' leaves them null; the spreadsheet conversion checks for that before copying them.
            If byAgency Then
                ' The id written is the filter value actually queried, so it is empty when
                ' AgencyId was Nothing.
                row("AGENCYID") = agencyFilter
                ' Looks up the name with the same filter values; FormulaName returns an empty
                ' string when no agency matches.
                row("AGENCYNAME") = FormulaName("SELECT NAME FROM AGENCY WHERE AGENCYID = @AgencyId", agencyFilter, clinicFilter)
            End If
            If byClinic Then
                row("ClinicID") = clinicFilter
                ' The site name must match both the agency and the site id, so a site id that
                ' belongs to another agency yields an empty name.
                row("ClinicName") = FormulaName("SELECT SERVICESITENAME FROM SERVICESITE WHERE AGENCYID = @AgencyId AND SERVICESITEID = @ClinicId", agencyFilter, clinicFilter)
            End If
            mDS.InfantFormulaIssuedByAge.Rows.Add(row)
            ' Sets every row in the dataset to unchanged, so the new row carries no pending insert
            ' state when it is returned.
            mDS.AcceptChanges()
            ' Returns the same instance held in mDS, now with one more row in
            ' InfantFormulaIssuedByAge.
            Return mDS
        Catch ex As Exception
            ' Any failure, whether from the query, the date or the dataset, reaches the caller
            ' only after the Finally block has run.
            Throw ex
        Finally
            ' Closes the shared connection whether the work succeeded or threw, and only when it
            ' is open, so a missing or already closed connection is left alone.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Wraps any statement with the same three parameters and runs it on the shared DBHelper
    ''' connection, returning the whole result set as a DataTable.
    ''' </summary>
    Private Function FormulaQuery(ByVal sql As String, ByVal participationDate As Integer, ByVal agencyId As String, ByVal clinicId As String) As DataTable
        ' No connection is attached to the command here; ExecuteDataTable receives the connection
        ' as a separate argument.
        Dim command As New SqlCommand(sql)
        ' The integer month is sent as text of up to six characters, so 201403 becomes "201403".
        ' FormulaName passes 0, sent as "0", which its name queries never use.
        command.Parameters.Add("@ParticipationDate", SqlDbType.VarChar, 6).Value = participationDate.ToString
        ' Both ids are declared as three-character text, and SqlParameter cuts longer strings to
        ' the declared size, so only the first three characters reach the query.
        command.Parameters.Add("@AgencyId", SqlDbType.VarChar, 3).Value = agencyId
        command.Parameters.Add("@ClinicId", SqlDbType.VarChar, 3).Value = clinicId
        ' Every statement receives all three parameters, even ones it does not reference, so any
        ' SQL passed here may use any of them.
        Return DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)
    End Function

    ''' <summary>
    ''' Returns a single text value, such as an agency or site name, for the given ids.
    ''' </summary>
    Private Function FormulaName(ByVal sql As String, ByVal agencyId As String, ByVal clinicId As String) As String
        ' Goes through FormulaQuery with month 0, so the agency and clinic ids are bound exactly
        ' as they are in the count query.
        Dim dt As DataTable = FormulaQuery(sql, 0, agencyId, clinicId)
        ' No matching row, or a null value, gives an empty string instead of an error, so the
        ' report row always receives a string.
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
        ' Reads only the first column of the first row and trims padding from it.
        Return CStr(dt.Rows(0)(0)).Trim
    End Function

    ''' <summary>
    ''' Builds a fixed caption list of nine entries. Four leading entries come first, and only the
    ''' second has text. Then come five column captions, in the same order in which AgeRange,
    ''' TotalInfants, Contract, NonContract and MedSpec are filled in the spreadsheet rows. Nothing
    ''' depends on the report level, so "State Grand Total" appears for Agency and Clinic runs too.
    ''' </summary>
    Public Function InfantFormulaIssuedByAgeReportHeader() As ArrayList
        Dim ayHeader As New ArrayList
        Try
            ayHeader.Add("")
            ayHeader.Add("State Grand Total")
            ayHeader.Add("")
            ayHeader.Add("")
            ' The column captions start here; entries from this one on line up with the per-band
            ' fields of each spreadsheet row.
            ayHeader.Add("AGE RANGE")
            ayHeader.Add("TOTAL INFANTS")
            ayHeader.Add("# WITH CONTRACT")
            ayHeader.Add("# WITH NON-CONT.")
            ayHeader.Add("# WITH MED/SPEC.")

        Catch ex As Exception
            Throw ex
        Finally
        End Try

        Return ayHeader
    End Function

    ''' <summary>
    ''' Returns one entry per spreadsheet column, A through I, each giving a column range and then a
    ''' format code after the comma. "@" is Excel's text format, so counts and ids are shown as
    ''' written rather than reinterpreted as numbers. The nine columns cover the nine fields every
    ''' spreadsheet row carries.
    ''' </summary>
    Public Function InfantFormulaIssuedexcelColumnFormat() As ArrayList
        Dim exColumnFormat As New ArrayList
        Try
            ' AgeRange()	Total Infants  Contract	NonContract	MedSpec	ClinicID	ClinicName	AgencyID	AgencyName ,Report Name .
            exColumnFormat.Add("A:A,@")
            exColumnFormat.Add("B:B,@")
            exColumnFormat.Add("C:C,@")
            exColumnFormat.Add("D:D,@")
            exColumnFormat.Add("E:E,@")
            exColumnFormat.Add("F:F,@")
            exColumnFormat.Add("G:G,@")
            exColumnFormat.Add("H:H,@")
            exColumnFormat.Add("I:I,@")
            ' The list is returned from inside the Try, and the empty Finally adds no work.
            Return exColumnFormat

        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Spreads the first count row into fourteen rows of InfantFormulaIssuedByAgeDatatable: the
    ''' caller's dr for band 01, twelve new rows for the remaining bands, and a Total row. dr must
    ''' be a new, not yet added row of that same table, because Rows.Add throws for a row that
    ''' belongs to another table or was already added. With no count row, or with any null count,
    ''' nothing is added and the table is returned as it came in.
    ''' </summary>
    Public Function GetInfantFormulaIssuedExcelDataset(ByVal InfantsFormulaIssuedByAgeDataset As dsInfantFormulaIssuedByAge2, ByVal InfantFormulaIssuedByAgeDatatable As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelDataTable, ByVal dr As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow) As DataTable
        ' Running sums for the Total row; they stay 0 when the conversion is skipped.
        Dim ContractTotal, NonContractTotal, MedSpecTotal, total As Integer
        Try

            ' Only Rows(0) is ever read, so rows appended by later loads into the same dataset are
            ' ignored.
            If (InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows.Count > 0) Then

                ' All 39 count columns must be non-null before anything is added. And evaluates
                ' every test, and a single null skips the whole conversion. Rows built by
                ' LoadInfantFormulaIssuedByAge always pass, because it writes every count.
                If Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact01") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact12") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact23") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact34") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact45") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact56") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact67") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact78") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact89") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact910") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1011") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1112") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1212") Is DBNull.Value And _
                 _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact01") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact12") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact23") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact34") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact45") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact56") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact67") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact78") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact89") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact910") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1011") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1112") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1212") Is DBNull.Value And _
                 _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical01") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical12") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical23") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical34") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical45") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical56") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical67") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical78") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical89") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical910") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1011") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1112") Is DBNull.Value And _
                Not InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1212") Is DBNull.Value _
                Then
                    'Grand total begin here
                    ContractTotal = Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact01"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact12"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact23"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact34"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact45"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact56"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact67"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact78"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact89"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact910"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1011"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1112"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1212")))
                    ' The sums parse the stored text, so a non-numeric value written into the
                    ' dataset by other code throws FormatException, which goes to the caller.
                    NonContractTotal = Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact01"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact12"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact23"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact34"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact45"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact56"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact67"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact78"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact89"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact910"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1011"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1112"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1212")))
                    ' Medical/special counts are totalled over all thirteen bands the same way,
                    ' including 1212, which holds twelve months and older.
                    MedSpecTotal = Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical01"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical12"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical23"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical34"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical45"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical56"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical67"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical78"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical89"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical910"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1011"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1112"))) + _
                                    Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1212")))
                    ' The grand total adds the three kinds, so an infant issued two kinds counts
                    ' twice. For example, one infant with contract and medical formula makes
                    ' ContractTotal 1, MedSpecTotal 1 and total 2.
                    total = ContractTotal + NonContractTotal + MedSpecTotal

                    ' The caller's row takes band 01, infants under one whole month on the 1st.
                    ' For 201403, an infant born 2014-02-10 counts here: 1 calendar month minus 1
                    ' for day 10 gives 0.
                    dr.AgeRange = "0-1 month of age"
                    ' The band's infant total is the sum of its three kind counts, parsed from
                    ' text and stored back as text; with the two-kind infant above, a band can
                    ' show 2 for one child.
                    dr.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact01"))) + _
                                Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact01"))) + _
                                Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical01"))))
                    ' The per-kind cells copy the stored text directly, without parsing it.
                    dr.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact01"))
                    dr.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact01"))
                    dr.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical01"))

                    ' Agency and clinic values are copied only when the load set them, so on State
                    ' runs these fields of the row stay unassigned.
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If

                    ' Added only after every field is set; each following band repeats this
                    ' pattern with a fresh row.
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr)

                    Dim dr1 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow
                    ' New rows come from the same table they are later added to, which Rows.Add
                    ' requires.
                    dr1 = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow

                    ' Band 12 holds exactly one whole month. For 201403, a birth date of
                    ' 2014-02-01 gives 1 month with nothing subtracted, because the day is the
                    ' 1st.
                    dr1.AgeRange = "> 1-2 months of age"
                    dr1.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact12") + Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact12"))) + Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical12"))))))

                    dr1.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact12"))
                    dr1.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact12"))
                    dr1.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical12"))

                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr1.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr1.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr1.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr1.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If

                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr1)

                    Dim dr2 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow

                    ' Band 23 holds two whole months. For 201403, a birth date of 2013-12-31 gives
                    ' 12 + 3 - 12 = 3, minus 1 for day 31, which is 2.
                    dr2.AgeRange = "> 2-3 months of age"
                    dr2.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact23") + Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact23"))) + Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical23"))))))

                    dr2.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact23"))
                    dr2.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact23"))
                    dr2.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical23"))

                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr2.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr2.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr2.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr2.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    ' Row order in the table follows the order of these Add calls, youngest band
                    ' first.
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr2)

                    Dim dr3 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 34 holds three whole months. For 201403, a birth date of 2013-12-01
                    ' gives 3 with nothing subtracted.
                    dr3.AgeRange = "> 3-4 months of age"
                    dr3.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact34"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact34"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical34"))))
                    dr3.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact34"))
                    dr3.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact34"))
                    dr3.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical34"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr3.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr3.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr3.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr3.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr3)

                    Dim dr4 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 45 holds four whole months. For 201403, a birth date of 2013-11-01
                    ' gives 12 + 3 - 11 = 4.
                    dr4.AgeRange = "> 4-5 months of age"
                    dr4.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact45"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact45"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical45"))))
                    dr4.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact45"))
                    dr4.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact45"))
                    dr4.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical45"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr4.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr4.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr4.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr4.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr4)

                    Dim dr5 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 56 holds five whole months. For 201403, a birth date of 2013-09-20
                    ' gives 12 + 3 - 9 = 6, minus 1 for day 20, which is 5.
                    dr5.AgeRange = "> 5-6 months of age"
                    dr5.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact56"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact56"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical56"))))
                    dr5.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact56"))
                    dr5.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact56"))
                    dr5.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical56"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr5.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr5.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr5.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr5.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr5)

                    Dim dr6 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 67 holds six whole months. For 201403, a birth date of 2013-09-01 gives
                    ' 6.
                    dr6.AgeRange = "> 6-7 months of age"
                    dr6.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact67"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact67"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical67"))))
                    dr6.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact67"))
                    dr6.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact67"))
                    dr6.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical67"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr6.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr6.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr6.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr6.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr6)

                    Dim dr7 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 78 holds seven whole months. For 201403, a birth date of 2013-07-05
                    ' gives 8 - 1 = 7.
                    dr7.AgeRange = "> 7-8 months of age"
                    dr7.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact78"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact78"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical78"))))
                    dr7.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact78"))
                    dr7.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact78"))
                    dr7.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical78"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr7.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr7.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr7.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr7.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr7)

                    Dim dr8 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 89 holds eight whole months. For 201403, a birth date of 2013-07-01
                    ' gives 8.
                    dr8.AgeRange = "> 8-9 months of age"
                    dr8.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact89"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact89"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical89"))))
                    dr8.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact89"))
                    dr8.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact89"))
                    dr8.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical89"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr8.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr8.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr8.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr8.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr8)

                    Dim dr9 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 910 joins the digits 9 and 10 and holds nine whole months. For 201403,
                    ' a birth date of 2013-05-31 gives 10 - 1 = 9.
                    dr9.AgeRange = "> 9-10 months of age"
                    dr9.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact910"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact910"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical910"))))
                    dr9.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact910"))
                    dr9.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact910"))
                    dr9.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical910"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr9.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr9.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr9.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr9.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr9)

                    Dim dr10 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 1011 holds ten whole months. For 201403, a birth date of 2013-05-01
                    ' gives 12 + 3 - 5 = 10.
                    dr10.AgeRange = "> 10-11 months of age"
                    dr10.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1011"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1011"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1011"))))
                    dr10.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1011"))
                    dr10.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1011"))
                    dr10.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1011"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr10.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr10.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr10.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr10.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr10)


                    Dim dr11 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 1112 holds eleven whole months. For 201403, a birth date of 2013-03-02
                    ' gives 12 - 1 = 11.
                    dr11.AgeRange = "> 11-12 months of age"
                    dr11.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1112"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1112"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1112"))))
                    dr11.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1112"))
                    dr11.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1112"))
                    dr11.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1112"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr11.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr11.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr11.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr11.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr11)

                    Dim dr12 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow
                    ' Band 1212 collects twelve whole months and every older infant, because the
                    ' load caps the band there. For 201403, a birth date of 2013-03-01 gives 12
                    ' and lands here, and so would 2012-01-15.
                    dr12.AgeRange = "> 12 months of age"
                    dr12.TotalInfants = CStr(Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1212"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1212"))) + _
                                               Integer.Parse(CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1212"))))
                    dr12.Contract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Contact1212"))
                    dr12.NonContract = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("NonContact1212"))
                    dr12.MedSpec = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("Medical1212"))
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr12.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr12.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr12.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr12.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr12)

                    'Grand total begin here
                    Dim dr13 As dsInfantFormulaIssuedByAge2.InfantFormulaIssuedExcelRow = InfantFormulaIssuedByAgeDatatable.NewInfantFormulaIssuedExcelRow

                    ' The Total row uses the sums computed before the band rows, so its cells
                    ' equal the column sums of the twelve band rows above it plus band 01.
                    dr13.AgeRange = "Total"
                    dr13.TotalInfants = CStr(total)
                    dr13.Contract = CStr(ContractTotal)
                    dr13.NonContract = CStr(NonContractTotal)
                    dr13.MedSpec = CStr(MedSpecTotal)
                    ' The Total row carries the same agency and clinic fields as the band rows,
                    ' copied under the same null checks.
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID")) Then
                        dr13.ClinicID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName")) Then
                        dr13.ClinicName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("ClinicName"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID")) Then
                        dr13.AgencyID = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYID"))
                    End If
                    If Not IsDBNull(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME")) Then
                        dr13.AgencyName = CStr(InfantsFormulaIssuedByAgeDataset.InfantFormulaIssuedByAge.Rows(0)("AGENCYNAME"))
                    End If
                    ' Added last, so the table ends with the thirteen band rows followed by Total.
                    InfantFormulaIssuedByAgeDatatable.Rows.Add(dr13)
                End If

            End If


        Catch ex As Exception
            ' Passes any failure to the caller; the Return below runs only when no exception
            ' occurred.
            Throw ex
        Finally
        End Try
        ' DataTable.Copy returns a new table with the same schema and rows, so later edits to the
        ' result leave the argument table untouched.
        Return InfantFormulaIssuedByAgeDatatable.Copy
    End Function

End Class
