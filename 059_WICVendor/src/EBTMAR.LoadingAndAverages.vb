Partial Public Class EBTMAR

    ''' <summary>
    ''' Active date given to a new MAR that changes too much to take effect at once. The row waits
    ''' at this date until it is approved (EBTMARApproval moves it to the approval date) or denied.
    ''' </summary>
    Private Shared ReadOnly FutureActiveDate As New Date(2099, 1, 1)

    ''' <summary>
    ''' Loads every peer group with its over-50-percent flag into the PEERGROUP table.
    ''' </summary>
    Private Sub LoadPeerGroups()
        Dim table As DataTable = ds.PEERGROUP
        DBHelper.FillTable("SELECT PEERGROUP, DESCRIPTION, ISOVER50 FROM dbo.PEERGROUP ORDER BY PEERGROUP", table)
    End Sub

    ''' <summary>
    ''' Loads the products a MAR is worked out for into the ActiveUPC table: the allowable
    ''' authorized UPCs in force today that have a category and subcategory, leaving out cash value
    ''' benefit products (category 19), with their quantity and MAR calculation method.
    ''' </summary>
    Private Sub LoadActiveUPCs()
        Dim sql As New Text.StringBuilder
        sql.Append("SELECT UPCCD AS UPC, MAX(FOODCATEGORYCD) AS cat, MAX(FOODSUBCATEGORYCD) AS subcat, " & vbNewLine)
        sql.Append("       MAX(QUANTITY) AS qty, MAX(MARCALCMETHOD) AS MarCalcMethod " & vbNewLine)
        sql.Append("FROM dbo.EBTAUTHORIZEDUPC " & vbNewLine)
        sql.Append("WHERE ALLOWABLE = 'Y' AND GETDATE() BETWEEN STARTDATE AND ENDDATE " & vbNewLine)
        sql.Append("  AND FOODCATEGORYCD IS NOT NULL AND FOODSUBCATEGORYCD IS NOT NULL " & vbNewLine)
        sql.Append("  AND FOODCATEGORYCD <> '" & CVB_CATEGORY & "' " & vbNewLine)
        sql.Append("GROUP BY UPCCD ")
        Dim table As DataTable = ds.ActiveUPC
        DBHelper.FillTable(sql.ToString, table)
    End Sub

    ''' <summary>
    ''' Loads, for each peer group and UPC, the MAR row with the latest active date before the
    ''' pending date 1/1/2099 into the CurrentEBTMAR table.
    ''' </summary>
    Private Sub LoadCurrentMARs()
        Dim sql As New Text.StringBuilder
        sql.Append("SELECT E.PEERGROUP, E.UPCCD, E.CAT, E.SUBCAT, E.ACTIVEDATE, E.MARUPC, E.MARCATSUBCAT, E.CALCULATEDATE, " & vbNewLine)
        sql.Append("       E.CREATEUSERID, E.CREATEDTTM, E.MODIFYUSERID, E.MODIFYDTTM, ' ' AS Flag " & vbNewLine)
        sql.Append("FROM dbo.EBTMAR E " & vbNewLine)
        sql.Append("WHERE E.ACTIVEDATE = (SELECT MAX(M.ACTIVEDATE) FROM dbo.EBTMAR M " & vbNewLine)
        sql.Append("                      WHERE M.PEERGROUP = E.PEERGROUP AND M.UPCCD = E.UPCCD " & vbNewLine)
        sql.Append("                        AND M.ACTIVEDATE < @FutureDate) ")
        Dim command As New System.Data.SqlClient.SqlCommand(sql.ToString, CType(DBHelper.DatabaseConnection, System.Data.SqlClient.SqlConnection))
        Try
            If DBHelper.inTransaction Then
                command.Transaction = CType(DBHelper.Transaction, System.Data.SqlClient.SqlTransaction)
            End If
            command.Parameters.Add("@FutureDate", SqlDbType.DateTime).Value = FutureActiveDate
            Using adapter As New System.Data.SqlClient.SqlDataAdapter(command)
                adapter.Fill(ds.CurrentEBTMAR)
            End Using
        Finally
            command.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Works out new MARs for one peer group from the redemptions in the temp table and adds them
    ''' to newEBTMAR; returns how many of them change the current MAR by more than the tolerance.
    ''' The MAR of a product is the average price claimed for it plus StdDevAboveMean standard
    ''' deviations (for an over-50-percent peer group, the plain average over all peer groups),
    ''' taken only when at least MinClaimsBeforeAccept claims back it. The category MAR is the
    ''' same figure per unit for the product's category and subcategory, and times the product's
    ''' quantity it stands in for the product MAR. Calculation method "2" uses the product figure
    ''' only, "3" the category figure only, any other the product figure and else the category
    ''' figure. A product with neither keeps its MAR. A new MAR that differs from a current MAR
    ''' above zero by more than MaxPercentTolerance (a fraction: 0.25 is 25%) waits at 1/1/2099
    ''' for approval; any other takes effect now.
    ''' </summary>
    Private Function CalculateAverages(ByVal peerGroup As Integer, ByVal isOver50 As Boolean) As Integer
        Dim largePercentageChanges As Integer = 0
        Dim endDate As Date = Now
        Dim startDate As Date = endDate.AddDays(-mMARVariables.DaysInPastToEvaluate)
        Dim table As DataTable

        ds.MARUPC.Clear()
        ds.MARCatSubcat.Clear()
        table = ds.MARUPC
        DBHelper.FillTable(GetAveragesSql(True, isOver50, mMARVariables.StdDevAboveMean, startDate, endDate, peerGroup), table)
        table = ds.MARCatSubcat
        DBHelper.FillTable(GetAveragesSql(False, isOver50, mMARVariables.StdDevAboveMean, startDate, endDate, peerGroup), table)

        For Each product As dsEBTMAR.ActiveUPCRow In ds.ActiveUPC.Rows
            Dim upc As Long = CLng(product.UPC)
            Dim calcMethod As String = String.Empty
            If Not product.IsNull("MarCalcMethod") Then calcMethod = product.MarCalcMethod.Trim()

            Dim productMAR As Decimal = GetAcceptedMAR(ds.MARUPC.Select("UPC = '" & upc.ToString() & "'"))
            Dim categoryMAR As Decimal = GetAcceptedMAR(ds.MARCatSubcat.Select("Cat = '" & product.cat.Replace("'", "''") & "' AND Subcat = '" & product.subcat.Replace("'", "''") & "'"))
            Dim quantity As Decimal = 0D
            If Not product.IsqtyNull Then quantity = CDec(product.qty)

            Dim newMAR As Decimal = 0D
            Select Case calcMethod
                Case PRODUCT_ONLY
                    newMAR = productMAR
                Case CAT_SUBCAT_ONLY
                    newMAR = categoryMAR * quantity
                Case Else
                    If productMAR > 0D Then
                        newMAR = productMAR
                    Else
                        newMAR = categoryMAR * quantity
                    End If
            End Select

            If newMAR > 0D Then
                Dim activeDate As Date = Now
                Dim currentMAR As Decimal = GetCurrentMAR(upc, peerGroup)
                If currentMAR > 0D AndAlso Math.Abs(newMAR - currentMAR) / currentMAR > CDec(mMARVariables.MaxPercentTolerance) Then
                    activeDate = FutureActiveDate
                    largePercentageChanges += 1
                End If
                AddNewEBTMARRow(peerGroup, upc, product.cat, product.subcat, activeDate, newMAR, categoryMAR, Now, calcMethod)
            End If
        Next

        Return largePercentageChanges
    End Function

    ''' <summary>
    ''' The MAR figure of the first averages row given (AvgPlus2), or 0 when there is none or it
    ''' rests on fewer claims than MinClaimsBeforeAccept.
    ''' </summary>
    Private Function GetAcceptedMAR(ByVal averages() As DataRow) As Decimal
        If averages.Length = 0 OrElse IsDBNull(averages(0).Item("AvgPlus2")) Then
            Return 0D
        End If
        If CDbl(averages(0).Item("Ct")) < mMARVariables.MinClaimsBeforeAccept Then
            Return 0D
        End If
        Return CDec(averages(0).Item("AvgPlus2"))
    End Function

End Class
