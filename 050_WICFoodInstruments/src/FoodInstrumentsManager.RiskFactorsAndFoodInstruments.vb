' Reads and writes WIC data through the shared DBHelper for risk factor associations, cashed food
' instrument exceptions and food instruments. Saves turn each changed dataset row into a business
' object and write it inside one transaction. Lookups build Filters for DBHelper.Search, or run
' SQL text directly, and map the rows into typed collections. Voiding and reprinting look up each
' instrument by serial number or ID, set its date, reason and staff fields, save it, and may pass
' the set on to SaveReprintData. Most methods close the connection in Finally only when DBHelper
' is not inside a transaction, so they can run inside a caller's transaction.
Imports WIC.Common


Partial Public Class FoodInstrumentsManager
    Inherits WIC.Common.BusinessManagerBase

    Public Function SaveRiskFactorAssociations(ByVal dsInput As dsRiskFactorAssociations) As dsRiskFactorAssociations
        'Declare local variables
        Dim cmd As System.Data.SqlClient.SqlCommand = Nothing

        ' If there is no change in dataset, just return.
        If IsNothing(dsInput.RiskFactorAssociations.GetChanges()) Then
            Return dsInput
        End If

        Try
            ' Every row is written inside this one transaction, so a failure on any row rolls back
            ' the rows written before it.
            Me.DBHelper.BeginTrans()
            'call save function in the data tables
            Dim BOToSave As RiskFactorAssociation
            Dim DeletedBO As RiskFactorAssociation
            Dim AddedBO As RiskFactorAssociation

            With dsInput
                ' Rows in the Unchanged state fall through the Select Case and are not written.
                For Each dr As dsRiskFactorAssociations.RiskFactorAssociationsRow In .RiskFactorAssociations.Rows
                    Select Case dr.RowState
                        Case DataRowState.Modified
                            ' The business object is built from the row first, which gives Load
                            ' the keys it needs to read the current database record.
                            BOToSave = .RiskFactorAssociations.GetBOfromClass(dr, Nothing)
                            Me.DBHelper.Load(BOToSave)
                            ' The loaded object is passed back in after Load, so the row's edited
                            ' values are applied on top of the stored record rather than being
                            ' replaced by it.
                            .RiskFactorAssociations.GetBOfromClass(dr, BOToSave)
                            Me.DBHelper.Save(BOToSave)

                        Case DataRowState.Added
                            AddedBO = .RiskFactorAssociations.GetBOfromClass(dr, Nothing)
                            Me.DBHelper.Save(AddedBO)

                        Case DataRowState.Deleted
                            DeletedBO = .RiskFactorAssociations.GetBOfromClass(dr, Nothing)
                            ' Deleted rows go through modDBHelper.DeleteBeforeLoad instead of a
                            ' plain Save.
                            modDBHelper.DeleteBeforeLoad(Me.DBHelper, DeletedBO)
                    End Select
                Next
            End With
            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            ' The exception is rethrown after the rollback, so AcceptChanges below is skipped and
            ' the rows keep their pending states for a retry.
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' The connection is closed here whether or not a transaction was started by a caller,
            ' unlike the read methods below.
            If Me.DBHelper.DatabaseConnection IsNot Nothing _
            AndAlso Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
        End Try

        ' Runs only after a successful commit. It resets every row to Unchanged and removes
        ' deleted rows, so saving the same dataset again sends nothing.
        dsInput.AcceptChanges()

        Return dsInput

    End Function

    ''' <summary>
    ''' Returns the associations with rule 'S' that match the given WIC status, age category and
    ''' breastfeeding amount, and whose risk factor is in the comma-separated CertRiskFactors list.
    ''' </summary>
    Public Function GetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean) As dsRiskFactorAssociations
        Dim dsRFA As New dsRiskFactorAssociations
        Try

            Dim strSQL As String

            strSQL = "Select *, WICSTATUS +  AGECATEGORYID as AgeWic,AGECATEGORYID + WICSTATUS as AgeWic,WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples as CKEY from RiskFactorAssociation"

            strSQL = strSQL & " where WICSTATUS = @WicStatus AND" & " AGECATEGORYID = @AgeCat AND BREASTFEEDINGAMOUNT = @BFAmount"

            ' The only text spliced into the SQL here is the literal Y or N. A row matches when
            ' its Multiples is 'X' or equal to that flag, so MotherOfMultiples True gives in
            ' ('X','Y').
            strSQL = (strSQL + "  and  Multiples in ('X','" + (If(MotherOfMultiples, "Y", "N") + ("'" + ")")))

            Dim riskFactorNames As New System.Collections.Generic.List(Of String)
            Dim riskFactorValues As New System.Collections.Generic.List(Of String)
            ' Splits the list on commas and gives each entry its own parameter. A Nothing list is
            ' treated as empty, and blank entries such as the one between two commas are skipped.
            For Each item As String In If(CertRiskFactors, "").Split(","c)
                Dim value As String = item.Trim()
                If value.Length = 0 Then Continue For
                ' An entry wrapped in single quotes is unwrapped and its doubled quotes are
                ' undone. For example, "'A1', 'B''2',C" gives the values A1, B'2 and C under
                ' @RiskFactor0, @RiskFactor1 and @RiskFactor2.
                If value.Length >= 2 AndAlso value.StartsWith("'") AndAlso value.EndsWith("'") Then
                    value = value.Substring(1, value.Length - 2).Replace("''", "'")
                End If
                ' The parameter's index is the count of values already added, so names stay
                ' consecutive from 0 even when blank entries are skipped.
                riskFactorNames.Add("@RiskFactor" & riskFactorValues.Count.ToString())
                riskFactorValues.Add(value)
            Next

            ' With no risk factors, the clause becomes "in (NULL)". This matches no row, so the
            ' method returns an empty table.
            strSQL = strSQL & " AND riskfactorid in (" & If(riskFactorNames.Count = 0, "NULL", String.Join(",", riskFactorNames)) & ")"
            strSQL = strSQL & "  and  RiskFactorAssociationRule = 'S'"

            Using cmd As New System.Data.SqlClient.SqlCommand(strSQL, DBHelper.DatabaseConnection)
                ' Nothing arguments are sent as empty strings, so they match only rows whose
                ' column holds an empty string.
                cmd.Parameters.AddWithValue("@WicStatus", If(WicStatusCode, ""))
                cmd.Parameters.AddWithValue("@AgeCat", If(AgeCat, ""))
                cmd.Parameters.AddWithValue("@BFAmount", If(BFAmount, ""))
                For idx As Integer = 0 To riskFactorValues.Count - 1
                    cmd.Parameters.AddWithValue(riskFactorNames(idx), riskFactorValues(idx))
                Next
                Using da As New System.Data.SqlClient.SqlDataAdapter(cmd)
                    da.SelectCommand = cmd
                    ' SqlDataAdapter.Fill opens the connection if it is closed and leaves it in
                    ' the state it found it. The Finally block still closes the connection if it
                    ' was open already.
                    da.Fill(dsRFA.RiskFactorAssociations)
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            If Me.DBHelper.DatabaseConnection IsNot Nothing _
            AndAlso Me.DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return dsRFA

    End Function

    ''' <summary>
    ''' Builds two lists of program code 0 items for one month and joins them. The first list comes
    ''' from the void-date filters and its items are flagged 1. The second comes from the
    ''' stolen-date filters and its items are flagged 2.
    ''' </summary>
    Public Function GetCashedExceptionsListItems_Old(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As CashedExceptionsListItems

        Dim colCashedExceptions As CashedExceptionsListItems = New CashedExceptionsListItems
        Dim colCashedExceptionsVoid As CashedExceptionsListItems = New CashedExceptionsListItems
        Dim objCashedExceptionsListItem As CashedExceptionsListItem = New CashedExceptionsListItem
        Dim WhereClause As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Dim SubFilter As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters
        Dim filtersVoid As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters

        Try
            ' DateSerial with day 0 of the next month gives the last day of the selected month.
            ' SelectedMonth 2 gives DateSerial(year, 3, 0), the end of February, and month 12
            ' rolls over through month 13 to December 31.
            Dim DateStart As Date = DateSerial(SelectedYear, SelectedMonth, 1)
            Dim DateEnd As Date = DateSerial(SelectedYear, (SelectedMonth + 1), 0)

            ' SubFilter matches items paid within the month and voided on or before the month's
            ' last day.
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, DateStart), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("VoidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            ' filtersVoid matches items voided within the month and paid on or before the month's
            ' last day. It is joined to SubFilter with OrX below.
            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("VoidDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, DateStart), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("VoidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            filters.Add(SubFilter, DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filters.Add(filtersVoid, DRALENIA.BPDS.DataAccess.ComparerType.OrX)

            WhereClause.Add(filters, DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            WhereClause.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, 0), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            Me.DBHelper.Search(Mapping.CashedExceptionsListItemMapping.GetMappings, colCashedExceptions, WhereClause)

            For Each objCashedExceptionsListItem In colCashedExceptions
                ' Items from this first search are marked 1. Items from the stolen-date search
                ' below are marked 2, so callers can tell which search an item came from.
                objCashedExceptionsListItem.VoidStolenFlag = 1
            Next

            'Clear filters and rebuild with the other case  .... void after the paid 
            SubFilter.Clear()
            filtersVoid.Clear()
            WhereClause.Clear()

            ' The second search repeats the same pair of date conditions with StolenDate in place
            ' of VoidDate.
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, DateStart), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            SubFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("StolenDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("StolenDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, DateStart), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("StolenDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filtersVoid.Add(New DRALENIA.BPDS.DataAccess.Filter("PaidDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, DateEnd), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            filters.Add(SubFilter, DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            filters.Add(filtersVoid, DRALENIA.BPDS.DataAccess.ComparerType.OrX)

            WhereClause.Add(filters, DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            WhereClause.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, 0), DRALENIA.BPDS.DataAccess.ComparerType.AndX)

            Me.DBHelper.Search(Mapping.CashedExceptionsListItemMapping.GetMappings, colCashedExceptionsVoid, WhereClause)

            For Each objCashedExceptionsListItem In colCashedExceptionsVoid
                objCashedExceptionsListItem.VoidStolenFlag = 2
            Next

            ' The stolen-date items are appended after the void-date items, so the returned list
            ' keeps the flag 1 items first.
            colCashedExceptions.AddRange(colCashedExceptionsVoid)

            Return colCashedExceptions

        Catch ex As Exception
            Throw ex

        Finally
            SubFilter = Nothing
            filtersVoid = Nothing
            WhereClause = Nothing
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Reads SQL text stored in the V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS view, fills in the
    ''' month's start and end dates, runs it and maps each result row into a
    ''' CashedExceptionsListItem.
    ''' </summary>
    Public Function GetCashedExceptionsListItems(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As CashedExceptionsListItems


        Dim colCashedExceptions As CashedExceptionsListItems = New CashedExceptionsListItems
        Dim objCashedExceptionsListItem As CashedExceptionsListItem

        Try
            ' The dates are turned into text in the culture-independent yyyyMMdd format before
            ' being placed into the SQL text.
            Dim StartDate As String = DateSerial(SelectedYear, SelectedMonth, 1).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
            ' Day 0 of the following month is the last day of the selected month. SelectedMonth 2
            ' gives StartDate yyyy0201 and EndDate yyyy0228 or yyyy0229, depending on the year.
            Dim EndDate As String = DateSerial(SelectedYear, SelectedMonth + 1, 0).ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)

            Dim strSqlText As String = DBHelper.ExecuteScalar("select sqltext from V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS")
            ' String.Replace is case-sensitive and replaces every occurrence, so the stored text
            ' must spell the placeholders SelectedStartDate and SelectedEndDate exactly as written
            ' here.
            strSqlText = strSqlText.Replace("SelectedStartDate", StartDate)
            strSqlText = strSqlText.Replace("SelectedEndDate", EndDate)
            Dim ds As DataSet = DBHelper.ExecuteDataSet(strSqlText)

            ' Only the first table of the result set is read.
            Dim dt As DataTable = ds.Tables.Item(0)
            For Each dr As DataRow In dt.Rows
                objCashedExceptionsListItem = New CashedExceptionsListItem
                ' Null text columns become empty strings, null dates become Date.MinValue and a
                ' null PaidAmt becomes 0. PaidDate, ProgramCode and VoidStolenFlag are assigned
                ' without a null check, so the stored query must return values for them.
                objCashedExceptionsListItem.AgencyId = IIf(dr("AgencyId") Is DBNull.Value, "", dr("AgencyID"))
                objCashedExceptionsListItem.AgencyName = IIf(dr("AgencyName") Is DBNull.Value, "", dr("AgencyName"))
                objCashedExceptionsListItem.ClinicId = IIf(dr("ServiceSiteId") Is DBNull.Value, "", dr("ServiceSiteId"))
                objCashedExceptionsListItem.SerialNumber = IIf(dr("SerialNo") Is DBNull.Value, "", dr("Serialno"))
                objCashedExceptionsListItem.VoidCode = IIf(dr("VoidCode") Is DBNull.Value, "", dr("VoidCode"))
                objCashedExceptionsListItem.StateWicId = IIf(dr("StateWICID") Is DBNull.Value, "", dr("StateWICID"))
                objCashedExceptionsListItem.FoodInstrumentType = IIf(dr("FoodInstrumentType") Is DBNull.Value, "", dr("FoodInstrumentType"))
                objCashedExceptionsListItem.PaidAmount = CDbl(IIf(dr("PaidAmt") Is DBNull.Value, 0, dr("PaidAmt")))
                objCashedExceptionsListItem.PaidDate = dr("PaidDate")
                objCashedExceptionsListItem.VoidDate = IIf(dr("VoidDate") Is DBNull.Value, Date.MinValue, dr("VoidDate"))
                objCashedExceptionsListItem.StolenDate = IIf(dr("ReportedStolenDate") Is DBNull.Value, Date.MinValue, dr("ReportedStolenDate"))
                objCashedExceptionsListItem.StaffId = IIf(dr("StaffID") Is DBNull.Value, "", dr("StaffID"))
                objCashedExceptionsListItem.ProgramCode = dr("ProgramCode")
                objCashedExceptionsListItem.VoidedReason = IIf(dr("VoidedReason") Is DBNull.Value, "", dr("VoidedReason"))
                ' VoidStolenFlag comes from the query itself here, not from which search found the
                ' row as in the older method above.
                objCashedExceptionsListItem.VoidStolenFlag = dr("VoidStolenFlag")

                If objCashedExceptionsListItem IsNot Nothing Then
                    colCashedExceptions.Add(objCashedExceptionsListItem)
                End If

            Next


            Return colCashedExceptions

        Catch ex As Exception
            Throw ex

        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try


    End Function

