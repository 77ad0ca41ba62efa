' Finds pairs of WIC members that look like the same person enrolled twice, and records them as
' dual-enrollment rows for the processing month. StartProcess reads the month end date once and
' stores the month's year-month number and start and end date strings in fields that every later
' SQL statement embeds. It then runs the steps in a fixed order: create a work table, fill it with
' candidate pairs, copy them into DuplicateEnrollParticipation, fill in participation details, and
' stamp the last-reported month. Each step after table creation commits its own transaction, so
' rows written by an earlier step stay even if a later step fails.
Imports System.Text
Imports WIC.Common
Imports WIC.BusinessObjects
Imports WIC.Utilities.SystemManager
Imports WIC.Utilities
Public Class DualEnrollment
    Inherits EOMReportingBase
    ''' <summary>
    ''' The three month fields are filled only by StartProcess, so the private steps depend on it
    ''' having run first; before that they are Nothing or 0 and the SQL built from them would match
    ''' the wrong rows.
    ''' </summary>
    Private mCurrentMonthBegSqlDte As String
    Private mCurrentMonthEndSqlDte As String
    ''' <summary>
    ''' Concatenated into SQL as a bare number, without quotes, and compared with
    ''' CaseLoadCount.ParticipationCYM; it is also written to DUALENROLLPRINTCYM, ParticipationCYM
    ''' and PartCYMLastReported.
    ''' </summary>
    Private mCurrentYYYYMM As Long

    ''' <summary>
    ''' Entry point that sets the month fields and then drives the five steps in order; each later
    ''' step reads rows the previous one wrote.
    ''' </summary>
    Public Sub StartProcess()

        Dim processControl As New WIC.Utilities.ProcessControl
        Dim SqlText As String = String.Empty

        Try

            ' Assign these module variables at the start of the month process
            Dim sysMng As New WIC.Utilities.SystemManager
            processControl = sysMng.GetProcessControlInformation()
            sysMng = Nothing
            'get process date stuff for  
            Dim MonthEndDate As Date = processControl.CurrentMonthEndDate
            processControl = Nothing
            ' The Long year-month and the two date strings are derived from the same MonthEndDate,
            ' so every statement in the run refers to the same month.
            mCurrentYYYYMM = WIC.Common.Utilities.GetYearMonth(MonthEndDate)
            ' The fixed "yyyy-MM-dd" pattern gives strings that are embedded as quoted literals in
            ' the BETWEEN filters of InsertIntoTempTable.
            mCurrentMonthBegSqlDte = WIC.Common.Utilities.GetMonthStartDate(MonthEndDate).ToString("yyyy-MM-dd")
            mCurrentMonthEndSqlDte = MonthEndDate.ToString("yyyy-MM-dd")

            ' An empty name skips the whole run, so nothing is created or written.
            SqlText = GetTempTableName()
            If SqlText <> "" Then
                ' The order matters: the table must exist before it is filled, and the
                ' participation and last-reported updates work on rows that
                ' InsertIntoDuplicateTable has just added.
                CreateTable(SqlText)
                InsertIntoTempTable(SqlText)
                InsertIntoDuplicateTable(SqlText)
                UpdateParticipantInfo()
                UpdateLastReported()
            End If


        Catch ex As Exception
            ' Removes the work table built during this run before the exception is passed on. If
            ' the failure happened before creation, SqlText still holds the name from
            ' GetTempTableName.
            DBHelper.ExecuteNonQuery("Drop table " & Qualifier & SqlText)
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            ' Closes the shared connection only when no transaction is open, because closing it
            ' mid-transaction would discard uncommitted work.
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Fills the work table in two committed passes. The first finds new look-alike pairs. The
    ''' second adds each pair's swapped copy where needed, so both members appear as StateWICID1.
    ''' </summary>
    Private Sub InsertIntoTempTable(ByVal tempTable As String)
        Dim SqlText As String = String.Empty

        Try
            DBHelper.BeginTrans()
            ' No column list is given, so the fourteen selected columns must stay in the same
            ' order as the columns declared in CreateTable.
            SqlText &= "INSERT INTO " & Qualifier & tempTable & vbNewLine
            SqlText &= "SELECT" & vbNewLine
            SqlText &= "M1.StateWICID, M1.LASTNAME, M1.FIRSTNAME, M1.MiddleInitial, M1.Gender, M1.DateOfBirth, M1.HouseHoldID," & vbNewLine
            SqlText &= "M2.StateWICID, M2.LASTNAME, M2.FIRSTNAME, M2.MiddleInitial, M2.Gender, M2.DateOfBirth, M2.HouseHoldID" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            ' M1 holds the members created or modified inside the processing month (BETWEEN
            ' includes both ends). Only these can start a new pair, so members untouched this
            ' month are not compared with each other again.
            SqlText &= "(SELECT" & vbNewLine
            SqlText &= "M.STATEWICID , M.LastName, M.FirstName, M.GENDER, M.DATEOFBIRTH, M.MiddleInitial, M.HouseHoldID" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            SqlText &= Qualifier & "Member M " & vbNewLine
            SqlText &= "WHERE" & vbNewLine
            SqlText &= "((M.CreateDTTM BETWEEN '" & mCurrentMonthBegSqlDte & "' AND '" & mCurrentMonthEndSqlDte & "')"
            SqlText &= "OR (M.ModifyDTTM BETWEEN '" & mCurrentMonthBegSqlDte & "' AND '" & mCurrentMonthEndSqlDte & "'))"
            SqlText &= "AND EXISTS" & vbNewLine
            SqlText &= "(SELECT C.StateWICID" & vbNewLine
            SqlText &= "   FROM " & Qualifier & "CertContact C" & vbNewLine
            SqlText &= "  WHERE c.StateWICID = M.StateWICID" & vbNewLine
            SqlText &= "        AND C.CertEffectiveDate IS NOT NULL" & vbNewLine
            SqlText &= "        AND C.CertEndDate IS NOT NULL" & vbNewLine
            ' Ties the qualifying cert row to the member's latest CertEffectiveDate, so the member
            ' passes only if that latest cert has both an effective and an end date.
            SqlText &= "     AND  (SELECT MAX(CertEffectiveDate) FROM " & Qualifier & "CertContact WHERE StateWICID = M.StateWICID) = c.CertEffectiveDate "
            SqlText &= ")" & vbNewLine
            SqlText &= ") M1," & vbNewLine
            ' M2 holds any member with such a latest cert, whatever its change date. A member
            ' changed this month can therefore pair with an older record.
            SqlText &= "(SELECT" & vbNewLine
            SqlText &= "M.STATEWICID , M.LastName, M.FirstName, M.GENDER, M.DATEOFBIRTH, M.MiddleInitial, M.HouseHoldID" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            SqlText &= Qualifier & "MEMBER M" & vbNewLine
            SqlText &= "WHERE" & vbNewLine
            SqlText &= "EXISTS" & vbNewLine
            SqlText &= "(SELECT C.StateWICID" & vbNewLine
            SqlText &= "   FROM " & Qualifier & "CertContact C" & vbNewLine
            SqlText &= "  WHERE c.StateWICID = M.StateWICID" & vbNewLine
            SqlText &= "        AND C.CertEffectiveDate IS NOT NULL" & vbNewLine
            SqlText &= "        AND C.CertEndDate IS NOT NULL" & vbNewLine
            SqlText &= " AND (SELECT MAX(CertEffectiveDate) FROM " & Qualifier & "CertContact WHERE StateWICID = M.StateWICID) = c.CertEffectiveDate"
            SqlText &= ")" & vbNewLine
            SqlText &= ") M2" & vbNewLine
            SqlText &= "WHERE" & vbNewLine
            ' Two different IDs pair when the first 4 letters of the last name, the first 6
            ' letters of the first name, the gender and the birth date all match. If both members
            ' changed this month, the cross join yields the pair in both orders.
            SqlText &= "M1.StateWICID <> M2.StateWICID" & vbNewLine
            ' Example: last names ABCDEF and ABCDXY share ABCD, so they match here even though the
            ' full names differ.
            SqlText &= "AND SUBSTRING(M1.LASTNAME,1,4) = SUBSTRING(M2.LASTNAME,1,4)" & vbNewLine
            SqlText &= "AND SUBSTRING(M1.FIRSTNAME,1,6) = SUBSTRING(M2.FIRSTNAME,1,6)" & vbNewLine
            SqlText &= "AND M1.GENDER = M2.GENDER" & vbNewLine
            SqlText &= "AND M1.DATEOFBIRTH= M2.DATEOFBIRTH" & vbNewLine
            ' Rows whose last name begins with XXX are kept out of pairing on either side.
            SqlText &= "AND SUBSTRING(M1.LASTNAME,1,3) <> 'XXX'" & vbNewLine
            SqlText &= "AND SUBSTRING(M2.LASTNAME,1,3) <> 'XXX'" & vbNewLine
            ' The CASE yields 1 when the pair is already stored in either order, so (A,B) is
            ' skipped if (A,B) or (B,A) was recorded in an earlier run.
            SqlText &= "AND NOT EXISTS" & vbNewLine
            SqlText &= "(SELECT D.STATEWICID1" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            SqlText &= Qualifier & "DUPLICATEENROLLPARTICIPATION D" & vbNewLine
            SqlText &= "WHERE CASE WHEN(M1.STATEWICID = D.STATEWICID1 AND M2.STATEWICID = D.STATEWICID2) THEN 1" & vbNewLine
            SqlText &= "           WHEN(M2.STATEWICID = D.STATEWICID1 AND M1.STATEWICID = D.STATEWICID2) THEN 1" & vbNewLine
            SqlText &= "           ELSE 0" & vbNewLine
            SqlText &= "      END = 1)" & vbNewLine
            DBHelper.ExecuteNonQuery(SqlText)
            ' Committing here makes the first pass visible to the second statement, which reads
            ' the work table back.
            DBHelper.CommitTrans()

            ' Builds a set of rows plus their swapped copies (UNION also drops exact repeats). It
            ' inserts only rows whose StateWICID1 is not yet in the table.
            DBHelper.BeginTrans()
            SqlText = "INSERT INTO " & Qualifier & tempTable & vbNewLine
            SqlText &= "SELECT * FROM (SELECT" & vbNewLine
            SqlText &= "StateWICID1, LASTNAME1, FIRSTNAME1, MiddleInitial1, Gender1, DateOfBirth1, HouseHoldID1," & vbNewLine
            SqlText &= "StateWICID2, LASTNAME2, FIRSTNAME2, MiddleInitial2, Gender2, DateOfBirth2, HouseHoldID2" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            SqlText &= Qualifier & tempTable & vbNewLine
            SqlText &= "UNION SELECT" & vbNewLine
            SqlText &= "StateWICID2, LASTNAME2, FIRSTNAME2, MiddleInitial2, Gender2, DateOfBirth2, HouseHoldID2," & vbNewLine
            SqlText &= "StateWICID1, LASTNAME1, FIRSTNAME1, MiddleInitial1, Gender1, DateOfBirth1, HouseHoldID1" & vbNewLine
            SqlText &= "FROM" & vbNewLine
            SqlText &= Qualifier & tempTable & ") M" & vbNewLine
            ' Example: the table holds only (A,B). The swapped row (B,A) is added because B is
            ' absent as StateWICID1, while (A,B) itself is excluded because A already appears.
            SqlText &= " WHERE NOT EXISTS (SELECT 1 FROM" & vbNewLine
            SqlText &= Qualifier & tempTable & " T" & vbNewLine
            SqlText &= "WHERE T.StateWICID1 = M.StateWICID1)" & vbNewLine
            DBHelper.ExecuteNonQuery(SqlText)
            DBHelper.CommitTrans()
        Catch ex As Exception
            ' Rolls back only the pass that was open; a first pass that already committed stays in
            ' the work table.
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Defines the work table's columns. The positional inserts in InsertIntoTempTable rely on
    ''' exactly this column order.
    ''' </summary>
    Private Sub CreateTable(ByVal tempTable As String)
        Try

            Dim SqlText As String = "CREATE TABLE " & Qualifier & tempTable & " ( " & vbNewLine
            SqlText &= "STATEWICID1       VARCHAR (8)," & vbNewLine
            SqlText &= "LASTNAME1         VARCHAR (25)," & vbNewLine
            SqlText &= "FIRSTNAME1        VARCHAR (20)," & vbNewLine
            SqlText &= "MIDDLEINITIAL1    VARCHAR (1)," & vbNewLine
            SqlText &= "GENDER1           VARCHAR(1)," & vbNewLine
            SqlText &= "DATEOFBIRTH1      DATETime," & vbNewLine
            SqlText &= "HOUSEHOLDID1      VARCHAR(8)," & vbNewLine
            SqlText &= "STATEWICID2       VARCHAR (8)," & vbNewLine
            SqlText &= "LASTNAME2         VARCHAR (25)," & vbNewLine
            SqlText &= "FIRSTNAME2        VARCHAR (20)," & vbNewLine
            SqlText &= "MIDDLEINITIAL2    VARCHAR (1)," & vbNewLine
            SqlText &= "GENDER2           VARCHAR(1)," & vbNewLine
            SqlText &= "DATEOFBIRTH2      DATETime," & vbNewLine
            SqlText &= "HOUSEHOLDID2      VARCHAR(8))" & vbNewLine

            ' Runs outside any transaction, so the table stays in place even if later steps roll
            ' back.
            DBHelper.ExecuteNonQuery(SqlText)

        Catch ex As Exception

            WIC.Common.Utilities.Rethrow(ex)

        Finally
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Copies every work-table row into DUPLICATEENROLLPARTICIPATION, stamping each with the
    ''' processing month, the running user and the server's current time.
    ''' </summary>
    Private Sub InsertIntoDuplicateTable(ByVal tempTable As String)
        Dim SqlText As String = String.Empty
        Try
            DBHelper.BeginTrans()
            SqlText &= "INSERT INTO " & Qualifier & "DUPLICATEENROLLPARTICIPATION" & vbNewLine
            SqlText &= "(STATEWICID1, HOUSEHOLDID1, LASTNAME1, FIRSTNAME1, MIDDLEINITIAL1, GENDER1, DATEOFBIRTH1," & vbNewLine
            SqlText &= "STATEWICID2, HOUSEHOLDID2, LASTNAME2, FIRSTNAME2, MIDDLEINITIAL2, GENDER2, DATEOFBIRTH2," & vbNewLine
            SqlText &= "DUALENROLLPRINTCYM, CREATEUSERID, CREATEDTTM)" & vbNewLine
            SqlText &= "SELECT" & vbNewLine
            SqlText &= "StateWICID1, HouseHoldID1, LASTNAME1, FIRSTNAME1, MiddleInitial1, Gender1, DateOfBirth1," & vbNewLine
            SqlText &= "StateWICID2, HouseHoldID2, LASTNAME2, FIRSTNAME2, MiddleInitial2, Gender2, DateOfBirth2," & vbNewLine
            ' Doubling single quotes keeps the user id a valid SQL string literal. For example,
            ' O'X becomes 'O''X'.
            SqlText &= mCurrentYYYYMM & ", '" & Replace(mUserId, "'", "''") & "', GetDate()" & vbNewLine
            SqlText &= "FROM " & Qualifier & tempTable & vbNewLine
            DBHelper.ExecuteNonQuery(SqlText)
            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)

        Finally
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills PartAgencyID, PartServiceSiteId and ParticipationCYM on stored pairs. Only pairs where
    ''' both members show RdmdThisMonth = 'Y' in CaseLoadCount for the processing month are filled.
    ''' </summary>
    Private Sub UpdateParticipantInfo()
        Dim SqlText As New System.Text.StringBuilder
        Try
            DBHelper.BeginTrans()
            SqlText.Length = 0
            SqlText.Append("UPDATE ")
            SqlText.Append(vbTab & Qualifier & "DuplicateEnrollParticipation ")
            SqlText.Append(vbTab & "SET  ")
            SqlText.Append(" /* First column of update statement */")
            ' Each SET column is a scalar subquery. DISTINCT folds identical rows, but a member
            ' must still have one AgencyID for the month, or the statement fails and the catch
            ' rolls it back.
            SqlText.Append(vbTab & vbTab & "PartAgencyID=(SELECT DISTINCT ")
            SqlText.Append(vbTab & "C.AgencyID ")
            SqlText.Append(" FROM ")
            SqlText.Append(vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & Qualifier & "CaseLoadCount C,")
            SqlText.Append(vbTab & "(")
            SqlText.Append(vbTab & vbTab & "SELECT ")
            SqlText.Append(vbTab & vbTab & vbTab & "D.StateWICID1, ")
            ' Both ParticipationCYM values are pinned to mCurrentYYYYMM, so this MIN always equals
            ' the processing month. The grouping serves to give one DS row per StateWICID1.
            SqlText.Append(vbTab & vbTab & vbTab & "MIN(CS.ParticipationCYM) As ParticipationCYM")
            SqlText.Append(vbTab & vbTab & "FROM ")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS2")
            SqlText.Append(vbTab & vbTab & vbTab & "WHERE ")
            ' Only pairs that have not yet been given a participation month are looked at, so rows
            ' filled in earlier runs keep their values.
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "d.ParticipationCYM Is Null")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID1 = CS.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID2 = CS2.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = CS2.ParticipationCYM")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & "GROUP BY d.StateWICID1")
            SqlText.Append(vbTab & ") DS WHERE ")
            SqlText.Append(vbTab & vbTab & "d.StateWICID1 = DS.StateWICID1")
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = C.StateWICID")
            SqlText.Append(vbTab & vbTab & "AND C.ParticipationCYM = DS.ParticipationCYM")
            ' Correlates the subquery with the row being updated through the qualified target
            ' table name, so each row receives the values found for its own StateWICID1.
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = " & Qualifier & "DuplicateEnrollParticipation.StateWICID1")
            SqlText.Append("), ")
            SqlText.Append(" /* Second column of update statement */ ")
            SqlText.Append(vbTab & vbTab & "PartServiceSiteId=(SELECT DISTINCT ")
            SqlText.Append(vbTab & "C.ServiceSiteId ")
            SqlText.Append(" FROM ")
            SqlText.Append(vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & Qualifier & "CaseLoadCount C,")
            SqlText.Append(vbTab & "(")
            SqlText.Append(vbTab & vbTab & "SELECT ")
            SqlText.Append(vbTab & vbTab & vbTab & "D.StateWICID1, ")
            SqlText.Append(vbTab & vbTab & vbTab & "MIN(CS.ParticipationCYM) As ParticipationCYM")
            SqlText.Append(vbTab & vbTab & "FROM ")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS2")
            SqlText.Append(vbTab & vbTab & vbTab & "WHERE ")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "d.ParticipationCYM Is Null")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID1 = CS.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID2 = CS2.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = CS2.ParticipationCYM")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & "GROUP BY d.StateWICID1")
            SqlText.Append(vbTab & ") DS WHERE ")
            SqlText.Append(vbTab & vbTab & "d.StateWICID1 = DS.StateWICID1")
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = C.StateWICID")
            SqlText.Append(vbTab & vbTab & "AND C.ParticipationCYM = DS.ParticipationCYM")
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = " & Qualifier & "DuplicateEnrollParticipation.StateWICID1), ")
            ' The third subquery repeats the same DS join as the first two, so all three columns
            ' are filled from the same CaseLoadCount match.
            SqlText.Append(" /* Third column of update statement. */ ")
            SqlText.Append(vbTab & vbTab & "ParticipationCYM=(SELECT DISTINCT ")
            SqlText.Append(vbTab & "DS.ParticipationCYM")
            SqlText.Append(" FROM ")
            SqlText.Append(vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & Qualifier & "CaseLoadCount C,")
            SqlText.Append(vbTab & "(")
            SqlText.Append(vbTab & vbTab & "SELECT ")
            SqlText.Append(vbTab & vbTab & vbTab & "D.StateWICID1, ")
            SqlText.Append(vbTab & vbTab & vbTab & "MIN(CS.ParticipationCYM) As ParticipationCYM")
            SqlText.Append(vbTab & vbTab & "FROM ")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS,")
            SqlText.Append(vbTab & vbTab & vbTab & Qualifier & "CaseLoadCount CS2")
            SqlText.Append(vbTab & vbTab & vbTab & "WHERE ")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "d.ParticipationCYM Is Null")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID1 = CS.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND D.StateWICID2 = CS2.StateWICID")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.RdmdThisMonth = 'Y'")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = CS2.ParticipationCYM")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & vbTab & "AND CS2.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append(vbTab & vbTab & vbTab & "GROUP BY d.StateWICID1")
            SqlText.Append(vbTab & ") DS WHERE ")
            SqlText.Append(vbTab & vbTab & "d.StateWICID1 = DS.StateWICID1")
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = C.StateWICID")
            SqlText.Append(vbTab & vbTab & "AND C.ParticipationCYM = DS.ParticipationCYM")
            SqlText.Append(vbTab & vbTab & "AND D.StateWICID1 = " & Qualifier & "DuplicateEnrollParticipation.StateWICID1")
            SqlText.Append(")")
            ' Without this EXISTS guard, every row lacking a match would have its three columns
            ' set to NULL by the scalar subqueries. With it, only rows that have a match are
            ' touched.
            SqlText.Append(vbTab & "WHERE ")
            SqlText.Append(vbTab & "EXISTS (")
            SqlText.Append(vbTab & "SELECT ")
            SqlText.Append(vbTab & vbTab & "C.AgencyID, ")
            SqlText.Append(vbTab & vbTab & "C.ServiceSiteId, ")
            SqlText.Append(vbTab & vbTab & "DS.ParticipationCYM")
            SqlText.Append("   FROM ")
            SqlText.Append("" & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append("" & Qualifier & "CaseLoadCount C,")
            SqlText.Append("(")
            SqlText.Append(" SELECT D.StateWICID1, MIN(CS.ParticipationCYM) As ParticipationCYM")
            SqlText.Append("  FROM ")
            SqlText.Append("" & Qualifier & "DuplicateEnrollParticipation D,")
            SqlText.Append("" & Qualifier & "CaseLoadCount CS,")
            SqlText.Append("" & Qualifier & "CaseLoadCount CS2")
            SqlText.Append(" WHERE d.ParticipationCYM Is Null")
            SqlText.Append("      AND D.StateWICID1 = CS.StateWICID")
            SqlText.Append("      AND D.StateWICID2 = CS2.StateWICID")
            SqlText.Append("      AND CS.RdmdThisMonth = 'Y'")
            SqlText.Append("      AND CS2.RdmdThisMonth = 'Y'")
            SqlText.Append("      AND CS.ParticipationCYM = CS2.ParticipationCYM")
            SqlText.Append("      AND CS.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append("      AND CS2.ParticipationCYM = " & mCurrentYYYYMM & " ")
            SqlText.Append("GROUP BY d.StateWICID1")
            SqlText.Append(") DS")
            SqlText.Append(" WHERE d.StateWICID1 = DS.StateWICID1")
            SqlText.Append("      AND D.StateWICID1 = C.StateWICID")
            SqlText.Append("      AND C.ParticipationCYM = DS.ParticipationCYM")
            SqlText.Append("      AND D.StateWICID1 = " & Qualifier & "DuplicateEnrollParticipation.StateWICID1)")
            DBHelper.ExecuteNonQuery(SqlText.ToString)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()

            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Stamps PartCYMLastReported with the processing month on stored pairs that have an
    ''' investigation code. A row is stamped only if its reverse-side row also has a code and is
    ''' still unstamped.
    ''' </summary>
    Private Sub UpdateLastReported()
        Dim SqlText As String = String.Empty
        Try
            DBHelper.BeginTrans()
            SqlText &= "UPDATE " & Qualifier & "DuplicateEnrollParticipation " & vbNewLine
            SqlText &= "SET PartCYMLastReported = " & mCurrentYYYYMM & vbNewLine
            SqlText &= "WHERE PartCYMLastReported Is Null" & vbNewLine
            SqlText &= "      AND PartInvestigationCD IS NOT NULL" & vbNewLine
            SqlText &= "      AND EXISTS" & vbNewLine
            SqlText &= "      (SELECT D2.StateWICID2" & vbNewLine
            SqlText &= "       FROM" & vbNewLine
            SqlText &= Qualifier & "DuplicateEnrollParticipation D2" & vbNewLine
            SqlText &= "WHERE D2.PartCYMLastReported Is Null" & vbNewLine
            SqlText &= "      AND D2.PartInvestigationCD IS NOT NULL" & vbNewLine
            ' Example: rows (A,B) and (B,A), both with an investigation code and no reported
            ' month, are both stamped. If (B,A) has no code, (A,B) stays unstamped because no D2
            ' row with StateWICID2 = A qualifies.
            SqlText &= "      AND D2.StateWICID2 = DuplicateEnrollParticipation.StateWICID1" & vbNewLine
            SqlText &= "  )"
            DBHelper.ExecuteNonQuery(SqlText)
            DBHelper.CommitTrans()
        Catch ex As Exception
            DBHelper.RollbackTrans()
            WIC.Common.Utilities.Rethrow(ex)
        Finally
            If Not DBHelper.inTransaction AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

End Class
