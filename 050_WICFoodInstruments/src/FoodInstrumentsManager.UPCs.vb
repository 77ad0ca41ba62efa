' Reads, saves, updates and deletes authorized UPC records and their APL type rows, using the
' DBHelper inherited from BusinessManagerBase for every database call. Lookups go through
' DBHelper.Search with the UPC mappings. Deletes, APL type inserts and field-by-field updates are
' built as SQL text, and text values pass through EscapeSqlText before being quoted. When no state
' code is given, the lowest StateProfile code is used. Every public method except SaveUPCs ends by
' closing the shared connection, but only when it is open and DBHelper is not in a transaction, so
' a caller holding a transaction keeps the connection across several calls.
#Region "Imports statements"

Imports System.Text
Imports WIC.FoodInstruments.Mapping
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
#End Region

Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

#Region "Public Methods"

#Region "Vendor related functions"
#Region "UPC related functions"
    ''' <summary>
    ''' To get all UPCs
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAllUPCs() As UPCs
        ' No filter is passed, so Search fills the new collection with every row the UPC mappings
        ' cover.
        Try
            Dim UPCs As New UPCs
            DBHelper.Search(UpcMapping.GetMappings(), UPCs)
            Return UPCs
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection stays open while a transaction is running, so later calls in the same
            ' transaction can still use it. Outside a transaction it is closed once the work is
            ' done, whether the method returned or threw.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' To get all UPCs mapped to a distribution item
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetAllMappedUPCs() As UPCs
        Try
            Dim UPCs As New UPCs
            Dim filters As New Filters
            ' Keeps only UPCs whose DistributionItemID is not null, that is, those linked to a
            ' distribution item. The filter pairs the Not operator with the IsNull comparer to
            ' express this.
            filters.Add(New Filter("DistributionItemID", OperatorType.Not), ComparerType.IsNull)
            DBHelper.Search(UpcMapping.GetMappings(), UPCs, filters)
            Return UPCs
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' To delete the record if UPC is not used in VendorUpcPrice
    ''' </summary>
    ''' <param name="UPC"></param>
    ''' <remarks></remarks>
    Public Sub DeleteUPC(ByVal UPC As UPC)
        Try
            Dim deleteQuery As String
            Try
                Dim cntOfVendorUPCPrices As Integer
                ' Convert.ToInt64 runs first, so a code that is not a whole number fails here with
                ' a FormatException and nothing is removed. A stored '000123' and a given '123'
                ' both become 123 and count as the same code. The count covers every state, while
                ' the deletes below are limited to UPC.StateCd.
                cntOfVendorUPCPrices = CInt(DBHelper.ExecuteScalar("select count(*) from VendorUpcPrice where convert(bigint,UpcCD) = '" & Convert.ToInt64(UPC.UpcCd) & "'"))

                If cntOfVendorUPCPrices > 0 Then
                    ' Callers can recognise this case by the message text UPCSURVEYED. The UPC
                    ' stays in place because at least one vendor price row still refers to its
                    ' code.
                    Throw New Exception("UPCSURVEYED")
                Else
                    Dim UpcCd As Int64 = Convert.ToInt64(UPC.UpcCd)
                    ' The APL type rows are deleted before the authorized code row, and both
                    ' statements go in one batch. Like the price check, the codes are compared
                    ' as bigint, so leading zeros on either side do not matter.
                    deleteQuery = "DELETE FROM EBTUPCAPLTYPE WHERE convert(bigint,[UPCCD]) = '" + Convert.ToString(UpcCd) + "' AND [STATECD] = '" + EscapeSqlText(UPC.StateCd) + "'" & vbCrLf
                    deleteQuery += "DELETE FROM EbtAuthorizedUpc WHERE convert(bigint,[UPCCD]) = '" + Convert.ToString(UpcCd) + "' AND [STATECD] = '" + EscapeSqlText(UPC.StateCd) + "'"
                    ' Both DELETE statements are sent as one command. If the UPC has no APL type
                    ' rows, the first deletes nothing and the second still runs.
                    DBHelper.ExecuteNonQuery(deleteQuery)
                End If
            Catch ex As Exception

                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' To save/update UPC 
    ''' </summary>
    ''' <param name="UPC"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveUPC(ByVal UPC As UPC) As UPC
        Try
            Dim saveQuery As String
            Try
                ' A blank or all-space state code is replaced by the smallest StateCd in
                ' StateProfile, compared as text. StateCd must already hold a string, because Trim
                ' is called on it directly.
                If UPC.StateCd.Trim.Length = 0 Then
                    UPC.StateCd = CStr(DBHelper.ExecuteScalar("Select Min(StateCd) From StateProfile"))
                End If

                ' Save runs before the APL type inserts, so if it throws, no APL type rows are
                ' added.
                DBHelper.Save(UPC)

                ' Len(Trim(...)) is 0 for Nothing as well as for an empty or blank string, so a
                ' UPC with no APL types skips the insert. Rows are only added here and none are
                ' removed first; UpdateUpc is where existing APL types are replaced.
                If Len(Trim(UPC.APLTypes)) > 0 Then
                    saveQuery = "INSERT INTO EBTUPCAPLTYPE ([UPCCD], [STATECD], [APLTYPE],[CREATEUSERID],[CREATEDTTM]) " & vbCrLf
                    ' One row is written for each piece that dbo.SplitText returns from the
                    ' comma-separated list, all with the same user and time. Any empty piece it
                    ' returns, as the gap in 'A,,B' would be, is dropped by the DATALENGTH test.
                    saveQuery += "SELECT '" & EscapeSqlText(UPC.UpcCd) & "', '" & EscapeSqlText(UPC.StateCd) & "', S.String, '" & EscapeSqlText(DBHelper.User) & "', getDate() " & vbCrLf
                    saveQuery += "FROM dbo.SplitText('" & EscapeSqlText(UPC.APLTypes) & "', ',') S " & vbCrLf
                    saveQuery += "WHERE DATALENGTH(S.String) > 0"
                    DBHelper.ExecuteNonQuery(saveQuery)
                End If
                ' The same object that was passed in is returned, with StateCd possibly filled in
                ' above.
                Return UPC
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' To save/update a collection of UPC's
    ''' </summary>
    ''' <param name="UPCs"></param>
    ''' <remarks></remarks>
    Public Sub SaveUPCs(ByVal UPCs As UPCs)
        ' Each UPC goes through SaveUPC in collection order, so each gets the same state fallback
        ' and APL type insert. An exception stops the loop at that item, and items already saved
        ' are not undone by this loop. Running it inside a DBHelper transaction also keeps the
        ' connection open between items.
        For Each UPC As UPC In UPCs
            SaveUPC(UPC)
        Next
    End Sub
    ''' <summary>
    ''' To update the Ebt information for a particular UPC
    ''' </summary>
    ''' <param name="upcCd">Upc code</param>
    ''' <param name="upcDescription">Upc Description</param>
    ''' <param name="unitOfMeasureCd">unit of measure code</param>
    ''' <param name="upcPackageSizeUnits">Upc package size units</param>
    ''' <param name="quantity">Upc Quantity</param>
    ''' <param name="allowable">if Upc is allowble or not</param>
    ''' <param name="startDate">Upc Start date</param>
    ''' <param name="endDate">Upc end date</param>
    ''' <param name="pluInd">Plu Indicatio</param>
    ''' <param name="distributionItemId">Distribution item id</param>
    ''' <param name="foodCategoryCd">Food Category code</param>
    ''' <param name="foodSubCategoryCd">Food Sub category code</param>
    ''' <param name="benefitUnit">Benifit unit</param>
    ''' <param name="itemPrice">Item price</param>
    ''' <param name="priceType">Price type</param>
    ''' <param name="cardAcceptorIdentificationCode">Acceptor identification code</param>
    ''' <param name="purchaseIndicator">Purchase indicator</param>
    ''' <param name="upcPluDataLength">Upc length</param>
    ''' <param name="rebateItem">rebate item</param>
    ''' <param name="shortProductDescription">short description of the product</param>
    ''' <param name="productStatus">Procuct status</param>
    ''' <param name="prescriptionRequired">if the Upc is Rx or not</param>
    ''' <param name="manualAuthorizationFlag">Is manually authorized or not</param>
    ''' <param name="updateAllowable">If the allowable is to be updated or not</param>
    ''' <param name="updateBroadband">If the broadband is to be updated or not</param>
    ''' <param name="updateManualAuth">If manual authorization has to be updated or not</param>
    ''' <param name="updatePLU">If plu is to be updated or not</param>
    ''' <param name="updatePrescriptionRequired">If the prescription required is to be updated or not</param>
    ''' <param name="updateRebateItems">If the rebate items are to be updated or not</param>
    ''' <param name="aplTypes">AplTypes associated with the Upc</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateUpc(ByVal upcCd As String, ByVal upcDescription As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String) As UPC
        ' Builds one SET clause from the arguments that carry a value, runs it together with any
        ' APL type replacement as a single batch, then reads the row back. Blank text, Nothing,
        ' zero numbers and Date.MinValue all mean "leave the column as it is", so this method
        ' cannot set a numeric column to zero or clear a text column.
        Try
            Dim sql As String, sUpdate As String

            sql = ""
            sUpdate = ""
            ' The lowest state code in StateProfile is used only for the APL type rows inserted
            ' below; the UPDATE itself matches on UpcCd alone.
            Dim stateCd As String = DBHelper.ExecuteScalar("Select Min(StateCd) From StateProfile").ToString()

            If Len(Trim(unitOfMeasureCd)) > 0 Then
                ' Each block adds the ", " separator only when sUpdate already holds something, so
                ' the clause never starts with a comma. For example, with only a unit of measure
                ' "EA" and a quantity of "2", it becomes UnitOfMeasureCd = 'EA', then Quantity = 2
                ' on the next line.
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "UnitOfMeasureCd = '" & EscapeSqlText(unitOfMeasureCd) & "'"
            End If

            If Convert.ToDouble(upcPackageSizeUnits) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "UpcPackageSizeUnits = " & Convert.ToDouble(upcPackageSizeUnits)
            End If

            If Convert.ToDouble(quantity) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "Quantity = " & Convert.ToDouble(quantity)
            End If

            ' CDate of Nothing gives Date.MinValue and so skips the column, while an empty string
            ' cannot be converted and throws. The original text, not the parsed date, goes into
            ' the SQL, so it must also be in a form the database accepts.
            If CDate(startDate) <> Date.MinValue Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "startDate = '" & EscapeSqlText(startDate) & "'"
            End If

            If CDate(endDate) <> Date.MinValue Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "endDate = '" & EscapeSqlText(endDate) & "'"
            End If

            ' The length check runs first through AndAlso, so a blank id is skipped without being
            ' parsed. A positive value is then written through Convert.ToInt32, which needs
            ' whole-number text such as "42".
            If (Len(Trim(distributionItemId)) > 0) AndAlso CDbl(distributionItemId) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "distributionItemId = " & Convert.ToInt32(distributionItemId)
            End If

            ' Text columns are set only when the argument has non-space characters. The value is
            ' written untrimmed after EscapeSqlText.
            If Len(Trim(foodCategoryCd)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "foodCategoryCd = '" & EscapeSqlText(foodCategoryCd) & "'"
            End If

            If Len(Trim(foodSubCategoryCd)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "foodSubCategoryCd = '" & EscapeSqlText(foodSubCategoryCd) & "'"
            End If

            If Len(Trim(benefitUnit)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "benefitUnit = '" & EscapeSqlText(benefitUnit) & "'"
            End If

            If Convert.ToDouble(itemPrice) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "itemPrice = " & Convert.ToDouble(itemPrice)
            End If

            If Len(Trim(priceType)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "priceType = '" & EscapeSqlText(priceType) & "'"
            End If

            If Len(Trim(cardAcceptorIdentificationCode)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "cardAcceptorIdentificationCode = '" & EscapeSqlText(cardAcceptorIdentificationCode) & "'"
            End If

            If Len(Trim(upcPluDataLength)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "upcPluDataLength = '" & EscapeSqlText(upcPluDataLength) & "'"
            End If

            If Len(Trim(shortProductDescription)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "shortProductDescription = '" & EscapeSqlText(shortProductDescription) & "'"
            End If

            If Len(Trim(upcDescription)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "upcDescription = '" & EscapeSqlText(upcDescription) & "'"
            End If

            If Len(Trim(productStatus)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                sUpdate = sUpdate & "productStatus = '" & EscapeSqlText(productStatus) & "'"
            End If

            If Len(Trim(prescriptionRequired)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                ' CBool turns text such as "True" or "False" into the 'Y' or 'N' stored in the
                ' column. Text it cannot convert throws InvalidCastException before any SQL has
                ' run, so nothing is updated.
                If CBool(prescriptionRequired) Then
                    sUpdate = sUpdate & "prescriptionRequired = 'Y'"
                Else
                    sUpdate = sUpdate & "prescriptionRequired = 'N'"
                End If
            End If

            If Len(Trim(purchaseIndicator)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                ' purchaseIndicator is written as a number, unlike the Y/N flags, and the
                ' read-back below treats only 1 as true.
                sUpdate = sUpdate & "purchaseIndicator = " & Convert.ToInt32(purchaseIndicator)
            End If

            If Len(Trim(rebateItem)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                If CBool(rebateItem) Then
                    ' rebateItem is stored as '1' or '0' rather than 'Y' or 'N'.
                    sUpdate = sUpdate & "rebateItem = '1'"
                Else
                    sUpdate = sUpdate & "rebateItem = '0'"
                End If
            End If

            If Len(Trim(manualAuthorizationFlag)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                If CBool(manualAuthorizationFlag) Then
                    sUpdate = sUpdate & "manualAuthorizationFlag = 'Y'"
                Else
                    sUpdate = sUpdate & "manualAuthorizationFlag = 'N'"
                End If
            End If
            'pluInd
            If Len(Trim(pluInd)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                If CBool(pluInd) Then
                    sUpdate = sUpdate & "pluInd = 'Y'"
                Else
                    sUpdate = sUpdate & "pluInd = 'N'"
                End If

            End If

            'Allowable
            If Len(Trim(allowable)) > 0 Then
                If sUpdate <> "" Then
                    sUpdate = sUpdate & ", " & vbCrLf
                End If
                If CBool(allowable) Then
                    sUpdate = sUpdate & "Allowable = 'Y'"
                Else
                    sUpdate = sUpdate & "Allowable = 'N'"
                End If

            End If

            ' If no argument carried a value, no SQL is run at all. The audit columns then stay
            ' untouched and any aplTypes given is not saved either, but the row is still read back
            ' below.
            If sUpdate <> "" Then
                sUpdate = sUpdate & ", " & vbCrLf & "ModifyDttm = getDate() "
                sUpdate = sUpdate & ", " & vbCrLf & "ModifyUserid = '" + EscapeSqlText(DBHelper.User) + "' "
                sql = "UPDATE EbtAuthorizedUpc " & vbCrLf
                sql = sql & "SET " & sUpdate & " " & vbCrLf
                ' The match is on the exact UpcCd text, not the bigint comparison used by
                ' DeleteUPC, so '000123' and '123' are different codes here.
                sql = sql & "WHERE UpcCd = '" & EscapeSqlText(upcCd) & "'" & vbCrLf

                If Len(Trim(aplTypes)) > 0 Then
                    ' Existing APL types for this code are deleted across all states, and the new
                    ' list is inserted under the StateProfile fallback state, in the same batch as
                    ' the UPDATE.
                    sql &= "DELETE FROM EBTUPCAPLTYPE WHERE UpcCd = '" & EscapeSqlText(upcCd) & "'" & vbCrLf
                    sql &= "INSERT INTO EBTUPCAPLTYPE ([UPCCD], [STATECD], [APLTYPE],[CREATEUSERID],[CREATEDTTM],[MODIFYUSERID],[MODIFYDTTM]) " & vbCrLf
                    sql &= "SELECT '" & EscapeSqlText(upcCd) & "', '" & EscapeSqlText(stateCd) & "', S.String, '" & EscapeSqlText(DBHelper.User) & "', getDate(), '" & EscapeSqlText(DBHelper.User) & "', getDate()  " & vbCrLf
                    sql &= "FROM dbo.SplitText('" & EscapeSqlText(aplTypes) & "', ',') S " & vbCrLf
                    sql &= "WHERE DATALENGTH(S.String) > 0"
                End If
                DBHelper.ExecuteNonQuery(sql)
            End If

            ' The row is read back by the same exact UpcCd, with no state filter.
            sql = "SELECT * FROM EbtAuthorizedUpc "
            sql += "WHERE UpcCd  = '" & EscapeSqlText(upcCd) & "'"
            sql += "ORDER BY UpcCd DESC"
            Dim UPC As New UPC
            Dim ds As New DataSet
            ds = DBHelper.ExecuteDataSet(sql)
            Dim dvStateProfile As New DataView(ds.Tables(0))
            If dvStateProfile.Count > 0 Then
                ' Each row overwrites the same UPC object, so when the code exists under more than
                ' one state, the last row in the view is the one returned.
                For i As Integer = 0 To (dvStateProfile.Count - 1)
                    UPC.UpcCd = Utilities.IsItNull(dvStateProfile(i).Item("UpcCd"), SQLDBTypeEnum.VarChar)
                    UPC.StateCd = Utilities.IsItNull(dvStateProfile(i).Item("StateCd"), SQLDBTypeEnum.VarChar)
                    UPC.UpcDescription = Utilities.IsItNull(dvStateProfile(i).Item("UpcDESCRIPTION"), SQLDBTypeEnum.VarChar)
                    UPC.UnitOfMeasureCd = Utilities.IsItNull(dvStateProfile(i).Item("UnitOfMeasureCd"), SQLDBTypeEnum.VarChar)
                    UPC.UpcPackageSizeUnits = Utilities.IsItNull(dvStateProfile(i).Item("UpcPackageSizeUnits"), SQLDBTypeEnum.Money)
                    UPC.Quantity = Utilities.IsItNull(dvStateProfile(i).Item("Quantity"), SQLDBTypeEnum.Money)
                    UPC.StartDate = Utilities.IsItNull(dvStateProfile(i).Item("StartDate"), SQLDBTypeEnum.Date)
                    UPC.EndDate = Utilities.IsItNull(dvStateProfile(i).Item("EndDate"), SQLDBTypeEnum.Date)
                    UPC.DistributionItemID = Utilities.IsItNull(dvStateProfile(i).Item("DistributionItemID"), SQLDBTypeEnum.Integer)
                    UPC.FoodCategory = Utilities.IsItNull(dvStateProfile(i).Item("FOODCATEGORYCD"), SQLDBTypeEnum.VarChar)
                    UPC.FoodSubcategory = Utilities.IsItNull(dvStateProfile(i).Item("FOODSUBCATEGORYCD"), SQLDBTypeEnum.VarChar)
                    UPC.BenefitUnit = Utilities.IsItNull(dvStateProfile(i).Item("BENEFITUNIT"), SQLDBTypeEnum.VarChar)
                    UPC.ItemPrice = Utilities.IsItNull(dvStateProfile(i).Item("ITEMPRICE"), SQLDBTypeEnum.Money)
                    UPC.PriceType = Utilities.IsItNull(dvStateProfile(i).Item("PRICETYPE"), SQLDBTypeEnum.VarChar)
                    UPC.AcceptOrIdentificationCode = Utilities.IsItNull(dvStateProfile(i).Item("CARDACCEPTORIDENTIFICATIONCODE"), SQLDBTypeEnum.VarChar)
                    UPC.UpcLength = Utilities.IsItNull(dvStateProfile(i).Item("UPCPLUDATALENGTH"), SQLDBTypeEnum.VarChar)
                    UPC.ShortDescription = Utilities.IsItNull(dvStateProfile(i).Item("SHORTPRODUCTDESCRIPTION"), SQLDBTypeEnum.VarChar)
                    UPC.ProductStatus = Utilities.IsItNull(dvStateProfile(i).Item("PRODUCTSTATUS"), SQLDBTypeEnum.VarChar)
                    ' PurchaseIndicator is True only when the stored value equals 1; any other
                    ' value gives False.
                    If Utilities.IsItNull(dvStateProfile(i).Item("PURCHASEINDICATOR"), SQLDBTypeEnum.Integer) = 1 Then
                        UPC.PurchaseIndicator = True
                    Else
                        UPC.PurchaseIndicator = False
                    End If
                    UPC.IsPrescriptionRequired = Utilities.ConvertStringToBoolean(Utilities.IsItNull(dvStateProfile(i).Item("PRESCRIPTIONREQUIRED"), SQLDBTypeEnum.VarChar))
                    UPC.IsManuallyAuthorized = Utilities.ConvertStringToBoolean(Utilities.IsItNull(dvStateProfile(i).Item("MANUALAUTHORIZATIONFLAG"), SQLDBTypeEnum.VarChar))
                    UPC.IsPLU = Utilities.ConvertStringToBoolean(Utilities.IsItNull(dvStateProfile(i).Item("PLUInd"), SQLDBTypeEnum.VarChar))
                    UPC.IsAllowable = Utilities.ConvertStringToBoolean(Utilities.IsItNull(dvStateProfile(i).Item("Allowable"), SQLDBTypeEnum.VarChar))
                    UPC.IsRebateItem = Utilities.IsItNull(dvStateProfile(i).Item("REBATEITEM"), SQLDBTypeEnum.VarChar)
                    UPC.CreateUserId = Utilities.IsItNull(dvStateProfile(i).Item("CREATEUSERID"), SQLDBTypeEnum.VarChar)
                    UPC.CreateDate = Utilities.IsItNull(dvStateProfile(i).Item("CREATEDTTM"), SQLDBTypeEnum.Date)
                    UPC.ModifyUserId = Utilities.IsItNull(dvStateProfile(i).Item("MODIFYUSERID"), SQLDBTypeEnum.VarChar)
                    UPC.ModifyDate = Utilities.IsItNull(dvStateProfile(i).Item("MODIFYDTTM"), SQLDBTypeEnum.Date)
                    ' APLTypes is copied from the argument rather than read from EBTUPCAPLTYPE. It
                    ' may be blank even when rows exist, or list types that were not saved because
                    ' nothing else changed.
                    UPC.APLTypes = aplTypes
                Next
            Else
                ' Nothing is returned when no row has this code, so callers must check the result
                ' before using it.
                UPC = Nothing
            End If
            Return UPC
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' To get the list of History dates of the EbtAuthorizedUpcHistory.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetEbtAuthorizedUpcHistoryDates() As DataSet
        Dim sql As New StringBuilder
        Try
            ' DISTINCT collapses history rows saved at the same moment into one date, and the
            ' newest date comes first.
            sql.Append("SELECT distinct SavedDttm " & vbCrLf)
            sql.Append("FROM EbtAuthorizedUpcHistory " & vbCrLf)
            sql.Append("ORDER BY SavedDttm DESC " & vbCrLf)
            Return DBHelper.ExecuteDataSet(sql.ToString)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

#End Region
#End Region

#End Region

    ''' <summary>
    ''' Doubles single quotes so a value can be placed inside a SQL string literal.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        ' For example, it's becomes it''s, which the database reads back as it's inside the
        ' quotes.
        Return Replace(value, "'", "''")
    End Function

End Class
