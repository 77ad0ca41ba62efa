' Reads and writes participant records for the child side of certification, the household EBT
' account and its cards, pending EBT benefit rows, and screening data such as anthropometric
' contacts, bloodwork and immunization doses. Most methods hand a business object or a Filters set
' to the shared DBHelper for Load, Search, Save or Delete, while the EBT pending methods build
' parameterized SQL through CreateEbtPendingCommand and run it directly. Every method shares the
' DBHelper connection and, in its Finally block, closes it only when no transaction is open, so a
' caller can group several of these calls inside one DBHelper transaction. SaveChild and
' SaveImmunizationDose go beyond a single save: the first copies feeding and measurement data onto
' the matching postpartum infant record, and the second renumbers all of a participant's doses
' after each save.
#Region "Imports statements"
Imports WIC.Participant.Mapping
Imports WIC.Participant.BusinessObjects
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS
Imports WIC.Common
Imports System.Text
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports DietRecommendations = WIC.Participant.BusinessObjects.DietRecommendations
Imports DietRecommendation = WIC.Participant.BusinessObjects.DietRecommendation
Imports DietMilk = WIC.Participant.BusinessObjects.DietMilk
Imports DietCheese = WIC.Participant.BusinessObjects.DietCheese

#End Region
''' <summary>
''' Partial class for participant mamager
''' </summary>
''' <remarks>NAME: ParticipantManager.vb </remarks>
Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Public Functions: Child Certification Related Items"

    ''' <summary>
    ''' Gets the possible mothers.
    ''' </summary>
    ''' <param name="dateOfBirth">The date of birth.</param>
    ''' <returns>ParticipantLinkItems collection of links.</returns>
    ''' <remarks>NAME: GetPossibleMothers.vb </remarks>
    Public Function GetPossibleMothers(ByVal dateOfBirth As Date) As ParticipantLinkItems
        ' The collection is created up front, so a search that matches no rows still returns an
        ' empty collection rather than Nothing.
        Dim returnValue As ParticipantLinkItems = New ParticipantLinkItems
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Validate input values
            If Not IsDate(dateOfBirth) Then
                ' Exceptions raised here, and any thrown by the search, pass through the Catch
                ' unchanged and reach the caller after the Finally block runs.
                Throw New Exception("dateOfBirth should be valid. Operation cancelled.")
            End If

            ' Formulate filters to get possible mothers
            Dim dateFilters As Filters = New Filters
            ' TA 75126: Parameterized query to prevent SQL injection attack
            dateFilters.Add(New Filter("DateOfBirth", OperatorType.GreaterThanOrEqualTo, dateOfBirth.AddDays(-1)), ComparerType.And)
            ' The two bounds are inclusive and give a three-day window, so a birth date of 10
            ' March matches linked records dated 9, 10 or 11 March.
            dateFilters.Add(New Filter("DateOfBirth", OperatorType.LessThanOrEqualTo, dateOfBirth.AddDays(1)), ComparerType.And)
            ' The date pair is nested as its own group and then ANDed into the outer filter set,
            ' so further conditions can be joined to the outer set without breaking up the window.
            filters.Add(dateFilters, ComparerType.And)

            '' Get the mapping information for the businessobject ParticipantLinkItemMapping
            Dim fieldMappings As FieldMappings = ParticipantLinkItemMapping.GetMappings

            ' The item mapping is reused, but the table is swapped for the children-to-mother
            ' view, so the same ParticipantLinkItem fields are read from that view.
            fieldMappings.TableName = "V_LINK_CHILDREN_TO_MOTHER"
            ' Search fills returnValue in place using the mapping and filters, so no assignment of
            ' a result is needed here.
            DBHelper.Search(fieldMappings, returnValue, filters)

        Catch ex As Exception
            ' The exception is rethrown as is, which keeps its original stack trace.
            Throw
        Finally
            filters = Nothing
            ' The connection is closed only when it is open and no transaction is running, because
            ' closing it inside a transaction would cut off the caller's later statements in that
            ' transaction.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Gets the possible children.
    ''' </summary>
    ''' <param name="deliveryDate">The delivery date.</param>
    ''' <returns>ParticipantLinkItems collection of links.</returns>
    ''' <remarks>NAME: GetPossibleChildren.vb </remarks>
    Public Function GetPossibleChildren(ByVal deliveryDate As Date) As ParticipantLinkItems
        ' The search mirrors GetPossibleMothers, but here the delivery date is compared against
        ' DateOfBirth in the mother-to-children view.
        Dim returnValue As ParticipantLinkItems = New ParticipantLinkItems
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Validate input values
            If Not IsDate(deliveryDate) Then
                Throw New Exception("dateOfBirth should be valid. Operation cancelled.")
            End If

            ' Formulate filters to get possible children
            Dim dateFilters As Filters = New Filters
            ' TA 75126: Parameterized query to prevent SQL injection attack
            dateFilters.Add(New Filter("DateOfBirth", OperatorType.GreaterThanOrEqualTo, deliveryDate.AddDays(-1)), ComparerType.And)
            ' As in GetPossibleMothers, the window is one day either side and inclusive, so a
            ' delivery on 5 June matches dates from 4 through 6 June.
            dateFilters.Add(New Filter("DateOfBirth", OperatorType.LessThanOrEqualTo, deliveryDate.AddDays(1)), ComparerType.And)
            filters.Add(dateFilters, ComparerType.And)

            '' Get the mapping information for the businessobject ParticipantLinkItemMapping
            Dim fieldMappings As FieldMappings = ParticipantLinkItemMapping.GetMappings

            ' This differs from GetPossibleMothers only in the view name, so both methods return
            ' the same item type and use the same filter shape.
            fieldMappings.TableName = "V_LINK_MOTHER_TO_CHILDREN"
            DBHelper.Search(fieldMappings, returnValue, filters)

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return returnValue
    End Function

    ''' <summary>
    ''' Saves the certification by calling proper functions such as Infant and Lab result.
    ''' </summary>
    ''' <remarks>NAME: SaveCertification.vb </remarks>
    Public Function SaveCertification(ByVal certification As Certification) As Certification
        Try
            ' DBHelper decides from the object's own state whether this save is an insert or an
            ' update; nothing here chooses between them.
            DBHelper.Save(certification)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' The same instance that was passed in is returned, after Save has acted on it.
        Return certification
    End Function

    ''' <summary>
    ''' Saves the child.
    ''' </summary>
    ''' <remarks>NAME: SaveChild.vb </remarks>
    Public Function SaveChild(ByVal child As Child) As Child
        Try
            If child IsNot Nothing Then

                ' The child row is saved before the postpartum lookup, so the child is stored even
                ' when no postpartum infant record exists or no mother is set.
                DBHelper.Save(child)

                ' only allow bf to update if a mother exists.  This is how it was set in the past, but is now sent in a call when
                ' a certification is submitted for an infant 

                ' begin update Postpartum bf instance, if needed
                Dim postPartumInfants As PostPartumInfants = New PostPartumInfants
                Dim postPartumInfant As PostPartumInfant

                Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
                ' Postpartum infant rows are found by the child's StateWicId, so the match holds
                ' only when that row carries the same id.
                filters.Add(New Filter("StatewicId", OperatorType.EqualTo, child.StateWicId), ComparerType.And)

                ' GetMappings is called fresh for this search, and the results are written into
                ' postPartumInfants.
                DBHelper.Search(PostPartumInfantMapping.GetMappings(), postPartumInfants, filters)

                If Not postPartumInfants Is Nothing Then
                    ' An empty result means no postpartum breastfeeding record exists, so the
                    ' child save ends here with nothing copied.
                    If postPartumInfants.Count > 0 Then

                        'if there is a mother listed for the child and if there is postpartum breastfeeding information, update if necessary

                        If child.MotherStateWicId.Trim.Length > 0 Then

                            ' Only the first matching postpartum infant record gets the update;
                            ' any further matches are left untouched.
                            postPartumInfant = postPartumInfants(0)

                            postPartumInfant.AmountBreastfeedingCode = child.AmountBreastfeedingCode

                            ' An empty string becomes 0; any other text goes through CInt, so a
                            ' value such as "7" gives 7, while text that is not numeric raises an
                            ' exception and stops the save after the child row was already
                            ' written.
                            If child.WeightPounds = "" Then
                                postPartumInfant.WeightPounds = 0
                            Else
                                ' CInt rounds fractional text to the nearest whole number, so
                                ' "7.5" gives 8 by banker's rounding.
                                postPartumInfant.WeightPounds = CInt(child.WeightPounds)
                            End If

                            If child.WeightOunces = "" Then
                                postPartumInfant.WeightOunces = 0
                            Else
                                postPartumInfant.WeightOunces = CInt(child.WeightOunces)
                            End If

                            If child.LengthInches = "" Then
                                postPartumInfant.LengthInches = 0
                            Else
                                postPartumInfant.LengthInches = CInt(child.LengthInches)
                            End If

                            If child.LengthEighths = "" Then
                                postPartumInfant.LengthEighths = 0
                            Else
                                postPartumInfant.LengthEighths = CInt(child.LengthEighths)
                            End If

                            ' From here on, the dates and feeding flags are copied across
                            ' unchanged with no conversion, unlike the measurement strings above.
                            postPartumInfant.BreastfeedingBeganDate = child.BreastfeedingBeganDate
                            postPartumInfant.BreastfeedingEndDate = child.BreastfeedingEndDate
                            postPartumInfant.SupplementalFeedBeganDate = child.SupplementalFeedingBeganDate
                            postPartumInfant.AgeIntroducedToFormulaCode = child.AgeIntroducedToFormulaCode
                            postPartumInfant.BreastfeedingVerifiedDate = child.BfVerifiedDate
                            postPartumInfant.HasEverBeenBreastfed = child.HasEverBreastfed

                            postPartumInfant.IsCurrentlyBreastfed = child.IsCurrentlyBreastfed

                            ' The stop reasons are read back by the child's StateWicId after the
                            ' child save, so the reasons just stored for this child are the ones
                            ' copied.
                            Dim childBfStopReasons As ChildBfStopReasons = GetChildBfStopReasons(child.StateWicId)

                            If childBfStopReasons IsNot Nothing Then
                                If childBfStopReasons.Count > 0 Then
                                    ' Each child stop reason becomes a postpartum stop reason
                                    ' keyed to this infant's PostPartumId and InfantNumber, so the
                                    ' postpartum record carries the same set of reason codes as
                                    ' the child.
                                    Dim postpartumInfantBfStopReasons As New PostpartumInfantBfStopReasons

                                    For Each childBfStopReason As ChildBfStopReason In childBfStopReasons

                                        Dim postpartumInfantBfStopReason As New PostpartumInfantBfStopReason

                                        postpartumInfantBfStopReason.InfantNumber = postPartumInfant.InfantNumber
                                        postpartumInfantBfStopReason.PostpartumId = postPartumInfant.PostPartumId
                                        postpartumInfantBfStopReason.StoppedBreastfeedingReasonCode = childBfStopReason.StoppedBreastfeedingReasonCode

                                        postpartumInfantBfStopReasons.Add(postpartumInfantBfStopReason)
                                    Next

                                    ' The full rebuilt set is passed together with the postpartum
                                    ' id and infant number. When the child has no stop reasons
                                    ' this call is skipped, and any existing postpartum reasons
                                    ' are left as they were.
                                    SavePostPartumInfantBFStopReasons(postPartumInfant.PostPartumId, postpartumInfantBfStopReasons, postPartumInfant.InfantNumber)
                                End If
                            End If

                            ' The postpartum infant is saved after its stop reasons, and only when
                            ' a mother id is present.
                            DBHelper.Save(postPartumInfant)
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' When child is Nothing, the method saves nothing and returns Nothing.
        Return child
    End Function

    ''' <summary>
    ''' Gets the child.
    ''' </summary>
    ''' <returns>Child object</returns>
    ''' <remarks>NAME: GetChild.vb</remarks>
    Public Function GetChild(ByVal stateWicId As String) As Child
        Dim child As Child = New Child
        Try
            ' StateWicId acts as the key that Load uses to find and fill the rest of the Child.
            child.StateWicId = stateWicId
            ' Unlike GetGSControl, there is no IsNew check, so the caller gets the Child object
            ' whether or not Load found a stored row.
            DBHelper.Load(child)
            Return child
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region "Public Functions: Childcare Related Items"

    ''' <summary>
    ''' Gets the EBT account of a household.
    ''' </summary>
    ''' <param name="HouseHoldId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEBAccount(ByVal HouseHoldId As String) As EBAccount

        Dim EBAccount As New EBAccount
        Dim fieldMappings As FieldMappings
        Try
            ' The household id is the only value set before Load, so the lookup below has to key
            ' on it.
            EBAccount.HouseholdId = HouseHoldId

            fieldMappings = EBAccount.FieldMappings
            ' EBAccountId is cleared as a key because it is still unknown at this point; Load
            ' would otherwise look up by an empty account id.
            fieldMappings.Item("EBAccountId").IsPrimaryKey = False
            ' Marking HouseholdId as the key makes Load fill the account by household, which gives
            ' one account per household lookup.
            fieldMappings.Item("HouseholdId").IsPrimaryKey = True

            ' The altered mappings are passed in explicitly, so Load uses the household key
            ' instead of the default key set.
            DBHelper.Load(EBAccount, fieldMappings)

            Return EBAccount

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Gets the EBT card account of an EBT account by its card number.
    ''' </summary>
    ''' <param name="EBAccountId"></param>
    ''' <param name="EBTCardPanNbr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String) As EBTCardAccount

        Dim EBTCardAccount As New EBTCardAccount
        Try
            EBTCardAccount.EBTCardPanNbr = EBTCardPanNbr
            ' CDec raises an exception when EBAccountId is empty or not numeric, and that
            ' exception is rethrown to the caller.
            EBTCardAccount.EBAccountId = CDec(EBAccountId)
            ' Load uses the default mappings, so the card is found by whatever keys those mappings
            ' declare, with both the card number and the account id filled in first.
            DBHelper.Load(EBTCardAccount)

            Return EBTCardAccount
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Gets the history of the EBT cards of an EBT account.
    ''' </summary>
    ''' <param name="EBAccountId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEBTCardHistory(ByVal EBAccountId As String) As EBTCardAcctHistories

        Dim returnValue As New EBTCardAcctHistories

        Try
            Dim filters As New Filters
            ' Every history row for the account is returned, in whatever order Search produces,
            ' since no ordering filter is given.
            filters.Add(New Filter("EBAccountId", OperatorType.EqualTo, EBAccountId), ComparerType.And)
            DBHelper.Search(EBTCardAcctHistoryMapping.GetMappings, returnValue, filters)

            Return returnValue
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Gets the active EBT card account of an EBT account.
    ''' </summary>
    ''' <param name="EBAccountId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetActiveEBTCardAccount(ByVal EBAccountId As String) As EBTCardAccount

        Dim EBTCardAccount As New EBTCardAccount
        Dim fieldMappings As FieldMappings
        Try
            ' Status "A" is set as the lookup value, so only a card in that status is loaded.
            EBTCardAccount.Status = "A"
            EBTCardAccount.EBAccountId = CDec(EBAccountId)
            fieldMappings = EBTCardAccount.FieldMappings
            ' Removing the card number as a key lets Load find the card without knowing its
            ' number; marking Status as a key makes the status part of the match.
            fieldMappings.Item("EBTCardPanNbr").IsPrimaryKey = False
            fieldMappings.Item("Status").IsPrimaryKey = True

            ' When more than one card for the account has status "A", which row fills the object
            ' depends on Load.
            DBHelper.Load(EBTCardAccount, fieldMappings)

            Return EBTCardAccount
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves the EBT account of a household.
    ''' </summary>
    ''' <param name="HouseholdEBA"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveEBAccount(ByVal HouseholdEBA As EBAccount) As EBAccount
        Try
            ' A Nothing account is skipped quietly and returned as Nothing, rather than raising an
            ' error.
            If HouseholdEBA IsNot Nothing Then
                DBHelper.Save(HouseholdEBA)
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return HouseholdEBA
    End Function

    ''' <summary>
    ''' Saves the EBT card account of a household and records the change in the EBT card account history.
    ''' </summary>
    ''' <param name="HouseholdCardAccount"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveEBTCardAccount(ByVal HouseholdCardAccount As EBTCardAccount) As EBTCardAccount
        Try


            If HouseholdCardAccount IsNot Nothing Then
                ' The card account is saved first. If the history save below then fails outside a
                ' transaction, the card change stays stored without its history row.
                DBHelper.Save(HouseholdCardAccount)

                ' Keep a record of the history of changes for EBTCARDACCOUNT
                Dim EBTCardAccountHistory As New EBTCardAcctHistory()

                ' Each save adds one history row that copies the card's status fields, so a card
                ' saved three times leaves three history entries.
                With HouseholdCardAccount
                    EBTCardAccountHistory.EBAccountId = .EBAccountId
                    EBTCardAccountHistory.EBTCardPanNbr = .EBTCardPanNbr
                    EBTCardAccountHistory.Status = .Status
                    EBTCardAccountHistory.StatusDate = .StatusDate
                    EBTCardAccountHistory.StatusReason = .StatusReason
                    ' The history row is saved as a new object on every call, so repeated saves
                    ' with no change still add duplicate history rows.
                    DBHelper.Save(EBTCardAccountHistory)
                End With

            End If

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return HouseholdCardAccount
    End Function

    ''' <summary>
    ''' Gets the active and the pending food instrument item details..
    ''' </summary>
    ''' <param name="householdChangeEbtId"></param>
    ''' <param name="transactionTypeId"></param>
    ''' <returns>DataSet of food instrument item details.</returns>
    ''' <remarks>NAME: GetFoodInstrumentItemDetails.vb </remarks>
    Public Function GetFoodInstrumentItemDetails(ByVal householdChangeEbtId As String, ByVal transactionTypeId As String) As DataSet
        Dim sqlCommand As SqlCommand = Nothing
        Dim ds As New DataSet
        Try
            sqlCommand = New SqlCommand("dbo.uspGetFoodInstrumentItemDetails")
            sqlCommand.CommandType = CommandType.StoredProcedure

            ' The household change id is sent only when it is present and numeric; for an empty or
            ' non-numeric value such as "abc", the parameter is left out and the stored procedure
            ' runs without it.
            If Not String.IsNullOrEmpty(householdChangeEbtId) AndAlso IsNumeric(householdChangeEbtId) Then
                modSqlCommand.AddParameter(sqlCommand, "@pHouseholdChangeEbtId", CInt(householdChangeEbtId))
            End If

            ' Unlike the id, the transaction type is always added, with its size taken from
            ' LeadThreholdValue.
            sqlCommand.Parameters.Add("@pTransactionTypeId", SqlDbType.VarChar, LeadThreholdValue).Value = transactionTypeId

            ' Enlisting the command in the open transaction lets it read rows that the same caller
            ' has written but not yet committed.
            If DBHelper.inTransaction Then
                sqlCommand.Transaction = DBHelper.Transaction
            End If

            ' The returned DataSet replaces the empty one created above, so the caller gets
            ' Nothing only if ExecuteDataSet returns Nothing.
            ds = DBUtil.ExecuteDataSet(sqlCommand, DBHelper.DatabaseConnection)
        Catch ex As Exception
            ' Unlike the other methods here, a failure hands DBHelper to DBUtil.Rollback before
            ' the exception is rethrown.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' Closing is left to DBUtil.Close instead of the inline transaction check used
            ' elsewhere in this class, and the command is disposed after that.
            DBUtil.Close(DBHelper)
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Creates a command for the given SQL text on the current connection and transaction and opens the connection if needed.
    ''' </summary>
    ''' <param name="commandText">The SQL text.</param>
    ''' <returns>The command.</returns>
    Private Function CreateEbtPendingCommand(ByVal commandText As String) As SqlCommand
        ' The cast to SqlConnection raises an exception if DBHelper's connection is of another
        ' provider, because the EBT pending queries need SqlClient types.
        Dim sqlCommand As New SqlCommand(commandText, CType(DBHelper.DatabaseConnection, SqlConnection))
        If DBHelper.inTransaction Then
            ' Without this, running the command while a transaction is open on the connection
            ' would fail, so every command from this helper joins the caller's transaction.
            sqlCommand.Transaction = CType(DBHelper.Transaction, SqlTransaction)
        End If
        ' The helper opens the connection but never closes it, so each caller must dispose the
        ' command and close the connection in its own Finally block.
        If sqlCommand.Connection.State <> ConnectionState.Open Then
            sqlCommand.Connection.Open()
        End If
        Return sqlCommand
    End Function

    ''' <summary>
    ''' Gets the householdId for Ebt pending participants that pended with an error code of P.
    ''' </summary>       
    ''' <returns>HouseholdId if found if not returns empty string.</returns>
    ''' <remarks>NAME: GetEbtPendingHouseholdsByHouseholdId.vb </remarks>
    Function GetEbtPendingHouseholdsByHouseholdId(ByVal householdId As String, ByVal StateWicId As String) As String
        Dim newHouseholdId As String
        Dim sqlCommand As SqlCommand = Nothing
        Try
            Dim sb As StringBuilder = New StringBuilder
            sb = New StringBuilder
            ' The query returns the household change id of a change into this household, limited
            ' to changes whose linked record has ADDBENEFITSNEWHOUSEHOLD set to N.
            sb.Append("select hc.HOUSEHOLDCHANGEID ")
            sb.Append("from HOUSEHOLDCHANGE hc ")
            sb.Append("join GSCHANGEHOUSEHOLDID gs on gs.HOUSEHOLDCHANGEEBTID = hc.HOUSEHOLDCHANGEID ")
            sb.Append("where hc.NEWHOUSEHOLDID = @householdId ")
            ' The flag value is fixed text built into the SQL, and only the household id comes in
            ' as a parameter.
            sb.Append("and gs.ADDBENEFITSNEWHOUSEHOLD = '" & "N" & "'")
            sqlCommand = CreateEbtPendingCommand(sb.ToString)
            ' A Nothing household id is sent as an empty string instead of DBNull, so the query
            ' compares against '' and matches no real household.
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            ' ExecuteScalar reads only the first column of the first row; with no matching row it
            ' returns Nothing, and the cast then gives Nothing.
            newHouseholdId = CType(sqlCommand.ExecuteScalar(), String)
        Catch ex As Exception
            Throw
        Finally
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
            ' The command is disposed before the connection is closed, and both steps are skipped
            ' when a transaction keeps the connection in use.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
        Return newHouseholdId
    End Function
    ''' <summary>
    ''' Gets the StateWicId of a household change of the household for which benefits were not added to the new household.
    ''' </summary>       
    ''' <returns>StateWicId if found.</returns>
    ''' <remarks>NAME: GetEbtActiveHouseholdChangeStateWicIds.vb </remarks>
    Function GetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String) As String
        Dim stateWicId As String
        Dim sqlCommand As SqlCommand = Nothing
        Try
            Dim sb As StringBuilder = New StringBuilder
            sb = New StringBuilder
            sb.Append("select hc.StateWicId ")
            sb.Append("from HOUSEHOLDCHANGE hc ")
            sb.Append("join GSCHANGEHOUSEHOLDID gs on gs.HOUSEHOLDCHANGEEBTID = hc.HOUSEHOLDCHANGEID ")
            ' Unlike GetEbtPendingHouseholdsByHouseholdId, this query matches the household on
            ' either side of the change, as the old or the new household.
            sb.Append("where (hc.NEWHOUSEHOLDID = @householdId " & "OR hc.OLDHOUSEHOLDID = @householdId) ")
            sb.Append("and gs.ADDBENEFITSNEWHOUSEHOLD = '" & "N" & "'")
            sqlCommand = CreateEbtPendingCommand(sb.ToString)
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            ' When several changes match, only the StateWicId from the first returned row comes
            ' back; with no match the result is Nothing.
            stateWicId = CType(sqlCommand.ExecuteScalar(), String)
        Catch ex As Exception
            Throw
        Finally
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
        Return stateWicId
    End Function
    ''' <summary>
    ''' Gets the pending food instrument item details..        
    ''' </summary>
    ''' <param name="householdId"></param>
    ''' <param name="transactionTypeId"></param>
    ''' <returns>DataSet of pending food instrument item details.</returns>
    ''' <remarks>NAME: GetEbtPendingFoodInstrumentItemDetails.vb </remarks>
    Public Function GetEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String) As DataSet
        Dim ds As New DataSet
        Dim sqlCommand As SqlCommand = Nothing
        Try
            Dim sb As StringBuilder = New StringBuilder
            ' All columns are selected, so the DataSet's schema follows the
            ' EbtPending_FoodInstrumentItemDetail table as it stands.
            sb.Append("SELECT * ")
            sb.Append("FROM EbtPending_FoodInstrumentItemDetail ")
            sb.Append("WHERE HouseholdId = @householdId ")
            sb.Append("AND TransactionTypeId = @transactionTypeId")
            sqlCommand = CreateEbtPendingCommand(sb.ToString)
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            sqlCommand.Parameters.AddWithValue("@transactionTypeId", If(transactionTypeId, String.Empty))
            ' The adapter uses the command's already open connection and leaves it open, so the
            ' Finally block below is what closes it.
            Using adapter As New SqlDataAdapter(sqlCommand)
                adapter.Fill(ds)
            End Using
        Catch ex As Exception
            Throw
        Finally
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Delete foodinstrumentitemdetails from the ebtpending table.
    ''' </summary>
    ''' <param name="householdId"></param>
    ''' <param name="transactionTypeId"></param>
    ''' <remarks></remarks>
    Public Sub DeleteEbtPendingFoodInstrumentItemDetails(ByVal householdId As String, ByVal transactionTypeId As String)
        Dim sqlCommand As SqlCommand = Nothing
        Try
            Dim sb As StringBuilder = New StringBuilder
            sb.Append("DELETE ")
            sb.Append("FROM EbtPending_FoodInstrumentItemDetail ")
            sb.Append("WHERE HouseholdId = @householdId ")
            sb.Append("AND TransactionTypeId = @transactionTypeId")
            sqlCommand = CreateEbtPendingCommand(sb.ToString)
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            sqlCommand.Parameters.AddWithValue("@transactionTypeId", If(transactionTypeId, String.Empty))
            ' Every row matching both the household and the transaction type is removed. The row
            ' count is not checked, so deleting nothing is not treated as an error.
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Delete ebt pended households from the EbtPending_Households table.
    ''' </summary>
    ''' <param name="householdId"></param>
    ''' <param name="errorCode"></param>
    ''' <remarks></remarks>
    Public Sub DeleteEbtPendingHouseholds(ByVal householdId As String, ByVal errorCode As String)
        Dim sqlCommand As SqlCommand = Nothing
        Try
            Dim sb As StringBuilder = New StringBuilder
            ' Pending household rows are removed only when both the household id and the error
            ' code match, so other error codes for the same household stay.
            sb.Append("DELETE ")
            sb.Append("FROM EbtPending_Households ")
            sb.Append("WHERE HouseholdId = @householdId ")
            sb.Append("AND ErrorCode = @errorCode")
            sqlCommand = CreateEbtPendingCommand(sb.ToString)
            sqlCommand.Parameters.AddWithValue("@householdId", If(householdId, String.Empty))
            sqlCommand.Parameters.AddWithValue("@errorCode", If(errorCode, String.Empty))
            ' As with the item detail delete, a call that matches no rows completes quietly.
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If sqlCommand IsNot Nothing Then
                sqlCommand.Dispose()
            End If
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

#End Region

#Region "Public Functions: Participant screening and ccd related transaction"

    ''' <summary>
    ''' Gets the GS control.
    ''' </summary>
    ''' <param name="certificationId">The Participant cert id.</param>
    ''' <returns>GSControl business Object.</returns>
    ''' <remarks>Name: GetGSControl</remarks>
    Public Function GetGSControl(ByVal certificationId As Integer) As GsControl
        Dim gsControl As GsControl = New GsControl

        Try
            ' The certification id is the key that Load uses to fill the control record.
            gsControl.CertificationId = certificationId
            DBHelper.Load(gsControl)
            ' IsNew after Load means no stored row was found, and callers get Nothing for that
            ' case instead of an empty object.
            If gsControl.IsNew Then
                Return Nothing
            Else
                Return gsControl
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function


#Region "GetDietRecommendations"
    ''' <summary>
    ''' Gets the child diet recommendation record based on stateWicId.
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <returns> diet recommendation details collection object.</returns>
    ''' <remarks>Name: GetDietRecommendations.vb</remarks>
    Private Function GetDietRecommendations(ByVal stateWicId As String) As DietRecommendations
        Dim dietRecommendations As New DietRecommendations
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' Only an empty string is rejected here; a whitespace-only id passes this check,
            ' unlike the trimmed checks in GetAnthropContacts and GetBloodworkItems.
            If stateWicId.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.EqualTo, stateWicId), ComparerType.And)

            DBHelper.Search(DietRecommendationMapping.GetMappings(), dietRecommendations, filters)
            ' An empty result is turned into Nothing, so callers have to test for Nothing rather
            ' than for a zero count.
            If dietRecommendations.Count > 0 Then
                Return dietRecommendations
            Else
                ' Returning from inside the Try still runs the Finally block, so the connection is
                ' closed on this path as well.
                Return Nothing
            End If

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "GetAnthropContacts"
    ''' <summary>
    ''' Gets the anthropometric contacts of a participant.
    ''' </summary>
    ''' <returns>Anthropometric contacts.</returns>
    ''' <remarks></remarks>
    Public Function GetAnthropContacts(ByVal stateWicId As String) As AnthropContacts
        Dim anthropContacts As New AnthropContacts
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' A blank or whitespace id is rejected before any query runs, because a search on it
            ' would be meaningless.
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId  is required. Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.EqualTo, stateWicId), ComparerType.And)

            ' Unlike GetDietRecommendations, an empty result is returned as an empty collection,
            ' not as Nothing.
            DBHelper.Search(AnthropContactMapping.GetMappings, anthropContacts, filters)

            Return anthropContacts
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "SaveAnthropContact(anthropContact as AnthropContact)"
    ''' <summary>
    ''' Save the anthropContact.
    ''' </summary>
    ''' <returns>anthropContact.</returns>
    ''' <remarks></remarks>
    Public Function SaveAnthropContact(ByVal anthropContact As AnthropContact) As AnthropContact
        Try
            ' Passing Nothing is allowed; no save happens and Nothing is returned.
            If anthropContact IsNot Nothing Then
                DBHelper.Save(anthropContact)
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return anthropContact
    End Function
