' Reads and writes vendor violation, fine, civil money penalty, claim, sales and compliance-buy
' data through the shared DBHelper connection. The read methods build SQL text, doubling single
' quotes in vendor IDs and inserting integer keys directly, and return the resulting DataSet. The
' save methods open a transaction, save a FollowupActivity or VendorEvent first, reuse its
' generated ID as the key of the fine, penalty or claim row, then save the child rows and commit,
' rolling everything back on any exception. Each method's Finally block closes the connection only
' when DBHelper reports no open transaction, so calls made inside a caller's transaction leave the
' connection open for that caller.
Imports WIC.Common.FieldValidatorRegularExpression
Imports WIC.Common.ObjectValidator
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.BusinessObject
Imports Wic.Common.StringUtility

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Violations & Fines "

    ''' <summary>
    ''' Counts violations that have not yet been fined, one row per ancestor visit. The ancestor
    ''' comes from GetAncestorEventFollowup for ParentID, and the violations are those linked to its
    ''' related monitoring followups and inside the vendor's lookback window. When no ancestor row
    ''' exists, no query runs and the result is Nothing.
    ''' </summary>
    Public Function GetMonitoringEventsWithViolations(ByVal VendorID As String, ByVal ParentID As Integer,
                                                      ByVal ContractStart As Date, ByVal ContractEnd As Date) As DataSet

        ' These four values come from the first row of the ancestor lookup and decide both which
        ' tables the query joins and which literals it filters on.
        Dim hasAnchestor As Boolean = False
        Dim anchestorID As String = String.Empty
        Dim anchestorTypeID As String = String.Empty
        Dim isAnchestorEvent As Boolean = False
        ' Doubling quotes keeps an ID such as O'Neil from ending the SQL literal early; a Nothing
        ' VendorID becomes an empty string, so the query still runs against an empty ID.
        Dim safeVendorID As String = If(VendorID, String.Empty).Replace("'", "''")

        Dim retDs As DataSet = Nothing
        Dim TempDs As DataSet = Nothing

        Dim resultStrBuilder As New System.Text.StringBuilder

        Try

            ' Only the first row of the first table is read. IsEvent is converted from its string
            ' form through CType, so a value that does not convert to Boolean throws here and is
            ' rethrown by the Catch.
            TempDs = GetAncestorEventFollowup(VendorID, ParentID, True, Nothing)
            If TempDs IsNot Nothing Then
                If TempDs.Tables.Count > 0 Then
                    If TempDs.Tables(0).Rows.Count > 0 Then
                        hasAnchestor = True
                        anchestorID = TempDs.Tables(0).Rows(0).Item("ParentID").ToString()
                        anchestorTypeID = TempDs.Tables(0).Rows(0).Item("TypeID").ToString()
                        isAnchestorEvent = CType(TempDs.Tables(0).Rows(0).Item("IsEvent").ToString(), Boolean)
                    End If
                End If
            End If


            ' retDs stays Nothing on this path, so callers have to handle a Nothing result as well
            ' as an empty table.
            If hasAnchestor Then
                'get monitoring followups with violations
                With resultStrBuilder
                    .Append("SELECT V.VENDORID," & vbCrLf)
                    ' The ancestor is either an EVENT row, keyed by EVENTID, or a FOLLOWUPACTIVITY
                    ' row, keyed by FOLLOWUPACTIVITYID. Both are aliased E, so the later columns
                    ' E.TYPE and E.STARTDATE work unchanged for either branch.
                    If isAnchestorEvent Then
                        .Append("	    E.EVENTID           			AS	VisitID," & vbCrLf)
                    Else
                        .Append("	    E.FOLLOWUPACTIVITYID   			AS	VisitID," & vbCrLf)
                    End If
                    .Append("	    E.STARTDATE 				    AS	VisitDate," & vbCrLf)
                    .Append("	    D.[DESCRIPTION]				    AS  EventDesc," & vbCrLf)
                    .Append("	    COUNT(VI.VIOLATIONID)		    AS	Violations " & vbCrLf)
                    .Append("  FROM dbo.VENDOR					V" & vbCrLf)
                    '-- CURRENT VISIT AND ITS RELATED MONITORING VISIT
                    If isAnchestorEvent Then
                        .Append("  JOIN dbo.EVENT					E	ON	E.VENDORID 				        =		V.VENDORID" & vbCrLf)
                        ' The type and ID literals are the values read from the ancestor row
                        ' above, so E matches exactly that one ancestor record for this vendor.
                        .Append("										AND	E.TYPE					    =		'" & anchestorTypeID & "'-- ANCESTOR TYPE" & vbCrLf)
                        .Append("										AND	E.EVENTID				    =		'" & anchestorID & "'-- ANCESTOR ID" & vbCrLf)
                        .Append("										AND E.VENDORID				    =		'" & safeVendorID & "'" & vbCrLf)
                    Else
                        .Append("  JOIN dbo.FOLLOWUPACTIVITY		E	ON	E.VENDORID 				        =		V.VENDORID" & vbCrLf)
                        .Append("										AND	E.TYPE					    =		'" & anchestorTypeID & "'-- ANCESTOR TYPE" & vbCrLf)
                        .Append("										AND	E.FOLLOWUPACTIVITYID	    =		'" & anchestorID & "'-- ANCESTOR ID" & vbCrLf)
                        .Append("										AND E.VENDORID				    =		'" & safeVendorID & "'" & vbCrLf)
                    End If
                    ' A holds this vendor's followup activities of type '13'. The R join below
                    ' then keeps only those linked to the ancestor E.
                    .Append("  JOIN dbo.FOLLOWUPACTIVITY		A	ON	A.VENDORID                  =		V.VENDORID" & vbCrLf)
                    .Append("										AND	A.TYPE					    =		'13'" & vbCrLf)
                    '-- RELATIONSHIP BETWEEN OCCURRING EVENT AND ITS MONITORING VISIT(S)
                    If isAnchestorEvent Then
                        ' An event ancestor links to its monitoring followups through
                        ' EVENTRELATIONSHIP; a followup ancestor links through
                        ' FOLLOWUPRELATIONSHIP, with the ancestor as parent and the monitoring
                        ' followup as child.
                        .Append("  JOIN dbo.EVENTRELATIONSHIP   	R	ON	R.EVENTID				    =		E.EVENTID" & vbCrLf)
                        .Append("										AND	R.FOLLOWUPACTIVITYID	    =		A.FOLLOWUPACTIVITYID" & vbCrLf)
                    Else
                        .Append("  JOIN dbo.FOLLOWUPRELATIONSHIP	R	ON	R.PARENTFOLLOWUPACTIVITYID  =		E.FOLLOWUPACTIVITYID" & vbCrLf)
                        .Append("										AND	R.CHILDFOLLOWUPACTIVITYID	=		A.FOLLOWUPACTIVITYID" & vbCrLf)
                    End If
                    '-- VIOLATIONS FOUND IN ALL RELATED MONITORING VISITS
                    .Append("  JOIN  dbo.VIOLATION				VI	ON  V.VENDORID				    =		VI.VENDORID" & vbCrLf)
                    ' A violation is counted only when its VIOLATIONID equals the linked
                    ' monitoring followup's ID, so violations and monitoring followups are matched
                    ' by a shared key.
                    If isAnchestorEvent Then
                        .Append("										AND R.FOLLOWUPACTIVITYID	    =		VI.VIOLATIONID" & vbCrLf)
                    Else
                        .Append("										AND R.CHILDFOLLOWUPACTIVITYID	=		VI.VIOLATIONID" & vbCrLf)
                    End If
                    '-- DESCRIPTION FOR THE VIOLATION
                    .Append("  JOIN  dbo.VIOLATIONTYPE			VT	ON  VI.VIOLATIONTYPEID		    =		VT.VIOLATIONTYPEID" & vbCrLf)
                    .Append("										AND VT.CATEGORY				    =		VI.CATEGORY" & vbCrLf)
                    '-- DESCRIPTION FROM REFERENCEDICTIONARY FOR THE OCCURRING EVENT AS MONITORING VISIT
                    .Append("  JOIN  dbo.REFERENCEDICTIONARY	D	ON  E.TYPE					        =		D.EXTERNALID" & vbCrLf)
                    .Append("										AND	D.CATEGORY				    =		'EVENTTYPE'" & vbCrLf)
                    .Append("" & vbCrLf)
                    ' Excludes every violation of this vendor that already appears in
                    ' VENDORFINEVIOLATIONS, so a violation counts toward at most one fine.
                    .Append("WHERE				                        VI.VIOLATIONID			    NOT IN (SELECT VFV.VIOLATIONID " & vbCrLf)
                    .Append("													                              FROM VENDORFINEVIOLATIONS	    VFV" & vbCrLf)
                    '--- VIOLATIONS THAT HAS NOT BEEN FINED YET
                    .Append("													                              JOIN VIOLATION		        VI		ON VFV.VIOLATIONID		= VI.VIOLATIONID" & vbCrLf)
                    .Append("													                              JOIN VENDOR			        V		ON VI.VENDORID			= V.VENDORID" & vbCrLf)
                    '--- FIND ALL THE VIOLATIONS THAT HAS NOT BEEN FINED YET
                    .Append("											    	                             WHERE VI.VENDORID		        =		'" & safeVendorID & "'" & vbCrLf)
                    .Append("													                           )" & vbCrLf)
                    ' The lower bound is the vendor's latest OccurredDate moved back by the
                    ' largest SubsequentPeriod in months. For example, a latest violation on the
                    ' 15th with a largest period of 12 keeps violations from the 15th of the same
                    ' month a year earlier onward. A classification with no
                    ' VIOLATIONCLASSIFICATION row contributes 0. A vendor with no violations
                    ' yields NULL, which falls back to the 1900 literal so that no date is
                    ' excluded.
                    .Append("	                                    AND VI.OCCURREDDATE 	        >=	   (SELECT ISNULL(DATEADD(Month, -1 * MAX(ISNULL(VC1.SubsequentPeriod, 0)), MAX(V1.OccurredDate)), '01/01/1900')" & vbCrLf)
                    .Append("																	    	  FROM VIOLATION                V1" & vbCrLf)
                    .Append("																	    	  JOIN VIOLATIONTYPE            VT1 ON V1.VIOLATIONTYPEID = VT1.VIOLATIONTYPEID AND V1.CATEGORY = VT1.CATEGORY" & vbCrLf)
                    .Append("																	     LEFT JOIN VIOLATIONCLASSIFICATION  VC1 ON VT1.CLASSIFICATION = VC1.VIOLATIONCLASSIFICATION" & vbCrLf)
                    .Append("																	    	 WHERE V1.VENDORID = '" & safeVendorID & "'" & vbCrLf)
                    .Append("													                           )" & vbCrLf)
                    .Append("" & vbCrLf)
                    ' The grouping keys match the VisitID column chosen above, so each ancestor
                    ' visit yields one row carrying its violation count.
                    If isAnchestorEvent Then
                        .Append("  GROUP BY V.VENDORID, E.EVENTID, E.STARTDATE, D.[DESCRIPTION]" & vbCrLf)
                    Else
                        .Append("  GROUP BY V.VENDORID, E.FOLLOWUPACTIVITYID, E.STARTDATE, D.[DESCRIPTION]" & vbCrLf)
                    End If
                    ' Column 3 is VisitDate, so rows come back in visit-date order.
                    .Append("  ORDER BY 3" & vbCrLf)

                End With

                ' The whole statement is built as text and run through DBHelper, which supplies
                ' the connection and any open transaction.
                retDs = DBHelper.ExecuteDataSet(resultStrBuilder.ToString())

            End If

            Return retDs

        Catch be As Exception

            Throw be
        Finally
            ' The same pattern closes every method here: when a transaction is open, the
            ' connection stays open so that later calls in that transaction can still use it.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Returns one row per violation classification for the vendor, with the number of violations
    ''' inside the same lookback window used above and the latest occurrence date. Because of the
    ''' FULL JOIN, classifications without any violations also appear, with a NULL VENDORID, a
    ''' Violations count of 0 and a NULL LastOccurrenceDate.
    ''' </summary>
    Public Function GetViolationSummaryByClass(ByVal VendorID As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As DataSet

        Dim strSQL As String
        Dim ds As DataSet
        ' Same quote doubling and Nothing handling as in GetMonitoringEventsWithViolations,
        ' because the ID is placed in two literals.
        Dim safeVendorID As String = If(VendorID, String.Empty).Replace("'", "''")

        ' The vendor filter sits in the join condition because a WHERE on V.VendorID would discard
        ' the NULL-vendor rows that the FULL JOIN adds for unused classifications. The subquery
        ' reuses the aliases V and VC only inside its own scope, so it does not clash with the
        ' outer query.
        Try

            'This query can be readily adapted to get the information for more than one vendor.
            'just take the clause WHERE V.VendorID = ? and use a subquery with that clause as the primary key lookup for V.
            strSQL = "SELECT      V.VENDORID," & vbCrLf & _
                     "            VC.ViolationClassification      AS  Class," & vbCrLf & _
                     "            COUNT(VI.ViolationID)           AS  Violations," & vbCrLf & _
                     "            MAX(VI.OccurredDate)            AS  LastOccurrenceDate" & vbCrLf & _
                     "FROM        dbo.Vendor                  V" & vbCrLf & _
                     "JOIN        dbo.Violation               VI  ON  V.VendorID                 = VI.VendorID" & vbCrLf & _
                     "                                            AND V.VendorID                 = '" & safeVendorID & "'  /* LOOK OUT! THIS HAS TO BE HERE AND NOT IN A WHERE CLAUSE */" & vbCrLf & _
                     "                                            AND VI.OccurredDate           >= (" & vbCrLf & _
                     "                                                                              SELECT    ISNULL(DATEADD(Month, -1 * MAX(ISNULL(VC.SubsequentPeriod, 0)), MAX(V.OccurredDate)), '01/01/1900')" & vbCrLf & _
                     "                                                                              FROM      Violation               V" & vbCrLf & _
                     "                                                                              JOIN      ViolationType           VT ON  V.ViolationTypeID = VT.ViolationTypeID" & vbCrLf & _
                     "                                                                                                                   AND V.Category        = VT.Category" & vbCrLf & _
                     "                                                                              LEFT JOIN ViolationClassification VC ON  VT.Classification = VC.ViolationClassification" & vbCrLf & _
                     "                                                                              WHERE     V.VendorID =  '" & safeVendorID & "'" & vbCrLf & _
                     "                                                                             )" & vbCrLf & _
                     "JOIN        dbo.ViolationType           VIT ON  VIT.ViolationTypeID        = VI.ViolationTypeID " & vbCrLf & _
                     "                                            AND VIT.Category               = VI.Category" & vbCrLf & _
                     "            /* Get all the Classifications whether they are represented above or not */" & vbCrLf & _
                     "FULL JOIN   dbo.ViolationClassification VC  ON  VC.ViolationClassification = VIT.Classification" & vbCrLf & _
                     "GROUP BY    V.VendorID," & vbCrLf & _
                     "            VC.ViolationClassification" & vbCrLf & _
                     "ORDER BY    2"

            ' ORDER BY 2 sorts the result by classification. Violations whose type has no matching
            ' classification form a NULL class row.
            ds = DBHelper.ExecuteDataSet(strSQL)
            Return ds

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function
    ''' <summary>
    ''' Lists the ID, occurrence date and type description of each violation attached to the given
    ''' fine through VENDORFINEVIOLATIONS. FineID is an Integer, so the concatenated text contains
    ''' only digits.
    ''' </summary>
    Public Function GetViolationsByFineID(ByVal FineID As Integer) As DataSet

        Dim ds As DataSet

        Try

            ds = DBHelper.ExecuteDataSet("SELECT V.VIOLATIONID, V.OCCURREDDATE, VT.DESCRIPTION " & vbCrLf & _
                                         "  FROM VIOLATION V " & vbCrLf & _
                                         "  JOIN VENDORFINEVIOLATIONS FV ON V.VIOLATIONID     = FV.VIOLATIONID " & vbCrLf & _
                                         "  JOIN VIOLATIONTYPE        VT ON V.VIOLATIONTYPEID = VT.VIOLATIONTYPEID AND V.CATEGORY = VT.CATEGORY " & vbCrLf & _
                                         " WHERE(FV.FINEID = " & FineID & ")")
            Return ds

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Removes a fine's violation links by passing FineID to the stored procedure
    ''' uspDeleteVendorFineViolations.
    ''' </summary>
    Private Sub DeleteVendorFineViolations(ByVal FineID As Integer)

        Try

            DBHelper.ExecuteNonQuery("EXEC uspDeleteVendorFineViolations " & FineID & ";")

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Sets only the key and lets DBHelper.Load fill the remaining VendorFine fields from the
    ''' database.
    ''' </summary>
    Public Function GetVendorFineByID(ByVal FineID As Integer) As VendorFine

        Dim vendorfine As New VendorFine
        Dim filter As New DRALENIA.BPDS.DataAccess.Filters

        Try

            vendorfine.FineID = FineID
            DBHelper.Load(vendorfine)
            Return vendorfine

        Catch be As Exception

            Throw be

        Finally
            filter = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Saves a fine as a followup activity of type Fine, all in one transaction: first the
    ''' activity, then the fine row under the activity's ID, then the link to ParentId, then each
    ''' violation item. A failure at any step rolls back the whole set. An empty FineViolItems saves
    ''' a fine with no violations, and Nothing makes the For Each throw, which also rolls back.
    ''' </summary>
    Public Function SaveVendorFine(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal Fine As VendorFine, ByVal FineViolItems As FineViolations) As FollowupActivity

        Dim fa As FollowupActivity
        Dim myItem As FineViolation

        Try

            DBHelper.BeginTrans()

            fa = New FollowupActivity
            With fa
                .VendorId = Fine.VendorID
                .Type = FollowupActivitiesTypeEnum.Fine
                .StartDate = StartDate
            End With

            ' The returned object is the one whose FollowUpActivityId is read next, so the fine is
            ' keyed by the same ID as its followup activity.
            fa = SaveFollowupActivity(fa)
            Fine.FineID = fa.FollowUpActivityId
            DBHelper.Save(Fine)
            ' IsEvent is passed through unchanged together with ParentId, matching the
            ' event-or-followup choice made when reading ancestors.
            SaveRelationship(ParentId, Fine.FineID, IsEvent)


            For Each myItem In FineViolItems
                ' Each item is stamped with the new FineID before saving, so callers do not need
                ' to know the ID in advance.
                myItem.FineID = Fine.FineID
                DBHelper.Save(myItem)
            Next
            ' Commit comes only after every item is saved. Whether the Finally block closes the
            ' connection then depends on DBHelper.inTransaction.
            DBHelper.CommitTrans()
            Return fa

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function


    ''' <summary>
    ''' Loads the fine through GetVendorFineByID before deleting it, so DBHelper.Delete gets a fully
    ''' populated object rather than one that holds only the key.
    ''' </summary>
    Private Sub DeleteVendorFine(ByVal FineID As Integer)

        Try

            Dim vendorfine As New VendorFine
            vendorfine = GetVendorFineByID(FineID)
            DBHelper.Delete(vendorfine)
            vendorfine = Nothing

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Sums and averages this vendor's positive PaidAmt over the six whole calendar months before
    ''' ToDate's month; the month that contains ToDate is excluded. AVERAGE SALES is the total
    ''' divided by 6, so months with no redemptions still count in the divisor. A vendor with no
    ''' qualifying rows gets an empty table.
    ''' </summary>
    Public Function GetVendorAverageSales(ByVal VendorID As String, ByVal ToDate As DateTime, ByVal Months As Integer) As DataSet

        Try

            Dim strSQL As String
            Dim ds As DataSet

            ' SQL Server's DATEADD(MONTH) clamps to month end. Take the 31st of a month whose
            ' sixth-earlier month is February: the date clamps to the 28th, and subtracting 30
            ' days lands in the month before. Moved back to the 27th, the same formula gives the
            ' 27th minus 26 days, which is the 1st.
            If Day(ToDate) > 28 Then
                ToDate = DateAdd(DateInterval.Day, -4, ToDate)
            End If

            'Input - Date ToDate - the date off which to base the calculation, typically the close-of-business date.
            strSQL = "SELECT   COUNT(FoodInstrumentID)    AS  [NUMBER OF FI REDEEMED]," & vbCrLf & _
                               "         SUM(PaidAmt)               AS  [PAID AMOUNT]," & vbCrLf & _
                               "         (SUM(PaidAmt)/6)           AS  [AVERAGE SALES]," & vbCrLf & _
                               "         VendorID                   AS  [VENDORID]" & vbCrLf & _
                               "FROM     FoodInstrument" & vbCrLf & _
                               "                     -- This is the first day of the month 6 months ago" & vbCrLf & _
                               "WHERE    PaidDate >= CAST(DATEADD(DAY, (-1 * DAY('" & ToDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "') + 1), DATEADD(MONTH, -6, '" & ToDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "')) AS DATE)" & vbCrLf & _
                               "                     -- This is the first day of THIS month (hence, the less than and not less than or equal to)" & vbCrLf & _
                               "AND      PaidDate <  CAST(DATEADD(DAY, (-1 * DAY('" & ToDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "') + 1),                    '" & ToDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "' ) AS DATE)" & vbCrLf & _
                               "AND      PaidAmt  > 0" & vbCrLf & _
                               "AND      VendorID = '" & If(VendorID, String.Empty).Replace("'", "''") & "'" & vbCrLf & _
                               "GROUP BY VendorID"

            ds = DBHelper.ExecuteDataSet(strSQL)
            Return ds

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try

    End Function

    ''' <summary>
    ''' Same load-by-key pattern as GetVendorFineByID: only CMPID is set before DBHelper.Load fills
    ''' the object.
    ''' </summary>
    Public Function GetCivilMoneyPenaltyByID(ByVal CMPID As Integer) As CivilMoneyPenalty

        Dim data As New CivilMoneyPenalty
        Dim criteria As New DRALENIA.BPDS.DataAccess.Filters

        Try
            data.CMPID = CMPID
            DBHelper.Load(data)
            Return data

        Catch be As Exception
            Throw be

        Finally
            criteria = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Mirrors SaveVendorFine but has no child items: the followup activity of type
    ''' CivilMoneyPenalty is saved first, its ID becomes CMPID, the penalty and its parent link are
    ''' saved, and everything commits or rolls back together.
    ''' </summary>
    Public Function SaveCivilMoneyPenalty(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMP As CivilMoneyPenalty) As FollowupActivity
        Dim fa As FollowupActivity
        Try
            DBHelper.BeginTrans()

            fa = New FollowupActivity
            With fa
                .VendorId = CMP.VendorID
                .Type = FollowupActivitiesTypeEnum.CivilMoneyPenalty
                .StartDate = StartDate

            End With

            fa = SaveFollowupActivity(fa)
            CMP.CMPID = fa.FollowUpActivityId
            DBHelper.Save(CMP)
            SaveRelationship(ParentId, CMP.CMPID, IsEvent)
            DBHelper.CommitTrans()
            Return fa
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the penalty through GetCivilMoneyPenaltyByID, then deletes the populated object.
    ''' </summary>
    Private Sub DeleteCivilMoneyPenalty(ByVal CMPID As Integer)
        Try
            Dim cmp As New CivilMoneyPenalty
            cmp = GetCivilMoneyPenaltyByID(CMPID)
            DBHelper.Delete(cmp)
            cmp = Nothing

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Saves a claim as a VendorEvent of type Claim inside one transaction. The event takes its
    ''' audit user IDs from the claim, and its EventId becomes VendorClaimID. Unlike fines and
    ''' penalties, no parent relationship is saved.
    ''' </summary>
    Public Function SaveVendorClaim(ByVal StartDate As Date, ByVal Description As String, ByVal Claim As VendorClaim) As VendorEvent

        Dim Event1 As New VendorEvent


        Try

            DBHelper.BeginTrans()

            With Event1
                .VendorId = Claim.VendorID
                .Description = Description
                .StartDate = StartDate
                .Type = EventsTypeEnum.Claim
                .CreateUserId = Claim.CreateUserID
                .ModifyUserId = Claim.ModifyUserID
            End With

            ' SaveEvent has to run before the next line reads EventId, since that is where the
            ' claim gets its key.
            SaveEvent(Event1)

            Claim.VendorClaimID = Event1.EventId
            DBHelper.Save(Claim)

            DBHelper.CommitTrans()

            Return Event1

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same as the overload above, but also saves each claim item under the new VendorClaimID
    ''' inside the same transaction. A Nothing ClaimItems makes the loop throw and rolls back the
    ''' event and the claim.
    ''' </summary>
    Public Function SaveVendorClaim(ByVal StartDate As Date, ByVal Description As String, ByVal Claim As VendorClaim, ByVal ClaimItems As VendorClaimItems) As VendorEvent

        Dim Event1 As New VendorEvent
        Dim myWorksheetItem As VendorClaimItem

        Try

            DBHelper.BeginTrans()

            With Event1
                .VendorId = Claim.VendorID
                .Description = Description
                .StartDate = StartDate
                .Type = EventsTypeEnum.Claim
                .CreateUserId = Claim.CreateUserID
                .ModifyUserId = Claim.ModifyUserID
            End With

            SaveEvent(Event1)

            Claim.VendorClaimID = Event1.EventId
            DBHelper.Save(Claim)

            For Each myWorksheetItem In ClaimItems
                myWorksheetItem.VendorClaimID = Claim.VendorClaimID
                DBHelper.Save(myWorksheetItem)
            Next

            DBHelper.CommitTrans()

            Return Event1

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' Loads the claim by key directly through DBHelper rather than through GetVendorClaimByID,
    ''' then deletes it. The local reference is cleared in Finally whether or not the delete
    ''' succeeds.
    ''' </summary>
    Private Sub DeleteVendorClaim(ByVal id As Integer)

        Dim data As New VendorClaim

        Try
            data.VendorClaimID = id
            DBHelper.Load(data)
            DBHelper.Delete(data)

        Catch ex As Exception

            Throw ex

        Finally
            data = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lists the ID, occurrence date and type description of each violation attached to a claim
    ''' through VENDORCLAIMITEM. ClaimID is an Integer, so only digits are concatenated into the
    ''' query.
    ''' </summary>
    Public Function GetViolationsByClaimID(ByVal ClaimID As Integer) As DataSet

        Dim ds As DataSet

        Try

            ds = DBHelper.ExecuteDataSet("SELECT VIOLATION.VIOLATIONID,VIOLATION.OCCURREDDATE,VIOLATIONTYPE.DESCRIPTION FROM VIOLATION JOIN VENDORCLAIMITEM  ON VIOLATION.VIOLATIONID = VENDORCLAIMITEM.VIOLATIONID JOIN VIOLATIONTYPE ON Violation.VIOLATIONTYPEID = ViolationType.ViolationTypeId AND VIOLATION.CATEGORY  = VIOLATIONTYPE.CATEGORY WHERE(VendorClaimItem.VendorClaimID = " & ClaimID & ")")
            Return ds

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Load-by-key pattern: VendorClaimID is set and DBHelper.Load fills the rest of the claim.
    ''' </summary>
    Public Function GetVendorClaimByID(ByVal ClaimID As Integer) As VendorClaim

        Dim vendorClaim As New VendorClaim
        Dim filter As New DRALENIA.BPDS.DataAccess.Filters

        Try

            vendorClaim.VendorClaimID = ClaimID
            DBHelper.Load(vendorClaim)
            Return vendorClaim

        Catch be As Exception

            Throw be

        Finally
            filter = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Function

    ''' <summary>
    ''' Runs uspGetVendorMonthlyAverageSales with typed parameters instead of building SQL text.
    ''' SqlDataAdapter.Fill opens the connection if it is closed and closes it again afterward, so
    ''' this method works without an open connection.
    ''' </summary>
    Public Function GetVendorMonthlyAverageSales(ByVal VendorID As String, ByVal CurrentDate As Date) As DataSet

        Dim ds As DataSet = New DataSet
        Dim da As SqlDataAdapter = New SqlDataAdapter()
        Dim cmd As SqlCommand = Nothing

        Try
            cmd = New SqlCommand("uspGetVendorMonthlyAverageSales", DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure
            ' The parameter size is 6, so a longer VendorID is cut to six characters when sent;
            ' SqlDbType.Date drops any time of day from CurrentDate.
            cmd.Parameters.Add("@VendorID", SqlDbType.VarChar, 6).Value = VendorID
            cmd.Parameters.Add("@Date", SqlDbType.Date).Value = CurrentDate
            With da
                .SelectCommand = cmd
                .Fill(ds)
            End With
            Return ds

        Catch be As Exception

            Throw be

        Finally

            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            ' The command is disposed after the connection check, so the connection is never
            ' disposed here, only closed when no transaction is open.
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
        End Try

    End Function

#End Region

#Region "Compliance Buy"

    ''' <summary>
    ''' Inserts a compliance-buy participant with ISEBT fixed to 'Y' and CreateDtTm taken from the
    ''' server's GETDATE(). Nothing here opens DBHelper.DatabaseConnection, so it must already be
    ''' open when ExecuteNonQuery runs.
    ''' </summary>
    Public Sub SaveEBTComplianceBuyParticipant(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String _
        , ByVal wicStatus As String, ByVal dob As DateTime, ByVal stateWicID As String, ByVal houseHoldID As String)
        Dim sqlCommand As SqlClient.SqlCommand
        sqlCommand = New SqlClient.SqlCommand(String.Empty, DBHelper.DatabaseConnection)

        Try
            Dim text As System.Text.StringBuilder
            Dim machineName As String
            text = New System.Text.StringBuilder()
            machineName = Wic.Common.Utilities.GetMachineId()
            text.AppendLine("INSERT INTO ComplianceBuyParticipant ")
            text.AppendLine("(FirstName, MiddleInitial, LastName, STATEWICID, HOUSEHOLDID, WICSTATUS, DATEOFBIRTH, ISEBT, CreateUserID, CreateDtTm) ")
            text.AppendLine("VALUES (")
            text.AppendLine("@FirstName, ")
            text.AppendLine("@MiddleInitial, ")
            text.AppendLine("@LastName, ")
            text.AppendLine("@StateWicID, ")
            text.AppendLine("@HouseHoldID, ")
            text.AppendLine("@WicStatus, ")
            text.AppendLine("@DateOfBirth, ")
            text.AppendLine("'Y', ")
            text.AppendLine("@CreateUserID, ")
            text.AppendLine("GETDATE() );")

            sqlCommand.CommandText = text.ToString()
            ' Each Nothing string becomes an empty string, because an ADO.NET parameter whose
            ' value is Nothing is not sent and the insert would fail for the missing parameter.
            sqlCommand.Parameters.AddWithValue("@FirstName", If(firstName, String.Empty))
            sqlCommand.Parameters.AddWithValue("@MiddleInitial", If(middleInitial, String.Empty))
            sqlCommand.Parameters.AddWithValue("@LastName", If(lastName, String.Empty))
            sqlCommand.Parameters.AddWithValue("@StateWicID", If(stateWicID, String.Empty))
            sqlCommand.Parameters.AddWithValue("@HouseHoldID", If(houseHoldID, String.Empty))
            sqlCommand.Parameters.AddWithValue("@WicStatus", If(wicStatus, String.Empty))
            sqlCommand.Parameters.AddWithValue("@DateOfBirth", dob)
            sqlCommand.Parameters.AddWithValue("@CreateUserID", If(DBHelper.User, String.Empty))
            ' Enlisting in DBHelper.Transaction lets the insert join a transaction the caller
            ' already opened. When no transaction is open, the command runs on its own.
            sqlCommand.Transaction = DBHelper.Transaction
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            ' The rollback undoes the caller's whole open transaction, not just this insert,
            ' before the exception is rethrown.
            If DBHelper.inTransaction = True Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            ' The command is disposed and cleared in every outcome; the connection itself is
            ' closed only when no transaction remains open.
            If Not (sqlCommand Is Nothing) Then
                sqlCommand.Dispose()
                sqlCommand = Nothing
            End If
        End Try
    End Sub
#End Region

End Class
