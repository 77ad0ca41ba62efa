' Reads and writes vendor data for VendorManager: vendor images through stored procedures, a
' day-of-month rule for the over-50 vendor price run, MAR values carried into new EBTMAR rows,
' vendor price lists, and owner contact records. Most methods share DBHelper's connection and
' transaction. When DBHelper.inTransaction is true they join the open transaction and leave the
' connection open; otherwise they close the connection in their Finally block.
' SaveVendorImageAndOccurence saves an event or follow-up activity and then the image in one
' transaction, passing the new occurrence ID into the image. The image methods roll back any open
' transaction before rethrowing an error.
Option Explicit On

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.FoodInstruments
Imports WIC.Vendor.Mapping
Imports WIC.PrineTix

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Vendor Images"
    ''' <summary>
    ''' Returns a list of VendorImages as a dataset. 
    ''' If pLoadImageData is specified as True, then CONTENT data is returned in the select. Otherwise, CONTENT is not returned in the select.
    ''' </summary>
    Function GetVendorImages(Optional ByVal pVendorIds As String = Nothing, Optional ByVal pEventTypeIds As String = Nothing, Optional ByVal pOccurenceIds As String = Nothing, Optional ByVal pAddedDate As Object = Nothing, Optional ByVal pStartDate As Object = Nothing, Optional ByVal pEndDate As Object = Nothing, Optional ByVal pLoadImageData As Object = Nothing, Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet
        ' Declared outside the Try so the Finally block can dispose the command even when a later
        ' step throws.
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            cmd = New SqlClient.SqlCommand("dbo.uspVendorGetVendorImages")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 60 'seconds

            ' Each filter is sent only when a non-empty value is given, so an omitted filter is
            ' simply not passed to the stored procedure.
            If Not pVendorIds Is Nothing AndAlso pVendorIds.Length > 0 Then
                cmd.Parameters.Add("@pVendorIds", SqlDbType.VarChar).Value = pVendorIds
            End If
            If Not pEventTypeIds Is Nothing AndAlso pEventTypeIds.Length > 0 Then
                cmd.Parameters.Add("@pEventTypeIds", SqlDbType.VarChar).Value = pEventTypeIds
            End If
            If Not pOccurenceIds Is Nothing AndAlso pOccurenceIds.Length > 0 Then
                cmd.Parameters.Add("@pOccurenceIds", SqlDbType.VarChar).Value = pOccurenceIds
            End If
            ' The dates are typed As Object so Nothing means no filter; only a boxed DateTime adds
            ' the parameter, so a date passed as a string is silently ignored.
            If TypeOf (pAddedDate) Is DateTime Then
                cmd.Parameters.Add("@pAddedDate", SqlDbType.DateTime).Value = pAddedDate
            End If
            If TypeOf (pStartDate) Is DateTime Then
                cmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = pStartDate
            End If
            If TypeOf (pEndDate) Is DateTime Then
                cmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = pEndDate
            End If
            If Not pUseSingleTableView Is Nothing AndAlso TypeOf (pUseSingleTableView) Is Boolean Then
                ' Boolean And 1 maps True (-1 in VB) to 1 and False to 0, so the bit parameter
                ' gets 1 or 0.
                cmd.Parameters.Add("@pUseSingleTableView", SqlDbType.Bit).Value = CByte(pUseSingleTableView And 1)
            End If

            ' Passes the type names "VendorImages" and "VendorImage" as the dataset and table name
            ' parameters.
            cmd.Parameters.Add("@pDatasetName", SqlDbType.VarChar).Value = GetType(VendorImages).Name
            cmd.Parameters.Add("@pTableNames", SqlDbType.VarChar).Value = GetType(VendorImage).Name

            'Add the Select Columns option
            Dim mappings As FieldMappings
            ' Only a Boolean True loads the image bytes; Nothing, False or any non-Boolean value
            ' takes the Else branch. Both branches build the same mappings and differ only in the
            ' column passed to GetColumnsForSelect.
            If TypeOf (pLoadImageData) Is Boolean AndAlso pLoadImageData Then
                'if true then we need to include all columns in the mapping.
                mappings = VendorImageMapping.GetMappings()
                cmd.Parameters.Add("@pSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetColumnsForSelect(mappings)
            Else
                'Leave out the Contents column when obtaining the list of columns for Select
                mappings = VendorImageMapping.GetMappings()
                cmd.Parameters.Add("@pSelectColumns", SqlDbType.VarChar).Value = DBUtil.GetColumnsForSelect(mappings, "CONTENTS")
            End If

            Dim ds As DataSet

            ' Both branches run the same call, but a SqlClient command on a connection with a
            ' pending local transaction must carry that transaction or execution fails.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
                ds = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection))
            Else
                ds = DBUtil.TransformDataSet(DBUtil.ExecuteDataSet(cmd, DBHelper.DatabaseConnection))
            End If
            Return ds
        Catch ex As Exception
            ' A failure here rolls back the caller's whole transaction, not just this read, so
            ' their earlier writes are lost too.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' The connection is closed only outside a transaction, because closing it would end
            ' the transaction that later calls still share.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            If Not (cmd Is Nothing) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Saves at most one occurrence, with the event taking precedence over the follow-up activity
    ''' if both are given, then saves the image against the resulting occurrence ID. Returns the
    ''' image object as returned by SaveVendorImage, or Nothing if no image was given.
    ''' </summary>
    Function SaveVendorImageAndOccurence(Optional ByVal pVendorEvent As VendorEvent = Nothing, Optional ByVal pFollowupActivity As FollowupActivity = Nothing, Optional ByVal pVendorImage As VendorImage = Nothing, Optional ByVal pModifyUserId As String = Nothing) As VendorImage

        Dim ta As Occurence = Nothing
        ' Integer.MinValue marks that no occurrence was saved, so the image keeps whatever
        ' OccurenceId it already had.
        Dim occId As Integer = Integer.MinValue
        Try
            ' Inside a caller's transaction it uses SaveEvent and SaveFollowupActivity and leaves
            ' the commit to the caller. Otherwise it opens its own transaction and calls
            ' SaveOccurence directly.
            If DBHelper.inTransaction Then
                If Not (pVendorEvent Is Nothing) Then
                    pVendorEvent = SaveEvent(pVendorEvent)
                    occId = pVendorEvent.OccurenceID
                ElseIf Not (pFollowupActivity Is Nothing) Then
                    ' The parent occurrence is read first so the activity records whether its
                    ' parent is an event before it is saved.
                    ta = GetOccurenceAndActivities(pFollowupActivity.ParentID)
                    pFollowupActivity.ParentIsAnEvent = ta.IsEvent
                    pFollowupActivity = SaveFollowupActivity(pFollowupActivity)
                    occId = pFollowupActivity.OccurenceID
                End If
                If Not pVendorImage Is Nothing Then
                    ' Example: if the event save returns OccurenceID 42, the image is saved with
                    ' 42. With neither event nor activity given, occId stays Integer.MinValue and
                    ' the image's own ID is used.
                    pVendorImage.OccurenceId = If(Not occId = Integer.MinValue, occId, pVendorImage.OccurenceId)
                    pVendorImage = SaveVendorImage(pVendorImage, pModifyUserId)
                End If
            Else
                ' Both saves share this transaction, so an image failure also undoes the
                ' occurrence saved just before it.
                DBHelper.BeginTrans()
                If Not (pVendorEvent Is Nothing) Then
                    pVendorEvent = CType(SaveOccurence(pVendorEvent, pVendorEvent.ParentID, pVendorEvent.ParentIsAnEvent), WIC.Vendor.VendorEvent)
                    occId = pVendorEvent.OccurenceID
                ElseIf Not (pFollowupActivity Is Nothing) Then
                    ta = GetOccurenceAndActivities(pFollowupActivity.ParentID)
                    pFollowupActivity.ParentIsAnEvent = ta.IsEvent
                    pFollowupActivity = CType(SaveOccurence(pFollowupActivity, pFollowupActivity.ParentID, pFollowupActivity.ParentIsAnEvent), WIC.Vendor.FollowupActivity)
                    occId = pFollowupActivity.OccurenceID
                End If
                If Not pVendorImage Is Nothing Then
                    pVendorImage.OccurenceId = If(Not occId = Integer.MinValue, occId, pVendorImage.OccurenceId)
                    pVendorImage = SaveVendorImage(pVendorImage, pModifyUserId)
                End If
                ' Committed only after both the occurrence and the image saves have succeeded.
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            ' Rolls back whichever transaction is open, the caller's or the one begun above.
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw (ex)
        Finally
            ta = Nothing
        End Try

        Return pVendorImage
    End Function

    ''' <summary>
    ''' Does nothing when pVendorImage is Nothing. Otherwise it returns the same object it was
    ''' given, with no values read back from the database.
    ''' </summary>
    Function SaveVendorImage(Optional ByVal pVendorImage As VendorImage = Nothing, Optional ByVal pModifyUserId As String = Nothing) As VendorImage
        Dim cmd As SqlClient.SqlCommand = Nothing

        Try
            If Not (pVendorImage Is Nothing) Then

                cmd = New SqlClient.SqlCommand("dbo.uspVendorSaveVendorImage")
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = 60 'seconds

                ' Each column is sent only when it has a value; empty strings, empty byte arrays
                ' and unset fields are not passed at all.
                If Not pVendorImage.VendorId Is Nothing AndAlso pVendorImage.VendorId.Length > 0 Then
                    cmd.Parameters.Add("@pVendorId", SqlDbType.VarChar).Value = pVendorImage.VendorId
                End If
                ' Comparing to Nothing tests for DateTime's default value, so an image with no
                ' AddedDate set does not send the parameter.
                If Not pVendorImage.AddedDate = Nothing Then
                    cmd.Parameters.Add("@pAddedDate", SqlDbType.DateTime).Value = pVendorImage.AddedDate
                End If
                If Not pVendorImage.DocumentImageTypeCd Is Nothing AndAlso pVendorImage.DocumentImageTypeCd.Length > 0 Then
                    cmd.Parameters.Add("@pDocumentImageTypeCd", SqlDbType.VarChar).Value = pVendorImage.DocumentImageTypeCd
                End If
                If Not pVendorImage.Comments Is Nothing AndAlso pVendorImage.Comments.Length > 0 Then
                    cmd.Parameters.Add("@pComments", SqlDbType.VarChar).Value = pVendorImage.Comments
                End If
                If Not pVendorImage.Contents Is Nothing AndAlso pVendorImage.Contents.Length > 0 Then
                    cmd.Parameters.Add("@pContents", SqlDbType.VarBinary).Value = pVendorImage.Contents
                End If
                If Not pVendorImage.SHA512Hash Is Nothing AndAlso pVendorImage.SHA512Hash.Length > 0 Then
                    cmd.Parameters.Add("@pSHA512Hash", SqlDbType.VarBinary).Value = pVendorImage.SHA512Hash
                End If
                If Not pVendorImage.DocFileExtension Is Nothing AndAlso pVendorImage.DocFileExtension.Length > 0 Then
                    ' The extension is stored upper-cased, e.g. "pdf" is sent as "PDF".
                    cmd.Parameters.Add("@pDocFileExtension", SqlDbType.VarChar).Value = pVendorImage.DocFileExtension.ToUpper
                End If
                ' Only positive IDs are sent, so 0 or the Integer.MinValue marker from
                ' SaveVendorImageAndOccurence results in no @pOccurenceId parameter.
                If pVendorImage.OccurenceId > 0 Then
                    cmd.Parameters.Add("@pOccurenceId", SqlDbType.Int).Value = pVendorImage.OccurenceId
                End If
                If Not pModifyUserId Is Nothing AndAlso pModifyUserId.Length > 0 Then
                    cmd.Parameters.Add("@pModifyUserId", SqlDbType.VarChar).Value = pModifyUserId
                End If

                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                Else
                    ' Outside a transaction, this single call gets its own transaction, committed
                    ' at once, so the Catch block can still roll it back on failure.
                    cmd.Transaction = DBHelper.BeginTrans
                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                    DBHelper.CommitTrans()
                End If

            End If

        Catch ex As Exception
            If DBHelper.inTransaction Then
                DBHelper.RollbackTrans()
            End If
            Throw (ex)
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            If Not (cmd Is Nothing) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
        Return pVendorImage
    End Function

    Public Sub DeleteVendorImage(ByVal vendorId As String, ByVal AddedDate As DateTime)

        ' In VB, Nothing = "" is True, so a Nothing vendorId is rejected here as well as an empty
        ' one.
        If vendorId = "" Then
            Throw New Exception("vendorId is required. Operation cancelled.")
        End If

        Try
            Dim vendorImage As New VendorImage()
            vendorImage.VendorId = vendorId
            vendorImage.AddedDate = AddedDate
            ' The image is keyed by vendor ID plus AddedDate and is loaded from that key before
            ' the delete.
            DBHelper.Load(vendorImage)

            DBHelper.Delete(vendorImage)
            vendorImage = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Determine if we should calculate the over 50 vendor prices today
    Public Function DoWeCalculateTheOver50VendorPricesToday(ByVal givenDayOfMonth As Integer) As Boolean
        ' A givenDayOfMonth past the end of the current month means its last day, e.g. 31 in a
        ' 30-day month gives the 30th.
        Dim givenday As Date = New DateTime(Now.Year, Now.Month, Math.Min(givenDayOfMonth, DateTime.DaysInMonth(Now.Year, Now.Month)))

        ' A target day falling on a weekend moves back to the Friday before it: Sunday minus 2,
        ' Saturday minus 1. Example: a 1st that falls on a Sunday becomes the last Friday of the
        ' previous month.
        If givenday.DayOfWeek = DayOfWeek.Sunday Then
            givenday = givenday.AddDays(-2)
        End If
        If givenday.DayOfWeek = DayOfWeek.Saturday Then
            givenday = givenday.AddDays(-1)
        End If

        'If Now is after 5PM then get ready to book the next days transaction
        If Now.Hour > 17 Then
            'compare with the givenday
            If Today.AddDays(1).ToShortDateString() = givenday.ToShortDateString() Then
                ' Now.Hour > 17 holds only from 18:00 on. In that window the result is True only
                ' when tomorrow is the target day. Example: with a Friday target, Thursday at
                ' 19:00 gives True and Friday at 19:00 gives False.
                Return True
            Else
                Return False
            End If
        End If


        'compare with the givenday
        If Today.ToShortDateString() = givenday.ToShortDateString() Then
            ' Before 18:00 the target is compared with today. Both sides are formatted as short
            ' date strings, so only the calendar date matters.
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the time read from a database view rather than the local clock, which the other
    ''' methods in this file use through Now.
    ''' </summary>
    Public Function GetCurrentDBDateTime() As DateTime
        Try
            Dim sqlStr As String
            sqlStr = "SELECT SystemDTTM FROM V_EOD_SYSTEMDATETIME"

            Dim dTime As DateTime = DBHelper.ExecuteScalar(sqlStr)

            Return dTime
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
#End Region

    ''' <summary>
    ''' Add Missing Mar Values to the given dataset if we have valid Mar values available
    ''' </summary>
    Public Sub AddMissingMarValues(ByVal ds As dsEBTMARCats)
        ' Each call builds its own EBTMAR with an empty dsEBTMAR, so new rows added for one peer
        ' group are saved separately from the others.
        Dim MARCats As EBTMAR
        ' Keys are Cat and PeerGroup joined with "|"; e.g. Cat 5 in peer group A gives "5|A".
        Dim marDictionary As New Dictionary(Of String, Decimal)
        Dim peerGroups As New List(Of String)

        'Collect all Mar Values and the corresponding peer group in this dictionary
        For Each aMarRow As dsEBTMARCats.MARCatsRow In ds.MARCats.Rows
            ' Only rows with a positive current MAR are collected. A second row with the same Cat
            ' and PeerGroup makes Dictionary.Add throw, which ends the method.
            If Not aMarRow.IsCurrentMarNull AndAlso aMarRow.CurrentMar > 0 Then
                marDictionary.Add(aMarRow.Cat & "|" & aMarRow.PeerGroup, aMarRow.CurrentMar)
                If (Not peerGroups.Contains(aMarRow.PeerGroup)) Then
                    'collect the peer groups that we have to load Mar Override data for
                    peerGroups.Add(aMarRow.PeerGroup)
                End If
            End If
        Next
        ' The MAR variables are reloaded for each peer group. The window runs from
        ' DaysInPastToEvaluate days before now up to now; e.g. 30 gives a 30-day window.
        For Each peerGroup As String In peerGroups
            MARCats = New EBTMAR(New dsEBTMAR)
            Dim marOverride As New EBTMAROverride(New dsEBTMAROverride)
            Dim ebtmarVariables As New EBTMARVariables(New dsEBTMARVariables)
            'Get the last override values
            ebtmarVariables.LoadMARVariables()
            'Defaulting it to today 
            Dim toDate As DateTime = Now
            Dim fromDate As DateTime = toDate.AddDays(-ebtmarVariables.MarVariables(False).DaysInPastToEvaluate)

            marOverride.LoadMAROverride(fromDate, toDate, peerGroup, True, True)
            Dim row As dsEBTMAROverride.MAROverrideRow
            'Loop through in reverse order so the look is most current to oldest.
            For rIdx As Integer = (marOverride.DataSet.Tables(0).Rows.Count - 1) To 0 Step -1
                row = marOverride.DataSet.Tables(0).Rows(rIdx)
                Dim key As String = row.Cat & "|" & peerGroup
                If marDictionary.ContainsKey(key) Then
                    'Replace with newer one from DictionaryCollection
                    row.CurrentMAR = marDictionary.Item(key)
                    MARCats.AddNewEBTMARRow(row.PeerGroup, row.UPC, row.Cat, row.Subcat, Now, row.CurrentMAR, row.CategoryMAR, Date.Now, row.CalculationMethod)
                End If
            Next
            ' SaveNewMARs runs only for peer groups that produced at least one new row.
            If MARCats.DataSet.newEBTMAR.Rows.Count > 0 Then
                MARCats.SaveNewMARs()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads MAR categories for the same DaysInPastToEvaluate window ending now. The dsEBTMARCats
    ''' it returns is the type AddMissingMarValues takes.
    ''' </summary>
    Public Function GetMissingIntialMarCategories() As dsEBTMARCats
        Dim ebtMarVariables As New EBTMARVariables(New dsEBTMARVariables)
        ebtMarVariables.LoadMARVariables()
        Dim dDate As DateTime = Now
        Dim dtStop As DateTime = dDate.AddDays(-ebtMarVariables.MarVariables(False).DaysInPastToEvaluate)
        Dim MARCats As New EBTMARCats(New dsEBTMARCats)

        MARCats.LoadMARCats(dtStop, dDate)
        Return MARCats.DataSet
    End Function

    Public Function GetCommRequestURL(ByVal processName As String) As String
        Dim SERVERNAME As String

        Try

            ' Single quotes in processName are doubled so it stays inside the SQL literal, e.g.
            ' a'b becomes a''b.
            SERVERNAME = DBHelper.ExecuteScalar("select SERVERNAME FROM COMMREQUEST WHERE PROCESSNAME='" & Replace(processName, "'", "''") & "'")

            ' A Nothing result, such as when no row matches, is returned as an empty string.
            If SERVERNAME Is Nothing Then
                SERVERNAME = ""
            End If

            Return SERVERNAME

        Catch ex As Exception
            Throw ex
        Finally
        End Try


    End Function

    Public Function GetPriceListDates(ByVal vendorId As String) As DataSet
        Dim ds As New DataSet

        Try


            ' Dates come back as mm/dd/yyyy text (style 101), newest first. Ordering uses the DATE
            ' cast because sorting that text would sort by month before year.
            ds = DBHelper.ExecuteDataSet("select convert(varchar(10),pricelistdate,101) as PriceListDate from vendorpricelist where vendorid='" & Replace(vendorId, "'", "''") & "' order by cast(pricelistdate as DATE) desc")
            Return ds

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Looks up price list items for an exact vendor and price list date. When any are found, the
    ''' food price items for the same key are attached to the first item only.
    ''' </summary>
    Public Function GetPreviousVendorPrice(ByVal vendorId As String, ByVal priceListDate As DateTime) As VendorPriceListItems

        Dim filters As Filters = New Filters
        Dim previousVendorPriceList As New VendorPriceListItems
        Dim previousVendorFoodPriceList As New VendorFoodPriceListItems

        Try

            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.[And])
            filters.Add(New Filter("PriceListDate", OperatorType.Equal, priceListDate), ComparerType.[And])

            DBHelper.Search(VendorPriceListItemMapping.GetMappings, previousVendorPriceList, filters)

            If Not previousVendorPriceList Is Nothing And previousVendorPriceList.Count > 0 Then
                previousVendorPriceList(0).VendorSurveyPriceListItems = GetVendorFoodPrices(vendorId, priceListDate)
            End If

        Catch ex As Exception

            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
        Return previousVendorPriceList
    End Function
    ''' <summary>
    ''' Uses the same vendor and date filters as GetPreviousVendorPrice, but searches the food price
    ''' list mapping.
    ''' </summary>
    Private Function GetVendorFoodPrices(ByVal vendorId As String, ByVal priceListDate As DateTime) As VendorFoodPriceListItems

        Dim filters As Filters = New Filters
        Dim vendorFoodPriceList As New VendorFoodPriceListItems
        Try

            filters.Add(New Filter("VendorId", OperatorType.Equal, vendorId), ComparerType.[And])
            filters.Add(New Filter("PriceListDate", OperatorType.Equal, priceListDate), ComparerType.[And])

            DBHelper.Search(VendorFoodPriceListItemMapping.GetMappings, vendorFoodPriceList, filters)


        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return vendorFoodPriceList

    End Function

    ''' <summary>
    ''' Runs four saves in order: contact, contact cross reference to the vendor as "Owner",
    ''' address, and address cross reference to the contact cross reference as "Phys". Then it
    ''' re-reads the owner by OwnerId.
    ''' </summary>
    Public Function SaveOwner(ByVal Owner As Owner) As Owner
        Dim savedOwner As New Owner()
        Dim sysManager As New SystemManager()

        Try
            Dim vndTitle As String
            Try
                With Owner
                    vndTitle = sysManager.ConvertTitleToVndTitle("Owner")
                    Owner.ContactID = sysManager.SaveContact(.ContactID, .Salutation, .FirstName, .MiddleInitial, .LastName, "", .Telephone, "", "", "", .SSN, "", "", .WicStoresCount, .NonWicStoresCount, Date.MinValue)
                    ' Inside the With block, .ContactID already holds the ID that SaveContact just
                    ' returned, so the new contact is the one linked to the vendor.
                    Owner.ContactCrossRefID = sysManager.SaveContactCrossRef(.ContactCrossRefID, "Vendor", .VendorId, .ContactID, "Owner", "Y", 100, vndTitle, Date.MinValue, Date.MinValue)
                    Owner.AddressID = sysManager.SaveAddress(.AddressID, .Address1, .Address2, .City, .StateCode, .ZipCode, "", "")
                    ' The cross reference ID returned on the line above is passed as a string key,
                    ' which ties the address to the owner's contact link rather than to the
                    ' contact itself.
                    Owner.AddressCrossRefID = sysManager.SaveAddressCrossRef(.AddressCrossRefID, "ContactXR", CStr(.ContactCrossRefID), .AddressID, "Phys", "Y")
                End With
                ' OwnerId is not changed by the saves above, so the reload uses the ID the caller
                ' supplied.
                savedOwner = GetOwner(CStr(Owner.OwnerId))
            Catch ex As Exception
                Throw
            End Try
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return savedOwner
    End Function

    ''' <summary>
    ''' Owners are saved one at a time in input order, and the result keeps that order. If one save
    ''' throws, no collection is returned, though the owners before it have already been saved.
    ''' </summary>
    Public Function SaveOwners(ByVal Owners As Owners) As Owners
        Dim savedOwners As New Owners()

        Try
            For Each anOwner As Owner In Owners
                Dim savedOwner As Owner
                savedOwner = SaveOwner(anOwner)
                savedOwners.Add(savedOwner)
            Next
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return savedOwners
    End Function

End Class
