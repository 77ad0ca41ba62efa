''' <summary>
''' The FoodInstrumentsManager methods that the offline branch of the food instrument service
''' agent calls: saving issued benefits and the UPC list as a typed data set.
''' </summary>
Partial Public Class FoodInstrumentsManager

#Region " Save issuances (service agent) "

    ''' <summary>
    ''' Saves every set of every issuance in one transaction and returns the same list with the
    ''' keys filled in. Each set is first collapsed (CompressCheckItems adds up the items of one
    ''' distribution item on an instrument). A set, instrument or serial number that is still 0 or
    ''' empty gets the next key from its key procedure; items take their instrument's id, set id and
    ''' serial. IsTempEBTSave writes the rows to the EBT pending tables instead of the issued ones
    ''' (the CreateInsert of each object picks the table). For a compliance buy issuance each
    ''' instrument also gets a ComplianceBuyFI row with the buy id (the issuance's, else the first
    ''' set's) and the issuance's vendor. Nothing is kept when any row fails.
    ''' </summary>
    Public Function SaveFoodInstrumentIssuances(ByVal foodInstrumentIssuances As FoodInstrumentIssuanceList, ByVal IsTempEBTSave As Boolean) As FoodInstrumentIssuanceList
        Try
            DBHelper.BeginTrans()
            Dim userId As String = DBHelper.User
            Dim stamp As Date = Now

            For Each issuance As FoodInstrumentIssuance In foodInstrumentIssuances
                Dim complianceBuyId As Integer = issuance.ComplianceBuyId
                If complianceBuyId = 0 AndAlso issuance.FoodInstrumentSets.Count > 0 Then complianceBuyId = issuance.FoodInstrumentSets(0).ComplianceBuyID

                For Each fiSet As FoodInstrumentSet In issuance.FoodInstrumentSets
                    fiSet.CompressCheckItems()
                    If fiSet.FoodInstrumentSetID = 0 Then fiSet.FoodInstrumentSetID = NextIssuanceKey("GetNextFoodInstrumentSetId", MachineParameter())
                    StampIssuanceAudit(fiSet, userId, stamp)
                    DBHelper.ExecuteNonQuery(fiSet.CreateInsert(IsTempEBTSave))

                    For Each fi As FoodInstrument In fiSet.FoodInstruments
                        If fi.FoodinstrumentId = 0 Then fi.FoodinstrumentId = NextIssuanceKey("GetNextFoodInstrumentId", MachineParameter())
                        If String.IsNullOrEmpty(fi.SerialNo) Then fi.SerialNo = CStr(NextIssuanceKey("GetNextSerialNumber", MachineParameter()))
                        ' Issued under the WIC program ("0", as the returned compliance buy and the bank's paid files look it up).
                        If String.IsNullOrEmpty(fi.ProgramCode) Then fi.ProgramCode = "0"
                        fi.FoodinstrumentSetId = fiSet.FoodInstrumentSetID
                        StampIssuanceAudit(fi, userId, stamp)
                        DBHelper.ExecuteNonQuery(fi.CreateInsert(IsTempEBTSave))

                        For Each item As FoodInstrumentItem In fi.FoodInstrumentItems
                            item.FoodInstrumentId = fi.FoodinstrumentId
                            item.FoodInstrumentSetId = fiSet.FoodInstrumentSetID
                            item.SerialNo = fi.SerialNo
                            StampIssuanceAudit(item, userId, stamp)
                            DBHelper.ExecuteNonQuery(item.CreateInsert(IsTempEBTSave))
                        Next

                        If issuance.IsComplianceBuy AndAlso complianceBuyId <> 0 Then
                            Dim buyFI As New ComplianceBuyFI
                            buyFI.ComplianceBuyFIId = NextIssuanceKey("GetNextValue", _
                                New System.Data.SqlClient.SqlParameter("@Keycode", SqlDbType.VarChar, 30) With {.Value = "ComplianceBuyFI"}, _
                                New System.Data.SqlClient.SqlParameter("@ModifyUserId", SqlDbType.VarChar, 20) With {.Value = userId})
                            buyFI.ComplianceBuyId = complianceBuyId
                            buyFI.FoodInstrumentId = fi.FoodinstrumentId
                            buyFI.ProgramCode = fi.ProgramCode
                            buyFI.DeliverySystemType = fi.DeliverySystemType
                            buyFI.SerialNo = fi.SerialNo
                            buyFI.VendorId = issuance.VendorID
                            StampIssuanceAudit(buyFI, userId, stamp)
                            DBHelper.ExecuteNonQuery(buyFI.CreateInsert(IsTempEBTSave))
                        End If
                    Next
                Next
            Next

            DBHelper.CommitTrans()
            Return foodInstrumentIssuances

        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs a key procedure (dbo.&lt;name&gt; arguments..., @key OUTPUT) inside the open transaction
    ''' and returns the key it hands out.
    ''' </summary>
    Private Function NextIssuanceKey(ByVal procedureName As String, ByVal ParamArray arguments() As System.Data.SqlClient.SqlParameter) As Integer
        Dim names As String = String.Join(", ", arguments.Select(Function(p) p.ParameterName).ToArray())
        Dim command As New System.Data.SqlClient.SqlCommand("DECLARE @key int; EXEC dbo." & procedureName & " " & names & ", @key OUTPUT; SELECT @key")
        command.Parameters.AddRange(arguments)
        If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
        Return CInt(WIC.Common.DBUtil.ExecuteScalar(command, DBHelper.DatabaseConnection))
    End Function

    Private Function MachineParameter() As System.Data.SqlClient.SqlParameter
        Return New System.Data.SqlClient.SqlParameter("@MachineId", SqlDbType.VarChar, 100) With {.Value = WIC.Common.Utilities.GetMachineId()}
    End Function

    ''' <summary>
    ''' Fills the audit columns of a set, instrument, item or compliance buy row: the creator only
    ''' when it is not set yet, the modifier always.
    ''' </summary>
    Private Sub StampIssuanceAudit(ByVal row As Object, ByVal userId As String, ByVal stamp As Date)
        If String.IsNullOrEmpty(row.CreateUserId) Then row.CreateUserId = userId
        If row.CreateDate = Date.MinValue Then row.CreateDate = stamp
        row.ModifyUserId = userId
        row.ModifyDate = stamp
    End Sub

