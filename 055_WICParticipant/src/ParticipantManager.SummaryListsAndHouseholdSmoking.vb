' Reads height/weight and blood-work measurements, participant summary rows, an
' active-certification check and a formula check from the database, and writes household smoking
' and residency proof codes across a household. Every method works through the shared DBHelper
' member: each command joins DBHelper's transaction when one is open, so these calls can take part
' in a caller's larger unit of work. The read methods copy result rows into typed list items.
' SaveHouseholdSmokingCode takes one smoking code from the given member's own record, then writes
' it to the household row and to each member's child, postpartum or pregnancy row through
' ExecuteHouseholdSmokingUpdate. Cleanup differs by method: some roll back and close through
' DBUtil, while others close the connection only when no transaction is open.
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Timers
Imports WIC.Breastfeeding
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Constants"
#End Region


    ''' <summary>
    ''' creates a new instance of the HeightWeightBloodWorkListItems class, 
    ''' uses the DB object to retrieve the rows from the database, copy the row data 
    ''' into a new instance of the HeightWeightBloodWorkListItem  
    ''' class and add those HeightWeightBloodWorkListItem 
    ''' objects to the HeightWeightBloodWorkListItems collection class.
    ''' </summary>
    Public Function GetHeightWeightListItems(ByVal startDate As DateTime, _
                                             ByVal endDate As DateTime, _
                                             ByVal stateWicId As String) As HeightWeightBloodWorkListItems
        ' Declared outside the Try so the Finally block can dispose it even when building the
        ' command fails partway.
        Dim sqlCmd As SqlCommand = Nothing

        Try
            Dim c As New HeightWeightBloodWorkListItems


            sqlCmd = New SqlCommand("dbo.uspGetHeightWeightListItems")

            sqlCmd.CommandType = CommandType.StoredProcedure
            ' The state WIC id is sent as VarChar(8), so a longer id is cut to eight characters
            ' when the parameter value is sent.
            sqlCmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicId
            ' The date is passed as its short date string, which holds no time part, so the
            ' procedure gets midnight of that day. A start of 3:45 PM on a given day therefore
            ' covers that whole day.
            sqlCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = startDate.ToShortDateString
            sqlCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = endDate.ToShortDateString

            Dim results As New DataSet

            ' Joining the open transaction lets the read see rows the caller has written but not
            ' yet committed. Without it, the command would run outside that transaction on the
            ' shared connection.
            If DBHelper.inTransaction Then
                sqlCmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
            End If


            results = WIC.Common.DBUtil.ExecuteDataSet(sqlCmd, CType(DBHelper.DatabaseConnection, SqlConnection))

            ' Only the first result table is read, and each row becomes one list item in the order
            ' the procedure returns them.
            For Each dr As DataRow In results.Tables(0).Rows
                Dim i As New HeightWeightBloodWorkListItem
                i.StateWicId = stateWicId
                ' Each cast needs a value in its column; a DBNull in any of them makes the cast
                ' throw, which sends control to the Catch below.
                i.MeasurementDate = CType(dr.Item("MEASUREMENTDATE"), Date)
                i.LengthInches = CType(dr.Item("LengthInInches"), Integer)
                i.Lengtheights = CType(dr.Item("LengthEights"), Integer)
                i.WeightPounds = CType(dr.Item("WeightPounds"), Integer)
                i.WeightOunces = CType(dr.Item("WeightOunces"), Integer)
                ' Only the exact text "Y" maps to True; "N", "y" or any other value gives False.
                i.WasRecumbent = CType(dr.Item("Recumbent") = "Y", Boolean)

                c.Add(i)
            Next

            Return c

        Catch ex As Exception
            ' Rollback goes through DBUtil with the shared helper, and the bare Throw then
            ' rethrows the original exception with its stack trace unchanged.
            WIC.Common.DBUtil.Rollback(Me.DBHelper)
            Throw
        Finally
            ' Runs on both success and failure, so the helper's connection is handed back to
            ' DBUtil.Close before the caller continues.
            WIC.Common.DBUtil.Close(Me.DBHelper)
            If sqlCmd IsNot Nothing Then
                sqlCmd.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' creates a new instance of the HtWtBloodWorkListItems class, 
    ''' uses the DB object to retrieve the rows from the database, copy the row data 
    ''' into a new instance of the HeightWeightBloodWorkListItem  
    ''' class and add those HeightWeightBloodWorkListItem 
    ''' objects to the HtWtBloodWorkListItems collection class.
    ''' </summary>
    Public Function GetBloodWorkListItems(ByVal startDate As DateTime, _
                                          ByVal endDate As DateTime, _
                                          ByVal stateWicId As String) As HtWtBloodWorkListItems
        Dim sqlCmd As SqlCommand = Nothing
        ' This DataSet is replaced by the one ExecuteDataSet returns, so the first instance is
        ' never filled.
        Dim d As New DataSet

        Try
            Dim c As New HtWtBloodWorkListItems
            sqlCmd = New SqlCommand("dbo.uspGetBloodWorkListItems")

            sqlCmd.CommandType = CommandType.StoredProcedure
            ' The parameters are added in a different order than in GetHeightWeightListItems. For
            ' a stored procedure call they are matched by name, so the order does not change the
            ' result.
            sqlCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = startDate.ToShortDateString
            sqlCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = endDate.ToShortDateString
            sqlCmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicId


            If DBHelper.inTransaction Then
                sqlCmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
            End If


            d = WIC.Common.DBUtil.ExecuteDataSet(sqlCmd, CType(DBHelper.DatabaseConnection, SqlConnection))

            For Each dr As DataRow In d.Tables(0).Rows
                ' Blood-work rows reuse the height/weight item type, setting only the lab fields;
                ' the measurement fields keep their defaults.
                Dim i As New HeightWeightBloodWorkListItem
                i.StateWicId = stateWicId
                i.ResultDate = CType(dr.Item("ResultDate"), Date)
                i.HemoGlobin = CType(dr.Item("Hemoglobin"), Decimal)
                i.HematoCrit = CType(dr.Item("Hematocrit"), Decimal)
                i.Lead = CType(dr.Item("Lead"), Integer)
                i.Ep = CType(dr.Item("EP"), Integer)
                ' The exception reason and its description are cast straight to String, so each
                ' row must carry a value in both columns.
                i.ExceptionReason = CType(dr.Item("ExceptionReason"), String)
                i.ExceptionReasonDesc = CType(dr.Item("EXCEPTIONREASONDESC"), String)

                c.Add(i)
            Next

            Return c

        Catch ex As Exception
            WIC.Common.DBUtil.Rollback(Me.DBHelper)
            Throw
        Finally
            WIC.Common.DBUtil.Close(Me.DBHelper)
            If sqlCmd IsNot Nothing Then
                sqlCmd.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Get Participant Summary List Table using the arguements startdate, enddate, and State WicId
    ''' </summary>
    Public Function GetParticipantSummaryListItems(ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal stateWicId As String) As ParticipantSummaryListItems
        ' The filters are combined with And, so a row must match every filter added below.
        Dim filters As New Filters
        Dim summaryListItems As New ParticipantSummaryListItems
        Try
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            ' The start date filter uses Equal, so it matches only certifications whose start date
            ' equals this value exactly, time part included.
            filters.Add(New Filter("CERTSTARTDATE", OperatorType.Equal, startDate), ComparerType.And)

            ' For a DateTime, Nothing is the default value, so the end date filter is added only
            ' when the caller passed a real end date. Passing Nothing matches on state WIC id and
            ' start date alone.
            If endDate <> Nothing Then
                filters.Add(New Filter("CERTENDDATE", OperatorType.Equal, endDate), ComparerType.And)
            End If
            ' The mapping list tells the search how columns fill each ParticipantSummaryListItem,
            ' and the results are added straight into summaryListItems.
            DBHelper.Search(Mapping.ParticipantSummaryListItemMapping.GetMappings, summaryListItems, filters)

            Return summaryListItems
        Catch ex As Exception
            Throw
        Finally
            ' The connection is closed only when no transaction is open, so a caller's pending
            ' transaction keeps its connection. There is no rollback here; the exception just
            ' passes up.
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Checks whether the household has an active certification
    ''' </summary>
    Public Function HouseholdHasAnActiveCertification(ByVal Householdid As String) As Boolean

        ' Starts at zero so the method returns False unless the procedure reports at least one
        ' matching row.
        Dim count As Integer = 0
        Try

            ' The Using block disposes the command as soon as the scalar has been read, before the
            ' count is checked.
            Using sqlCmd As New SqlCommand("dbo.uspHouseholdHasAnActiveCertification")
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.Parameters.Add("@pHouseholdid", SqlDbType.VarChar).Value = Householdid

                If DBHelper.inTransaction Then
                    sqlCmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
                End If
                ' The procedure's single scalar is converted to an Integer and read as the number
                ' of active certifications for the household.
                count = CInt(WIC.Common.DBUtil.ExecuteScalar(sqlCmd, CType(DBHelper.DatabaseConnection, SqlConnection)))
            End Using
            ' Any count of one or more gives True; zero gives False.
            If (count > 0) Then

                Return True
            Else

                Return False
            End If

        Catch ex As Exception
            ' Any failure rolls back through DBUtil and rethrows, so a caller's open transaction
            ' is ended too.
            WIC.Common.DBUtil.Rollback(DBHelper)
            Throw
        Finally
            WIC.Common.DBUtil.Close(DBHelper)
        End Try

    End Function
    ''' <summary>
    ''' Checks if the certification has infantformula issuance that exceeds the maximum prescribe fomula level 
    ''' for the certification.
    ''' </summary>
    Public Function IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicID As String, _
                                                       ByVal CertificationID As Integer) As Boolean

        Dim retVal As Boolean = False
        Dim sqlCmd As SqlCommand = Nothing
        Try

            sqlCmd = New SqlCommand("dbo.uspIsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula")
            sqlCmd.CommandType = CommandType.StoredProcedure

            ' The certification id is sent as a Decimal parameter and is the only value passed to
            ' the procedure.
            sqlCmd.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = CertificationID

            If DBHelper.inTransaction Then
                sqlCmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
            End If

            ' The scalar the procedure returns is converted directly to Boolean and becomes the
            ' answer.
            retVal = CType(WIC.Common.DBUtil.ExecuteScalar(sqlCmd, CType(DBHelper.DatabaseConnection, SqlConnection)), Boolean)

            Return retVal
        Finally
            WIC.Common.DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Save Household Smoking Code for the members in the household
    ''' </summary>
    Public Function SaveHouseholdSmokingCode(ByVal householdId As String, ByVal stateWicId As String) As Boolean
        Dim latestCertification As New Certification
        Dim currentMember As New Member
        Dim memberList As New MemberListItems
        Dim memberCertifications As New Certifications
        Dim Value As String = String.Empty
        Dim unknownHouseholdsmoking As String = String.Empty
        Dim sqlStringBuilder As New System.Text.StringBuilder

        Try
            ' The code is chosen from the given member's own record, picked by that member's WIC
            ' status below.
            currentMember = GetMember(stateWicId)

            memberCertifications = GetCertifications(stateWicId)

            If Not memberCertifications Is Nothing AndAlso memberCertifications.Count > 0 Then
                ' Sorting by certification id descending puts the newest certification first
                ' before LatestCert is read. Its postpartum or pregnancy id picks which record to
                ' load.
                memberCertifications.Sort("CertificationId", SortDirection.Descending)
                latestCertification = memberCertifications.LatestCert
            End If

            ' Looks up the external code whose description begins with "Unknown" in the
            ' HouseholdSmoke category, so the unknown code comes from reference data instead of a
            ' fixed value.
            Dim sqlString As String = "SELECT ExternalID" & vbCrLf & _
                                      "FROM   ReferenceDictionary" & vbCrLf & _
                                      "WHERE  Category = 'HouseholdSmoke'" & vbCrLf & _
                                      "AND    DESCRIPTION LIKE 'Unknown%'"

            unknownHouseholdsmoking = CStr(DBHelper.ExecuteScalar(sqlString))

            ' Each status group loads its own record type and copies its code only when it is "1",
            ' "2" or the unknown code. Any other code, or a status not listed here, leaves Value
            ' empty.
            Select Case currentMember.WicStatusCode
                Case Enums.WicStatusCode.Infant, Enums.WicStatusCode.Child
                    Dim Child As New Child
                    Child.StateWicId = stateWicId
                    DBHelper.Load(CType(Child, BusinessObject))

                    If Not Child Is Nothing Then
                        If Child.HouseholdSmokingCode = "1" Then
                            Value = "1"
                        ElseIf Child.HouseholdSmokingCode = "2" Then
                            Value = "2"
                        ElseIf Child.HouseholdSmokingCode = unknownHouseholdsmoking Then
                            Value = unknownHouseholdsmoking
                        End If
                    End If
                Case Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.NonBreastFeeding

                    Dim Postpartum As New Postpartum
                    Postpartum.StateWicId = stateWicId
                    ' A postpartum record is found by state WIC id plus the postpartum id of the
                    ' latest certification, so the newest postpartum episode supplies the code.
                    Postpartum.PostpartumId = latestCertification.PostpartumId
                    DBHelper.Load(CType(Postpartum, BusinessObject))
                    If Not Postpartum Is Nothing Then
                        If Postpartum.HouseholdSmokingCode = "1" Then
                            Value = "1"
                        ElseIf Postpartum.HouseholdSmokingCode = "2" Then
                            Value = "2"
                        ElseIf Postpartum.HouseholdSmokingCode = unknownHouseholdsmoking Then
                            Value = unknownHouseholdsmoking
                        End If
                    End If
                Case Enums.WicStatusCode.Pregnant
                    Dim Pregnancy As New Pregnancy
                    Pregnancy.StateWicId = stateWicId
                    ' A pregnancy is found the same way, through the pregnancy id on the latest
                    ' certification.
                    Pregnancy.PregnancyId = latestCertification.PregnancyId
                    DBHelper.Load(CType(Pregnancy, BusinessObject))
                    If Not Pregnancy Is Nothing Then
                        If Pregnancy.HouseholdSmokingCode = "1" Then
                            Value = "1"
                        ElseIf Pregnancy.HouseholdSmokingCode = "2" Then
                            Value = "2"
                        ElseIf Pregnancy.HouseholdSmokingCode = unknownHouseholdsmoking Then
                            Value = unknownHouseholdsmoking
                        End If
                    End If

            End Select

            ' Once the code is chosen, the household row is updated first, then every member's own
            ' record. All of these share one value and one timestamp source.
            sqlStringBuilder.Append(" UPDATE dbo.HouseHold ")
            sqlStringBuilder.Append(" SET HouseholdSmoking = @pHouseholdSmoking, ")
            sqlStringBuilder.Append("     modifyuserid = @pUser, ")
            sqlStringBuilder.Append("     modifydttm = @pDate")
            sqlStringBuilder.Append(" WHERE HouseHoldId = @pHouseholdId")

            Using householdCmd As New SqlCommand(sqlStringBuilder.ToString)
                ' A space is appended to the code, so "1" is stored as "1 " and an empty Value is
                ' stored as a single space.
                householdCmd.Parameters.AddWithValue("@pHouseholdSmoking", Value & " ")
                ' A null user or household id is sent as an empty string, so the parameter always
                ' has a value.
                householdCmd.Parameters.AddWithValue("@pUser", If(DBHelper.User, String.Empty))
                householdCmd.Parameters.AddWithValue("@pDate", Now)
                householdCmd.Parameters.AddWithValue("@pHouseholdId", If(householdId, String.Empty))
                ExecuteHouseholdSmokingUpdate(householdCmd)
            End Using
            sqlStringBuilder = Nothing

            ' Each member of the household, including the one the code came from, gets the same
            ' value written to the record that matches their WIC status.
            memberList = GetMemberListItems(householdId)

            For Each memberItem As MemberListItem In memberList
                Select Case memberItem.WicStatus
                    Case Enums.WicStatusCode.Infant, Enums.WicStatusCode.Child
                        Dim sqlStringBuilder1 As New System.Text.StringBuilder
                        Dim memberChild As New Child
                        memberChild = GetChild(memberItem.StateWicId)

                        If Not memberChild Is Nothing Then
                            sqlStringBuilder1.Append(" UPDATE dbo.Child ")
                            sqlStringBuilder1.Append(" SET HouseholdSmoking = @pHouseholdSmoking, ")
                            sqlStringBuilder1.Append("     ModifyUserId = @pUser, ")
                            sqlStringBuilder1.Append("     ModifyDtTm = @pDate")
                            sqlStringBuilder1.Append(" WHERE StateWicId = @pStateWicId")

                            ' Child rows are updated by state WIC id alone, so every child row
                            ' with that id gets the code.
                            Using childCmd As New SqlCommand(sqlStringBuilder1.ToString)
                                childCmd.Parameters.AddWithValue("@pHouseholdSmoking", Value & " ")
                                childCmd.Parameters.AddWithValue("@pUser", If(DBHelper.User, String.Empty))
                                childCmd.Parameters.AddWithValue("@pDate", Now)
                                childCmd.Parameters.AddWithValue("@pStateWicId", If(memberChild.StateWicId, String.Empty))
                                ExecuteHouseholdSmokingUpdate(childCmd)
                            End Using
                            memberChild = Nothing
                            sqlStringBuilder1 = Nothing
                        End If
                    Case Enums.WicStatusCode.BreastFeeding, Enums.WicStatusCode.NonBreastFeeding
                        Dim sqlStringBuilder2 As New System.Text.StringBuilder
                        Dim Postpartum As New Postpartum

                        Postpartum = GetPostpartumByStatewicid(memberItem.StateWicId)

                        If Not Postpartum Is Nothing Then

                            sqlStringBuilder2.Append(" UPDATE dbo.Postpartum ")
                            sqlStringBuilder2.Append(" SET HouseholdSmoking = @pHouseholdSmoking, ")
                            sqlStringBuilder2.Append("     ModifyUserId = @pUser, ")
                            sqlStringBuilder2.Append("     ModifyDtTm = @pDate")
                            sqlStringBuilder2.Append(" WHERE StateWicId = @pStateWicId")
                            ' Postpartum updates also match on PostpartumId, so only the record
                            ' returned for that member changes.
                            sqlStringBuilder2.Append("   AND PostpartumId = @pPostpartumId")

                            Using postpartumCmd As New SqlCommand(sqlStringBuilder2.ToString)
                                postpartumCmd.Parameters.AddWithValue("@pHouseholdSmoking", Value & " ")
                                postpartumCmd.Parameters.AddWithValue("@pUser", If(DBHelper.User, String.Empty))
                                postpartumCmd.Parameters.AddWithValue("@pDate", Now)
                                postpartumCmd.Parameters.AddWithValue("@pStateWicId", If(Postpartum.StateWicId, String.Empty))
                                postpartumCmd.Parameters.AddWithValue("@pPostpartumId", Postpartum.PostpartumId)
                                ExecuteHouseholdSmokingUpdate(postpartumCmd)
                            End Using

                            Postpartum = Nothing
                            sqlStringBuilder2 = Nothing
                        End If

                    Case Enums.WicStatusCode.Pregnant
                        Dim sqlStringBuilder3 As New System.Text.StringBuilder
                        Dim latestPregnancy As New Pregnancy
                        Dim memberPregnancies As Pregnancies = GetPregnancies(memberItem.StateWicId)

                        ' Only the latest pregnancy is updated, found by state WIC id and
                        ' pregnancy id, so earlier pregnancies keep their old codes.
                        If memberPregnancies.Count > 0 Then
                            latestPregnancy = memberPregnancies.LatestPregnancy
                        End If

                        If latestPregnancy IsNot Nothing Then
                            sqlStringBuilder3.Append(" UPDATE dbo.Pregnancy ")
                            sqlStringBuilder3.Append(" SET HouseholdSmoking = @pHouseholdSmoking, ")
                            sqlStringBuilder3.Append("     ModifyUserId = @pUser, ")
                            sqlStringBuilder3.Append("     ModifyDtTm = @pDate")
                            sqlStringBuilder3.Append(" WHERE StateWicId = @pStateWicId")
                            sqlStringBuilder3.Append("   AND PregnancyId = @pPregnancyId")

                            Using pregnancyCmd As New SqlCommand(sqlStringBuilder3.ToString)
                                pregnancyCmd.Parameters.AddWithValue("@pHouseholdSmoking", Value & " ")
                                pregnancyCmd.Parameters.AddWithValue("@pUser", If(DBHelper.User, String.Empty))
                                pregnancyCmd.Parameters.AddWithValue("@pDate", Now)
                                pregnancyCmd.Parameters.AddWithValue("@pStateWicId", If(latestPregnancy.StateWicId, String.Empty))
                                pregnancyCmd.Parameters.AddWithValue("@pPregnancyId", latestPregnancy.PregnancyId)
                                ExecuteHouseholdSmokingUpdate(pregnancyCmd)
                            End Using
                            latestPregnancy = Nothing
                            sqlStringBuilder3 = Nothing
                        End If


                End Select
            Next

            ' True is returned whenever no exception occurs; failures reach the caller as
            ' exceptions, never as False.
            Return True

        Catch ex As Exception
            Throw
        Finally
            ' As in the summary search, the connection is closed only when no transaction is open,
            ' and nothing is rolled back here, so a caller's transaction decides whether the
            ' updates are kept.
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Function

    ''' <summary>
    ''' Runs a household smoking update within the current transaction, if any
    ''' </summary>
    Private Sub ExecuteHouseholdSmokingUpdate(ByVal updateCmd As SqlCommand)
        ' Enlisting every update in the open transaction lets the household row and all member
        ' rows commit or roll back together with the caller's other work.
        If DBHelper.inTransaction Then
            updateCmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
        End If
        WIC.Common.DBUtil.ExecuteNonQuery(updateCmd, CType(DBHelper.DatabaseConnection, SqlConnection))
    End Sub

    ''' <summary>
    ''' Save the most recent residency proof code to all members in the household
    ''' </summary>
    Private Sub SaveResidencyProofforHousehold(ByVal householdId As String)
        Dim householdMembers As New Members
        Dim ResidencyProof As String = String.Empty
        Dim sqlcmd As SqlCommand = Nothing

        Try
            householdMembers = GetHouseholdMembers(householdId)

            ' With fewer than two members there is no one to copy to, so the method returns before
            ' any command is built.
            If householdMembers Is Nothing OrElse householdMembers.Count < 2 Then
                Exit Sub
            Else
                ' Sorting by verification date descending makes the first member the one verified
                ' most recently. That member's code is the one copied.
                householdMembers.Sort("ResidencyVerifiedDate", SortDirection.Descending)
                ' The code is trimmed before comparison, so padded values such as "3 " are
                ' compared and saved as "3".
                ResidencyProof = CType(householdMembers(0).ResidencyProofCode, String).Trim.ToString

                ' Populate residency proof code if residency was verified within the allowed number of days
                If ResidencyProof <> BusinessRules.GetPendingResidencyProofValue AndAlso _
                    ResidencyProof <> "-1" AndAlso _
                    DateDiff(DateInterval.Day, householdMembers(0).ResidencyVerifiedDate, DateAndTime.Today) <= BusinessRules.DaysAllowed2CopyResidencyProof Then
                    ' save residency proof to all members

                    sqlcmd = New SqlCommand("dbo.uspSaveResidencyProofForHousehold")
                    ' The procedure does the copy for the whole household. The residency code is
                    ' sent as VarChar(2), and the user as VarChar(20), with the current time.
                    sqlcmd.CommandType = CommandType.StoredProcedure
                    sqlcmd.Parameters.Add("@pHouseholdId", SqlDbType.VarChar, 8).Value = householdId
                    sqlcmd.Parameters.Add("@pResidencyProof", SqlDbType.VarChar, 2).Value = ResidencyProof
                    sqlcmd.Parameters.Add("@pDate", SqlDbType.DateTime).Value = DateAndTime.Now
                    sqlcmd.Parameters.Add("@pUser", SqlDbType.VarChar, 20).Value = DBHelper.User

                    ' Inside a caller's transaction the command just joins it and the caller
                    ' commits. Otherwise the method begins its own transaction and commits it
                    ' right after the update, so the copy always runs within one transaction.
                    If DBHelper.inTransaction Then
                        sqlcmd.Transaction = CType(DBHelper.Transaction, SqlTransaction)
                        WIC.Common.DBUtil.ExecuteNonQuery(sqlcmd, CType(DBHelper.DatabaseConnection, SqlConnection))
                    Else
                        sqlcmd.Transaction = CType(DBHelper.BeginTrans, SqlTransaction)
                        WIC.Common.DBUtil.ExecuteNonQuery(sqlcmd, CType(DBHelper.DatabaseConnection, SqlConnection))
                        DBHelper.CommitTrans()
                    End If
                End If
            End If
        Catch ex As Exception
            ' On failure DBUtil rolls back through the helper, whether the transaction was the
            ' caller's or the one begun above, and the exception is rethrown.
            WIC.Common.DBUtil.Rollback(Me.DBHelper)
            Throw
        Finally
            ' The helper is closed and the command disposed on every path, including the early
            ' exit when the household has fewer than two members.
            WIC.Common.DBUtil.Close(Me.DBHelper)
            If sqlcmd IsNot Nothing Then
                sqlcmd.Dispose()
            End If
        End Try
    End Sub

End Class