#End Region

#Region "GetBloodworkItems"
    ''' <summary>
    ''' Gets the bloodwork items of a participant.
    ''' </summary>
    ''' <returns>Bloodwork items.</returns>
    ''' <remarks></remarks>
    Public Function GetBloodworkItems(ByVal stateWicId As String) As BloodworkItems
        Dim bloodworkItems As New BloodworkItems
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' The same trimmed check as GetAnthropContacts applies, so "   " raises the exception.
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId  is required. Operation cancelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.EqualTo, stateWicId), ComparerType.And)

            DBHelper.Search(BloodworkMapping.GetMappings, bloodworkItems, filters)

            Return bloodworkItems
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "SaveBloodwork(bloodwork as Bloodwork)"
    ''' <summary>
    ''' Save the bloodwork.
    ''' </summary>
    ''' <returns>bloodwork.</returns>
    ''' <remarks></remarks>
    Public Function SaveBloodwork(ByVal bloodwork As Bloodwork) As Bloodwork
        Try
            ' A Nothing bloodwork is skipped without error, which matches the other Save methods
            ' in this region.
            If bloodwork IsNot Nothing Then
                DBHelper.Save(bloodwork)
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return bloodwork
    End Function

#End Region

#Region "Immunization Section"

#Region "DeleteImmunizationDose(immunizationDoseItem As ImmunizationDoseItem)"
    ''' <summary>
    ''' Delete the Immunozation dose item.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteImmunizationDose(ByVal immunizationDoseItem As ImmunizationDoseItem)
        Try

            ' Unlike SaveImmunizationDose, no renumbering of the remaining doses follows this
            ' delete, so their dose numbers keep their previous values until the next save.
            DBHelper.Delete(immunizationDoseItem)
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
#End Region

