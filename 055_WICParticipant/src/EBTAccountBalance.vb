' Loads a member's food-benefit account balance from an EBT reply and combines it with the
' matching issuance and void data from the local database.
' DeserializeQUALATIAAccountBalanceMessage strips the SOAP wrapper from a reply and adds each
' account entry to CurrentRemainingBenefits (pending indicator 0) or FutureRemainingBenefits (any
' other value). The Fill methods then build a comma-separated list of issuance numbers from those
' rows and pass it to stored procedures that fill the issuance and void tables. The Finish methods
' then adjust Remaining and void Quantity in memory. All methods share the dsEBTAccountBalance
' held in ds and the DBHelper connection, so the reply must be read before the Fill methods, and
' FinishIssuanceDataTable changes the Remaining values that FinishVoidDataTable later reads.
Imports Ralrivel.PrineTix
Imports System.Xml
Imports System.Xml.Serialization
Imports WIC.Common
Imports WIC.Common.BusinessManagerBase
Imports Wic.Security

Public Class EBTAccountBalance
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Thrown by FillIssuanceDataTable and FillVoidDataTable when the EBT reply has rows for a
    ''' period but none of them has a positive available quantity.
    ''' </summary>
    Public Const SPIRIT_EBT_OUTOFSYNC_MSG As String = "SPIRIT and EBT issuance databases have different issuance data."

    ''' <summary>
    ''' Shared working dataset: the reply parser writes the remaining-benefit tables and every other
    ''' method reads or fills its tables, so it must be set before any of them is called.
    ''' </summary>
    Private ds As dsEBTAccountBalance
    ''' <summary>
    ''' mUserID is set only by GetSerializedQUALATIAAccountBalanceMessage; mComputerName is stored
    ''' by the two-argument constructor, but the message builder uses its own ComputerName argument
    ''' instead.
    ''' </summary>
    Private mUserID, mComputerName As String

    Private mSTATE_ID As String = String.Empty
    Private mDEVICE_ID As String = String.Empty
    Private mTOKEN As String = String.Empty
    Private mTRANCODE As String = String.Empty
    Private mMESSAGE_TIMESTAMP As String = String.Empty
    Private mRETURN_CODE As String = String.Empty
    Private mRETURN_CODE_EXT As String = String.Empty
    Private mTERMINAL_ID As String = String.Empty
    Private mAGENCY_ID As String = String.Empty
    Private mGROUP_ID As String = String.Empty
    Private mUSER_ID As String = String.Empty
    Private mUNIQUE_MESSAGE_ID As String = String.Empty
    Private mVERSION As String = String.Empty

    ''' <summary>
    ''' Replacing the dataset through this property swaps the tables that every later call reads and
    ''' writes.
    ''' </summary>
    Public Property DataSet() As dsEBTAccountBalance
        Set(ByVal value As dsEBTAccountBalance)
            ds = value
        End Set
        Get
            Return ds
        End Get
    End Property

    Public ReadOnly Property UserID() As String
        Get
            Return mUserID
        End Get
    End Property

    ''' <summary>
    ''' Keeps a reference to the caller's dataset, so the rows this class adds or changes show up in
    ''' the caller's tables.
    ''' </summary>
    Public Sub New(ByVal EBTAccountBalanceDataSet As dsEBTAccountBalance, ByVal computerName As String)
        ds = EBTAccountBalanceDataSet
        mComputerName = computerName
    End Sub
    ''' <summary>
    ''' Leaves ds as Nothing; the DataSet property has to be assigned before calling any method that
    ''' touches the tables.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>fill the table of Remaining Benefits. Note: It doesn't fill Voided benefits(in table void benefit)</summary> 
    Public Sub FillRemainingBenefitsTable(ByVal stateWicId As String)
        Dim cmdIssuanceData As SqlClient.SqlCommand
        Dim daIssuanceData As SqlClient.SqlDataAdapter

        Dim currentIssuanceNumber As String = String.Empty
        Dim issuanceNumberCollectionCommaDelimited As String = String.Empty
        ' This local dataset shadows the ds field and only holds the stored procedure's rows;
        ' every Me.ds reference below means the shared dataset.
        Dim ds As New dsEBTAccountBalance
        Dim remainingBenefitsRow As dsEBTAccountBalance.CurrentRemainingBenefitsRow
        daIssuanceData = New SqlClient.SqlDataAdapter
        cmdIssuanceData = Nothing

        Try
            ' Filter out items which pertain to past and future issuances
            For Each remainingBenefitsRow In Me.ds.CurrentRemainingBenefits
                If CDbl(remainingBenefitsRow.AvailQuantity) > 0 AndAlso currentIssuanceNumber <> remainingBenefitsRow.IssuanceNumber Then
                    If issuanceNumberCollectionCommaDelimited = String.Empty Then
                        issuanceNumberCollectionCommaDelimited = remainingBenefitsRow.IssuanceNumber
                    Else
                        issuanceNumberCollectionCommaDelimited += "," & remainingBenefitsRow.IssuanceNumber
                    End If
                    currentIssuanceNumber = remainingBenefitsRow.IssuanceNumber
                End If
            Next

            ' The command runs on the shared DBHelper connection, which the Finally block closes
            ' afterwards unless a transaction is open.
            cmdIssuanceData = New SqlClient.SqlCommand("uspEBTGetRemainingBenefitsData", DBHelper.DatabaseConnection)

            With cmdIssuanceData
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@IssuanceNumbers", SqlDbType.VarChar).Value = issuanceNumberCollectionCommaDelimited
            End With

            daIssuanceData.SelectCommand = cmdIssuanceData

            ' The procedure's rows go into the scratch dataset rather than the shared one, so the
            ' shared table only receives the copied ID values below.
            daIssuanceData.Fill(ds.CurrentRemainingBenefits)

            ' For each fetched row, the shared row with the same IssuanceNumber and CatSubcat key
            ' gets its DistributionItemId and FoodInstrumentId; fetched rows with no match are
            ' ignored.
            For i As Integer = 0 To ds.CurrentRemainingBenefits.Rows.Count - 1
                Dim row As dsEBTAccountBalance.CurrentRemainingBenefitsRow
                row = Me.ds.CurrentRemainingBenefits.FindByIssuanceNumberCatSubcat(CStr(ds.CurrentRemainingBenefits.Rows(i)("IssuanceNumber")), CStr(ds.CurrentRemainingBenefits.Rows(i)("CatSubcat")))
                If Not row Is Nothing Then
                    row.DistributionItemId = CStr(ds.CurrentRemainingBenefits.Rows(i)("DistributionItemId"))
                    row.FoodInstrumentId = CStr(ds.CurrentRemainingBenefits.Rows(i)("FoodInstrumentId"))
                End If
            Next

            ' Remove rows from CurrentRemainingBenefits DataTable with null DistributionItemId and FoodInstrumentId
            For i As Integer = Me.ds.CurrentRemainingBenefits.Rows.Count - 1 To 0 Step -1
                ' Rows whose IDs are still both null had no match above. The loop runs from the
                ' end so that deleting a row does not shift the index of rows not yet checked.
                If IsDBNull(Me.ds.CurrentRemainingBenefits.Rows(i)("DistributionItemId")) And IsDBNull(Me.ds.CurrentRemainingBenefits.Rows(i)("FoodInstrumentId")) Then
                    Me.ds.CurrentRemainingBenefits.Rows(i).Delete()
                End If
            Next

        Catch ex As Exception

            Throw ex
        Finally
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection; the command and adapter are disposed on every path.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmdIssuanceData IsNot Nothing Then cmdIssuanceData.Dispose()
            daIssuanceData.Dispose()
        End Try

    End Sub

    ''' <summary>fill the table of Remaining Benefits. Note: It doesn't fill Voided benefits(in table void benefit)</summary> 
    Public Sub FillRemainingBenefitsTable_DirectShip(ByVal stateWicId As String)
        Dim cmdIssuanceData As SqlClient.SqlCommand
        Dim daIssuanceData As SqlClient.SqlDataAdapter
        daIssuanceData = New SqlClient.SqlDataAdapter
        cmdIssuanceData = Nothing
        Try
            ' Unlike the other Fill methods, this one queries by the member's stateWicId and does
            ' not use the remaining-benefit rows from the EBT reply.
            cmdIssuanceData = New SqlClient.SqlCommand("uspEBTGetRemainingBenefitsData_DirectShip", DBHelper.DatabaseConnection)

            With cmdIssuanceData
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = stateWicId

            End With

            daIssuanceData.SelectCommand = cmdIssuanceData

            ' DataAdapter.Fill adds to rows already in the table, merging on the primary key if
            ' the table has one, so calling this twice does not clear earlier results.
            daIssuanceData.Fill(ds.CurrentRemainingBenefits_DirectShip)
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmdIssuanceData IsNot Nothing Then cmdIssuanceData.Dispose()
            daIssuanceData.Dispose()
        End Try
    End Sub

    Public Sub FillIssuanceDataTable(ByVal currentBenefitPeriod As Boolean, ByVal stateWicId As String, ByVal householdStateWicIdCollection As String)
        Dim cmdIssuanceData As SqlClient.SqlCommand
        Dim daIssuanceData As SqlClient.SqlDataAdapter

        daIssuanceData = New SqlClient.SqlDataAdapter
        cmdIssuanceData = Nothing

        Dim currentIssuanceNumber As String = String.Empty
        Dim issuanceNumberCollectionCommaDelimited As String = String.Empty

        ' Get the current issuance number/s, filtering out items which pertain to past and future issuances
        Dim remainingBenefitsRow As dsEBTAccountBalance.CurrentRemainingBenefitsRow
        Dim futureRemainingBenefitsRow As dsEBTAccountBalance.FutureRemainingBenefitsRow

        Try
            Try
                ' An empty household list is looked up from the member table. Any failure in the
                ' lookup or the quote stripping leaves the list empty rather than stopping the
                ' method.
                If householdStateWicIdCollection = "" Then
                    householdStateWicIdCollection = GetStateWicList(stateWicId)
                End If
                ' GetStateWicList returns the IDs quoted, for example 'A', 'B'. Removing the
                ' quotes turns that into A, B before it is passed as a parameter.
                householdStateWicIdCollection = householdStateWicIdCollection.Replace("'", "")
            Catch ex As Exception
                householdStateWicIdCollection = ""
            End Try

            If currentBenefitPeriod Then
                ' The current period reads CurrentRemainingBenefits and the future period reads
                ' FutureRemainingBenefits. Both use the same positive-quantity,
                ' consecutive-duplicate rule as FillRemainingBenefitsTable.
                For Each remainingBenefitsRow In Me.ds.CurrentRemainingBenefits
                    If CDbl(remainingBenefitsRow.AvailQuantity) > 0 AndAlso currentIssuanceNumber <> remainingBenefitsRow.IssuanceNumber Then
                        If issuanceNumberCollectionCommaDelimited = String.Empty Then
                            issuanceNumberCollectionCommaDelimited = remainingBenefitsRow.IssuanceNumber
                        Else
                            issuanceNumberCollectionCommaDelimited += "," & remainingBenefitsRow.IssuanceNumber
                        End If
                        currentIssuanceNumber = remainingBenefitsRow.IssuanceNumber
                    End If
                Next
            Else
                For Each futureRemainingBenefitsRow In Me.ds.FutureRemainingBenefits
                    If CDbl(futureRemainingBenefitsRow.AvailQuantity) > 0 AndAlso currentIssuanceNumber <> futureRemainingBenefitsRow.IssuanceNumber Then
                        If issuanceNumberCollectionCommaDelimited = String.Empty Then
                            issuanceNumberCollectionCommaDelimited = futureRemainingBenefitsRow.IssuanceNumber
                        Else
                            issuanceNumberCollectionCommaDelimited += "," & futureRemainingBenefitsRow.IssuanceNumber
                        End If
                        currentIssuanceNumber = futureRemainingBenefitsRow.IssuanceNumber
                    End If
                Next
            End If

            ' If the SPIRIT and EBT issuance databases are out of sync, throw an exception
            If currentBenefitPeriod Then
                If ds.CurrentRemainingBenefits.Count And issuanceNumberCollectionCommaDelimited = String.Empty Then
                    Throw New Exception(SPIRIT_EBT_OUTOFSYNC_MSG)
                End If
            Else
                ' Future rows that exist but all have a zero or negative AvailQuantity leave the
                ' list empty, and this is reported with the out-of-sync message rather than
                ' running the query.
                If ds.FutureRemainingBenefits.Count > 0 And issuanceNumberCollectionCommaDelimited = String.Empty Then
                    Throw New Exception(SPIRIT_EBT_OUTOFSYNC_MSG)
                End If
            End If

            ' Passes the issuance list, the household list, the member ID and the period flag, so
            ' the procedure receives both the numbers and the period they belong to.
            cmdIssuanceData = New SqlClient.SqlCommand("uspEBTGetIssuanceData", DBHelper.DatabaseConnection)

            With cmdIssuanceData
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@IssuanceNumbers", SqlDbType.VarChar).Value = issuanceNumberCollectionCommaDelimited
                .Parameters.Add("@HouseholdStateWicIdCollection", SqlDbType.VarChar).Value = householdStateWicIdCollection
                .Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = stateWicId
                .Parameters.Add("@CurrentBenefits", SqlDbType.Bit).Value = currentBenefitPeriod
            End With

            daIssuanceData.SelectCommand = cmdIssuanceData
            ' The period flag picks the target table, so current and future issuance data never
            ' share a table.
            If currentBenefitPeriod Then
                daIssuanceData.Fill(ds.CurrentIssuance)
            Else
                daIssuanceData.Fill(ds.FutureIssuance)
            End If

        Catch ex As Exception

            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmdIssuanceData IsNot Nothing Then cmdIssuanceData.Dispose()
            daIssuanceData.Dispose()
        End Try
    End Sub
    'Get all the StateWicid's of HouseholdId
    Public Function GetStateWicList(ByVal StateWicId As String) As String
        Dim dataReader As IDataReader = Nothing
        Dim StateWicIds As String = ""
        Dim strSql As String = ""
        Try
            ' The batch gathers every StatewicID in the household of the given member, joined with
            ' the separator ', '.
            strSql = "  DECLARE @StatewicIDs VARCHAR(8000);  "
            ' COALESCE skips the separator for the first ID. With members A, B and C the variable
            ' becomes A', 'B', 'C, and the final SELECT wraps it as 'A', 'B', 'C'.
            strSql = strSql & " SELECT @StatewicIDs = COALESCE(@StatewicIDs + ''', ''', '') +  StatewicID  FROM "
            ' Single quotes in the given ID are doubled, so the value stays inside the quoted
            ' literal of the subquery.
            strSql = strSql & " MEMBER where HOUSEHOLDID =   (select HOUSEHOLDID from MEMBER where STATEWICID = '" & Replace(StateWicId, "'", "''") & "');"
            strSql = strSql & " select  '''' + @StatewicIDs + '''' as statewicids"

            dataReader = DBHelper.ExecuteReader(strSql)

            ' Only the first column of the first row is read; if the reader returns no row, the
            ' empty string is returned.
            If dataReader.Read() Then
                StateWicIds = CStr(dataReader(0))
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not dataReader Is Nothing Then
                dataReader.Dispose()
            End If
            ' The reader is disposed before the connection is closed, and the close is skipped
            ' while a transaction is open, the same rule the Fill methods use.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return StateWicIds
    End Function
    Public Sub FinishIssuanceDataTable(ByVal currentBenefitPeriod As Boolean)
        Dim tempRemaining As Double = 0
        Dim remainingBenefitsRow As dsEBTAccountBalance.CurrentRemainingBenefitsRow
        Dim issuanceMatchRow As dsEBTAccountBalance.CurrentIssuanceRow

        ' Future-period issuance is left unchanged; only the current period's Remaining values are
        ' adjusted.
        If Not currentBenefitPeriod Then Exit Sub

        ' EBT sends back an account balance request with cat/subcats that may not be part of the original issuance
        ' sent by SPIRIT.  Normally these cat/subcats should be added to the SPRIRIT Issuance table, but
        ' for direct ship cases the calculation of amount issued gets too complicated to automatically add these 
        ' cat/subcats to the SPIRIT Issuance table.  Because this is the edge case and rare we'll not add these cat/subcats
        ' to the SPIRIT Issuance table for the Food Instrument window display.
        For Each remainingBenefitsRow In ds.CurrentRemainingBenefits
            ' CatSubcat is split by position, with characters 1–2 as the category and 3–5 as the
            ' subcategory ("02001" gives "02" and "001"), and only the non-direct-ship issuance
            ' row is matched.
            issuanceMatchRow = ds.CurrentIssuance.FindByPK_CategoryPK_SubCategoryDirectShip(Mid(remainingBenefitsRow.CatSubcat, 1, 2), Mid(remainingBenefitsRow.CatSubcat, 3, 3), False)

            If issuanceMatchRow IsNot Nothing Then
                ' Remaining is increased, not replaced. Remaining "3" plus AvailQuantity "2.5"
                ' stores "5.5", so calling this twice for the same data adds the balance twice.
                tempRemaining = Convert.ToDouble(issuanceMatchRow.Remaining) + Convert.ToDouble(remainingBenefitsRow.AvailQuantity)
                issuanceMatchRow.Remaining = CStr(tempRemaining)
            End If
        Next
    End Sub

    Public Sub FillVoidDataTable(ByVal currentBenefitPeriod As Boolean, ByVal stateWicId As String)
        Dim cmdIssuanceData As SqlClient.SqlCommand
        Dim daIssuanceData As SqlClient.SqlDataAdapter
        daIssuanceData = New SqlClient.SqlDataAdapter
        cmdIssuanceData = Nothing

        Dim currentIssuanceNumber As String = String.Empty
        Dim issuanceNumberCollectionCommaDelimited As String = String.Empty

        ' Get the current issuance number/s, filtering out items which pertain to past and future issuances
        Dim remainingBenefitsRow As dsEBTAccountBalance.CurrentRemainingBenefitsRow
        Dim futureRemainingBenefitsRow As dsEBTAccountBalance.FutureRemainingBenefitsRow

        Try
            ' Builds the same issuance list as FillIssuanceDataTable, from the current or the
            ' future remaining-benefit table.
            If currentBenefitPeriod Then
                For Each remainingBenefitsRow In Me.ds.CurrentRemainingBenefits
                    If CDbl(remainingBenefitsRow.AvailQuantity) > 0 AndAlso currentIssuanceNumber <> remainingBenefitsRow.IssuanceNumber Then
                        If issuanceNumberCollectionCommaDelimited = String.Empty Then
                            issuanceNumberCollectionCommaDelimited = remainingBenefitsRow.IssuanceNumber
                        Else
                            issuanceNumberCollectionCommaDelimited += "," & remainingBenefitsRow.IssuanceNumber
                        End If
                        currentIssuanceNumber = remainingBenefitsRow.IssuanceNumber
                    End If
                Next
            Else
                For Each futureRemainingBenefitsRow In Me.ds.FutureRemainingBenefits
                    If CDbl(futureRemainingBenefitsRow.AvailQuantity) > 0 AndAlso currentIssuanceNumber <> futureRemainingBenefitsRow.IssuanceNumber Then
                        If issuanceNumberCollectionCommaDelimited = String.Empty Then
                            issuanceNumberCollectionCommaDelimited = futureRemainingBenefitsRow.IssuanceNumber
                        Else
                            issuanceNumberCollectionCommaDelimited += "," & futureRemainingBenefitsRow.IssuanceNumber
                        End If
                        currentIssuanceNumber = futureRemainingBenefitsRow.IssuanceNumber
                    End If
                Next
            End If

            ' If the SPIRIT and EBT issuance databases are out of sync, throw an exception
            If currentBenefitPeriod Then
                If ds.CurrentRemainingBenefits.Count And issuanceNumberCollectionCommaDelimited = String.Empty Then
                    Throw New Exception(SPIRIT_EBT_OUTOFSYNC_MSG)
                End If
            Else
                If ds.FutureRemainingBenefits.Count > 0 And issuanceNumberCollectionCommaDelimited = String.Empty Then
                    Throw New Exception(SPIRIT_EBT_OUTOFSYNC_MSG)
                End If
            End If

            ' Does not pass a household list, unlike the issuance query; the void query receives
            ' only the issuance numbers, the member ID and the period flag.
            cmdIssuanceData = New SqlClient.SqlCommand("uspEBTGetVoidData", DBHelper.DatabaseConnection)

            With cmdIssuanceData
                .CommandType = CommandType.StoredProcedure
                .Parameters.Add("@IssuanceNumbers", SqlDbType.VarChar).Value = issuanceNumberCollectionCommaDelimited
                .Parameters.Add("@StateWicId", SqlDbType.VarChar).Value = stateWicId
                .Parameters.Add("@CurrentBenefits", SqlDbType.Bit).Value = currentBenefitPeriod
            End With

            daIssuanceData.SelectCommand = cmdIssuanceData

            ' Void rows go to CurrentVoid or FutureVoid by period. FinishVoidDataTable only
            ' processes CurrentVoid.
            If currentBenefitPeriod Then
                daIssuanceData.Fill(ds.CurrentVoid)
            Else
                daIssuanceData.Fill(ds.FutureVoid)
            End If
        Catch ex As Exception

            Throw ex
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmdIssuanceData IsNot Nothing Then cmdIssuanceData.Dispose()
            daIssuanceData.Dispose()
        End Try
    End Sub

    Public Sub FinishVoidDataTable(ByVal currentBenefitPeriod As Boolean)
        Dim i As Integer
        Dim tempVoidQty As Double = 0

        Dim tempInitialQuantity As Double = 0

        Dim issuanceQuantitySelectedRows() As DataRow

        ' Only the current period is calculated. Sorting both default views by category and
        ' subcategory decides the order in which issuance rows are visited.
        If currentBenefitPeriod Then
            ds.CurrentIssuance.DefaultView.Sort = "PK_Category, PK_SubCategory"
            ds.CurrentVoid.DefaultView.Sort = "PK_VoidCategory, PK_VoidSubCategory"

            Dim CurrentIssuanceView As DataView = ds.CurrentIssuance.DefaultView
            Dim CurrentVoidView As DataView = ds.CurrentVoid.DefaultView

            For i = 0 To CurrentIssuanceView.Count - 1

                ' An issuance row with no participants gets a void quantity of 0, which is still
                ' capped and written to its void row below.
                If CurrentIssuanceView(i).Item("NumParticipants") > 0 Then

                    ' Reads the void row with the same category and subcategory as the
                    ' issuance row. Without such a row the issued quantity is the base.
                    issuanceQuantitySelectedRows = ds.CurrentVoid.Select("PK_VoidCategory=" & CurrentIssuanceView(i).Item("PK_Category") & " AND " & _
                                            "PK_VoidSubCategory=" & CurrentIssuanceView(i).Item("PK_SubCategory"))
                    ' The base is Issued when there is no matching void row or its EbtIssuanceNbr
                    ' is 0; otherwise it is Remaining, which FinishIssuanceDataTable may already
                    ' have raised.
                    If issuanceQuantitySelectedRows.Count = 0 OrElse issuanceQuantitySelectedRows(0).Item("EbtIssuanceNbr") = 0 Then
                        If CurrentIssuanceView(i).Item("NumParticipants") = 1 Then
                            tempVoidQty = Convert.ToDouble(CurrentIssuanceView(i).Item("Issued"))
                        Else
                            ' The base is split evenly over the participants using Math.Round's
                            ' default round-half-to-even. Remaining 7 over 2 gives 3.5, stored as
                            ' 4, and 5 over 2 gives 2.5, stored as 2.
                            tempVoidQty = Math.Round(Convert.ToDouble(CurrentIssuanceView(i).Item("Issued")) / Convert.ToDouble(CurrentIssuanceView(i).Item("NumParticipants")), 0)
                        End If
                    Else
                        If CurrentIssuanceView(i).Item("NumParticipants") = 1 Then
                            tempVoidQty = Convert.ToDouble(CurrentIssuanceView(i).Item("Remaining"))
                        Else
                            tempVoidQty = Math.Round(Convert.ToDouble(CurrentIssuanceView(i).Item("Remaining")) / Convert.ToDouble(CurrentIssuanceView(i).Item("NumParticipants")), 0)
                        End If
                    End If
                Else
                    tempVoidQty = 0
                End If

                tempInitialQuantity = CurrentIssuanceView(i).Item("InitialQuantity")
                ' Category "19" compares against InitialQuantity divided by 100, so 2500 becomes a
                ' cap of 25.
                If CurrentIssuanceView(i).Item("PK_Category") = "19" Then
                    tempInitialQuantity = tempInitialQuantity / 100
                End If

                ' The void quantity never exceeds the cap; for example, a computed 30 against a
                ' cap of 25 is stored as 25.
                If tempVoidQty > tempInitialQuantity Then tempVoidQty = tempInitialQuantity

                issuanceQuantitySelectedRows = ds.CurrentVoid.Select("PK_VoidCategory=" & CurrentIssuanceView(i).Item("PK_Category") & " AND " & _
                                        "PK_VoidSubCategory=" & CurrentIssuanceView(i).Item("PK_SubCategory"))

                ' The result is written only to the first void row with the same category and
                ' subcategory; without such a row the value is dropped.
                If issuanceQuantitySelectedRows.Count > 0 Then
                    issuanceQuantitySelectedRows(0).Item("Quantity") = CStr(tempVoidQty)
                End If

            Next
        End If
    End Sub

    Private Sub AddEBTAccountBalanceRow(ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal ma_HoldQuantity As String, ByVal act_HoldQuantity As String, ByVal pendingInd As String)

        Dim EBTAccountBalanceRow As dsEBTAccountBalance.CurrentRemainingBenefitsRow

        ' Creates a current-period row from plain strings, without the packed-decimal conversion
        ' the reply parser applies.
        EBTAccountBalanceRow = ds.CurrentRemainingBenefits.NewCurrentRemainingBenefitsRow()

        EBTAccountBalanceRow.IssuanceNumber = issuanceNumber
        EBTAccountBalanceRow.CatSubcat = catSubcat
        EBTAccountBalanceRow.AvailQuantity = availQuantity
        EBTAccountBalanceRow.MA_HoldQuantity = ma_HoldQuantity
        EBTAccountBalanceRow.ACT_HoldQuantity = act_HoldQuantity
        EBTAccountBalanceRow.PendingInd = pendingInd

        ds.CurrentRemainingBenefits.Rows.Add(EBTAccountBalanceRow)

        ' AcceptChanges applies to the whole dataset, so pending changes in every table, not just
        ' this row, are marked unchanged.
        ds.AcceptChanges()

    End Sub

    Public Function GetSerializedQUALATIAAccountBalanceMessage(ByVal ConnInfo As QUALATIAConnectionInfo, ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubCat As String, ByVal availQuantity As String, _
    ByVal continuationInd As String, ByVal nextRow As String, ByVal returnRows As String, ByVal clinicId As String, ByVal agencyId As String, ByVal ComputerName As String) As String

        Dim qualatiaRowInfo As QUALATIARowInfo
        Dim qualatiaAccountBalanceRequest As QUALATIAAccountBalanceRequest

        Try

            ' The user comes from DBHelper on each call, and a blank value is sent as BATCHUSER;
            ' the UserID property then returns whatever was set here.
            mUserID = DBHelper.User

            If mUserID.Trim.Length = 0 Then
                mUserID = "BATCHUSER"
            End If

            qualatiaRowInfo = New QUALATIARowInfo(continuationInd, nextRow, returnRows)

            qualatiaAccountBalanceRequest = New QUALATIAAccountBalanceRequest()

            ' The fixed code "3200" is also the code used when
            ' DeserializeQUALATIAAccountBalanceMessage records a failed return code.
            qualatiaAccountBalanceRequest.SetBaseData("3200", ComputerName, UserID, ConnInfo, clinicId, agencyId)

            ' The row information holds the continuation indicator, next row and row count, so the
            ' request can name where a multi-part balance reply continues.
            qualatiaAccountBalanceRequest.SetMsgData(qualatiaRowInfo, householdID, issuanceNumber, catSubCat, availQuantity)

            ' No Catch block is present, so a failure in building the message reaches the caller,
            ' while the Finally block still applies the shared connection-closing rule.
            GetSerializedQUALATIAAccountBalanceMessage = qualatiaAccountBalanceRequest.GetMessageText

        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function DeserializeQUALATIAAccountBalanceMessage(ByVal msgText As String) As String

        ' The serializer targets QUALATIAAccountBalanceResponse, so the text left after stripping
        ' the wrapper must start with that type's root element.
        Dim ser As XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(QUALATIAAccountBalanceResponse))

        Dim jpa As QUALATIAAccountBalanceResponse = New QUALATIAAccountBalanceResponse
        Dim accountEntry As QUALATIAAccountEntry
        Dim cqRemaining As dsEBTAccountBalance.CurrentRemainingBenefitsRow
        Dim fqRemaining As dsEBTAccountBalance.FutureRemainingBenefitsRow
        Dim srdr As System.IO.StringReader
        Dim cntrlArea1 As String = String.Empty
        Dim rowInfo As QUALATIARowInfo
        Dim startEnvlp As String
        Dim endEnvlp As String
        Dim endBody As String
        Dim trxOutcome As QUALATIATransactionOutcome

        Dim reader As XmlTextReader

        trxOutcome = New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)

        startEnvlp = "<SOAP-ENV:"
        endEnvlp = "</SOAP-ENV:Envelope>"
        endBody = "</SOAP-ENV:Body>"

        ' strip off XML SOAP Envelope 
        ' Change tag name from soap:Envelope to SOAP-ENV:Envelope
        If InStr(msgText, "<soap:Envelope") > 0 Then
            ' Every occurrence of the lowercase text soap anywhere in the message is replaced, not
            ' just the envelope prefix, so later searches only need to look for SOAP-ENV.
            msgText = msgText.Replace("soap", "SOAP-ENV")
        End If
        ' Drops everything before the XML declaration; if the text has no "<?", IndexOf returns -1
        ' and Substring throws.
        msgText = msgText.Substring(msgText.IndexOf("<?"))
        ' Cuts from the first SOAP-ENV opening tag up to the WIC_ACCT_BAL_REPLY element, removing
        ' the envelope, header and body opening tags in one piece.
        cntrlArea1 = msgText.Substring(msgText.IndexOf("<SOAP-ENV:"), msgText.IndexOf("<WIC_ACCT_BAL_REPLY") - msgText.IndexOf("<SOAP-ENV:"))
        msgText = msgText.Replace(cntrlArea1, "")
        ' With the closing body and envelope tags removed, only the declaration and the reply
        ' element remain for the serializer.
        msgText = msgText.Replace("</SOAP-ENV:Envelope>", "")
        msgText = msgText.Replace("</SOAP-ENV:Body>", "")
        srdr = New System.IO.StringReader(msgText)
        reader = New XmlTextReader(srdr)
        ' With no resolver set, external resources referenced by the document are not fetched
        ' while reading.
        reader.XmlResolver = Nothing
        jpa = CType(ser.Deserialize(reader), QUALATIAAccountBalanceResponse)
        For Each accountEntry In jpa.ACCT_ENTRY

            ' A pending indicator of 0 sends the entry to the current table and any other number
            ' to the future table; a non-numeric indicator makes CInt throw.
            If CInt(accountEntry.PENDING_IND) = 0 Then
                cqRemaining = ds.CurrentRemainingBenefits.NewCurrentRemainingBenefitsRow()

                cqRemaining.IssuanceNumber = accountEntry.ISSUANCE_NUMBER
                cqRemaining.CatSubcat = accountEntry.CAT_SUBCAT
                ' Each quantity is converted with the picture 999v99, and the same picture is used
                ' for the available, MA hold and ACT hold amounts in both tables.
                cqRemaining.AvailQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.AVAIL_QUANTITY, "999v99")
                cqRemaining.MA_HoldQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.MA_HOLD_QUANTITY, "999v99")
                cqRemaining.ACT_HoldQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.ACT_HOLD_QUANTITY, "999v99")
                cqRemaining.PendingInd = accountEntry.PENDING_IND

                ds.CurrentRemainingBenefits.AddCurrentRemainingBenefitsRow(cqRemaining)
            Else

                fqRemaining = ds.FutureRemainingBenefits.NewFutureRemainingBenefitsRow()

                fqRemaining.IssuanceNumber = accountEntry.ISSUANCE_NUMBER
                fqRemaining.CatSubcat = accountEntry.CAT_SUBCAT
                fqRemaining.AvailQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.AVAIL_QUANTITY, "999v99")
                fqRemaining.MA_HoldQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.MA_HOLD_QUANTITY, "999v99")
                fqRemaining.ACT_HoldQuantity = Common.Utilities.ConvertPackedDecimalToDouble(accountEntry.ACT_HOLD_QUANTITY, "999v99")
                fqRemaining.PendingInd = accountEntry.PENDING_IND

                ds.FutureRemainingBenefits.AddFutureRemainingBenefitsRow(fqRemaining)
            End If


        Next
        ' The entries are added before the return code is checked, so rows from a reply with a
        ' non-"0000" code stay in the tables.
        If jpa.RETURN_CODE <> "0000" Then
            trxOutcome.LoadErrorCodes()
            trxOutcome.AddError("3200", jpa.RETURN_CODE, "")
            trxOutcome.CheckForErrors()
        End If

        ' Only the string reader is disposed here; if deserialization throws, this line is never
        ' reached.
        srdr.Dispose()

        ' The first ROW_INFO entry is read without a count check, so a reply with no row
        ' information throws here.
        rowInfo = CType(jpa.ROW_INFO(0), QUALATIARowInfo)

        ' A non-empty NEXT_ROW is returned as given; otherwise the empty string is returned, and
        ' the caller can use that to tell that the reply named no next row.
        If rowInfo.NEXT_ROW <> "" Then
            Return rowInfo.NEXT_ROW
        Else
            Return String.Empty
        End If

    End Function
End Class
