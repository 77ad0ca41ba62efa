' Bulk-edits rows of the EbtAuthorizedUpc table for a list of UPC codes and reads back the
' resulting rows. It also serves food item and food distribution item lists through mapped
' searches on DBHelper. UpdateMultipleUpc builds one T-SQL batch from only the fields the caller
' supplied, optionally replaces each UPC's APL type rows, then reloads the edited UPCs together
' with their comma-joined APL types into a UPCs collection. Every method shares DBHelper and its
' connection. In the Finally block, each one closes that connection only when no transaction is
' open, so a caller's transaction keeps its connection.
Imports System.Text
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.FoodInstruments.Mapping
Imports WIC.Utilities
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.DomainObject

Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase
#Region "Public Methods"


#Region "Update Multiple Anomally Upc or Authorized UPCs"

    ''' <summary>
    ''' Update multiple Authorized UPCs
    ''' </summary>
    ''' <param name="upcNumbers"></param>
    ''' <param name="unitOfMeasureCd"></param>
    ''' <param name="upcPackageSizeUnits"></param>
    ''' <param name="quantity"></param>
    ''' <param name="allowable"></param>
    ''' <param name="startDate"></param>
    ''' <param name="endDate"></param>
    ''' <param name="pluInd"></param>
    ''' <param name="distributionItemId"></param>
    ''' <param name="foodCategoryCd"></param>
    ''' <param name="foodSubCategoryCd"></param>
    ''' <param name="benefitUnit"></param>
    ''' <param name="itemPrice"></param>
    ''' <param name="priceType"></param>
    ''' <param name="cardAcceptorIdentificationCode"></param>
    ''' <param name="purchaseIndicator"></param>
    ''' <param name="upcPluDataLength"></param>
    ''' <param name="shortProductDescription"></param>
    ''' <param name="productStatus"></param>
    ''' <param name="prescriptionRequired"></param>
    ''' <param name="manualAuthorizationFlag"></param>
    ''' <returns>UPCs collection</returns>
    ''' <remarks></remarks>
    Public Function UpdateMultipleUpc(ByVal upcNumbers As String, ByVal unitOfMeasureCd As String, ByVal upcPackageSizeUnits As String, ByVal quantity As String, ByVal allowable As String, ByVal startDate As String, ByVal endDate As String, ByVal pluInd As String, ByVal distributionItemId As String, ByVal foodCategoryCd As String, ByVal foodSubCategoryCd As String, ByVal benefitUnit As String, ByVal itemPrice As String, ByVal priceType As String, ByVal cardAcceptorIdentificationCode As String, ByVal purchaseIndicator As String, ByVal upcPluDataLength As String, ByVal rebateItem As String, ByVal shortProductDescription As String, ByVal productStatus As String, ByVal prescriptionRequired As String, ByVal manualAuthorizationFlag As String, ByVal updateAllowable As Boolean, ByVal updateBroadband As Boolean, ByVal updateManualAuth As Boolean, ByVal updatePLU As Boolean, ByVal updatePrescriptionRequired As Boolean, ByVal updateRebateItems As Boolean, ByVal aplTypes As String) As UPCs
        ' Every input arrives as text, and a field is written only when its value passes that
        ' field's own test. Text fields must be non-blank, numbers must be above zero, dates must
        ' differ from the Date default, and the Y/N and bit flags also need their matching update
        ' switch set to True. upcNumbers must be separated by comma plus space; for example "0001,
        ' 0002" becomes IN ('0001', '0002'). A comma with no space stays inside one literal. The
        ' result is every EbtAuthorizedUpc row for those codes, in any state, or Nothing when none
        ' exist.
        Try
            Dim ds As DataSet
            Dim dv As DataView
            Dim sqlCommand As StringBuilder
            Dim updateFields As String
            Dim updateCommand As String
            Dim stateCode As String
            Dim i As Integer
            Dim UPCNumberTmp As UPC
            Dim upcs As UPCs
            ' The lowest state code in StateProfile becomes the STATECD stamped on every APL type
            ' row inserted below.
            stateCode = DBHelper.ExecuteScalar("Select Min(StateCd) From StateProfile").ToString

            ' The SET list starts empty, and each accepted field appends ", " plus a line break
            ' before itself, so the finished list never begins or ends with a comma.
            updateCommand = ""
            updateFields = ""

            ' Text values have each single quote doubled by Replace so they stay inside their
            ' T-SQL string literal; for example O'Neil is written as 'O''Neil'.
            If Len(Trim(unitOfMeasureCd)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "UnitOfMeasureCd = '" & Replace(unitOfMeasureCd, "'", "''") & "'"
            End If
            If Convert.ToDouble(upcPackageSizeUnits) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "UpcPackageSizeUnits = " & CType(Convert.ToDouble(upcPackageSizeUnits), String)
            End If
            If Convert.ToDouble(quantity) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "Quantity = " & CType(Convert.ToDouble(quantity), String)
            End If
            ' CDate of text that is not a date throws. A parsed date equal to the Date default
            ' (Nothing) is treated as "leave unchanged".
            If CDate(startDate) <> Nothing Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "startDate = '" & Replace(startDate, "'", "''") & "'"
            End If
            If CDate(endDate) <> Nothing Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "endDate = '" & Replace(endDate, "'", "''") & "'"
            End If
            ' AndAlso keeps CDbl from running on blank text. Convert.ToInt32 then needs
            ' whole-number text, so "12" is written as 12, while "12.5" passes the CDbl test but
            ' throws here.
            If Len(Trim(distributionItemId)) > 0 AndAlso CDbl(distributionItemId) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "distributionItemId = " & CType(Convert.ToInt32(distributionItemId), String)
            End If
            If Len(Trim(foodCategoryCd)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "foodCategoryCd = '" & Replace(foodCategoryCd, "'", "''") & "'"
            End If
            If Len(Trim(foodSubCategoryCd)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "foodSubCategoryCd = '" & Replace(foodSubCategoryCd, "'", "''") & "'"
            End If
            If Len(Trim(benefitUnit)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "benefitUnit = '" & Replace(benefitUnit, "'", "''") & "'"
            End If
            If Convert.ToDouble(itemPrice) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "itemPrice = " & CType(Convert.ToDouble(itemPrice), String)
            End If

            If Len(Trim(priceType)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "priceType = '" & Replace(priceType, "'", "''") & "'"
            End If


            If Len(Trim(cardAcceptorIdentificationCode)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "cardAcceptorIdentificationCode = '" & Replace(cardAcceptorIdentificationCode, "'", "''") & "'"
            End If

            If Len(Trim(upcPluDataLength)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "upcPluDataLength = '" & Replace(upcPluDataLength, "'", "''") & "'"
            End If


            If Len(Trim(shortProductDescription)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "shortProductDescription = '" & Replace(shortProductDescription, "'", "''") & "'"
            End If

            If Len(Trim(productStatus)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "productStatus = '" & Replace(productStatus, "'", "''") & "'"
            End If

            ' For the flag fields, the update switch decides whether the column is touched at all.
            ' The string value itself is converted implicitly to Boolean, so "True" or "1" writes
            ' 'Y', "False" or "0" writes 'N', and other text throws an InvalidCastException.
            If updatePrescriptionRequired AndAlso Len(Trim(prescriptionRequired)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                If prescriptionRequired Then
                    updateFields = updateFields & "prescriptionRequired = 'Y'"
                Else
                    updateFields = updateFields & "prescriptionRequired = 'N'"
                End If
            End If

            ' purchaseIndicator is written as a bare integer, not a quoted literal, so its text
            ' must parse with Convert.ToInt32.
            If updateBroadband AndAlso Len(Trim(purchaseIndicator)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                updateFields = updateFields & "purchaseIndicator = " & CType(Convert.ToInt32(purchaseIndicator), String)
            End If

            ' Unlike the Y/N flags, rebateItem is stored as '1' or '0'.
            If updateRebateItems AndAlso Len(Trim(rebateItem)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                If rebateItem Then
                    updateFields = updateFields & "rebateItem = '1'"
                Else
                    updateFields = updateFields & "rebateItem = '0'"
                End If
            End If


            If updateManualAuth AndAlso Len(Trim(manualAuthorizationFlag)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                If manualAuthorizationFlag Then
                    updateFields = updateFields & "manualAuthorizationFlag = 'Y'"
                Else
                    updateFields = updateFields & "manualAuthorizationFlag = 'N'"
                End If
            End If

            If updatePLU AndAlso Len(Trim(pluInd)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                If pluInd Then
                    updateFields = updateFields & "pluInd = 'Y'"
                Else
                    updateFields = updateFields & "pluInd = 'N'"
                End If
            End If

            If updateAllowable AndAlso Len(Trim(allowable)) > 0 Then
                If updateFields <> "" Then
                    updateFields = updateFields & ", " & vbNewLine
                End If
                If allowable Then
                    updateFields = updateFields & "Allowable = 'Y'"
                Else
                    updateFields = updateFields & "Allowable = 'N'"
                End If
            End If

            ' When no field qualified, nothing is written: the audit columns are not stamped and
            ' the APL types are not replaced even if aplTypes was given. The method still goes on
            ' to re-read and return the rows.
            If updateFields <> "" Then
                updateFields = updateFields & ", " & vbNewLine & "ModifyDttm = getDate() "
                ' The audit stamp uses the server clock through getDate() and the DBHelper user
                ' name, with quotes doubled like the other text values.
                updateFields = updateFields & ", " & vbNewLine & "ModifyUserid = '" & Replace(DBHelper.User, "'", "''") & "' "
                updateCommand = "UPDATE EbtAuthorizedUpc " & vbNewLine
                updateCommand = updateCommand & "SET " & updateFields & " " & vbNewLine
                ' The same comma-space list rewrite is used by the DELETE below and by the read
                ' query, so all three statements select the same set of UPC codes.
                updateCommand = updateCommand & "WHERE UpcCd IN ('" & Replace(Replace(upcNumbers, "'", "''"), ", ", "', '") & "') " & vbNewLine

                ' A non-blank aplTypes fully replaces the APL type rows for these UPCs rather than
                ' adding to them. The DELETE matches on UpcCd only, so it clears those codes' rows
                ' in every state.
                If Len(Trim(aplTypes)) > 0 Then
                    updateCommand = updateCommand & "DELETE FROM EBTUPCAPLTYPE WHERE UpcCd IN ('" & Replace(Replace(upcNumbers, "'", "''"), ", ", "', '") & "') " & vbNewLine
                    ' #UPCS holds one row per UPC code split from upcNumbers on ", ", with empty
                    ' pieces dropped, and pairs each code with the state code read at the start.
                    updateCommand = updateCommand & "SELECT S.String AS UPCCD, '" & stateCode & "' AS STATECD " & vbNewLine
                    updateCommand = updateCommand & "INTO #UPCS " & vbNewLine
                    updateCommand = updateCommand & "FROM dbo.SplitText('" & Replace(upcNumbers, "'", "''") & "', ', ') S " & vbNewLine
                    updateCommand = updateCommand & "WHERE(DATALENGTH(S.String) > 0) " & vbNewLine

                    'Temp Table for APL Commodities' IDs
                    updateCommand = updateCommand & "DECLARE @APLTypes TABLE (APLType smallint);" & vbNewLine
                    ' aplTypes is split on a bare comma, unlike upcNumbers. Each non-empty piece
                    ' is stored as a smallint in @APLTypes, so a non-numeric piece makes the batch
                    ' fail.
                    updateCommand = updateCommand & "INSERT INTO @APLTypes" & vbNewLine
                    updateCommand = updateCommand & "SELECT S.String" & vbNewLine
                    updateCommand = updateCommand & "FROM dbo.SplitText('" & Replace(aplTypes, "'", "''") & "', ',') S" & vbNewLine
                    updateCommand = updateCommand & "WHERE(DATALENGTH(S.String) > 0)" & vbNewLine

                    ' Both the create and modify audit columns get the current user and server
                    ' time, since these rows are always new after the DELETE.
                    updateCommand = updateCommand & "INSERT INTO EBTUPCAPLTYPE ([UPCCD], [STATECD], [APLTYPE],[CREATEUSERID],[CREATEDTTM],[MODIFYUSERID],[MODIFYDTTM]) " & vbNewLine
                    updateCommand = updateCommand & "SELECT UPCCD, STATECD, APLTYPE, '" & Replace(DBHelper.User, "'", "''") & "', getDate(), '" & Replace(DBHelper.User, "'", "''") & "', getDate()  " & vbNewLine
                    ' The FROM list has no join condition, so it is a cross product: 2 UPCs and
                    ' aplTypes "1,3" insert 4 rows, one for every UPC/APL type pair.
                    updateCommand = updateCommand & "FROM #UPCS, @APLTypes Order by UPCCD" & vbNewLine
                    updateCommand = updateCommand & "DROP TABLE #UPCS"
                End If

                ' The UPDATE, DELETE, temp tables and INSERT all go to the server as a single
                ' batch in one ExecuteNonQuery call.
                DBHelper.ExecuteNonQuery(updateCommand)
            End If

            ' The read runs whether or not the update ran, so the returned collection always
            ' reflects the current database state for the requested codes.
            sqlCommand = New StringBuilder()
            sqlCommand.Append("SELECT  e.UPCCD, e.STATECD, " & vbNewLine)
            ' For each UPCCD/STATECD pair, FOR XML PATH('') concatenates ',' plus each APLTYPE in
            ' ascending order, and STUFF removes the first character. For example, ",1,3" becomes
            ' "1,3".
            sqlCommand.Append("STUFF((SELECT ',' + a.APLTYPE " & vbNewLine)
            sqlCommand.Append("FROM EBTUPCAPLTYPE a " & vbNewLine)
            sqlCommand.Append("WHERE e.UPCCD = a.UPCCD and e.STATECD = a.STATECD ORDER BY a.APLTYPE " & vbNewLine)
            sqlCommand.Append("FOR XML PATH(''), TYPE)" & vbNewLine)
            sqlCommand.Append(".value('.', 'NVARCHAR(MAX)'),1,1,'') APLTYPES " & vbNewLine)
            ' The joined lists are kept in a temp table so the main SELECT can join to them by UPC
            ' and state, and the table is dropped at the end of the same batch.
            sqlCommand.Append("INTO #APLTypesTable " & vbNewLine)
            sqlCommand.Append("FROM EBTUPCAPLTYPE e " & vbNewLine)
            sqlCommand.Append("GROUP BY e.UPCCD, e.STATECD " & vbNewLine)
            sqlCommand.Append("SELECT e.[UPCCD], e.[STATECD], e.[UPCDESCRIPTION], e.[UNITOFMEASURECD], e.[UPCPACKAGESIZEUNITS], e.[QUANTITY], e.[ALLOWABLE], e.[STARTDATE], " & vbNewLine)
            sqlCommand.Append("e.[endDate], e.[pluInd], e.[CREATEUSERID], e.[CREATEDTTM], e.[MODIFYUSERID], e.[MODIFYDTTM], e.[DISTRIBUTIONITEMID], e.[FOODCATEGORYCD], e.[FOODSUBCATEGORYCD], e.[BENEFITUNIT], " & vbNewLine)
            sqlCommand.Append("e.[ITEMPRICE], e.[PRICETYPE], e.[CARDACCEPTORIDENTIFICATIONCODE], e.[PURCHASEINDICATOR], e.[UPCPLUDATALENGTH], e.[REBATEITEM], e.[SHORTPRODUCTDESCRIPTION], e.[PRODUCTSTATUS], " & vbNewLine)
            sqlCommand.Append("e.[PRESCRIPTIONREQUIRED], e.[MANUALAUTHORIZATIONFLAG], e.[IncludeInInventoryAudit], e.[MARCalcMethod], a.APLTYPES " & vbNewLine)
            sqlCommand.Append("FROM EbtAuthorizedUpc e " & vbNewLine)
            ' The LEFT OUTER JOIN keeps UPCs that have no APL type rows; their APLTYPES column is
            ' then null.
            sqlCommand.Append("LEFT OUTER JOIN #APLTypesTable a ON e.UPCCD = a.UPCCD AND e.STATECD = a.STATECD " & vbNewLine)
            sqlCommand.Append("WHERE e.UpcCd IN ('" & Replace(Replace(upcNumbers, "'", "''"), ", ", "', '") & "') " & vbNewLine)
            ' Rows come back in descending UpcCd order, and the collection keeps that order.
            sqlCommand.Append("ORDER BY e.UpcCd DESC " & vbNewLine)
            sqlCommand.Append("DROP TABLE #APLTypesTable " & vbNewLine)
            upcs = New UPCs()
            ds = New DataSet
            ' The DataSet from ExecuteDataSet replaces the one created on the line before; only
            ' its first table, from the main SELECT, is used.
            ds = DBHelper.ExecuteDataSet(sqlCommand.ToString)
            dv = New DataView(ds.Tables(0))
            If dv.Count > 0 Then
                For i = 0 To dv.Count - 1
                    UPCNumberTmp = New UPC
                    ' Each column goes through IsItNull with its SQL type before the CType cast
                    ' into the UPC property.
                    UPCNumberTmp.UpcCd = CType(IsItNull(dv.Item(i)("UpcCd"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.StateCd = CType(IsItNull(dv.Item(i)("StateCd"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.UpcDescription = CType(IsItNull(dv.Item(i)("UpcDESCRIPTION"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.UnitOfMeasureCd = CType(IsItNull(dv.Item(i)("UnitOfMeasureCd"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.UpcPackageSizeUnits = CType(IsItNull(dv.Item(i)("UpcPackageSizeUnits"), SQLDBTypeEnum.Float), Decimal)
                    UPCNumberTmp.Quantity = CType(IsItNull(dv.Item(i)("Quantity"), SQLDBTypeEnum.Float), Decimal)
                    UPCNumberTmp.StartDate = CType(IsItNull(dv.Item(i)("StartDate"), SQLDBTypeEnum.DateTime), DateTime)
                    UPCNumberTmp.EndDate = CType(IsItNull(dv.Item(i)("EndDate"), SQLDBTypeEnum.DateTime), DateTime)
                    UPCNumberTmp.DistributionItemID = CType(IsItNull(dv.Item(i)("DistributionItemID"), SQLDBTypeEnum.Int), Integer)
                    UPCNumberTmp.FoodCategory = CType(IsItNull(dv.Item(i)("FOODCATEGORYCD"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.FoodSubcategory = CType(IsItNull(dv.Item(i)("FOODSUBCATEGORYCD"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.BenefitUnit = CType(IsItNull(dv.Item(i)("BENEFITUNIT"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.ItemPrice = CType(IsItNull(dv.Item(i)("ITEMPRICE"), SQLDBTypeEnum.Float), Decimal)
                    UPCNumberTmp.PriceType = CType(IsItNull(dv.Item(i)("PRICETYPE"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.AcceptOrIdentificationCode = CType(IsItNull(dv.Item(i)("CARDACCEPTORIDENTIFICATIONCODE"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.UpcLength = CType(IsItNull(dv.Item(i)("UPCPLUDATALENGTH"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.ShortDescription = CType(IsItNull(dv.Item(i)("SHORTPRODUCTDESCRIPTION"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.ProductStatus = CType(IsItNull(dv.Item(i)("PRODUCTSTATUS"), SQLDBTypeEnum.Varchar), String)
                    ' PURCHASEINDICATOR is an integer in the table; only the value 1 maps to True,
                    ' and any other value maps to False.
                    If (IsItNull(dv.Item(i)("PURCHASEINDICATOR"), SQLDBTypeEnum.Int)) = 1 Then
                        UPCNumberTmp.PurchaseIndicator = True
                    Else
                        UPCNumberTmp.PurchaseIndicator = False
                    End If
                    ' Y/N columns are turned into Booleans through ConvertStringToBoolean.
                    UPCNumberTmp.IsPrescriptionRequired = ConvertStringToBoolean(CType(IsItNull(dv.Item(i)("PRESCRIPTIONREQUIRED"), SQLDBTypeEnum.Varchar), String))
                    UPCNumberTmp.IsManuallyAuthorized = ConvertStringToBoolean(CType(IsItNull(dv.Item(i)("MANUALAUTHORIZATIONFLAG"), SQLDBTypeEnum.Varchar), String))
                    UPCNumberTmp.IsPLU = ConvertStringToBoolean(CType(IsItNull(dv.Item(i)("PLUInd"), SQLDBTypeEnum.Varchar), String))
                    UPCNumberTmp.IsAllowable = ConvertStringToBoolean(CType(IsItNull(dv.Item(i)("Allowable"), SQLDBTypeEnum.Varchar), String))
                    UPCNumberTmp.IsRebateItem = CType(IsItNull(dv.Item(i)("REBATEITEM"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.CreateUserId = CType(IsItNull(dv.Item(i)("CREATEUSERID"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.CreateDate = CType(IsItNull(dv.Item(i)("CREATEDTTM"), SQLDBTypeEnum.DateTime), DateTime)
                    UPCNumberTmp.ModifyUserId = CType(IsItNull(dv.Item(i)("MODIFYUSERID"), SQLDBTypeEnum.Varchar), String)
                    UPCNumberTmp.ModifyDate = CType(IsItNull(dv.Item(i)("MODIFYDTTM"), SQLDBTypeEnum.DateTime), DateTime)
                    ' APLTypes keeps the comma-joined text exactly as the query produced it, such
                    ' as "1,3".
                    UPCNumberTmp.APLTypes = CType(IsItNull(dv.Item(i)("APLTYPES"), SQLDBTypeEnum.Varchar), String)
                    upcs.Add(UPCNumberTmp)
                Next
            Else
                ' An empty result gives Nothing rather than an empty collection, so callers must
                ' check for Nothing before iterating.
                upcs = Nothing
            End If

            Return upcs

        Catch ex As Exception
            Throw ex
        Finally
            ' An open transaction owns the connection, so the connection is left open for the code
            ' that will commit or roll back. Otherwise it is closed after each call.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region


    ''' <summary>
    ''' No filter is passed, so the search returns every row that FoodItemMapping covers, active or
    ''' not.
    ''' </summary>
    Public Function GetAllFoodItems() As FoodItems

        Try
            Dim foodItems As New FoodItems
            DBHelper.Search(FoodItemMapping.GetMappings, foodItems)
            Return foodItems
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

    ''' <summary>
    ''' A single IsActive = True filter limits the mapped search to active distribution items.
    ''' </summary>
    Public Function GetAllActiveFoodDistributionItems() As FooddistributionItems

        Try
            Dim fooddistributionItems As New FooddistributionItems
            Dim filters As Filters = New Filters
            filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And)
            DBHelper.Search(FoodDistributionItemMapping.GetMappings, fooddistributionItems, filters)
            Return fooddistributionItems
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


    ''' <summary>
    ''' The category and active filters are joined with And, so an item must belong to
    ''' BaseFoodCategoryId = CategoryID and also be active. CategoryID is passed to the filter as
    ''' the given string.
    ''' </summary>
    Public Function GetAllFoodItemsPerCategory(ByVal CategoryID As String) As FoodItems

        Try
            Dim foodItems As New FoodItems
            Dim filters As Filters = New Filters
            filters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, CategoryID), ComparerType.And)
            filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And)
            DBHelper.Search(FoodItemMapping.GetMappings, foodItems, filters)
            Return foodItems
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

    ''' <summary>
    ''' The filtering matches GetAllFoodItemsPerCategory, but the search runs through
    ''' FoodDistributionItemMapping and fills a FooddistributionItems collection.
    ''' </summary>
    Public Function GetAllFoodDistributionItemsPerCategory(ByVal CategoryID As String) As FooddistributionItems

        Try
            Dim fooddistributionItems As New FooddistributionItems
            Dim filters As Filters = New Filters
            filters.Add(New Filter("BaseFoodCategoryId", OperatorType.Equal, CategoryID), ComparerType.And)
            filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.And)
            DBHelper.Search(FoodDistributionItemMapping.GetMappings, fooddistributionItems, filters)
            Return fooddistributionItems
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
End Class
