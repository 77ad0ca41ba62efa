' Builds the breastfeeding reports and counselor records by reading and writing the database
' through DBHelper. Most reads pass a mapping and a Filters tree to DBHelper.Search, which fills a
' typed collection. The peer counselor referral report instead assembles one raw SQL statement,
' and the monthly summary calls the dbo.GetBFSummary stored procedure; both copy DataRow columns
' into item objects. Saving a counselor contact is the only path that opens its own transaction:
' it writes the contact, replaces its topics, commits, then reads the saved row back. Each method
' that touches the database ends by closing the connection only when no transaction is pending.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Breastfeeding.Mapping
Imports WIC.Common
Imports DRALENIA.BPDS

''' <summary>
''' Holds no fields of its own, so its methods can be called in any order; the only state they share
''' is the connection and transaction that DBHelper keeps.
''' </summary>
Public Class BreastFeedingManager
    Inherits BusinessManagerBase

#Region " Public Methods "
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Overrides the base Verify with an empty body, so no validation runs here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Lists participants who have a peer counselor referral dated between FromDate and ToDate, one
    ''' row per agency, clinic, participant, referral date and reason. The statement is built as
    ''' text, run once, and each row is copied into a PeerCounselorReferral. AgencyID and ClinicIDs
    ''' are comma separated lists that go through ToSqlInList before they are placed inside IN
    ''' clauses.
    ''' </summary>
    Public Function GetPeerCounselorReferralData(ByVal AgencyID As String, ByVal ClinicIDs As String, ByVal FromDate As Date, ByVal ToDate As Date, ByVal ReportBy As WIC.Common.StateOfficeReportEnum, ByVal ContactReportType As PeerCounselorContactReportTypeEnum) As PeerCounselorReferrals
        Dim aPeerCounselorReferrals As New PeerCounselorReferrals
        Dim aPeerCounselorReferral As PeerCounselorReferral
        Dim sql As String = ""
        Dim ds As DataSet
        Dim dr As DataRow
        Dim iCurrentDate As String
        Try
            iCurrentDate = System.DateTime.Today.ToShortDateString
            ' The ReferralItem CTE adds RefDteFmt, the referral date as mm/dd/yyyy text (CONVERT
            ' style 101). Because ISNULL turns a missing date into '', RefDteFmt is NULL only when
            ' the LEFT JOIN below finds no referral, and the not-null test near the end relies on
            ' that.
            sql += "WITH ReferralItem as ("
            sql += vbTab & "SELECT"
            sql += vbTab & vbTab & "STATEWICID, REFERRALDATE, REFDICTEXTERNALID,"
            sql += vbTab & vbTab & "ISNULL(CONVERT(CHAR(10), ReferralDate, 101), '') as RefDteFmt"
            sql += vbTab & "FROM PeerCounselorReferralItem"
            sql += vbTab & ")"
            sql += "SELECT DISTINCT"
            sql += "            A.AgencyID                                                  AS AgencyID," & vbCrLf
            sql += "            A.Name                                                      AS AgencyName," & vbCrLf
            sql += "            S.ServiceSiteID                                             AS ClinicID," & vbCrLf
            sql += "            S.ServiceSiteName                                           AS ClinicName," & vbCrLf
            sql += "            M.StateWICID                                                AS StateWICID," & vbCrLf
            ' Each name part carries its own separator inside ISNULL, so a missing part drops
            ' together with its punctuation: last 'L', first 'F' and no middle initial give 'L, F
            ' '.
            sql += "            ISNULL(M.LastName   + ', ', '') +" & vbCrLf
            sql += "            ISNULL(M.FirstName + ' ',  '') +" & vbCrLf
            sql += "            ISNULL(M.MiddleInitial + '.',    '')                        AS ParticipantName," & vbCrLf
            sql += "            ISNULL(H.MailAddress, '')                                   AS Address," & vbCrLf
            sql += "            ISNULL(H.MailCity, '')                                      AS City," & vbCrLf
            sql += "            ISNULL(H.MailState, '')                                     AS StateAbbrev," & vbCrLf
            ' A nine-character ZIP becomes ZIP+4 unless its last four characters are '0000':
            ' '123456789' gives '12345-6789' and '123450000' gives '12345'. Any other length is
            ' returned as stored, and NULL becomes ''.
            sql += "            CASE LEN(ISNULL(H.MailZIP, ''))" & vbCrLf
            sql += "                WHEN 9 THEN" & vbCrLf
            sql += "                   CASE SUBSTRING(H.MailZIP, 6, 4) " & vbCrLf
            sql += "                       WHEN '0000' THEN" & vbCrLf
            sql += "                           LEFT(H.MailZIP, 5)" & vbCrLf
            sql += "                       ELSE" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 1, 5) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 6, 4)" & vbCrLf
            sql += "                   END" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.MailZIP, '')" & vbCrLf
            sql += "            END                                                         AS ZIPCode," & vbCrLf
            ' CityStZIP repeats the same ZIP formatting after the city and a two-space-separated
            ' state. A NULL city or state is dropped along with its separator.
            sql += "            ISNULL(H.MailCity + ', ', '') +" & vbCrLf
            sql += "            ISNULL(H.MailState + '  ', '') +" & vbCrLf
            sql += "            CASE LEN(ISNULL(H.MailZIP, ''))" & vbCrLf
            sql += "                WHEN 9 THEN" & vbCrLf
            sql += "                   CASE SUBSTRING(H.MailZIP, 6, 4) " & vbCrLf
            sql += "                       WHEN '0000' THEN" & vbCrLf
            sql += "                           LEFT(H.MailZIP, 5)" & vbCrLf
            sql += "                       ELSE" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 1, 5) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 6, 4)" & vbCrLf
            sql += "                   END" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.MailZIP, '')" & vbCrLf
            sql += "            END                                                         AS CityStZIP," & vbCrLf
            ' Seven characters give '555-1234', ten give '(555) 123-4567', and any other length is
            ' returned as stored.
            sql += "            CASE LEN(ISNULL(H.Telephone1, ''))" & vbCrLf
            sql += "                WHEN  7 THEN" & vbCrLf
            sql += "                    SUBSTRING(H.Telephone1, 1, 3) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.Telephone1, 4, 4)" & vbCrLf
            sql += "                WHEN 10 THEN" & vbCrLf
            sql += "                    '('  + SUBSTRING(H.Telephone1, 1, 3) +" & vbCrLf
            sql += "                    ') ' + SUBSTRING(H.Telephone1, 4, 3) +" & vbCrLf
            sql += "                    '-'  + SUBSTRING(H.Telephone1, 7, 4)" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.Telephone1, '')" & vbCrLf
            sql += "            END                                                         AS Telephone," & vbCrLf
            ' MAX collapses several linked pregnancy rows to the latest expected delivery date.
            ' With no pregnancy row, the LEFT JOIN leaves the value NULL, which the copy loop
            ' checks for.
            sql += "            CONVERT(VARCHAR(10), MAX(P.ExpDelivDate),              101) AS ExpectedDelivDate," & vbCrLf
            ' This is the day after M.LastCheckLDTU, formatted mm/dd/yyyy. A NULL LastCheckLDTU
            ' stays NULL.
            sql += "            CONVERT(VARCHAR(10), DATEADD(day, 1, M.LastCheckLDTU), 101) AS NextCheckSetAvail," & vbCrLf
            sql += "            RefItm.RefDteFmt AS ReferralDate,"
            sql += "            ISNULL(RD.Description, '')                                  AS ReferralReason," & vbCrLf
            sql += "            RD.SortValue                                                AS ReferralReasonSort," & vbCrLf
            ' The counselor, delivery, risk factor, contact count and topic columns are constants;
            ' the copy loop below never reads them.
            sql += "            ''                                                          AS CounselorID," & vbCrLf
            sql += "            ''                                                          AS CounselorName," & vbCrLf
            sql += "            ''                                                          AS ActualDeliveryDate," & vbCrLf
            sql += "            ''                                                          AS Has311RiskFactor," & vbCrLf
            sql += "            0                                                           AS Contacts1stPeriod," & vbCrLf
            sql += "            0                                                           AS Contacts2ndPeriod," & vbCrLf
            sql += "            0                                                           AS Contacts3rdPeriod," & vbCrLf
            sql += "            0                                                           AS Contacts4thPeriod," & vbCrLf
            sql += "            ''                                                          AS ContactTopic "
            sql += "FROM"
            sql += vbTab & "CertContact C"

            ' These inner joins require the certification to have an agency, a service site
            ' belonging to that same agency, a member and a household. A row missing any of them
            ' drops out of the report.
            sql += "       JOIN Agency                      A  ON C.AgencyID           = A.AgencyID" & vbCrLf
            sql += "       JOIN ServiceSite                 S  ON S.ServiceSiteID      = C.ServiceSiteID" & vbCrLf
            sql += "                                          AND S.AgencyID           = C.AgencyID" & vbCrLf
            sql += "       JOIN Member                      M  ON C.StateWICID         = M.StateWICID" & vbCrLf
            sql += "       JOIN Household                   H  ON M.HouseholdID        = H.HouseholdID" & vbCrLf
            ' Pregnancy is optional, so participants without a pregnancy record still appear.
            sql += vbTab & "LEFT JOIN Pregnancy                   P  ON C.PregnancyID        = P.PregnancyID" & vbCrLf

            ' Only referrals for the same participant dated from FromDate to ToDate, inclusive,
            ' match. The dates are inserted as short date strings.
            sql += vbTab & "LEFT JOIN ReferralItem RefItm ON"
            sql += vbTab & vbTab & "C.StateWICID = RefItm.StateWICID"
            sql += vbTab & vbTab & "AND RefItm.ReferralDate >= '" & FromDate.ToShortDateString & "'" & vbCrLf
            sql += vbTab & vbTab & "AND RefItm.ReferralDate <= '" & ToDate.ToShortDateString & "'" & vbCrLf

            ' The reason text and sort value come only from dictionary entries in the
            ' PEERCOUNSELORREFER category. An unmatched code gives an empty reason and a NULL sort
            ' value.
            sql += vbTab & "LEFT JOIN ReferenceDictionary         RD ON RefItm.RefDictExternalID  = RD.ExternalID" & vbCrLf
            sql += "  " & vbTab & vbTab & vbTab & vbTab & "                           AND RD.CATEGORY" & vbTab & "        = 'PEERCOUNSELORREFER' "

            ' Keeps certifications with status 'P' whose period overlaps the range. The
            ' certification must start on or before ToDate. It must also end on or after FromDate,
            ' using the termination date when one is set and the planned end date otherwise.
            ' Example: a certification running day 1 to 30 but terminated on day 10 is excluded
            ' for a day 12 to 20 range, while an unterminated one is kept.
            sql += "WHERE C.CertWICStatus      = 'P'" & vbCrLf
            sql += "        AND cast(c.certeffectivedate as date) <= '" & ToDate.ToShortDateString & "'" & vbCrLf
            sql += "        AND (" & vbCrLf
            sql += "                   (C.CertTermDate IS     NULL AND cast(c.CERTENDDATE as date)  >= '" & FromDate.ToShortDateString & "')" & vbCrLf
            sql += "               OR" & vbCrLf
            sql += "                   (C.CertTermDate IS NOT NULL AND cast(c.CERTTERMDATE as date) >= '" & FromDate.ToShortDateString & "')" & vbCrLf
            sql += "            )" & vbCrLf

            ' SelectClinic and SelectAgency both filter by agency. AllAgencies and any other value
            ' add no agency or clinic filter. An empty list becomes IN (NULL), which matches
            ' nothing.
            If ReportBy = StateOfficeReportEnum.SelectClinic Or ReportBy = StateOfficeReportEnum.SelectAgency Then
                sql += "          AND         A.AgencyID IN (" & ToSqlInList(AgencyID) & ")" & vbCrLf
            End If

            ' Only SelectClinic narrows further to the listed service sites.
            If ReportBy = StateOfficeReportEnum.SelectClinic Then
                sql += "          AND         S.ServiceSiteID IN (" & ToSqlInList(ClinicIDs) & ")" & vbCrLf
            End If

            ' Drops participants whose LEFT JOIN found no in-range referral, which makes that join
            ' act as an inner match. It also drops agencies flagged 'Y'. Rows whose HIDDENAGENCY
            ' is NULL are dropped too, because NULL <> 'Y' is not true.
            sql += "          and RefItm.RefDteFmt is not null" & vbCrLf
            sql += "          and A.HIDDENAGENCY <> 'Y' " & vbCrLf

            ' GROUP BY must repeat every non-aggregated select expression exactly, so any change
            ' to the name, address, ZIP, phone or date formatting above must be copied here as
            ' well. Only the expected delivery date is aggregated.
            sql += "   GROUP BY A.AgencyID," & vbCrLf
            sql += "            A.Name," & vbCrLf
            sql += "            S.ServiceSiteID," & vbCrLf
            sql += "            S.ServiceSiteName," & vbCrLf
            sql += "            M.StateWICID," & vbCrLf
            sql += "            C.CertWICStatus," & vbCrLf

            sql += "            ISNULL(M.LastName   + ', ', '') +" & vbCrLf
            sql += "            ISNULL(M.FirstName + ' ',  '') +" & vbCrLf
            sql += "            ISNULL(M.MiddleInitial + '.',    '')," & vbCrLf
            sql += "            ISNULL(H.MailAddress, '')," & vbCrLf
            sql += "            ISNULL(H.MailCity, '')," & vbCrLf
            sql += "            ISNULL(H.MailState, '')," & vbCrLf
            sql += "            CASE LEN(ISNULL(H.MailZIP, ''))" & vbCrLf
            sql += "                WHEN 9 THEN" & vbCrLf
            sql += "                   CASE SUBSTRING(H.MailZIP, 6, 4) " & vbCrLf
            sql += "                       WHEN '0000' THEN" & vbCrLf
            sql += "                           LEFT(H.MailZIP, 5)" & vbCrLf
            sql += "                       ELSE" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 1, 5) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 6, 4)" & vbCrLf
            sql += "                   END" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.MailZIP, '')" & vbCrLf
            sql += "            END," & vbCrLf
            sql += "            ISNULL(H.MailCity + ', ', '') +" & vbCrLf
            sql += "            ISNULL(H.MailState + '  ', '') +" & vbCrLf
            sql += "            CASE LEN(ISNULL(H.MailZIP, ''))" & vbCrLf
            sql += "                WHEN 9 THEN" & vbCrLf
            sql += "                   CASE SUBSTRING(H.MailZIP, 6, 4) " & vbCrLf
            sql += "                       WHEN '0000' THEN" & vbCrLf
            sql += "                           LEFT(H.MailZIP, 5)" & vbCrLf
            sql += "                       ELSE" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 1, 5) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.MailZIP, 6, 4)" & vbCrLf
            sql += "                   END" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.MailZIP, '')" & vbCrLf
            sql += "            END," & vbCrLf
            sql += "            CASE LEN(ISNULL(H.Telephone1, ''))" & vbCrLf
            sql += "                WHEN  7 THEN" & vbCrLf
            sql += "                    SUBSTRING(H.Telephone1, 1, 3) + '-' +" & vbCrLf
            sql += "                    SUBSTRING(H.Telephone1, 4, 4)" & vbCrLf
            sql += "                WHEN 10 THEN" & vbCrLf
            sql += "                    '('  + SUBSTRING(H.Telephone1, 1, 3) +" & vbCrLf
            sql += "                    ') ' + SUBSTRING(H.Telephone1, 4, 3) +" & vbCrLf
            sql += "                    '-'  + SUBSTRING(H.Telephone1, 7, 4)" & vbCrLf
            sql += "                ELSE" & vbCrLf
            sql += "                    ISNULL(H.Telephone1, '')" & vbCrLf
            sql += "            END," & vbCrLf
            sql += "            CONVERT(VARCHAR(10), DATEADD(day, 1, M.LastCheckLDTU), 101)," & vbCrLf
            sql += "            RefItm.RefDteFmt,"
            sql += "            ISNULL(RD.Description, '')," & vbCrLf
            sql += "            RD.SortValue" & vbCrLf
            ' Rows sort by agency, clinic and participant, then by referral date text, reason sort
            ' value and reason text.
            sql += "   ORDER BY A.AgencyID," & vbCrLf
            sql += "            S.ServiceSiteID," & vbCrLf
            sql += "            M.StateWICID," & vbCrLf
            sql += "            RefItm.RefDteFmt,"
            sql += "            RD.SortValue,"
            sql += "            ReferralReason"


            If sql.Length > 0 Then
                ' ExecuteDataSet runs the whole text as one batch, and only the first result table
                ' is read.
                ds = DBHelper.ExecuteDataSet(sql)

                ' Columns wrapped in ISNULL above are copied straight across. The three date
                ' columns that can come back NULL are assigned only when present, so their
                ' properties otherwise keep the defaults of a new PeerCounselorReferral.
                For Each dr In ds.Tables(0).Rows
                    aPeerCounselorReferral = New PeerCounselorReferral
                    aPeerCounselorReferral.AgencyID = dr("AgencyID")
                    aPeerCounselorReferral.AgencyName = dr("AgencyName")
                    aPeerCounselorReferral.ClinicID = dr("ClinicID")
                    aPeerCounselorReferral.ClinicName = dr("ClinicName")
                    aPeerCounselorReferral.StateWICID = dr("StateWICID")
                    aPeerCounselorReferral.ParticipantName = dr("ParticipantName")
                    aPeerCounselorReferral.Address = dr("Address")
                    aPeerCounselorReferral.City = dr("City")
                    aPeerCounselorReferral.State = dr("StateAbbrev")
                    aPeerCounselorReferral.ZIPCode = dr("ZIPCode")
                    aPeerCounselorReferral.CityStZIP = dr("CityStZIP")
                    aPeerCounselorReferral.Phone = dr("Telephone")
                    If dr("ExpectedDelivDate") IsNot DBNull.Value Then aPeerCounselorReferral.ExpectedDeliveryDate = dr("ExpectedDelivDate")
                    If dr("NextCheckSetAvail") IsNot DBNull.Value Then aPeerCounselorReferral.NextCheckSetAvail = dr("NextCheckSetAvail")
                    If dr("ReferralDate") IsNot DBNull.Value Then aPeerCounselorReferral.ReferralDate = dr("ReferralDate")
                    aPeerCounselorReferral.ReferralReason = dr("ReferralReason")
                    aPeerCounselorReferrals.Add(aPeerCounselorReferral)
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed only when DBHelper has no open transaction, so a caller's
            ' transaction keeps its connection. This runs after a normal return and after the
            ' rethrow alike; the other methods below repeat the same step.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
        Return aPeerCounselorReferrals
    End Function

    ''' <summary>
    ''' Reads one month of breastfeeding counts and percentages per clinic from dbo.GetBFSummary.
    ''' The period is passed as SelectedYear * 100 + SelectedMonth, so month 7 of year Y becomes the
    ''' single number Y*100+7, which reads as Y followed by 07. SelectAgency passes the agency and a
    ''' NULL clinic list, AllAgencies passes NULL for both, and SelectClinic passes both. Any other
    ''' rby value runs nothing and returns an empty collection.
    ''' </summary>
    Public Function GetBFSummaryReportItems(ByVal agencyid As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rby As WIC.Common.StateOfficeReportEnum) As BFSummaryListItems
        Dim aBFSummaryListItems As New BFSummaryListItems
        Try
            Select Case rby
                Case StateOfficeReportEnum.SelectAgency
                    ' Single quotes inside agencyid are doubled so the value stays within its
                    ' string literal.
                    Dim sql As String = "execute dbo.GetBFSummary " & (SelectedYear * 100 + SelectedMonth).ToString & ", 0, '" & Replace(agencyid, "'", "''") & "', NULL"
                    Dim ds As DataSet = DBHelper.ExecuteDataSet(sql)
                    Dim dt As DataTable = ds.Tables(0)
                    Dim aBFSummaryListItem As BFSummaryListItem
                    ' The three branches copy the same columns. DataRow lookup falls back to a
                    ' case-insensitive match, so 'ClINICNAME' still finds the clinic name column.
                    ' None of these values is checked for DBNull, so a NULL returned by the
                    ' procedure makes its assignment throw.
                    For Each dr As DataRow In dt.Rows
                        aBFSummaryListItem = New BFSummaryListItem
                        aBFSummaryListItem.AgencyId = dr("AGENCYID")
                        aBFSummaryListItem.AgencyName = dr("AGENCYNAME")

                        aBFSummaryListItem.ClinicId = dr("CLINICID")
                        aBFSummaryListItem.ClinicName = dr("ClINICNAME")
                        aBFSummaryListItem.TotalInfants = dr("TOTALINFANTS")
                        aBFSummaryListItem.TotalBFInfants = dr("TOTALBREASTFEEDING")
                        aBFSummaryListItem.TotalExclusivelyBFInfants = dr("TotalInfantsExclusivelyBF")
                        aBFSummaryListItem.InfantsExclusivelyBreastfedPercent = dr("INFANTSEXCLUSIVELYBFPERCENT")
                        aBFSummaryListItem.BFInfantsExclusivelyBreastfedPercent = dr("BFINFANTSEXCLUSIVELYBREASTFEDPERCENT")
                        aBFSummaryListItem.BFInfantsPercent = dr("BFINFANTSPERCENT")
                        aBFSummaryListItems.Add(aBFSummaryListItem)
                    Next
                Case StateOfficeReportEnum.AllAgencies
                    Dim sql As String = "execute dbo.GetBFSummary " & (SelectedYear * 100 + SelectedMonth).ToString & ", 0, NULL, NULL"
                    Dim ds As DataSet = DBHelper.ExecuteDataSet(sql)
                    Dim dt As DataTable = ds.Tables(0)
                    Dim aBFSummaryListItem As BFSummaryListItem
                    For Each dr As DataRow In dt.Rows
                        aBFSummaryListItem = New BFSummaryListItem
                        aBFSummaryListItem.AgencyId = dr("AGENCYID")
                        aBFSummaryListItem.AgencyName = dr("AGENCYNAME")
                        aBFSummaryListItem.ClinicId = dr("CLINICID")
                        aBFSummaryListItem.ClinicName = dr("ClINICNAME")
                        aBFSummaryListItem.TotalInfants = dr("TOTALINFANTS")
                        aBFSummaryListItem.TotalBFInfants = dr("TOTALBREASTFEEDING")
                        aBFSummaryListItem.TotalExclusivelyBFInfants = dr("TotalInfantsExclusivelyBF")
                        aBFSummaryListItem.InfantsExclusivelyBreastfedPercent = dr("INFANTSEXCLUSIVELYBFPERCENT")
                        aBFSummaryListItem.BFInfantsExclusivelyBreastfedPercent = dr("BFINFANTSEXCLUSIVELYBREASTFEDPERCENT")
                        aBFSummaryListItem.BFInfantsPercent = dr("BFINFANTSPERCENT")
                        aBFSummaryListItems.Add(aBFSummaryListItem)
                    Next
                Case StateOfficeReportEnum.SelectClinic
                    ' clinicIds goes to the procedure as one quoted string, so a comma separated
                    ' list stays a single argument.
                    Dim sql As String = "execute dbo.GetBFSummary " & (SelectedYear * 100 + SelectedMonth).ToString & ", 0, '" & Replace(agencyid, "'", "''") & "', '" & Replace(clinicIds, "'", "''") & "'"
                    Dim ds As DataSet = DBHelper.ExecuteDataSet(sql)
                    Dim dt As DataTable = ds.Tables(0)
                    Dim aBFSummaryListItem As BFSummaryListItem
                    For Each dr As DataRow In dt.Rows
                        aBFSummaryListItem = New BFSummaryListItem
                        aBFSummaryListItem.AgencyId = dr("AGENCYID")
                        aBFSummaryListItem.AgencyName = dr("AGENCYNAME")
                        aBFSummaryListItem.ClinicId = dr("CLINICID")
                        aBFSummaryListItem.ClinicName = dr("ClINICNAME")
                        aBFSummaryListItem.TotalInfants = dr("TOTALINFANTS")
                        aBFSummaryListItem.TotalBFInfants = dr("TOTALBREASTFEEDING")
                        aBFSummaryListItem.TotalExclusivelyBFInfants = dr("TotalInfantsExclusivelyBF")
                        aBFSummaryListItem.InfantsExclusivelyBreastfedPercent = dr("INFANTSEXCLUSIVELYBFPERCENT")
                        aBFSummaryListItem.BFInfantsExclusivelyBreastfedPercent = dr("BFINFANTSEXCLUSIVELYBREASTFEDPERCENT")
                        aBFSummaryListItem.BFInfantsPercent = dr("BFINFANTSPERCENT")
                        aBFSummaryListItems.Add(aBFSummaryListItem)
                    Next
            End Select
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try

        Return aBFSummaryListItems

    End Function

    ''' <summary>
    ''' Search receives no filters here, so every row the counselor mapping covers is returned.
    ''' </summary>
    Public Function GetBFCounselors() As BFCounselors
        Dim aBFCounselors As New BFCounselors
        Try
            DBHelper.Search(BFCounselorMapping.GetMappings, aBFCounselors)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
        Return aBFCounselors
    End Function

    ''' <summary>
    ''' Save itself decides between insert and update. The same object is handed back, so any key
    ''' Save fills in is visible to the caller.
    ''' </summary>
    Public Function SaveBFCounselor(ByVal bfCounselor As BFCounselor) As BFCounselor
        Try
            DBHelper.Save(bfCounselor)
            Return bfCounselor
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads every contact for one participant, then runs one topic search per contact and appends
    ''' the topics found to that contact's own topic collection. The query count therefore grows
    ''' with the number of contacts.
    ''' </summary>
    Public Function GetBFCounselorContactHistory(ByVal stateWicId As String) As BFCounselorContactListItems
        Dim regBFCounselorContactItems As New BFCounselorContactListItems
        Dim regBFCounselorContactItem As New BFCounselorContactListItem
        Dim topics As New BFCounselorContactTopics
        Dim filters As New Filters
        Try
            filters.Add(New Filter("StateWicID", OperatorType.Equal, stateWicId))
            DBHelper.Search(BFCounselorContactListItemMapping.GetMappings, regBFCounselorContactItems, filters)
            For Each regBFCounselorContactItem In regBFCounselorContactItems
                filters = New Filters
                ' A fresh Filters is built on each pass so that only the current contact's ID is
                ' matched.
                filters.Add(New Filter("BFCounselorContactID", OperatorType.Equal, regBFCounselorContactItem.BFCounselorContactID))
                DBHelper.Search(BFCounselorContactTopicMapping.GetMappings, topics, filters)
                For Each topic As BFCounselorContactTopic In topics
                    regBFCounselorContactItem.BFCounselorContactTopics.Add(topic)
                Next
            Next
            Return regBFCounselorContactItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new contact or updates an existing one, makes its stored topics equal to the list
    ''' item's topics, and returns a freshly read list item. The list item's IsNew flag chooses the
    ''' branch.
    ''' </summary>
    Public Function SaveBFCounselorContact(ByVal bfCounselorContactListItem As BFCounselorContactListItem) As BFCounselorContactListItem
        Try
            ' Everything up to CommitTrans runs in one transaction. A failure while saving the
            ' contact, deleting old topics or inserting new ones undoes all of them.
            DBHelper.BeginTrans()
            Dim bfCounselorContact As New BFCounselorContact
            Dim bfCounselorContactListItems As New BFCounselorContactListItems
            Dim filters As New Filters
            Dim bfCounselorContactTopics As New BFCounselorContactTopics
            Dim currentBFCounselorContactID As Integer

            If bfCounselorContactListItem.IsNew Then
                'INSERT NEW BFCOUNSELORCONTACT AND BFCOUNSELORCONTACTTOPICS
                'populate bfcounselorcontact object properties
                bfCounselorContact.StateWicId = bfCounselorContactListItem.StateWicId
                bfCounselorContact.BFCounselorId = bfCounselorContactListItem.BFCounselorId
                bfCounselorContact.ContactDate = bfCounselorContactListItem.ContactDate
                bfCounselorContact.Referred = bfCounselorContactListItem.Referred
                bfCounselorContact.ContactType = bfCounselorContactListItem.ContactType
                'insert bfcounselorcontact
                DBHelper.Save(bfCounselorContact)
                ' Save must have filled in the generated key on bfCounselorContact. That key is
                ' kept for the read-back after commit and stamped onto each topic so the topics
                ' link to the new row.
                currentBFCounselorContactID = bfCounselorContact.BFCounselorContactId
                'populate bfcounselortopic object(s) properties
                For Each topic As BFCounselorContactTopic In bfCounselorContactListItem.BFCounselorContactTopics
                    topic.BFCounselorContactId = bfCounselorContact.BFCounselorContactId
                Next
            Else
                'UPDATE BFCOUNSELORCONTACT ROW AND DELETE/INSERT TOPICS
                bfCounselorContact.BFCounselorContactId = bfCounselorContactListItem.BFCounselorContactID
                currentBFCounselorContactID = bfCounselorContactListItem.BFCounselorContactID

                'update bfcounselorcontact object properties
                DBHelper.Load(bfCounselorContact)
                bfCounselorContact.BFCounselorId = bfCounselorContactListItem.BFCounselorId
                bfCounselorContact.Referred = bfCounselorContactListItem.Referred
                bfCounselorContact.ContactType = bfCounselorContactListItem.ContactType
                'update the bfcounselorcontact row in the database
                DBHelper.Save(bfCounselorContact)
                'get counselorcontacttopic objects and delete them
                Dim currentBFCounselorContactTopics As New BFCounselorContactTopics
                ' All stored topics for this contact are deleted, and the list item's topics are
                ' saved below. Afterwards the stored set matches the item exactly, so a topic
                ' removed from the item disappears from the database.
                filters.Add(New Filter("BFCounselorContactId", OperatorType.Equal, bfCounselorContactListItem.BFCounselorContactID))
                DBHelper.Search(BFCounselorContactTopicMapping.GetMappings, currentBFCounselorContactTopics, filters)
                'delete the topic rows
                For Each topic As BFCounselorContactTopic In currentBFCounselorContactTopics
                    DBHelper.Delete(topic)
                Next

                'populate bfcounselorcontacttopic object(s) properties from current list item
                For Each topic As BFCounselorContactTopic In bfCounselorContactListItem.BFCounselorContactTopics
                    topic.BFCounselorContactId = bfCounselorContact.BFCounselorContactId
                Next
            End If

            'insert bfcounselorcontacttopic object(s)
            DBHelper.Save(bfCounselorContactListItem.BFCounselorContactTopics)

            DBHelper.CommitTrans()

            ' The read-back happens after commit, so the returned item reflects stored values,
            ' including columns the caller never set. Item(0) requires the row to be found.
            filters = New Filters
            filters.Add(New Filter("BFCounselorContactId", OperatorType.Equal, currentBFCounselorContactID))
            'retrieve the list item with the appropriate bfcounselorcontactid
            DBHelper.Search(BFCounselorContactListItemMapping.GetMappings, bfCounselorContactListItems, filters)
            bfCounselorContactListItem = bfCounselorContactListItems.Item(0)

            'load bfcounselorcontacttopic from current list item properties and add it to bfcounselorcontactlistitem
            DBHelper.Search(BFCounselorContactTopicMapping.GetMappings, bfCounselorContactTopics, filters)
            For Each topic As BFCounselorContactTopic In bfCounselorContactTopics
                bfCounselorContactListItem.BFCounselorContactTopics.Add(topic)
            Next
            bfCounselorContact = Nothing
            'return bfcounselorcontactlistitem
            Return bfCounselorContactListItem

        Catch ex As Exception
            ' Undoes the transaction opened at the start, then rethrows the exception.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns contacts whose ActualDeliveryDate lies between fromDate and toDate, with both ends
    ''' inclusive.
    ''' </summary>
    Public Function GetBFCounselorReferrals(ByVal fromDate As Date, ByVal toDate As Date) As BFContactReferralListItems
        Dim bfContacts As New BFContactReferralListItems
        Dim filters As New Filters

        Try
            filters.Add(New Filter("ActualDeliveryDate", OperatorType.GreaterThanOrEqual, fromDate))
            filters.Add(New Filter("ActualDeliveryDate", OperatorType.LessThanOrEqual, toDate))
            DBHelper.Search(BFContactReferralListItemMapping.GetMappings, bfContacts, filters)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            filters = Nothing
        End Try
        Return bfContacts
    End Function

    ''' <summary>
    ''' Each clinicIds entry must have the form 'agency,site'. Element 0 is the agency and element 1
    ''' the service site; anything after a second comma is ignored, and an entry with no comma
    ''' throws IndexOutOfRangeException at clinicIdSplit(1). Each pair becomes its own And group,
    ''' the groups are joined with Or, and that block is combined with the product use, type and
    ''' issue date filters. For example, {"01,005","02,010"} matches agency 01 site 005 or agency 02
    ''' site 010.
    ''' </summary>
    Public Function GetBreastpumpIssueListItems(clinicIds() As String, subClassType As String, subClassUse As String, fromDate As Date, toDate As Date, includeNonWic As Boolean) As BreastpumpIssueListItems
        Dim aBreastpumpIssueListItems As New BreastpumpIssueListItems
        Try
            Dim filters As New Filters
            Dim filtersCombined As New Filters
            Dim clinicIdSplit() As String
            For Each clinic As String In clinicIds
                clinicIdSplit = clinic.Split(","c)
                Dim filtersAnd As New Filters
                filtersAnd.Add(New Filter("AgencyId", OperatorType.Equal, clinicIdSplit(0)))
                filtersAnd.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicIdSplit(1)))
                filtersCombined.Add(filtersAnd, ComparerType.Or)
            Next
            filters.Add(filtersCombined, ComparerType.And)
            filters.Add(New Filter("ProductSubClassUse", OperatorType.Equal, subClassUse))
            filters.Add(New Filter("ProductSubClassType", OperatorType.Equal, subClassType))

            Dim issueDateFilters As New Filters
            ' The issue dates are grouped in their own Filters so the inclusive range is added to
            ' the outer list as one term.
            issueDateFilters.Add(New Filter("IssueDate", OperatorType.GreaterThanOrEqual, fromDate))
            issueDateFilters.Add(New Filter("IssueDate", OperatorType.LessThanOrEqual, toDate))
            filters.Add(issueDateFilters, ComparerType.And)

            ' When includeNonWic is True, rows without a StateWicId are kept. Otherwise only rows
            ' with a StateWicId are returned.
            If includeNonWic Then
                'do not add non-wic filter
            Else
                filters.Add(New Filter("StateWicId", OperatorType.IsNotNull))
            End If

            DBHelper.Search(BreastpumpIssueListItemMapping.GetMappings, aBreastpumpIssueListItems, filters)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
        End Try
        Return aBreastpumpIssueListItems
    End Function

    ''' <summary>
    ''' Here clinicIds are plain service site IDs, not the 'agency,site' pairs that
    ''' GetBreastpumpIssueListItems expects. Each ID is an Or term in one group, which is combined
    ''' with the inclusive issue date range.
    ''' </summary>
    Public Function GetBFSupplyIssueListItems(clinicIds() As String, fromDate As Date, toDate As Date) As BFSupplyIssueListItems
        Dim aBFSupplyIssueListItems As New BFSupplyIssueListItems
        Dim filters As New Filters
        Try

            filters.Add(New Filter("IssueDate", OperatorType.GreaterThanOrEqual, fromDate))
            filters.Add(New Filter("IssueDate", OperatorType.LessThanOrEqual, toDate))
            Dim clinicIdFilters As New Filters
            For index As Integer = 0 To clinicIds.Length - 1 Step 1
                clinicIdFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicIds(index).ToString), ComparerType.Or)
            Next
            filters.Add(clinicIdFilters, ComparerType.And)
            DBHelper.Search(BFSupplyIssueListItemMapping.GetMappings, aBFSupplyIssueListItems, filters)
            clinicIdFilters = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            filters = Nothing
        End Try
        Return aBFSupplyIssueListItems
    End Function

    ''' <summary>
    ''' The parameters are subClassUse then subClassType, the reverse of
    ''' GetBreastpumpIssueListItems, so positional callers must match this order. Only issues with a
    ''' BFCounselorId are returned, within the inclusive issue date range and the listed service
    ''' sites.
    ''' </summary>
    Public Function GetBreastpumpIssueToBFCounselorsListItems(clinicIds() As String, subClassUse As String, subClassType As String, fromDate As Date, ToDate As Date) As BreastpumpIssueToBFCounselorsListItems
        Dim aBreastpumpIssueToBFCounselorsListItems As New BreastpumpIssueToBFCounselorsListItems
        Dim filters As New Filters
        Dim filtersCombined As New Filters
        Try
            filters.Add(New Filter("ProductSubClassUse", OperatorType.Equal, subClassUse))
            filters.Add(New Filter("ProductSubClassType", OperatorType.Equal, subClassType))
            filters.Add(New Filter("IssueDate", OperatorType.GreaterThanOrEqual, fromDate))
            filters.Add(New Filter("IssueDate", OperatorType.LessThanOrEqual, ToDate))
            For index As Integer = 0 To clinicIds.Length - 1 Step 1
                filtersCombined.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicIds(index).ToString), ComparerType.Or)
            Next
            filters.Add(filtersCombined, ComparerType.And)
            filters.Add(New Filter("BFCounselorId", OperatorType.IsNotNull))

            DBHelper.Search(BreastpumpIssueToBFCounselorsListItemMapping.GetMappings, aBreastpumpIssueToBFCounselorsListItems, filters)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            filters = Nothing
            filtersCombined = Nothing
        End Try
        Return aBreastpumpIssueToBFCounselorsListItems

    End Function

    ''' <summary>
    ''' Filters only by the listed service sites, joined with Or; no date or product filter applies.
    ''' </summary>
    Public Function GetBreastpumpLoanedLocations(selectedClinicIds() As String) As BreastpumpLoanedLocations
        Dim aBreastpumpLoanedLocations As New BreastpumpLoanedLocations
        Dim aFilters As New Filters
        Try
            For index As Integer = 0 To selectedClinicIds.Length - 1 Step 1
                aFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(index).ToString), ComparerType.Or)
            Next
            DBHelper.Search(BreastpumpLoanedLocationMapping.GetMappings, aBreastpumpLoanedLocations, aFilters)
            aFilters = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            aFilters = Nothing
        End Try
        Return aBreastpumpLoanedLocations
    End Function

    ''' <summary>
    ''' Selects items with product class 'BF', subclass 'P', use 'M' or 'S' and type 'M' or 'E',
    ''' returned between fromDate and the end of toDate at the listed service sites.
    ''' </summary>
    Public Function GetBreastpumpReturnedToManufacturerListItems(clinicIds() As String, fromDate As Date, toDate As Date) As BreastpumpReturnedToManufacturerListItems
        Dim aBreastpumpReturnedToManufacturerListItems As New BreastpumpReturnedToManufacturerListItems
        Dim svcFilters As New Filters
        Dim modSasFilters As Filters
        Dim clinicIdFilters As Filters
        Dim predicate As Filters
        ' The upper bound is toDate plus 24 hours, so a midnight toDate still includes items
        ' returned at any time that day. Because the test is <=, an item stamped exactly at the
        ' following midnight also matches.
        Dim ToDatePlusOne As Date = toDate.AddHours(24)
        Try
            svcFilters.Add(New Filter("ProductClass", OperatorType.Equal, "BF"))
            svcFilters.Add(New Filter("ProductSubClass", OperatorType.Equal, "P"))
            modSasFilters = New Filters
            modSasFilters.Add(New Filter("ProductSubClassUse", OperatorType.Equal, "M"))
            ' The two use values sit in their own Filters so that the Or applies only between
            ' them; the type pair below is built the same way.
            modSasFilters.Add(New Filter("ProductSubClassUse", OperatorType.Equal, "S"), ComparerType.Or)
            svcFilters.Add(modSasFilters)
            predicate = New Filters
            predicate.Add(New Filter("ProductSubClassType", OperatorType.Equal, "M"))
            predicate.Add(New Filter("ProductSubClassType", OperatorType.Equal, "E"), ComparerType.Or)
            svcFilters.Add(predicate)
            svcFilters.Add(New Filter("ReturnedDate", OperatorType.GreaterThanOrEqual, fromDate))
            svcFilters.Add(New Filter("ReturnedDate", OperatorType.LessThanOrEqual, ToDatePlusOne))
            clinicIdFilters = New Filters
            For index As Integer = 0 To clinicIds.Length - 1 Step 1
                clinicIdFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicIds(index).ToString), ComparerType.Or)
            Next
            svcFilters.Add(clinicIdFilters)
            DBHelper.Search(BreastpumpReturnedToManufacturerListItemMapping.GetMappings, aBreastpumpReturnedToManufacturerListItems, svcFilters)
            clinicIdFilters = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
            svcFilters = Nothing
        End Try
        Return aBreastpumpReturnedToManufacturerListItems
    End Function

    ''' <summary>
    ''' Turns a comma separated ID string into a quoted SQL IN list. The input may be quoted or
    ''' unquoted, and both give the same literals. Example: "12, 'A''B' ,," yields "'12','A''B'",
    ''' because the trimmed empty parts are skipped. A Nothing input is treated like an empty one.
    ''' </summary>
    Private Shared Function ToSqlInList(ByVal ids As String) As String
        Dim items As New System.Collections.Generic.List(Of String)
        If ids IsNot Nothing Then
            For Each part As String In ids.Split(","c)
                Dim item As String = part.Trim()
                ' An already-quoted item is unwrapped and its doubled quotes are undone before
                ' re-escaping, so quotes are never doubled twice.
                If item.Length >= 2 AndAlso item.StartsWith("'") AndAlso item.EndsWith("'") Then
                    item = item.Substring(1, item.Length - 2).Replace("''", "'")
                End If
                If item.Length > 0 Then items.Add("'" & item.Replace("'", "''") & "'")
            Next
        End If
        ' Returning 'NULL' keeps "IN (...)" syntactically valid when no usable ID was given, and
        ' IN (NULL) matches no rows.
        If items.Count = 0 Then Return "NULL"
        Return String.Join(",", items.ToArray())
    End Function

#End Region

End Class