#Region "Food Instruments"

    ''' <summary>
    ''' Finds the set that the instrument with this serial number belongs to. When no instrument
    ''' matches, an empty FoodInstrumentSet is returned without being loaded.
    ''' </summary>
    Public Function GetFoodInstrumentSet(ByVal foodInstrumentSerialNumber As String) As FoodInstrumentSet
        Try
            Dim colfoodInstruments As New FoodInstruments
            Dim obj As New FoodInstrumentSet
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodInstrumentSerialNumber), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            Me.DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, colfoodInstruments, filters)

            If colfoodInstruments.Count > 0 Then
                ' If several instruments share the serial number, the set ID of the first one
                ' returned by the search is used.
                obj.FoodInstrumentSetID = colfoodInstruments(0).FoodinstrumentSetId
                Me.DBHelper.Load(obj)
            End If
            Return obj

        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the instrument only when exactly one has this serial number. Returns Nothing when
    ''' none or several match.
    ''' </summary>
    Public Function GetFoodInstrument(ByVal SerialNumber As String) As FoodInstrument
        Try
            Dim colfoodInstruments As New FoodInstruments
            Dim obj As New FoodInstrument
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SerialNo", DRALENIA.BPDS.DataAccess.OperatorType.Equal, SerialNumber), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            Me.DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, colfoodInstruments, filters)

            If colfoodInstruments.Count = 1 Then
                Return colfoodInstruments(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same lookup by FoodInstrumentID. Returns Nothing unless exactly one row matches.
    ''' </summary>
    Public Function GetFoodInstrumentByID(ByVal FoodInstrumentID As String) As FoodInstrument
        Try
            Dim colfoodInstruments As New FoodInstruments
            Dim obj As New FoodInstrument
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, FoodInstrumentID), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            Me.DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, colfoodInstruments, filters)

            If colfoodInstruments.Count = 1 Then
                Return colfoodInstruments(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns every instrument in the set. The collection is empty, not Nothing, when none match.
    ''' </summary>
    Public Function GetFoodInstrumentsByFoodInstrumentSetID(ByVal FoodInstrumentSetID As String) As FoodInstruments
        Try
            Dim colfoodInstruments As New FoodInstruments
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentSetID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, FoodInstrumentSetID), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            Me.DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, colfoodInstruments, filters)

            Return colfoodInstruments

        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same single-match lookup by FoodInstrumentId as GetFoodInstrumentByID. Returns Nothing
    ''' unless exactly one row matches.
    ''' </summary>
    Public Function GetFoodInstrumentEbt(ByVal foodInstrumentId As String) As FoodInstrument
        Try
            Dim colfoodInstruments As New FoodInstruments
            Dim obj As New FoodInstrument
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodInstrumentId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodInstrumentId), DRALENIA.BPDS.DataAccess.ComparerType.AndX)
            Me.DBHelper.Search(Mapping.FoodInstrumentMapping.GetMappings, colfoodInstruments, filters)

            If colfoodInstruments.Count = 1 Then
                Return colfoodInstruments(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
            Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Applies the void, lost or stolen change to each serial number in the comma-separated list,
    ''' saves each instrument, and optionally hands all of them to SaveReprintData.
    ''' </summary>
    Public Function VoidFoodInstrument(ByVal serialNumber As String, ByVal voidDate As Date, ByVal ReasonCode As String, ByVal toReprint As Boolean, ByVal fisets As FoodInstrumentSets, ByVal mode As ModeEnum, ByVal reprintReasonEnum As ReprintReasonEnum, Optional ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum = Common.BenefitsRePrintReasonEnum.LostStolenDamaged) As FoodInstrumentIssuanceList
        Dim i As Integer
        Dim obj As FoodInstrument
        Dim arrSerialNumbers As String()
        Dim fis As New FoodInstruments

        Try
            ' The list is split on commas only, with no trimming. Each entry must match exactly
            ' one instrument through GetFoodInstrument, because the object is used without a
            ' Nothing check.
            arrSerialNumbers = serialNumber.Split(",")

            For i = 0 To arrSerialNumbers.Length - 1
                obj = Me.GetFoodInstrument(arrSerialNumbers(i))

                ' Void mode records the void date, reason and current user. Reprint mode stores
                ' voidDate as the reported lost or stolen date, depending on reprintReasonEnum.
                ' Any other reprint reason changes no field.
                If mode = ModeEnum.Void Then
                    obj.VoidedDate = voidDate
                    obj.VoIdReason = ReasonCode
                    obj.StaffIdVoIdStolen = Me.DBHelper.User
                ElseIf mode = ModeEnum.Reprint Then
                    If reprintReasonEnum = Common.ReprintReasonEnum.Lost Then
                        obj.ReportedLostDate = voidDate
                        obj.StaffIdVoIdStolen = Me.DBHelper.User
                    ElseIf reprintReasonEnum = Common.ReprintReasonEnum.Stolen Then
                        obj.ReportedStolenDate = voidDate
                        obj.StaffIdVoIdStolen = Me.DBHelper.User
                    End If
                End If

                ' In PriorityChange mode nothing is saved, but the instrument is still collected
                ' for the reprint below.
                If mode <> ModeEnum.PriorityChange Then
                    ' Each instrument is saved as soon as it is changed, and no transaction is
                    ' begun in this method. Earlier saves are therefore not undone by a later
                    ' failure unless the caller holds a transaction.
                    Me.DBHelper.Save(obj)
                End If

                fis.Add(obj)

            Next

            If toReprint Then
                ' The reprint uses the caller's fisets and the instruments collected above, with
                ' the benefits reprint reason, which defaults to LostStolenDamaged.
                Return Me.SaveReprintData(fisets, fis, benefitsRePrintReasonEnum, False, True)
            Else
                Return Nothing
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
           Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Voids each food instrument ID in the comma-separated list. The staff ID comes from the
    ''' UserID argument instead of DBHelper.User. The method returns Nothing whether or not it
    ''' succeeds.
    ''' </summary>
    Public Function VoidFoodInstrumentEbt(ByVal FoodInsrumentId As String, ByVal voidDate As Date, ByVal ReasonCode As String, ByVal UserID As String) As FoodInstrumentIssuanceList
        Dim i As Integer
        Dim obj As FoodInstrument
        Dim arrSerialNumbers As String()
        Dim fis As New FoodInstruments

        Try

            arrSerialNumbers = FoodInsrumentId.Split(",")

            For i = 0 To arrSerialNumbers.Length - 1
                ' Each ID is used untrimmed and must match exactly one instrument, because the
                ' object is used without a Nothing check.
                obj = Me.GetFoodInstrumentEbt(arrSerialNumbers(i))
                obj.VoidedDate = voidDate
                obj.StaffIdVoIdStolen = UserID
                obj.VoIdReason = ReasonCode

                Me.DBHelper.Save(obj)

            Next

            Return Nothing

        Catch ex As Exception
            Throw ex
        Finally
            If Not Me.DBHelper.inTransaction AndAlso _
           Me.DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                Me.DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region


End Class
