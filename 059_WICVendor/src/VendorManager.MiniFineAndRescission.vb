' Reads and writes vendor fine, penalty and rescission data by building SQL text and running it
' through DBHelper. The summary path asks GetAncestorEventFollowup for the claim, civil money
' penalty or fine above an activity. It then asks GetFollowupActivitiesForAncestor for that
' ancestor's rescissions and collections, and joins one SELECT per activity with UNION ALL. The
' mini fine path reads either the events and violations already tied to a saved fine, or the
' violations under chosen visits that no fine holds yet; for the latter, FormatIdList first turns
' the visit list into plain numbers. Every method shares DBHelper's connection and closes it in
' Finally only when DBHelper reports no open transaction.
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Common
Imports WIC.Vqs.BusinessObjects
Imports DRALENIA.BPDS.CommandLayer

Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region "Public Methods"

    ''' <summary>
    ''' Returns Nothing when no ancestor is found. Otherwise every SELECT yields the same seven
    ''' columns in the same order (VENDORID, ACTIVITYID, EVENTDESC, ACTIVITYDATE, AMOUNTASSESSED,
    ''' AMOUNTRESCINDED, AMOUNTCOLLECTED), so the UNION ALL lines up. Each SELECT fills only its own
    ''' amount column and puts 0 in the other two. For example, a fine with one rescission and one
    ''' collection gives three rows: the fine with its assessed amount, the rescission with its
    ''' amount and the collection with its check amount.
    ''' </summary>
    Public Function GetParentChildActivitiesSummary(ByVal VendorID As String, ByVal ParentID As Integer) As DataSet
        ' The goal is to summarize parent/child activities. In general activities are linked by 
        ' activities - for instance contracts are linked to spa assignments which are linked to 
        ' collections. 
        '
        ' This procedure returns the object id, event date, amount assessed, 
        ' amount rescinded and amount collected. 
        Dim lde As DataSet = Nothing
        Dim visits As DataSet
        Dim rescs As DataSet
        Dim sqb As New System.Text.StringBuilder
        Dim isFound As Boolean = False
        Dim parentTypeID As String = String.Empty
        Dim parentActivityID As String = String.Empty
        Dim isEvent As Boolean
        Dim ChildType As String = String.Empty

        ' CStr on each enum value gives its number as text, so the type list passed to the
        ' ancestor lookup is those three numbers joined by commas.
        Try

            ' Find out if ParentId is ancestor of an event. Here ParentId can be 
            ' VisitId, FinaId
            visits = GetAncestorEventFollowup(VendorID, ParentID, False, CStr(EventsTypeEnum.Claim) & "," & _
                                                                         CStr(FollowupActivitiesTypeEnum.CivilMoneyPenalty) & "," & _
                                                                         CStr(FollowupActivitiesTypeEnum.Fine))

            ' Only the first row of the ancestor lookup is read: its ParentID becomes the anchor
            ' activity id and its TypeID picks the SELECT below.
            If Not visits Is Nothing AndAlso visits.Tables.Count > 0 AndAlso visits.Tables(0).Rows.Count > 0 Then
                isFound = True
                parentActivityID = visits.Tables(0).Rows(0).Item("ParentID").ToString
                parentTypeID = visits.Tables(0).Rows(0).Item("TypeID").ToString
                isEvent = visits.Tables(0).Rows(0).Item("IsEvent")
            End If

            ' With no ancestor no SQL is built or run, and lde stays Nothing, which is what the
            ' method then returns.
            If isFound Then
                With sqb
                    ' TypeID is matched as text against the string form of each enum value, the
                    ' same form used to build the lookup's type list.
                    Select Case parentTypeID
                        Case CStr(EventsTypeEnum.Claim)
                            .Append("SELECT E.VENDORID," & ControlChars.NewLine)
                            .Append("		E.CLAIMID                   AS  ACTIVITYID, " & ControlChars.NewLine)
                            .Append("       D.[DESCRIPTION]             AS  EVENTDESC, " & ControlChars.NewLine)
                            .Append("       E.CLAIMDATE					AS	ACTIVITYDATE," & ControlChars.NewLine)
                            .Append("       E.CLAIMASSESSED				AS	AMOUNTASSESSED," & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTRESCINDED, " & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTCOLLECTED " & ControlChars.NewLine)
                            .Append("FROM   DBO.VENDORCLAIM				E" & ControlChars.NewLine)
                            ' The ancestor's own type id goes into the join, so the dictionary row
                            ' for that type supplies EVENTDESC; the follow-up blocks below do the
                            ' same with activityType.
                            .Append("JOIN   DBO.REFERENCEDICTIONARY     D   ON  D.EXTERNALID                =   " & parentTypeID & ControlChars.NewLine)
                            .Append("                                      AND  D.CATEGORY                  =   'EVENTTYPE' " & ControlChars.NewLine)
                            .Append("WHERE  E.CLAIMID					=	" & parentActivityID & ControlChars.NewLine)
                        Case CStr(FollowupActivitiesTypeEnum.CivilMoneyPenalty)
                            .Append("SELECT E.VENDORID," & ControlChars.NewLine)
                            .Append("       E.CIVILMONEYPENALTYID       AS  ACTIVITYID, " & ControlChars.NewLine)
                            .Append("       D.[DESCRIPTION]             AS  EVENTDESC, " & ControlChars.NewLine)
                            .Append("       E.PENALTYDATE				AS	ACTIVITYDATE," & ControlChars.NewLine)
                            .Append("       E.PENALTYASSESSED			AS	AMOUNTASSESSED," & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTRESCINDED, " & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTCOLLECTED " & ControlChars.NewLine)
                            .Append("FROM   DBO.VENDORCIVILMONEYPENALTY	E" & ControlChars.NewLine)
                            .Append("JOIN   DBO.REFERENCEDICTIONARY     D   ON  D.EXTERNALID                =   " & parentTypeID & ControlChars.NewLine)
                            .Append("                                      AND  D.CATEGORY                  =   'EVENTTYPE' " & ControlChars.NewLine)
                            .Append("WHERE  E.CIVILMONEYPENALTYID		=	" & parentActivityID & ControlChars.NewLine)
                        Case CStr(FollowupActivitiesTypeEnum.Fine)
                            ' This is going to be a union query 
                            .Append("SELECT E.VENDORID," & ControlChars.NewLine)
                            .Append("	    E.FINEID	                AS  ACTIVITYID, " & ControlChars.NewLine)
                            .Append("       D.[DESCRIPTION]             AS  EVENTDESC, " & ControlChars.NewLine)
                            .Append("       E.FINEDATE					AS	ACTIVITYDATE," & ControlChars.NewLine)
                            .Append("       E.FINEASSESSED				AS	AMOUNTASSESSED," & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTRESCINDED, " & ControlChars.NewLine)
                            .Append("       0   						AS  AMOUNTCOLLECTED " & ControlChars.NewLine)
                            .Append("FROM   DBO.VENDORFINE				E" & ControlChars.NewLine)
                            .Append("JOIN   DBO.REFERENCEDICTIONARY     D   ON  D.EXTERNALID                =   " & parentTypeID & ControlChars.NewLine)
                            .Append("                                      AND  D.CATEGORY                  =   'EVENTTYPE' " & ControlChars.NewLine)
                            .Append("WHERE  E.FINEID					=	" & parentActivityID & ControlChars.NewLine)

                    End Select

                    ' The trailing blank line separates the anchor SELECT from the first UNION ALL
                    ' that the loop appends.
                    .Append(" " & vbNewLine)
                End With

                ' Rescissions and collections are looked up under the ancestor id rather than
                ' ParentID, so the summary covers the whole ancestor; the type list is passed
                ' already wrapped in parentheses and built from the integer enum values.
                rescs = GetFollowupActivitiesForAncestor(parentActivityID, "(" & CInt(FollowupActivitiesTypeEnum.Rescission) & "," & CInt(FollowupActivitiesTypeEnum.Collection) & ")")

                If Not rescs Is Nothing AndAlso rescs.Tables.Count > 0 AndAlso rescs.Tables(0).Rows.Count > 0 Then

                    Dim dr As DataRow
                    Dim activityType As String
                    ' Each row adds one UNION ALL block. N rescissions and M collections therefore
                    ' give N + M + 1 SELECTs, and a row of any other Type adds nothing.
                    For Each dr In rescs.Tables(0).Rows

                        activityType = CStr(dr.Item("Type"))
                        Select Case activityType
                            Case CStr(FollowupActivitiesTypeEnum.Rescission)
                                With sqb
                                    .Append("UNION ALL" & vbNewLine)
                                    .Append(" " & vbNewLine)
                                    .Append("SELECT E.VENDORID," & ControlChars.NewLine)
                                    .Append("	    E.RESCISSIONID               AS  ACTIVITYID, " & ControlChars.NewLine)
                                    .Append("       D.[DESCRIPTION]              AS  EVENTDESC, " & ControlChars.NewLine)
                                    .Append("       E.RESCISSIONDATE			 AS	 ACTIVITYDATE," & ControlChars.NewLine)
                                    .Append("       0   						 AS	 AMOUNTASSESSED," & ControlChars.NewLine)
                                    .Append("       E.RESCISSIONAMOUNT	         AS  AMOUNTRESCINDED," & ControlChars.NewLine)
                                    .Append("       0   						 AS  AMOUNTCOLLECTED " & ControlChars.NewLine)
                                    .Append("FROM   DBO.VENDORRESCISSION		 E" & ControlChars.NewLine)
                                    .Append("JOIN   DBO.REFERENCEDICTIONARY      D   ON  D.EXTERNALID                =   " & activityType & ControlChars.NewLine)
                                    .Append("                                       AND  D.CATEGORY                  =   'EVENTTYPE' " & ControlChars.NewLine)
                                    ' FollowUpActivityId is matched directly against RESCISSIONID,
                                    ' because SaveRescission gives the rescission the same id as
                                    ' its follow-up activity.
                                    .Append("WHERE  E.RESCISSIONID				 =	 '" & dr("FollowUpActivityId") & "'" & ControlChars.NewLine)
                                    .Append(" " & vbNewLine)
                                End With
                            Case CStr(FollowupActivitiesTypeEnum.Collection)
                                With sqb
                                    .Append(" " & vbNewLine)
                                    .Append("UNION ALL" & vbNewLine)
                                    .Append(" " & vbNewLine)
                                    .Append("SELECT E.VENDORID," & ControlChars.NewLine)
                                    .Append("	    E.COLLECTIONID              AS  ACTIVITYID, " & ControlChars.NewLine)
                                    .Append("       D.[DESCRIPTION]             AS  EVENTDESC, " & ControlChars.NewLine)
                                    ' The collection's date comes from FOLLOWUPACTIVITY, joined
                                    ' where FOLLOWUPACTIVITYID equals COLLECTIONID, since the
                                    ' collection and its follow-up activity share one id.
                                    .Append("       FA.STARTDATE				AS	ACTIVITYDATE," & ControlChars.NewLine)
                                    .Append("       0   						AS	AMOUNTASSESSED," & ControlChars.NewLine)
                                    .Append("       0   						AS  AMOUNTRESCINDED, " & ControlChars.NewLine)
                                    .Append("       E.CHECKAMOUNT				AS  AMOUNTCOLLECTED " & ControlChars.NewLine)
                                    .Append("FROM   DBO.VENDORCOLLECTION			E" & ControlChars.NewLine)
                                    .Append("JOIN   DBO.REFERENCEDICTIONARY      D   ON  D.EXTERNALID                =   " & activityType & ControlChars.NewLine)
                                    .Append("                                       AND  D.CATEGORY                  =   'EVENTTYPE' " & ControlChars.NewLine)
                                    .Append("JOIN   DBO.FOLLOWUPACTIVITY      FA ON  FA.FOLLOWUPACTIVITYID            =   E.COLLECTIONID " & ControlChars.NewLine)
                                    .Append("WHERE  E.COLLECTIONID				=	'" & dr("FollowUpActivityId") & "'" & ControlChars.NewLine)
                                    .Append(" " & vbNewLine)
                                End With
                        End Select
                    Next
                End If

                lde = DBHelper.ExecuteDataSet(sqb.ToString)
            End If

            ' Return captures lde before Finally runs, so setting lde to Nothing below does not
            ' change what the caller receives.
            Return lde
        Catch ex As Exception
            Throw ex
        Finally
            ' Skipping the close while DBHelper is in a transaction keeps the connection usable
            ' for the rest of that transaction.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            rescs = Nothing
            visits = Nothing
            lde = Nothing
            sqb = Nothing
        End Try

    End Function

#Region "Mini Fine"

    ''' <summary>
    ''' This function returns the summarized violations associated to already saved monitoring events
    ''' </summary>
    ''' <param name="VendorID"></param>
    ''' <returns>DataSet</returns>
    Public Function GetSavedMonitoringEventsWithUnAssessedViolations(ByVal VendorID As String, ByVal FineID As Integer) As DataSet
        Dim ds1 As DataSet
        Dim ds2 As DataSet
        Dim ds As DataSet
        Dim sbsql As System.Text.StringBuilder
        Dim visitid As String = String.Empty
        Dim sqlstr As String
        
        Try
            ' Two queries are built here. The first counts, per monitoring event or parent
            ' follow-up activity, the violations tied to fine FineID for this vendor; the second
            ' lists those violations. Results are copied into one new DataSet as MonitoringEvents
            ' and Violations, each added only when its query returns rows. When there are no
            ' events, Violations therefore sits at index 0.
            sbsql = New System.Text.StringBuilder
            With sbsql
                ' First half of the UNION ALL: violations reached through EVENTRELATIONSHIP are
                ' grouped by their event, whose id becomes VISITID and whose start becomes
                ' VISITDATE.
                .Append("	  SELECT R.EVENTID													AS	VISITID," & ControlChars.NewLine)
                .Append("	         E.STARTDATE												AS	VISITDATE," & ControlChars.NewLine)
                .Append("	         D.[DESCRIPTION]											AS	EVENTDESC," & ControlChars.NewLine)
                .Append("	         COUNT(VFV.VIOLATIONID)										AS	VIOLATIONS" & ControlChars.NewLine)
                .Append("		FROM dbo.VENDORFINE				VF" & ControlChars.NewLine)
                .Append("		JOIN dbo.VENDORFINEVIOLATIONS	VFV	ON	VF.FINEID				=	VFV.FINEID	" & ControlChars.NewLine)
                .Append("		JOIN dbo.VIOLATION				VI	ON	VI.VIOLATIONID			=	VFV.VIOLATIONID" & ControlChars.NewLine)
                .Append("									       AND	VI.VENDORID				=	VF.VENDORID	" & ControlChars.NewLine)
                .Append("		JOIN dbo.EVENTRELATIONSHIP		R	ON	VI.VIOLATIONID			=	R.FOLLOWUPACTIVITYID			" & ControlChars.NewLine)
                .Append("		JOIN dbo.EVENT					E	ON	E.EVENTID				=	R.EVENTID			" & ControlChars.NewLine)
                .Append("        JOIN dbo.REFERENCEDICTIONARY	D	ON  D.EXTERNALID			=	E.TYPE" & ControlChars.NewLine)
                .Append("                                           AND	D.CATEGORY				=	'EVENTTYPE'" & ControlChars.NewLine)
                ' Single quotes in VendorID are doubled, so an id such as O'B is written as O''B
                ' inside the literal; FineID is an Integer and is written inside quotes.
                .Append("	   WHERE VI.VENDORID	=	'" & Replace(VendorID, "'", "''") & "'" & ControlChars.NewLine)
                .Append("         AND VF.FINEID	    =	'" & FineID & "'" & ControlChars.NewLine)
                .Append("	" & ControlChars.NewLine)
                .Append("	   GROUP BY R.EVENTID, E.STARTDATE, D.[DESCRIPTION]" & ControlChars.NewLine)
                .Append("	" & ControlChars.NewLine)
                .Append("	UNION ALL" & ControlChars.NewLine)
                .Append("	" & ControlChars.NewLine)
                ' Second half: violations reached through FOLLOWUPRELATIONSHIP are grouped by
                ' their parent follow-up activity, so a violation linked both ways is counted in
                ' both halves.
                .Append("		  SELECT R.PARENTFOLLOWUPACTIVITYID								AS	VISITID," & ControlChars.NewLine)
                .Append("				 E.STARTDATE											AS	VISITDATE," & ControlChars.NewLine)
                .Append("				 D.[DESCRIPTION]										AS	EVENTDESC," & ControlChars.NewLine)
                .Append("				 COUNT(VFV.VIOLATIONID)									AS	VIOLATIONS" & ControlChars.NewLine)
                .Append("		FROM dbo.VENDORFINE				VF" & ControlChars.NewLine)
                .Append("		JOIN dbo.VENDORFINEVIOLATIONS	VFV	ON	VF.FINEID				=	VFV.FINEID	" & ControlChars.NewLine)
                .Append("		JOIN dbo.VIOLATION				VI	ON	VI.VIOLATIONID			=	VFV.VIOLATIONID" & ControlChars.NewLine)
                .Append("									       AND	VI.VENDORID				=	VF.VENDORID	" & ControlChars.NewLine)
                .Append("		JOIN dbo.FOLLOWUPRELATIONSHIP	R	ON	VI.VIOLATIONID			=	R.CHILDFOLLOWUPACTIVITYID" & ControlChars.NewLine)
                .Append("		JOIN dbo.FOLLOWUPACTIVITY		E	ON	E.FOLLOWUPACTIVITYID	=	R.PARENTFOLLOWUPACTIVITYID" & ControlChars.NewLine)
                .Append("        JOIN dbo.REFERENCEDICTIONARY	D	ON  D.EXTERNALID			=	E.TYPE" & ControlChars.NewLine)
                .Append("                                           AND	D.CATEGORY				=	'EVENTTYPE'" & ControlChars.NewLine)
                .Append("	   WHERE VI.VENDORID	=	'" & Replace(VendorID, "'", "''") & "'" & ControlChars.NewLine)
                .Append("         AND VF.FINEID	    =	'" & FineID & "'" & ControlChars.NewLine)
                .Append("       " & ControlChars.NewLine)
                .Append("       GROUP BY R.PARENTFOLLOWUPACTIVITYID, E.STARTDATE, D.[DESCRIPTION]" & ControlChars.NewLine)
                .Append("	" & ControlChars.NewLine)
                ' This ORDER BY applies to the whole UNION ALL, sorting by VISITDATE and then
                ' EVENTDESC.
                .Append("  ORDER BY 2, 3" & ControlChars.NewLine)

            End With
            ds1 = DBHelper.ExecuteDataSet(sbsql.ToString)


            ' The violation query is kept as text with a placeholder and run only after ds1 has
            ' been read, because its VISITID column takes the first event id from ds1.
            sbsql = New System.Text.StringBuilder
            With sbsql
                .Append("     SELECT DISTINCT " & ControlChars.NewLine)
                .Append("            VF.VENDORID, " & ControlChars.NewLine)
                ' The placeholder is replaced by a single value, so every row of this query
                ' carries the same VISITID.
                .Append("	         '@@VISITID@@'             			                            AS VISITID," & ControlChars.NewLine)
                .Append("            A.STARTDATE                                                AS VIOLATIONDATE, " & ControlChars.NewLine)
                .Append("            VFV.VIOLATIONID, " & ControlChars.NewLine)
                .Append("            VT.[DESCRIPTION]                                           AS VIOLATIONDESC, " & ControlChars.NewLine)
                .Append("            VT.CLASSIFICATION                                          AS CLASS, " & ControlChars.NewLine)
                ' OCCURRENCE and FINE are converted to VARCHAR, so sorting on OCCURRENCE compares
                ' text, for example '10' before '2'.
                .Append("            CONVERT(VARCHAR, VFV.OCCURRENCE)                           AS OCCURRENCE, " & ControlChars.NewLine)
                .Append("            CONVERT(VARCHAR, VFV.FINEAMOUNT)                           AS FINE, " & ControlChars.NewLine)
                .Append("            VFV.SUBSEQUENTPERIOD                                       AS SUBSQPERIOD " & ControlChars.NewLine)
                .Append("		FROM dbo.VENDORFINE				VF" & ControlChars.NewLine)
                .Append("		JOIN dbo.VENDORFINEVIOLATIONS	VFV	ON	VF.FINEID				=	VFV.FINEID	" & ControlChars.NewLine)
                .Append("		JOIN dbo.VIOLATION				VI	ON	VI.VIOLATIONID			=	VFV.VIOLATIONID" & ControlChars.NewLine)
                .Append("									       AND	VI.VENDORID				=	VF.VENDORID	" & ControlChars.NewLine)
                .Append("       JOIN dbo.FOLLOWUPACTIVITY       A   ON  A.FOLLOWUPACTIVITYID	=	VI.VIOLATIONID  " & ControlChars.NewLine)
                .Append("                                          AND  A.VENDORID              =   VF.VENDORID " & ControlChars.NewLine)
                ' Only follow-up activities with TYPE '13' that belong to the same vendor are
                ' joined, and A.STARTDATE becomes VIOLATIONDATE.
                .Append("                                          AND  A.TYPE                  =  '13' " & ControlChars.NewLine)
                .Append("       JOIN dbo.VIOLATIONTYPE          VT  ON VI.VIOLATIONTYPEID          =  VT.VIOLATIONTYPEID " & ControlChars.NewLine)
                .Append("                                          AND VT.CATEGORY                 =  VI.CATEGORY " & ControlChars.NewLine)
                .Append("	   WHERE VI.VENDORID	        =	    '" & Replace(VendorID, "'", "''") & "'" & ControlChars.NewLine)
                .Append("        AND VF.FINEID	            =	    '" & FineID & "'" & ControlChars.NewLine)
                ' Keeps only violations on or after a cutoff: the vendor's latest OccurredDate
                ' moved back by the largest SubsequentPeriod, in months, among the vendor's
                ' violations. The two MAX values are taken separately, so the period need not
                ' belong to the latest violation. With a latest date D and periods 6 and 12, the
                ' cutoff is D minus 12 months. With no classification match the period is 0 and
                ' the cutoff is D; with no matching row the fallback literal applies.
                .Append("        AND VI.OCCURREDDATE 	    >=	   (SELECT ISNULL(DATEADD(Month, -1 * MAX(ISNULL(VC1.SubsequentPeriod, 0)), MAX(V1.OccurredDate)), '01/01/1900')" & ControlChars.NewLine)
                .Append("											  FROM VIOLATION                V1" & ControlChars.NewLine)
                .Append("											  JOIN VIOLATIONTYPE            VT1 ON V1.VIOLATIONTYPEID = VT1.VIOLATIONTYPEID AND V1.CATEGORY = VT1.CATEGORY" & ControlChars.NewLine)
                .Append("										 LEFT JOIN VIOLATIONCLASSIFICATION  VC1 ON VT1.CLASSIFICATION = VC1.VIOLATIONCLASSIFICATION" & ControlChars.NewLine)
                .Append("											 WHERE V1.VENDORID = VF.VENDORID" & ControlChars.NewLine)
                .Append("										   )" & ControlChars.NewLine)
                .Append(" " & ControlChars.NewLine)
                ' Sorts by VISITID, VIOLATIONDATE, VIOLATIONID and then OCCURRENCE.
                .Append("  ORDER BY 2, 3, 4, 7" & ControlChars.NewLine)

            End With

            ds = New DataSet
            Try
                Dim i As Integer = 0
                With ds1
                    ' ds1 is checked for Nothing before its tables are read; visitid stays empty
                    ' when ds1 has no rows.
                    If Not ds1 Is Nothing AndAlso .Tables.Count > 0 AndAlso .Tables(0).Rows.Count > 0 Then
                        visitid = .Tables(0).Rows(0).Item("VisitID").ToString()
                        ' Copy gives ds its own table, because a DataTable can belong to only one
                        ' DataSet at a time.
                        ds.Tables.Add(.Tables(0).Copy)
                        ds.Tables(i).TableName = "MonitoringEvents"
                        i = i + 1
                    End If

                End With

                ' Replaces the quoted placeholder, quotes and all, with the id from the first row
                ' of ds1, or with NULL when ds1 has no rows. That row is the earliest visit,
                ' because of ORDER BY 2, 3 on the events query.
                sqlstr = sbsql.ToString().Replace("'@@VISITID@@'", If(visitid = String.Empty, "NULL", visitid))

                ' This query runs even when ds1 had no rows, with VISITID then NULL in every row.
                ds2 = DBHelper.ExecuteDataSet(sqlstr)

                With ds2
                    If Not ds2 Is Nothing AndAlso .Tables.Count > 0 AndAlso .Tables(0).Rows.Count > 0 Then
                        ds.Tables.Add(.Tables(0).Copy)
                        ds.Tables(i).TableName = "Violations"
                    End If

                End With

                Return ds

            Finally

                If Not ds Is Nothing Then
                    ds.Dispose()
                End If
            End Try

        Catch ex As Exception
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

            ds1 = Nothing
            ds2 = Nothing
        End Try
    End Function

    ''' <summary>
    ''' This function returns the summarized violations associated to already saved monitoring events
    ''' </summary>
    ''' <param name="VendorID"></param>
    ''' <param name="VisitIDs"></param>
    ''' <param name="ContractStart"></param>
    ''' <param name="ContractEnd"></param>
    ''' <returns>DataSet</returns>
    Public Function GetViolationsAssociatedMonitoringEvents(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As DataSet
        Dim ds As DataSet
        Dim sbsql As System.Text.StringBuilder

        sbsql = New System.Text.StringBuilder
        ' Lists the vendor's violation follow-ups that sit under any of the given visits and are
        ' on none of the vendor's fines, within the same date cutoff as the mini fine query.
        Try
            ' VisitIDs is turned into a numeric list before any SQL is built; a bad id throws
            ' ArgumentException, which the Catch rethrows, and no query runs.
            Dim visitList As String = FormatIdList(VisitIDs)
            With sbsql
                .Append("SELECT      V.VENDORID, " & ControlChars.NewLine)
                .Append("            P.PARENTID                                                           AS VISITID, " & ControlChars.NewLine)
                .Append("            A.STARTDATE                                                          AS VIOLATIONDATE, " & ControlChars.NewLine)
                .Append("            VI.VIOLATIONID, " & ControlChars.NewLine)
                .Append("            VT.[DESCRIPTION]                                                     AS VIOLATIONDESC, " & ControlChars.NewLine)
                .Append("            VT.CLASSIFICATION                                                    AS CLASS, " & ControlChars.NewLine)
                ' OCCURRENCE and FINE are both filled from the same call to
                ' dbo.GETViolationOccurrenceFineValues for the vendor and violation.
                .Append("            dbo.GETViolationOccurrenceFineValues(V.VENDORID, VI.VIOLATIONID)     AS OCCURRENCE, " & ControlChars.NewLine)
                .Append("            dbo.GETViolationOccurrenceFineValues(V.VENDORID, VI.VIOLATIONID)     AS FINE, " & ControlChars.NewLine)
                .Append("            VC.SUBSEQUENTPERIOD              AS SUBSQPERIOD " & ControlChars.NewLine)
                .Append("FROM        DBO.VENDOR                   V " & ControlChars.NewLine)
                .Append("JOIN        DBO.FOLLOWUPACTIVITY         A   ON A.VENDORID                 =  V.VENDORID " & ControlChars.NewLine)
                .Append("                                            AND A.TYPE                     =  '13' " & ControlChars.NewLine)
                .Append("                                            AND A.VENDORID                 =  '" & Replace(VendorID, "'", "''") & "'" & ControlChars.NewLine)

                ' P maps each child activity to a listed visit, taking parents from
                ' FOLLOWUPRELATIONSHIP and events from EVENTRELATIONSHIP, with the same list in
                ' both IN clauses. UNION ALL keeps duplicates, so a violation under two listed
                ' visits, or linked through both tables, comes back once per link with its own
                ' VISITID.
                .Append("JOIN	 ( SELECT CHILDFOLLOWUPACTIVITYID	 AS CHILDID," & ControlChars.NewLine)
                .Append("	              PARENTFOLLOWUPACTIVITYID	 AS PARENTID" & ControlChars.NewLine)
                .Append("             FROM DBO.FOLLOWUPRELATIONSHIP" & ControlChars.NewLine)
                .Append("            WHERE PARENTFOLLOWUPACTIVITYID								   IN " & visitList & ControlChars.NewLine)
                .Append("" & ControlChars.NewLine)
                .Append("        UNION ALL" & ControlChars.NewLine)
                .Append("" & ControlChars.NewLine)
                .Append("            SELECT FOLLOWUPACTIVITYID		 AS CHILDID," & ControlChars.NewLine)
                .Append("                   EVENTID					 AS PARENTID" & ControlChars.NewLine)
                .Append("              FROM DBO.EVENTRELATIONSHIP" & ControlChars.NewLine)
                .Append("             WHERE EVENTID												   IN " & visitList & ControlChars.NewLine)
                .Append("         )								 P	 ON  P.CHILDID				   =  A.FOLLOWUPACTIVITYID " & ControlChars.NewLine)

                .Append("JOIN        DBO.VIOLATION                VI  ON V.VENDORID                 =  VI.VENDORID " & ControlChars.NewLine)
                .Append("						                    AND A.FOLLOWUPACTIVITYID       =	VI.VIOLATIONID" & ControlChars.NewLine)
                .Append("JOIN        DBO.VIOLATIONTYPE            VT  ON VI.VIOLATIONTYPEID         =  VT.VIOLATIONTYPEID " & ControlChars.NewLine)
                .Append("                                            AND VT.CATEGORY                =  VI.CATEGORY " & ControlChars.NewLine)
                ' The LEFT JOIN keeps violations whose classification has no
                ' VIOLATIONCLASSIFICATION row; their SUBSQPERIOD is then NULL.
                .Append("LEFT JOIN   DBO.VIOLATIONCLASSIFICATION  VC  ON VT.CLASSIFICATION          =  VC.VIOLATIONCLASSIFICATION " & ControlChars.NewLine)
                .Append(" " & ControlChars.NewLine)
                ' A violation already in VENDORFINEVIOLATIONS for this vendor is left out,
                ' whatever fine it is on, so it is not offered again.
                .Append("WHERE  VI.VIOLATIONID			   NOT IN (SELECT VFV1.VIOLATIONID " & ControlChars.NewLine)
                .Append("											  FROM VENDORFINEVIOLATIONS	   VFV1" & ControlChars.NewLine)
                .Append("											  JOIN VIOLATION		       VI1		ON VFV1.VIOLATIONID		= VI1.VIOLATIONID" & ControlChars.NewLine)
                .Append("											  JOIN VENDOR			       V1		ON VI1.VENDORID			= V1.VENDORID" & ControlChars.NewLine)
                .Append("											 WHERE VI1.VENDORID		       =		V.VENDORID" & ControlChars.NewLine)
                .Append("										   )" & ControlChars.NewLine)
                ' The cutoff is computed as in GetSavedMonitoringEventsWithUnAssessedViolations,
                ' except that ViolationType is joined here on type id alone, without the category
                ' match.
                .Append("  AND  VI.OCCURREDDATE             >=      (SELECT    ISNULL(DATEADD(Month, -1 * MAX(ISNULL(VC1.SubsequentPeriod, 0)), MAX(V1.OccurredDate)), '01/01/1900')" & ControlChars.NewLine)
                .Append("                                            FROM      Violation               V1" & ControlChars.NewLine)
                .Append("                                            JOIN      ViolationType           VT1 ON  V1.ViolationTypeID = VT1.ViolationTypeID" & ControlChars.NewLine)
                .Append("                                            LEFT JOIN ViolationClassification VC1 ON  VT1.Classification = VC1.ViolationClassification" & ControlChars.NewLine)
                .Append("                                            WHERE     V1.VendorID = V.VendorID" & ControlChars.NewLine)
                .Append("                                           )" & ControlChars.NewLine)
                ' Sorts by VIOLATIONDATE, VISITID, VIOLATIONID and then FINE.
                .Append("ORDER BY 3, 2, 4, 8" & ControlChars.NewLine)
            End With

            ds = DBHelper.ExecuteDataSet(sbsql.ToString)
            Return ds

        Catch ex As Exception
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Parses a comma separated id list, with or without surrounding parentheses and single quotes
    ''' around items, into a parenthesised list of plain integers for an IN clause, so " ('12', 7 )
    ''' " becomes "(12,7)". Any item that is not a whole number, including the empty item from an
    ''' empty string or a trailing comma, throws ArgumentException. Duplicates are kept and a
    ''' leading sign is accepted.
    ''' </summary>
    Private Function FormatIdList(ByVal ids As String) As String
        Dim items As New System.Collections.Generic.List(Of String)
        ' TrimStart and TrimEnd drop every leading '(' and trailing ')', so "((1,2))" is read as 1
        ' and 2.
        For Each part As String In ids.Trim().TrimStart("("c).TrimEnd(")"c).Split(","c)
            Dim value As Long
            Dim token As String = part.Trim().Trim("'"c)
            If Not Long.TryParse(token, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, value) Then
                Throw New ArgumentException("Invalid identifier list.", "ids")
            End If
            ' Writing the value back with the invariant culture leaves only digits and an optional
            ' minus sign, so "-3" stays "-3".
            items.Add(value.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return "(" & String.Join(",", items) & ")"
    End Function

#End Region

    ''' <summary>
    ''' Only the key is set on a new Rescission before it is passed to DBHelper.Load; that same
    ''' object is returned.
    ''' </summary>
    Public Function GetRescissionByID(ByVal RescissionID As Integer) As Rescission
        Dim Rec As New Rescission
        Dim crit As New Filters
        Try
            Rec.RescissionID = RescissionID
            DBHelper.Load(Rec)
            Return Rec
        Catch ex As Exception
            Throw ex
        Finally
            crit = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves a rescission and its link in one transaction. A follow-up activity of type Rescission
    ''' is saved first, and its FollowUpActivityId becomes the rescission's id. The rescission is
    ''' then saved and SaveRelationship links it under ParentId, with IsEvent passed through. This
    ''' order is needed because both later steps use the id that the follow-up save returns. Any
    ''' exception rolls everything back and is rethrown.
    ''' </summary>
    Public Function SaveRescission(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal Rescn As Rescission) As FollowupActivity
        Dim fup As FollowupActivity


        Try
            DBHelper.BeginTrans()

            ' Only VendorId, Type and StartDate are set; from here on the code uses the object
            ' returned by SaveFollowupActivity.
            fup = New FollowupActivity
            With fup
                .VendorId = Rescn.VendorID
                .Type = FollowupActivitiesTypeEnum.Rescission
                .StartDate = StartDate
            End With

            fup = SaveFollowupActivity(fup)

            ' Rescission and follow-up share one id; the summary query's rescission block relies
            ' on this when it matches RESCISSIONID to FollowUpActivityId.
            Rescn.RescissionID = fup.FollowUpActivityId
            DBHelper.Save(Rescn)

            SaveRelationship(ParentId, Rescn.RescissionID, IsEvent)

            DBHelper.CommitTrans()

            ' The caller gets the saved follow-up, whose id is also the new RescissionID.
            Return fup


        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' After commit or rollback the connection is closed here unless DBHelper still reports
            ' a transaction.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads the rescission through GetRescissionByID and passes the loaded object to
    ''' DBHelper.Delete; its follow-up activity and relationship are not touched here.
    ''' </summary>
    Private Sub DeleteRescission(ByVal RescissionID As Integer)
        Try
            Dim Rescn As New Rescission
            Rescn = GetRescissionByID(RescissionID)
            DBHelper.Delete(Rescn)
            Rescn = Nothing
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' This function returns the list of associated violations for manually selection
    ''' </summary>
    ''' <param name="VendorID"></param>
    ''' <returns>DataSet</returns>
    Public Function AddVendorFineAssociatedViolations(ByVal VendorID As String) As DataSet
        Dim cmd As SqlClient.SqlCommand
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet

        ' Runs uspAddVendorFineAssociatedViolations for the vendor and returns every table the
        ' procedure yields in a new DataSet.
        ds = New DataSet
        da = New SqlClient.SqlDataAdapter
        cmd = Nothing
        Try
            cmd = New SqlClient.SqlCommand("uspAddVendorFineAssociatedViolations", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            ' @VendorID is declared VarChar of size 6, so SqlClient sends at most six characters
            ' of VendorID.
            cmd.Parameters.Add("@VendorID", SqlDbType.VarChar, 6).Value = VendorID

            With da
                .SelectCommand = cmd
                ' Fill opens the connection itself when it is closed and closes it again
                ' afterwards, so the close in Finally only matters when the connection was already
                ' open.
                .Fill(ds)
            End With
            Return ds

        Catch ex As Exception
            Throw ex

        Finally

            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            ' cmd is created inside Try, so it can still be Nothing here if creating it failed.
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try

    End Function
#End Region



End Class
