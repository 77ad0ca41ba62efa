''' <summary>
''' The VendorManager methods that the offline branch of the vendor service agent calls: the
''' inventory audit figures (redeemed benefits, items redeemed and received), the distribution
''' item list, a visit's monitoring events, the follow-up activities below an occurrence and the
''' stamp numbers. Every query takes its values as parameters.
''' </summary>
Partial Public Class VendorManager

#Region " Inventory Audit (service agent) "

    ''' <summary>
    ''' A benefit serial that the audit's review excluded (an InvAuditFI row with RecType 0 on any
    ''' audit of the vendor) does not count as redeemed at the store.
    ''' </summary>
    Private Const AuditExcludedSerial As String = _
        "EXISTS (SELECT 1 FROM InvAuditFI IAF JOIN InvAudit IA ON IA.InvAuditID = IAF.InvAuditID " & _
        "WHERE IA.VENDORID = @VendorId AND IAF.RecType = 0 AND IAF.SerialNo = FI.SERIALNO)"

    ''' <summary>
    ''' One RedeemedFoods row per distribution item that the vendor redeemed or received between
    ''' the two dates (both included): Redeemed is the item quantity on the benefits the vendor was
    ''' paid for, less the excluded serials; Received is the quantity on the audit invoices of the
    ''' vendor dated in the range. An item with only one of the two gets 0 for the other.
    ''' </summary>
    Public Function GetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Dim ds As New WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Try
            Dim redeemed As DataTable = AgentTable( _
                "SELECT FII.DISTRIBUTIONITEMID, SUM(FII.ITEMQUANTITY) AS REDEEMED " & _
                "FROM FOODINSTRUMENT FI JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID " & _
                "WHERE FI.VENDORID = @VendorId AND FI.PAIDDATE BETWEEN @FirstDate AND @LastDate " & _
                "AND NOT " & AuditExcludedSerial & " GROUP BY FII.DISTRIBUTIONITEMID", _
                VendorParameters(VendorId, FirstDate, LastDate))
            Dim received As DataTable = AgentTable( _
                "SELECT IAI.DistributionItemID, SUM(IAI.QtyReceived) AS RECEIVED " & _
                "FROM InvAuditInvoice IAI JOIN InvAudit IA ON IA.InvAuditID = IAI.InvAuditID " & _
                "WHERE IA.VENDORID = @VendorId AND IAI.DateReceived BETWEEN @FirstDate AND @LastDate " & _
                "AND IAI.DistributionItemID IS NOT NULL GROUP BY IAI.DistributionItemID", _
                VendorParameters(VendorId, FirstDate, LastDate))

            Dim rows As New Dictionary(Of Integer, WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodsRow)
            For Each dr As DataRow In redeemed.Rows
                rows(CInt(dr(0))) = ds.RedeemedFoods.AddRedeemedFoodsRow(CInt(dr(0)), CDec(AgentValue(dr(1), 0)), "0")
            Next
            For Each dr As DataRow In received.Rows
                If Not rows.ContainsKey(CInt(dr(0))) Then
                    rows(CInt(dr(0))) = ds.RedeemedFoods.AddRedeemedFoodsRow(CInt(dr(0)), 0D, "0")
                End If
                rows(CInt(dr(0))).Received = CStr(CDec(AgentValue(dr(1), 0)))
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

    ''' <summary>
    ''' One RedeemedFoodInsts row per benefit the vendor was paid for between the two dates (both
    ''' included), by serial number: Include is False for a serial the audit excluded, FDTU and
    ''' Paid_Date are MM/dd/yyyy text, Amount the paid amount, Items the benefit's items as
    ''' "quantity description" joined by ", " and Fdis their distribution item ids joined by ",".
    ''' </summary>
    Public Function GetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Dim ds As New WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Try
            Dim dt As DataTable = AgentTable( _
                "SELECT FI.SERIALNO, FIS.FIRSTUSEDATE, FI.PAIDDATE, FI.PAIDAMT, FII.DISTRIBUTIONITEMID, FII.ITEMQUANTITY, FDI.DESCRIPTION, " & _
                "CASE WHEN " & AuditExcludedSerial & " THEN 0 ELSE 1 END AS INCLUDED " & _
                "FROM FOODINSTRUMENT FI JOIN FOODINSTRUMENTSET FIS ON FIS.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID " & _
                "LEFT JOIN FOODINSTRUMENTITEM FII ON FII.FOODINSTRUMENTID = FI.FOODINSTRUMENTID " & _
                "LEFT JOIN FOODDISTRIBUTIONITEM FDI ON FDI.DISTRIBUTIONITEMID = FII.DISTRIBUTIONITEMID " & _
                "WHERE FI.VENDORID = @VendorId AND FI.PAIDDATE BETWEEN @FirstDate AND @LastDate " & _
                "ORDER BY FI.SERIALNO, FII.DISTRIBUTIONITEMID", _
                VendorParameters(VendorId, FirstDate, LastDate))

            Dim current As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts.RedeemedFoodInstsRow = Nothing
            For Each dr As DataRow In dt.Rows
                Dim serialNo As String = CStr(AgentValue(dr("SERIALNO"), ""))
                If current Is Nothing OrElse current.Serial_No <> serialNo Then
                    current = ds.RedeemedFoodInsts.AddRedeemedFoodInstsRow( _
                        CInt(dr("INCLUDED")) = 1, serialNo, AgentDateText(dr("FIRSTUSEDATE")), AgentDateText(dr("PAIDDATE")), _
                        CDec(AgentValue(dr("PAIDAMT"), 0)), "", "")
                End If
                If Not IsDBNull(dr("DISTRIBUTIONITEMID")) Then
                    Dim itemText As String = CDec(AgentValue(dr("ITEMQUANTITY"), 0)).ToString("0.##") & " " & CStr(AgentValue(dr("DESCRIPTION"), "")).Trim
                    current.Items = If(current.Items = "", itemText, current.Items & ", " & itemText)
                    current.Fdis = If(current.Fdis = "", CStr(dr("DISTRIBUTIONITEMID")), current.Fdis & "," & CStr(dr("DISTRIBUTIONITEMID")))
                End If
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

    ''' <summary>
    ''' One ReceivedFoodsByUpc row per UPC on the vendor's audit invoices dated between the two
    ''' dates (both included), with the total quantity received.
    ''' </summary>
    Public Function GetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Dim ds As New WIC.FoodInstruments.dsInvAudit_RedeemedFoodInsts
        Try
            Dim dt As DataTable = AgentTable( _
                "SELECT IAI.UPCCode, SUM(IAI.QtyReceived) AS RECEIVED " & _
                "FROM InvAuditInvoice IAI JOIN InvAudit IA ON IA.InvAuditID = IAI.InvAuditID " & _
                "WHERE IA.VENDORID = @VendorId AND IAI.DateReceived BETWEEN @FirstDate AND @LastDate " & _
                "AND IAI.UPCCode IS NOT NULL GROUP BY IAI.UPCCode", _
                VendorParameters(VendorId, FirstDate, LastDate))
            For Each dr As DataRow In dt.Rows
                ds.ReceivedFoodsByUpc.AddReceivedFoodsByUpcRow(CStr(dr(0)), CDec(AgentValue(dr(1), 0)))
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

#Region " Distribution items, monitoring events, occurrences, stamps (service agent) "

    ''' <summary>
    ''' The active distribution items with their base food category: DISTRIBUTIONITEMID,
    ''' DESCRIPTION, BASEFOODCATEGORYID and PriceSurveySortValue (the category's sort value),
    ''' ordered by that sort value and the description.
    ''' </summary>
    Public Function GetDistributionItems() As DataSet
        Try
            Return DBHelper.ExecuteDataSet( _
                "SELECT FDI.DISTRIBUTIONITEMID, FDI.DESCRIPTION, FDI.BASEFOODCATEGORYID, BFC.SORTVALUE AS PriceSurveySortValue " & _
                "FROM FOODDISTRIBUTIONITEM FDI LEFT JOIN BASEFOODCATEGORY BFC ON BFC.BASEFOODCATEGORYID = FDI.BASEFOODCATEGORYID " & _
                "WHERE FDI.ACTIVE = 'Y' ORDER BY BFC.SORTVALUE, FDI.DESCRIPTION")
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The monitoring visits with unfined violations that belong to the occurrence (an event or a
    ''' follow-up activity, whose ids share one key series): the vendor is read from the
    ''' occurrence and the rows come from GetMonitoringEventsWithViolations (VisitID, VisitDate,
    ''' EventDesc, Violations), which returns Nothing when the occurrence has no ancestor.
    ''' </summary>
    Public Function GetMonitoringEvents(ByVal OccurrenceID As Integer) As DataSet
        Dim vendorId As String = String.Empty
        Try
            Dim dt As DataTable = AgentTable( _
                "SELECT VENDORID FROM EVENT WHERE EVENTID = @OccurrenceID " & _
                "UNION SELECT VENDORID FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID = @OccurrenceID", _
                New System.Data.SqlClient.SqlParameter("@OccurrenceID", SqlDbType.Int) With {.Value = OccurrenceID})
            If dt.Rows.Count > 0 Then vendorId = CStr(AgentValue(dt.Rows(0)(0), ""))
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return GetMonitoringEventsWithViolations(vendorId, OccurrenceID, Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Every follow-up activity below the occurrence, at any depth: the children of an event
    ''' (EVENTRELATIONSHIP) or of a follow-up activity (FOLLOWUPRELATIONSHIP), then their children
    ''' in turn. One FOLLOWUPACTIVITY row each, in a data set named FollowupActivities.
    ''' </summary>
    Public Function GetAllOccurrencesBelow(ByVal OccurrenceID As Integer) As DataSet
        Dim ds As New DataSet("FollowupActivities")
        Try
            Dim sql As New System.Text.StringBuilder
            sql.Append("WITH T1 (PARENTID, CHILDID) AS (" & vbCrLf)
            sql.Append("  SELECT PARENTFOLLOWUPACTIVITYID, CHILDFOLLOWUPACTIVITYID FROM FOLLOWUPRELATIONSHIP WHERE PARENTFOLLOWUPACTIVITYID = @OccurrenceID" & vbCrLf)
            sql.Append("  UNION ALL" & vbCrLf)
            sql.Append("  SELECT EVENTID, FOLLOWUPACTIVITYID FROM EVENTRELATIONSHIP WHERE EVENTID = @OccurrenceID" & vbCrLf)
            sql.Append("  UNION ALL" & vbCrLf)
            sql.Append("  SELECT T2.PARENTFOLLOWUPACTIVITYID, T2.CHILDFOLLOWUPACTIVITYID FROM FOLLOWUPRELATIONSHIP T2" & vbCrLf)
            sql.Append("  INNER JOIN T1 ON T2.PARENTFOLLOWUPACTIVITYID = T1.CHILDID)" & vbCrLf)
            sql.Append("SELECT * FROM FOLLOWUPACTIVITY WHERE FOLLOWUPACTIVITYID IN (SELECT CHILDID FROM T1) ORDER BY STARTDATE")
            Dim dt As DataTable = AgentTable(sql.ToString, _
                New System.Data.SqlClient.SqlParameter("@OccurrenceID", SqlDbType.Int) With {.Value = OccurrenceID})
            dt.TableName = "FollowupActivity"
            If dt.DataSet IsNot Nothing Then dt.DataSet.Tables.Remove(dt)
            ds.Tables.Add(dt)
            Return ds
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Every stamp number ever issued to a vendor (VENDORSTAMP), in order.
    ''' </summary>
    Public Function GetValidVendorStamps() As List(Of String)
        Dim stamps As New List(Of String)
        Try
            Dim dt As DataTable = AgentTable("SELECT STAMPNUMBER FROM VENDORSTAMP ORDER BY STAMPNUMBER")
            For Each dr As DataRow In dt.Rows
                stamps.Add(CStr(dr(0)))
            Next
            Return stamps
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region

#Region " Helpers "

    ''' <summary>
    ''' Runs one parameterised query on the manager's connection (inside its transaction when one
    ''' is open) and returns the first result table.
    ''' </summary>
    Private Function AgentTable(ByVal sql As String, ByVal ParamArray parameters() As System.Data.SqlClient.SqlParameter) As DataTable
        Dim command As New System.Data.SqlClient.SqlCommand(sql)
        command.Parameters.AddRange(parameters)
        If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
        Return DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)
    End Function

    Private Function VendorParameters(ByVal vendorId As String, ByVal firstDate As Date, ByVal lastDate As Date) As System.Data.SqlClient.SqlParameter()
        Return New System.Data.SqlClient.SqlParameter() { _
            New System.Data.SqlClient.SqlParameter("@VendorId", SqlDbType.VarChar, 6) With {.Value = If(vendorId, String.Empty)}, _
            New System.Data.SqlClient.SqlParameter("@FirstDate", SqlDbType.DateTime) With {.Value = firstDate}, _
            New System.Data.SqlClient.SqlParameter("@LastDate", SqlDbType.DateTime) With {.Value = lastDate}}
    End Function

    ''' <summary>
    ''' A column value, or the given default when it is null.
    ''' </summary>
    Private Function AgentValue(ByVal value As Object, ByVal defaultValue As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
        Return value
    End Function

    ''' <summary>
    ''' A date column as MM/dd/yyyy text; a null date gives "".
    ''' </summary>
    Private Function AgentDateText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CDate(value).ToString("MM/dd/yyyy")
    End Function

#End Region

End Class