#Region "SaveImmunizationDose(immunizationDoseItem As ImmunizationDoseItem)"
    ''' <summary>
    ''' Save ImmunizationDose.
    ''' </summary>
    ''' <returns>ImmunizationDoseItem.</returns>
    ''' <remarks></remarks>
    Public Function SaveImmunizationDose(ByVal immunizationDoseItem As ImmunizationDoseItem) As ImmunizationDoseItem

        Dim seriesDoseNumber As Integer
        Dim vaccineDoseNumber As Integer
        Try
            ' The new or changed dose is saved first, so the reload below includes it when the
            ' numbers are recalculated.
            DBHelper.Save(immunizationDoseItem)

            ' Create the immunization doses collection
            Dim immunizationDoses As New ImmunizationDoseItems
            ' The collection made on the line above is replaced by the one from
            ' GetImmunizationDoses, and the loop numbers doses in the order that collection gives.
            immunizationDoses = GetImmunizationDoses(immunizationDoseItem.StateWicId)

            'sort and reset the vaccinedose number and seriesDose number
            Dim immunizationDoseItemTemp As New ImmunizationDoseItem

            Dim saveVaccineId As String = String.Empty
            Dim saveSeriesId As String = String.Empty

            ' Example trace with doses (A,S1),(A,S1),(B,S1),(B,S2): vaccine doses become 1,2,1,2
            ' and series doses become 1,2,3,4. At B,S1 the series matches the previous series, so
            ' the series count keeps rising, and at B,S2 the same-vaccine branch never compares
            ' the series.
            For i As Integer = 0 To immunizationDoses.Count - 1

                ' A fresh object is built from the listed dose's key fields instead of re-saving
                ' the list item itself.
                Dim immunizationDoseItemResave As New ImmunizationDoseItem
                immunizationDoseItemResave.ImmunizationDoseId = immunizationDoses(i).ImmunizationDoseId
                immunizationDoseItemResave.StateWicId = immunizationDoses(i).StateWicId
                immunizationDoseItemResave.SeriesId = immunizationDoses(i).SeriesId
                immunizationDoseItemResave.VaccineId = immunizationDoses(i).VaccineId
                immunizationDoseItemResave.VaccineDose = immunizationDoses(i).VaccineDose
                immunizationDoseItemResave.ReceivedDate = immunizationDoses(i).ReceivedDate

                ' Load refreshes the object from the stored row by its key, so columns that are
                ' not copied above also carry the stored values into the save below.
                DBHelper.Load(immunizationDoseItemResave)

                ' The business rules are:
                '   The series dose number increments for each new VACCINE for each series
                '   The vaccine dose number increments for each SERIES of a vaccine, but is the same number for all the shots in a series
                '       e.g. the 1st DPT is dose 1, all of the 2nd DPT's are 2, etc.
                '
                If immunizationDoses(i).VaccineId <> saveVaccineId Then

                    ' A change of vaccine restarts the vaccine dose count, so the first dose of
                    ' each new vaccine gets 1.
                    vaccineDoseNumber = 0

                    vaccineDoseNumber = vaccineDoseNumber + 1

                    ' The series count restarts only when the vaccine and the series both change;
                    ' a new vaccine in the same series continues the series count.
                    If immunizationDoses(i).SeriesId <> saveSeriesId Then
                        seriesDoseNumber = 0
                    End If

                    seriesDoseNumber = seriesDoseNumber + 1
                Else
                    ' When the vaccine repeats, both counters go up by one whatever the series id
                    ' is.
                    vaccineDoseNumber = vaccineDoseNumber + 1
                    seriesDoseNumber = seriesDoseNumber + 1
                End If

                ' VaccineDose is stored as text, so the count is converted with CStr, while
                ' SeriesDose takes the integer directly.
                immunizationDoseItemResave.VaccineDose = CStr(vaccineDoseNumber)
                immunizationDoseItemResave.SeriesDose = seriesDoseNumber


                ' Each dose is saved on its own; outside a transaction, a failure partway through
                ' leaves the earlier doses renumbered and the later ones not.
                DBHelper.Save(immunizationDoseItemResave)

                ' The ids of this dose are kept so the next iteration can tell whether the vaccine
                ' or the series has changed.
                saveVaccineId = immunizationDoses(i).VaccineId
                saveSeriesId = immunizationDoses(i).SeriesId

            Next i

        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' The item passed in is returned as it was after its first save; the renumbered values are
        ' written to separate objects and are not copied back onto it.
        Return immunizationDoseItem
    End Function
#End Region

#End Region

#End Region

End Class