#End Region

#Region " UPCs as a data set (service agent) "

    ''' <summary>
    ''' Every authorized UPC (GetAllUPCs) as one dtUPC row each, with APLTYPES holding the UPC's APL
    ''' type codes (EBTUPCAPLTYPE) joined by "," in code order, or "" when it has none.
    ''' </summary>
    Public Function GetAllUPCsDataset() As dsUPCs
        Dim ds As New dsUPCs
        Try
            Dim upcList As UPCs = GetAllUPCs()

            Dim command As New System.Data.SqlClient.SqlCommand("SELECT UPCCD, STATECD, APLTYPE FROM EBTUPCAPLTYPE ORDER BY UPCCD, STATECD, APLTYPE")
            If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
            Dim aplTypes As New Dictionary(Of String, String)
            For Each dr As DataRow In WIC.Common.DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection).Rows
                Dim key As String = CStr(dr("UPCCD")).Trim & "|" & CStr(dr("STATECD")).Trim
                Dim code As String = If(IsDBNull(dr("APLTYPE")), "", CStr(dr("APLTYPE")).Trim)
                If code = "" Then Continue For
                aplTypes(key) = If(aplTypes.ContainsKey(key), aplTypes(key) & "," & code, code)
            Next

            For Each upc As UPC In upcList
                Dim key As String = If(upc.UpcCd, "").Trim & "|" & If(upc.StateCd, "").Trim
                upc.APLTypes = If(aplTypes.ContainsKey(key), aplTypes(key), "")
                ds.dtUPC.Rows.Add(dsUPCs.GetUPC(upc).ItemArray)
            Next
            ds.AcceptChanges()
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

End Class
