' Handles data access for women outside WIC and their infants: searching list rows by woman id,
' infant birth date or contact fields, loading and saving a woman with her infants as one
' NonWicWomanInfantInfo, deleting her, and reading and writing her notes. Every query goes through
' the inherited DBHelper, either as a Filters object passed to DBHelper.Search with a mapping or
' as raw SQL. Each method ends by closing the shared DBHelper connection unless DBHelper reports
' an open transaction. Nested calls therefore close it in turn when no transaction is running, as
' when SaveNonWicWomanInfantInfo reloads through GetNonWicWomanInfantInfo and GetNonWicInfants. A
' woman cannot be deleted once her customer record has been issued inventory.
Imports System.Security.Principal
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Public Class NonWicMananger
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Get a NonWicWomanInfantListItems collection for a specific non wic woman
    ''' </summary>
    ''' <param name="nonWicWomanId">Non WIC Woman Id</param>
    ''' <returns>NonWicWomanInfantListItems collection with NonWicWomanInfantListItem objects</returns>
    Public Function GetNonWicWomen(ByVal nonWicWomanId As Integer) As NonWicWomanInfantListItems
        ' Retrieve collection
        Dim nonWicWomanInfantListItems As New NonWicWomanInfantListItems
        ' A single equality filter on NonWicWomanId, so the collection holds only the list rows
        ' stored under that woman; an unknown id leaves it empty.
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Setup the select parameters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("NonWicWomanId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, nonWicWomanId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' Call the generic select routine in DBHelper to populate the given
            ' business object collection
            DBHelper.Search(WIC.NonWicApp.Mapping.NonWicWomanInfantListItemMapping.GetMappings, _
                            nonWicWomanInfantListItems, _
                            filters)

            Return nonWicWomanInfantListItems
        Catch ex As Exception
            ' The Finally block still runs when the exception is rethrown, so the connection is
            ' closed whether the search succeeds or fails.
            Throw ex
        Finally
            filters = Nothing

            ' The connection belongs to DBHelper and is shared by every call. It is closed only
            ' outside a transaction so that a caller's open transaction stays usable across
            ' several manager calls.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same flow as the id overload, but the one filter is equality on InfantDOB, so the rows
    ''' returned are those whose infant has exactly that birth date.
    ''' </summary>
    Public Function GetNonWicWomen(ByVal infantDOB As Date) As NonWicWomanInfantListItems
        ' Retrieve collection
        Dim nonWicWomanInfantListItems As New NonWicWomanInfantListItems
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Try
            ' Setup the select parameters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("InfantDOB", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, infantDOB), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' Call the generic select routine in DBHelper to populate the given
            ' business object collection
            DBHelper.Search(WIC.NonWicApp.Mapping.NonWicWomanInfantListItemMapping.GetMappings, _
                            nonWicWomanInfantListItems, _
                            filters)

            Return nonWicWomanInfantListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Each non-blank argument adds one criterion, and all criteria are joined with And, so a row
    ''' must satisfy every field that was supplied. In VB a Nothing string compares equal to
    ''' String.Empty, so both Nothing and "" leave a field out of the search.
    ''' </summary>
    Public Function GetNonWicWomen(ByVal firstName As String, ByVal lastName As String, _
                                    ByVal middleInitial As String, ByVal telephone As String, _
                                    ByVal address As String, ByVal city As String, _
                                    ByVal state As String, ByVal zipCode As String) As NonWicWomanInfantListItems
        ' Retrieve collection
        Dim nonWicWomanInfantListItems As New NonWicWomanInfantListItems
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' Setup the select parameters
            If firstName <> String.Empty Then
                ' First and last names each get a nested group of two filters joined with Or, an
                ' exact match or a prefix match, and that group is added to the outer filters with
                ' And. For example, firstName " Ann " is trimmed to "Ann" and matches "Ann" as
                ' well as "Anna" or "Annette".
                Dim subFilters As New DRALENIA.BPDS.DataAccess.Filters

                subFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("FirstName", DRALENIA.BPDS.DataAccess.OperatorType.Equal, firstName.Trim), DRALENIA.BPDS.DataAccess.ComparerType.Or)

                subFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("FirstName", _
                DRALENIA.BPDS.DataAccess.OperatorType.Like, firstName.Trim & "%"), _
                DRALENIA.BPDS.DataAccess.ComparerType.Or)

                filters.Add(subFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If

            If lastName <> String.Empty Then
                Dim subFilters As New DRALENIA.BPDS.DataAccess.Filters

                subFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LastName", DRALENIA.BPDS.DataAccess.OperatorType.Equal, lastName.Trim), DRALENIA.BPDS.DataAccess.ComparerType.Or)

                subFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LastName", _
                DRALENIA.BPDS.DataAccess.OperatorType.Like, lastName.Trim & "%"), _
                DRALENIA.BPDS.DataAccess.ComparerType.Or)

                filters.Add(subFilters, DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If

            ' The remaining fields use Like with the trimmed value and no wildcard appended, so
            ' they get no prefix matching; only a pattern character typed by the caller widens the
            ' match.
            If middleInitial <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("MiddleInitial", DRALENIA.BPDS.DataAccess.OperatorType.Like, middleInitial.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            If telephone <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Telephone", DRALENIA.BPDS.DataAccess.OperatorType.Like, telephone.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            If address <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Address", DRALENIA.BPDS.DataAccess.OperatorType.Like, address.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            If city <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("City", DRALENIA.BPDS.DataAccess.OperatorType.Like, city.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            If state <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("State", DRALENIA.BPDS.DataAccess.OperatorType.Like, state.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            If zipCode <> String.Empty Then filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ZipCode", DRALENIA.BPDS.DataAccess.OperatorType.Like, zipCode.Trim), DRALENIA.BPDS.DataAccess.ComparerType.And)

            ' Call the generic select routine in DBHelper to populate the given
            ' business object collection
            DBHelper.Search(WIC.NonWicApp.Mapping.NonWicWomanInfantListItemMapping.GetMappings, _
                            nonWicWomanInfantListItems, _
                            filters)

            Return nonWicWomanInfantListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Gets a NonWicWomanInfantInfo object for a specific Non WIC Woman
    ''' </summary>
    ''' <param name="nonWicWomanId">The Non WIC Woman Id</param>
    ''' <returns>A newly populated and safe NonWicWomanInfantInfo object or raises an exception</returns>
    ''' <remarks>
    ''' The NonWicWomanInfantInfo may be saved directly without calling Verify()
    ''' </remarks>
    Public Function GetNonWicWomanInfantInfo(ByVal nonWicWomanId As Integer) As NonWicWomanInfantInfo
        ' The wrapper is returned even when no woman with this id exists, and callers can tell
        ' that case by Woman.IsNew.
        Dim nonWicWomanInfantInfo As New NonWicWomanInfantInfo

        Try
            ' InstantiateMembers has to run first. It creates the Woman and Infants objects that
            ' the following lines write to, and it resets NonWicWomanId to 0, so the id must be
            ' assigned after it.
            nonWicWomanInfantInfo.InstantiateMembers()

            nonWicWomanInfantInfo.NonWicWomanId = nonWicWomanId

            ' The id is set on the Woman before DBHelper.Load, which uses it to select her row.
            nonWicWomanInfantInfo.Woman.NonWicWomanId = nonWicWomanId

            DBHelper.Load(nonWicWomanInfantInfo.Woman)

            ' Infants are fetched only when the Woman is no longer flagged as new after the load;
            ' otherwise Infants keeps the empty collection from InstantiateMembers. The id passed
            ' is the Woman's id as it stands after Load.
            If Not nonWicWomanInfantInfo.Woman.IsNew Then _
                nonWicWomanInfantInfo.Infants = Me.GetNonWicInfants((nonWicWomanInfantInfo.Woman.NonWicWomanId))

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

        Return nonWicWomanInfantInfo

    End Function

    ''' <summary>
    ''' Gets a Non WIC Infant collection for a specific Non WIC Woman
    ''' </summary>
    ''' <returns>A populated or empty Non WIC Infant collection or raises an exception</returns>
    Private Function GetNonWicInfants(ByVal nonWicWomanId As Integer) As NonWicInfants
        ' Uses the same equality filter as the first GetNonWicWomen overload, but maps the rows
        ' through NonWicInfantMapping into NonWicInfant objects; a woman with no infants yields an
        ' empty collection. Its own Finally may close the connection before the Finally of its
        ' caller, GetNonWicWomanInfantInfo, runs.
        Dim nonWicInfants As New NonWicInfants
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' Setup the select parameters
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("NonWicWomanId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, nonWicWomanId), DRALENIA.BPDS.DataAccess.ComparerType.And)


            ' Call the generic select routine in DBHelper to populate the given
            ' business object collection
            DBHelper.Search(WIC.NonWicApp.Mapping.NonWicInfantMapping.GetMappings, _
                            nonWicInfants, _
                            filters)

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

        Return nonWicInfants

    End Function

    ''' <summary>
    ''' Saves a NonWicWomanInfantInfo collection and returns a refreshed NonWicWomanInfantInfo
    ''' </summary>
    ''' <param name="nonWicWomanInfantInfo">The NonWicWomanInfantInfo to be saved</param>
    Public Function SaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As NonWicWomanInfantInfo) As NonWicWomanInfantInfo

        Try
            ' A Nothing Woman is skipped, which is how NonWicWomanInfantInfo.Compact marks an
            ' unchanged woman. In that case NonWicWomanId on the wrapper must already hold her id
            ' for the infants and the reload below. After a save the wrapper takes the Woman's id,
            ' which covers a newly inserted woman.
            If Not nonWicWomanInfantInfo.Woman Is Nothing Then
                DBHelper.Save(nonWicWomanInfantInfo.Woman)
                nonWicWomanInfantInfo.NonWicWomanId = nonWicWomanInfantInfo.Woman.NonWicWomanId
            End If

            ' Save infants
            If Not nonWicWomanInfantInfo.Infants Is Nothing Then
                Dim infant As NonWicInfant
                ' Every infant, new or existing, is stamped with the woman's current id before the
                ' collection is saved. This way infants added together with a new woman point at
                ' the id her save produced.
                For Each infant In nonWicWomanInfantInfo.Infants
                    infant.NonWicWomanId = nonWicWomanInfantInfo.NonWicWomanId
                Next

                DBHelper.Save(nonWicWomanInfantInfo.Infants)
            End If

            ' The result is a fresh object reloaded from the database, not the argument, so the
            ' caller should replace its copy with it.
            Return GetNonWicWomanInfantInfo(nonWicWomanInfantInfo.NonWicWomanId)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Looks up the Customer row linked to this woman and returns True when at least one
    ''' InventoryIssued row exists for that customer. With id 42 it runs "SELECT CustomerId FROM
    ''' Customer WHERE Customer.NonWicWomanId=42" and then counts InventoryIssued rows for the
    ''' customer id it found. A null or zero customer id skips the count and returns False.
    ''' </summary>
    Private Function HasIssuedBreastFeedingItems(ByVal nonWicWomanId As Integer) As Boolean
        Dim count As Integer
        Dim issuedItems As Boolean = False

        Try
            Dim customerId As Object = DBHelper.ExecuteScalar("SELECT CustomerId FROM Customer WHERE Customer.NonWicWomanId=" + nonWicWomanId.ToString)

            'Wic Outreach Woman id cannot be converted to 0 if null.
            If Not customerId Is DBNull.Value AndAlso customerId <> 0 Then
                count = CType(DBHelper.ExecuteScalar("SELECT Count(*) FROM InventoryIssued WHERE CustomerID=" + Convert.ToString(customerId)), Integer)

                If count > 0 Then
                    issuedItems = True
                End If
            End If
            Return issuedItems
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes a non WIC woman and infant(s)
    ''' </summary>
    ''' <param name="nonWicWomanId">The Non WIC Woman Id</param>
    Public Sub DeleteNonWicWoman(ByVal nonWicWomanId As Integer)
        Dim nonWicWoman As New NonWicWoman

        Try
            ' The check runs before anything is deleted, so a refused delete leaves both the
            ' infant rows and the woman in place. The exception passes out through the Catch to
            ' the caller.
            If HasIssuedBreastFeedingItems(nonWicWomanId) Then
                Throw New CannotDeleteNonWicWomanException("The WIC Outreach Woman cannot be deleted. She has been issued breastfeeding items.")
            Else
                ' First delete the infant(s)
                DBHelper.ExecuteNonQuery("DELETE FROM NonWicWomanInfant WHERE NonWicWomanId=" + nonWicWomanId.ToString)

                ' With the infant rows removed, the woman is loaded by id and deleted only when
                ' Load leaves her not new, so an id with no woman row ends without error.
                nonWicWoman.NonWicWomanId = nonWicWomanId
                DBHelper.Load(nonWicWoman)
                If Not nonWicWoman.IsNew Then DBHelper.Delete(nonWicWoman)
            End If
        Catch ex As Exception
            Throw ex

        Finally
            nonWicWoman = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Get the list of Notes objects for this woman
    ''' </summary>
    ''' <returns>Populated List of Note objects</returns>
    Public Function GetNotes(ByVal NonWicWomanId As Integer) As NonWicNotes
        ' Returns every note stored under the given woman id through NonWicNoteMapping; with no
        ' notes the collection comes back empty.
        Dim Notes As New NonWicNotes()
        Dim filters As New Filters

        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("NonWicWomanId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, NonWicWomanId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            DBHelper.Search(NonWicNoteMapping.GetMappings, Notes, filters)
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

        Return Notes

    End Function

    ''' <summary>
    ''' Add a Note object 
    ''' </summary>
    ''' <returns>The Note object refreshed from the db</returns>
    Public Function SaveNote(ByVal Note As NonWicNote) As NonWicNote
        Dim RNote As New NonWicNote

        Try
            ' You can only do this after saving the Non WIC Woman
            If Note.NonWicWomanId = 0 Then Throw New Exception("Wic Outreach Woman Id is required. Operation cancelled.")

            ' The note is reloaded by its id into a fresh object, and only Text and CreateUserId
            ' are then copied from the argument. The other fields of a stored note therefore come
            ' from the database, not from the caller's object. A note with id 0 takes the same
            ' path before being saved.
            RNote.NonWicNoteId = Note.NonWicNoteId
            RNote.NonWicWomanId = Note.NonWicWomanId
            DBHelper.Load(RNote)

            ' Assign only these properties
            RNote.Text = Note.Text
            RNote.CreateUserId = Note.CreateUserId

            DBHelper.Save(RNote)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then _
                DBHelper.DatabaseConnection.Close()
        End Try

        ' Returns the object that was actually saved, carrying the fields filled by Load and Save
        ' rather than the argument's.
        Return RNote

    End Function

End Class
