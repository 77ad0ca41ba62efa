' Builds peer-group reassessment suggestions for vendors, saves the chosen changes, and offers a
' set of vendor lookups. ReassessPeerGroups and ReassessImportedPeerGroups each return a
' dsPeerGroupReassessment whose Reassessments rows carry an Update flag.
' SavePeerGroupReassessments writes only the rows with Update set. Every method goes through the
' shared DBHelper connection, and most close it in Finally only when no transaction is open, so a
' caller's open transaction keeps its connection.
Imports WIC.Vendor
Imports System.Data.SqlClient
Imports RALRIVEL.Vendor.Mapping 'REQ-552
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess
Imports RALRIVEL.Common

Namespace Global.WIC.Vendor
  Partial Public Class VendorManager
    Inherits BusinessManagerBase

#Region " Mehtods "


    ''' <summary>
    ''' Suggests a new peer group for each vendor loaded by status. For every peer-group variable it
    ''' keeps the peer group with the top match percent, sums those hits per peer group name, and
    ''' picks the best total. Vendors whose pick differs from their current code go to Reassessments
    ''' and CategoryMatching; vendors with no positive match go to NoMatches.
    ''' </summary>
    Public Function ReassessPeerGroups() As dsPeerGroupReassessment

      Dim appVendors As New Vendors_App
      Dim filters As New Filters
      Dim dsPeerGroupComparison As New System.Data.DataSet
      Dim dsPeerGroupReassessments As New dsPeerGroupReassessment
      Dim ReturnDataset As dsPeerGroupReassessment

      Dim strBufferPeerGroupName As Text.StringBuilder
      Dim strBufferSuggestedID As Text.StringBuilder
      Dim i As Integer
      Dim arrPeerMatching() As String
      Dim strBufferPeerGroupMatching As Text.StringBuilder
      Dim dsPeerGroupVariable As System.Object
      Dim HighestMatches As System.Collections.Specialized.NameValueCollection
      Dim intMaxCategories As Integer
      Dim intVendor As Integer
      Dim intColHeading As Integer
      Dim dbIndex As Integer
      Dim dbMatchingPercent, dbHighestMatchingPercent As Decimal
      Dim intCurrentIDX, intSuggestedIDX As Integer
      Dim dtMatching As DataTable

      Dim ex As Exception


      Try
        ' Both filters use OrEqual, so vendors whose CurrentStatus is either 3 or 7 are loaded.
        filters.Add(New Filter("CurrentStatus", OperatorType.Equal, "3"), ComparerType.OrEqual)
        filters.Add(New Filter("CurrentStatus", OperatorType.Equal, "7"), ComparerType.OrEqual)

        DBHelper.Search(VendorMapping.GetMappings, appVendors, filters)


        ' The result is read by position below: table 0 maps PeerGroup code (column 0) to
        ' PeerGroupName (column 1), table 1 lists variables, and table 2 holds per-vendor,
        ' per-variable match rows.
        dsPeerGroupComparison = Me.GetPeerGroupMatchingPercentage(appVendors)

        strBufferPeerGroupName = New Text.StringBuilder
        strBufferSuggestedID = New Text.StringBuilder


        ' When table 1 is empty, Max returns DBNull, which is not numeric, so no vendor is
        ' evaluated and the returned dataset has no CategoryMatching table.
        dsPeerGroupVariable = dsPeerGroupComparison.Tables(1).Compute("Max(VariableID)", "")

        If IsNumeric(dsPeerGroupVariable) Then

          HighestMatches = New System.Collections.Specialized.NameValueCollection
          'this collection is the index for the peer group matches, the value assoiciated with a given key will contain the
          'the highest percent match for the given matched variable to that key
          strBufferPeerGroupMatching = New Text.StringBuilder

          'get the highest number of category matches
          intMaxCategories = 0
          ' The largest enum value sets the number of category columns, not the count of enum
          ' members.
          For Each pgEnum As Integer In System.Enum.GetValues(GetType(PeerGroupEvaluationCategories))
            If pgEnum > intMaxCategories Then intMaxCategories = CInt(pgEnum)
          Next

          'adjust array size for the VendorID and SuggestedPeerGroup columns after the categories
          ReDim arrPeerMatching(intMaxCategories + 2)


          'Set up dataset structure to display PG comparison values
          With dsPeerGroupReassessments.Tables.Add("CategoryMatching").Columns
            ' Columns are named "0".."max" and default to "N/A", so a category with no match shows
            ' "N/A" in the added row.
            For col As Integer = 0 To intMaxCategories
              .Add(col.ToString).DefaultValue = "N/A"
            Next
            .Add("VendorID")
            .Add("SuggestedPeerGroup")

          End With
          dsPeerGroupReassessments.Tables("CategoryMatching").AcceptChanges()

          For intVendor = 0 To appVendors.Count - 1
            'Clear data accumulators for new loop
            HighestMatches.Clear()
            ' Both accumulators are reset per vendor so one vendor's matches never carry into the
            ' next.
            Array.Clear(arrPeerMatching, 0, arrPeerMatching.Length)

            'get categories for each matching PG variable for each vendor
            For intColHeading = 1 To CType(dsPeerGroupVariable, Int32)
              dtMatching = dsPeerGroupComparison.Tables(2)
              ' The vendor ID is quoted as text while VariableID is compared as a number; this
              ' filter is reused by Compute and then narrowed.
              dtMatching.DefaultView.RowFilter = "VendorID = '" & appVendors.Item(intVendor).VendorId & "' And VariableID = " & intColHeading.ToString

              If dtMatching.DefaultView.Count > 0 Then
                ' Max is taken over the same vendor-and-variable rows, giving the best match
                ' percent for this variable alone.
                dbHighestMatchingPercent = dtMatching.Compute("Max(MatchPercent)", dtMatching.DefaultView.RowFilter)
                'if there are no matching peer groups to the extent that the current PG matched the vendor
                ' THEN cl-compliance will recommend the differnt peer group to the vendor.
                If dbHighestMatchingPercent > 0 Then
                  'create filter for all matching conditions for a given vendor to save their name and percent in the collection
                  dtMatching.DefaultView.RowFilter &= " And MatchPercent = " & dbHighestMatchingPercent

                  'we only care about the peergroup name
                  If IsNothing(HighestMatches.Item(dtMatching.DefaultView(0).Item(2))) Then     'If no value has been received then we add the new PG name and percent matched
                    ' The key is the peer group name in column 2 and the value is column 5 of that
                    ' row, so each peer group's value grows once per variable it tops.
                    HighestMatches.Add(dtMatching.DefaultView(0).Item(2), CDec(dtMatching.DefaultView(0).Item(5)))
                  Else 'we accumulate matching conditions to the same key if it has already received a value
                    HighestMatches.Item(dtMatching.DefaultView(0).Item(2)) = CDec(HighestMatches.Item(dtMatching.DefaultView(0).Item(2))) + CDec(dtMatching.DefaultView(0).Item(5))
                  End If

                  ' The category slot is variable number minus one; a best of 87.4 for peer group
                  ' A gives "87% match, A". Math.Round rounds halves to even, so 86.5 shows as 86.
                  arrPeerMatching(intColHeading - 1) = CStr(Math.Round(dbHighestMatchingPercent)) & "% match, " & dtMatching.DefaultView(0).Item(2)

                End If

              End If
              dtMatching = Nothing
            Next


            'save vendors who have matching PeerGroups with higher percents
            If HighestMatches.HasKeys Then
              ' The running best name and best total restart for each vendor.
              strBufferPeerGroupMatching.Length = 0
              dbMatchingPercent = 0
              'Find the highest percent matching PG based on the number of conditions matched
              For dbIndex = 0 To HighestMatches.Count - 1
                ' A key is considered when no name has been chosen yet or its total is at least
                ' the current best.
                If strBufferPeerGroupMatching.Length = 0 OrElse CDec(HighestMatches.Item(dbIndex)) >= dbMatchingPercent Then
                  ' On an equal total the name only changes when a best already exists above zero
                  ' and the candidate has a lower PeerGroup code.
                  If CDec(HighestMatches.Item(dbIndex)) = dbMatchingPercent Then
                    'if matching percentage is the same but the matched peer group has a larger peergroup code
                    'then we cannot recommend changing the vendor to a PG with a larger peer group code
                    'this is to demote vendors to a higher peer group i.e. lower peer group codes
                    If dbMatchingPercent > 0 Then
                      ' Both codes are read from table 0 through its view filter, which is cleared
                      ' afterwards so later lookups start unfiltered.
                      dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = "PeerGroupName = '" & strBufferPeerGroupMatching.ToString & "'"
                      intCurrentIDX = CInt(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroup"))
                      dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = "PeerGroupName = '" & HighestMatches.GetKey(dbIndex) & "'"
                      intSuggestedIDX = CInt(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroup"))
                      ' Example: A and B both total 150, A has code 3 and B code 2; B replaces A
                      ' because 2 < 3.
                      If intSuggestedIDX < intCurrentIDX Then
                        strBufferPeerGroupMatching.Length = 0
                        strBufferPeerGroupMatching.Append(HighestMatches.GetKey(dbIndex))
                        dbMatchingPercent = HighestMatches.Item(dbIndex)
                      End If
                      dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = ""
                    End If
                  Else
                    ' A strictly higher total always replaces the current best.
                    strBufferPeerGroupMatching.Length = 0
                    strBufferPeerGroupMatching.Append(HighestMatches.GetKey(dbIndex))
                    dbMatchingPercent = HighestMatches.Item(dbIndex)
                  End If
                End If
              Next
              ' If the vendor's current peer group ties the best total, it is chosen instead,
              ' which makes the suggested code equal the current one and so records no change.
              dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = ("PeerGroup = " & appVendors.Item(intVendor).PeerGroupCode)
              If dsPeerGroupComparison.Tables(0).DefaultView.Count > 0 Then
                If Not IsNothing(HighestMatches.Item(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroupName"))) Then
                  If HighestMatches.Item(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroupName")) = dbMatchingPercent Then
                    strBufferPeerGroupMatching.Length = 0
                    strBufferPeerGroupMatching.Append(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroupName"))
                    dbMatchingPercent = HighestMatches.Item(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroupName"))
                  End If
                End If
              End If
              dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = ""

              strBufferPeerGroupName.Length = 0
              strBufferSuggestedID.Length = 0
              ' One pass over table 0 finds the current peer group's name (by code) and the
              ' suggested peer group's code (by name), and stops once both are found.
              For i = 0 To dsPeerGroupComparison.Tables(0).Rows.Count - 1
                If dsPeerGroupComparison.Tables(0).Rows(i)(0) = appVendors.Item(intVendor).PeerGroupCode Then
                  strBufferPeerGroupName.Append(dsPeerGroupComparison.Tables(0).Rows(i)(1))
                  If strBufferSuggestedID.Length > 0 Then Exit For
                End If
                'check to see if we have the suggested PG
                If dsPeerGroupComparison.Tables(0).Rows(i)(1) = strBufferPeerGroupMatching.ToString Then
                  strBufferSuggestedID.Append(dsPeerGroupComparison.Tables(0).Rows(i)(0))
                  If strBufferPeerGroupName.Length > 0 Then Exit For
                End If
              Next

              'collect record for reassessment only if different PG is suggested
              If IsNumeric(strBufferSuggestedID.ToString) Then

                If CDbl(strBufferSuggestedID.ToString) <> appVendors.Item(intVendor).PeerGroupCode Then

                  ' The last two array slots receive VendorID and the suggested name, filling the
                  ' two columns added after the categories.
                  arrPeerMatching(arrPeerMatching.Length - 2) = appVendors.Item(intVendor).VendorId
                  arrPeerMatching(arrPeerMatching.Length - 1) = strBufferPeerGroupMatching.ToString

                  dsPeerGroupReassessments.Tables("CategoryMatching").Rows.Add(arrPeerMatching)

                  ' The final True is the Update flag that SavePeerGroupReassessments filters on,
                  ' so each suggestion is selected for saving by default.
                  dsPeerGroupReassessments.Reassessments.Rows.Add( _
                        appVendors.Item(intVendor).VendorId, _
                        appVendors.Item(intVendor).StampNumber, _
                        appVendors.Item(intVendor).TradeName, _
                        strBufferPeerGroupName.ToString(), _
                        strBufferPeerGroupMatching.ToString(), _
                        appVendors.Item(intVendor).PeerGroupCode, _
                        strBufferSuggestedID.ToString(), True)

                End If

              End If

              'save vendors who do not have matching PeerGroups with higher percents
            Else
              ' Vendors with no positive match anywhere are listed with their current peer group
              ' name, left blank if their code is not in table 0.
              strBufferPeerGroupName.Length = 0
              dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = ("PeerGroup = " & appVendors.Item(intVendor).PeerGroupCode)
              If dsPeerGroupComparison.Tables(0).DefaultView.Count > 0 Then
                strBufferPeerGroupName.Append(dsPeerGroupComparison.Tables(0).DefaultView(0)("PeerGroupName"))
              End If

              dsPeerGroupComparison.Tables(0).DefaultView.RowFilter = Nothing

              dsPeerGroupReassessments.NoMatches.Rows.Add( _
                  appVendors.Item(intVendor).VendorId, _
                  appVendors.Item(intVendor).StampNumber, _
                  appVendors.Item(intVendor).TradeName, _
                  strBufferPeerGroupName.ToString(), _
                  appVendors.Item(intVendor).PeerGroupCode)
            End If

          Next

        End If


        ' Accepting changes makes every added row Unchanged before the dataset is returned.
        dsPeerGroupReassessments.AcceptChanges()

        ReturnDataset = dsPeerGroupReassessments

      Catch ex
        Throw ex
      Finally
        filters = Nothing
        ' The connection is closed only outside a transaction.
        If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End Try

      Return ReturnDataset
    End Function

    ''' <summary>
    ''' Writes a PeerGroupChange row for each reassessment with Update = True, all inside one
    ''' transaction, so a failure on any row rolls back every row.
    ''' </summary>
    Public Sub SavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal Reassesments As dsPeerGroupReassessment)

      Dim intIndex As Int32
      Dim cmdSavePeerGroupChangeReference As SqlCommand

      Dim ex As Exception

      Try
        Reassesments.Reassessments.DefaultView.RowFilter = "Update = True"
        ' Leaving here still runs Finally, before any transaction or command exists, which is why
        ' the command is tested for Nothing there.
        If Reassesments.Reassessments.DefaultView.Count = 0 Then Exit Sub

        DBHelper.BeginTrans()

        cmdSavePeerGroupChangeReference = New SqlCommand("", DBHelper.DatabaseConnection)
        cmdSavePeerGroupChangeReference.Transaction = DBHelper.Transaction

        With Reassesments.Reassessments
          For intIndex = 0 To .DefaultView.Count - 1

            ' A date of today or earlier applies at once: the change row gets AppliedDate and the
            ' VENDOR row's PEERGROUP is updated in the same batch. A later date only records the
            ' change, with no AppliedDate.
            If EffectiveDate <= Today Then

              cmdSavePeerGroupChangeReference.CommandText = _
              "INSERT INTO PeerGroupChange (VendorID, PeerGroup, EffectiveDate, AppliedDate, CreateUserID, CreateDtTm) VALUES (" & _
              "@VendorID, " & _
              "@PeerGroup, " & _
              "@EffectiveDate, GETDATE()," & _
              "@UserID, GETDATE()); " & _
              "UPDATE VENDOR " & _
              "SET PEERGROUP = @PeerGroup, MODIFYUSERID = @UserID, MODIFYDTTM = GETDATE() WHERE VENDORID = @VendorID;"

            Else


              cmdSavePeerGroupChangeReference.CommandText = _
              "INSERT INTO PeerGroupChange (VendorID, PeerGroup, EffectiveDate, CreateUserID, CreateDtTm) VALUES (" & _
              "@VendorID, " & _
              "@PeerGroup, " & _
              "@EffectiveDate," & _
              "@UserID, GETDATE()); "

            End If

            ' The single command is reused for every row, so the previous row's parameters must be
            ' cleared before new ones are added.
            cmdSavePeerGroupChangeReference.Parameters.Clear()
            ' VendorID and SuggestedID are read by column ordinal from the filtered view, so only
            ' flagged rows are written.
            cmdSavePeerGroupChangeReference.Parameters.AddWithValue("@VendorID", .DefaultView(intIndex).Item(.VendorIDColumn.Ordinal))
            cmdSavePeerGroupChangeReference.Parameters.AddWithValue("@PeerGroup", .DefaultView(intIndex).Item(.SuggestedIDColumn.Ordinal))
            cmdSavePeerGroupChangeReference.Parameters.AddWithValue("@EffectiveDate", EffectiveDate)
            ' Concatenating with "" turns a Nothing user into an empty string.
            cmdSavePeerGroupChangeReference.Parameters.AddWithValue("@UserID", "" & DBHelper.User)

            cmdSavePeerGroupChangeReference.ExecuteNonQuery()
          Next
        End With

        DBHelper.CommitTrans()

      Catch ex
        DBHelper.RollbackTrans()
        Throw ex
      Finally
        If DBHelper.DatabaseConnection IsNot Nothing AndAlso _
           DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
        If cmdSavePeerGroupChangeReference IsNot Nothing Then
          cmdSavePeerGroupChangeReference.Dispose()
        End If
      End Try

    End Sub


    'Peer Group Recalculation 
    Public Function ReassessImportedPeerGroups(ByVal ImportedRecordsDataset As System.Data.DataSet) As dsPeerGroupReassessment
      ' Compares peer group codes from an imported table (column 0 VendorID, column 1 peer group
      ' code) with every vendor's current code. Each vendor present in both with a different code
      ' becomes a reassessment row flagged for update.
      Dim ImportedVendorsTable As DataTable = ImportedRecordsDataset.Tables(0)
      Dim ReassessmentsDataset As New dsPeerGroupReassessment
      Dim ImportedVendorsIDs As New ArrayList
      Dim appAllVendors As New Vendors_App
      Dim boPeerGroups As New PeerGroups
      Dim intIndex As Integer
      Dim appVendor As Vendor_App
      Dim CurrentPeerGroupDesc, ImportedPeerGroupDesc As String


      For intIndex = 0 To ImportedVendorsTable.Rows.Count - 1
        ImportedVendorsIDs.Add(ImportedVendorsTable(intIndex).Item(0))
      Next

      boPeerGroups = Me.GetPeerGroups
      appAllVendors = Me.GetAllVendors(False)
      ImportedVendorsIDs = Nothing

      Try
        For Each appVendor In appAllVendors

          'select vendors in dataset that are in vendors and the imported database also if their peer group on 
          'the imported database is not same as peer group in vendors then include to reassessment records dataset
          ImportedVendorsTable.DefaultView.RowFilter = "VendorID = " & appVendor.VendorId

          ' The VendorID filter is unquoted, so it compares as a number; vendors absent from the
          ' import are skipped.
          If ImportedVendorsTable.DefaultView.Count > 0 AndAlso Not appVendor.PeerGroupCode = ImportedVendorsTable.DefaultView(0).Item(1) Then

            CurrentPeerGroupDesc = String.Empty
            ' If several peer groups share a code, the last match supplies the description; an
            ' unknown code leaves it empty.
            For intIndex = 0 To boPeerGroups.Count - 1
              If boPeerGroups(intIndex).PeerGroupCode = appVendor.PeerGroupCode Then
                CurrentPeerGroupDesc = boPeerGroups(intIndex).Description
              End If
            Next

            ImportedPeerGroupDesc = String.Empty
            For intIndex = 0 To boPeerGroups.Count - 1
              If boPeerGroups(intIndex).PeerGroupCode = ImportedVendorsTable.DefaultView(0).Item(1) Then
                ImportedPeerGroupDesc = boPeerGroups(intIndex).Description
              End If
            Next

            ' The imported code becomes the suggested ID, and True marks the row for
            ' SavePeerGroupReassessments.
            ReassessmentsDataset.Reassessments.AddReassessmentsRow(appVendor.VendorId, appVendor.StampNumber, appVendor.TradeName, _
                                                                   CurrentPeerGroupDesc, ImportedPeerGroupDesc, _
                                                                   CStr(appVendor.PeerGroupCode), _
                                                                   ImportedVendorsTable.DefaultView(0).Item(1), True)
          End If

        Next
      Catch ex As Exception
        Throw ex
      End Try

      ReassessmentsDataset.AcceptChanges()

      Return ReassessmentsDataset

    End Function

    'REQ-726
    Public Function SaveViolationClassification(ByVal vdsViolationClassification As dsViolationClassification) As String
      Dim moVC As ViolationClassification
      Try
        DBHelper.BeginTrans()

        moVC = New ViolationClassification(vdsViolationClassification)
        With moVC
          .SaveViolationClassification()

        End With

        DBHelper.CommitTrans()

        ' The value is read after the commit, so it reflects any change the save made to the
        ' passed dataset.
        SaveViolationClassification = vdsViolationClassification.dtViolationClassification.Rows(0).Item("ViolationClassification")
      Catch ex As Exception
        DBHelper.RollbackTrans()
        Throw ex
      Finally
        If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End Try
    End Function

    'REQ-726
    Private Sub DeleteViolationClassification(ByVal id As Integer)
      Dim moVC As ViolationClassification
      Try
        moVC = New ViolationClassification
        With moVC
          .DeleteViolationClassification(id)
        End With
      Catch ex As Exception
        Throw ex
      Finally
      End Try
    End Sub


    Public Function GetComplianceBuyInvestigator() As DataSet
      Try
        Dim sSQL As String

        ' First and last names are joined with a space into a single Name column.
        sSQL = " SELECT " & _
              "[ComplianceBuyInvestigatorID]," & _
              "[FirstName]+ ' ' + [LastName] as Name," & _
              "[CreateUserID]  " & _
              ",[CreateDtTm]," & _
              "[ModifyUserID]," & _
              "[ModifyDtTm] " & _
         " FROM [dbo].[ComplianceBuyInvestigator] "

        Return DBHelper.ExecuteDataSet(sSQL)
      Catch ex As Exception
        Throw ex
      Finally
        If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End Try
    End Function

    Public Function NeedToBeReissuedVendorStamps(ByVal pVendorID As String) As DataSet

      Try
        Dim ds As DataSet
        ' Returns at most the one stamp with the latest ISSUEDDATE; single quotes in the ID are
        ' doubled inside the literal.
        ds = DBHelper.ExecuteDataSet("SELECT TOP 1 * FROM VENDORSTAMP WHERE VENDORID = '" & Replace(pVendorID, "'", "''") & "' ORDER BY ISSUEDDATE DESC")
        Return ds
      Catch ex As Exception
        Throw ex
      End Try

    End Function

    Public Function GetContractPeriodDates(ByVal VendorID As String) As DataSet
      Try
        Dim strSQL As String
        Dim dsContractPeriodDates As DataSet

        strSQL = ""

        strSQL += "select CONTRACTDATE from " & vbCrLf
        strSQL += " (" & vbCrLf
        ' Style 101 gives mm/dd/yyyy, so each range reads like "01/01/2020 - 12/31/2020"; DISTINCT
        ' removes duplicate ranges.
        strSQL += " Select   distinct  CONVERT(VARCHAR(10),CONTRACTSTARTDATE,101) + ' - ' + CONVERT(VARCHAR(10),CONTRACTENDDATE,101) AS  CONTRACTDATE," & vbCrLf
        strSQL += " CONTRACTSTARTDATE,  CONTRACTENDDATE     FROM APPVENDOR " & vbCrLf
        strSQL += " WHERE VENDORID ='" & Replace(VendorID, "'", "''") & "'   " & vbCrLf
        strSQL += " ) A" & vbCrLf
        ' The inner query keeps the raw dates so ranges sort by real end date and then start date,
        ' not as text.
        strSQL += " order by CONTRACTENDDATE, CONTRACTSTARTDATE" & vbCrLf

        dsContractPeriodDates = DBHelper.ExecuteDataSet(strSQL)
        Return dsContractPeriodDates
      Catch ex As Exception
        Throw ex
      End Try

    End Function

    Public Function GetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date) As DataSet
      Try


        Dim moLookupCmd As SqlClient.SqlCommand
        Dim dsResults As DataSet

        moLookupCmd = New SqlClient.SqlCommand("uspVendorGetEventsandActivities")
        moLookupCmd.CommandType = CommandType.StoredProcedure

        moLookupCmd.Parameters.Add("@pVendorID", SqlDbType.VarChar).Value = pVendorID

        ' Date.MinValue or Date.MaxValue is sent as DBNull rather than as a date, for both the
        ' start and end bounds.
        moLookupCmd.Parameters.Add("@pStartDate", SqlDbType.DateTime).Value = IIf(pStartDate = Date.MinValue OrElse pStartDate = Date.MaxValue, DBNull.Value, pStartDate)
        moLookupCmd.Parameters.Add("@pEndDate", SqlDbType.DateTime).Value = IIf(pEndDate = Date.MinValue OrElse pEndDate = Date.MaxValue, DBNull.Value, pEndDate)

        'Event Type filter
        moLookupCmd.Parameters.Add("@pEvents", SqlDbType.VarChar).Value = pEvents
        'Activity Purpose filter
        moLookupCmd.Parameters.Add("@pActivities", SqlDbType.VarChar).Value = pActivities

        dsResults = DBUtil.ExecuteDataSet(moLookupCmd, DBHelper.DatabaseConnection)
        GetEventsandActivities = DBUtil.TransformDataSet(dsResults, 0, True)

      Catch ex As Exception
        Throw ex
      Finally
        If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End Try
    End Function

    ''REQ-1209
    Public Function GetEventbyFollowupActivity(ByVal FollowupActivityID As Int32) As EventRelationships
      Dim EventRelationshipdt As New EventRelationships
      Dim objFilters As Filters
      Try
        objFilters = New Filters
        ' Loads event relationships whose FollowupActivityId equals the given ID through the
        ' mapped search.
        objFilters.Add(New Filter("FollowupActivityId", OperatorType.Equal, FollowupActivityID), ComparerType.Equal)
        DBHelper.Search(EventRelationshipMapping.GetMappings, EventRelationshipdt, objFilters)

        Return EventRelationshipdt
      Catch ex As Exception
        Throw ex
      Finally
        If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
          DBHelper.DatabaseConnection.Close()
        End If
      End Try

    End Function

    ''REQ-1229
    Public Function GetEventLogSubTabs() As DataSet
      Dim moLookupCmd As SqlClient.SqlCommand


      Try

        moLookupCmd = New SqlClient.SqlCommand("uspVendorGetEventLogSubTabs")

        moLookupCmd.CommandType = CommandType.StoredProcedure
        ' The raw result is passed through TransformDataSet with the same arguments as
        ' GetEventsandActivities before it is returned.
        GetEventLogSubTabs = DBUtil.ExecuteDataSet(moLookupCmd, DBHelper.DatabaseConnection)

        GetEventLogSubTabs = DBUtil.TransformDataSet(GetEventLogSubTabs, 0, True)
      Catch ex As Exception
        Throw ex
      End Try
    End Function

#End Region

  End Class

End Namespace
