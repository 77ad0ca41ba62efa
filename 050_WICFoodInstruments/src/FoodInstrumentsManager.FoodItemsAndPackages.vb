' Reads, saves and deletes food items, distribution items, purchase sizes, food packages and their
' items, and looks up food and base-category limits, all within FoodInstrumentsManager. Most
' methods work through DBHelper's mapping-based Search, Load, Save and Delete calls or plain SQL
' strings. The limit lookups instead run stored procedures with SqlCommand and SqlDataAdapter on
' DBHelper's connection. The database methods share DBHelper's one connection: the mapping-based
' ones close it in Finally only when DBHelper is not in a transaction, so a caller holding a
' transaction keeps it open across several calls. Deletes either refuse referenced rows or remove
' child rows before the parent.
Imports WIC.Common.CommonDatMgr.CommonData
Imports WIC.Common.CommonBusMgr.CommonBusiness
Imports WIC.LocalCache
Imports WIC.FoodInstruments.Mapping
Imports WIC.FoodInstruments.BusinessObjects
Imports WIC.Utilities
Imports System.Text
Imports System.Text.regularexpressions
Imports WIC.Utilities.Utility
Imports DRALENIA.BPDS.DataAccess

Partial Public Class FoodInstrumentsManager
    Inherits WIC.Common.BusinessManagerBase


    ''' <summary>
    ''' Runs two searches: first the purchase sizes of the food item, then the distribution items
    ''' those sizes point to. FoodItemID is taken as a String here, while the other food-item
    ''' methods take an Integer.
    ''' </summary>
    Public Function GetFoodDistributionItemsForFoodItem(ByVal FoodItemID As String) As FooddistributionItems
        Dim FoodDistributionItems As FooddistributionItems
        Try
            Dim ItemPurchaseSizes As New ItemPurchaseSizes
            Dim filters As New Filters

            filters.Add(New Filter("FoodItemID", OperatorType.Equal, FoodItemID), ComparerType.And_)
            DBHelper.Search(ItemPurchaseSizeMapping.GetMappings(), ItemPurchaseSizes, filters)

            ' A fresh Filters replaces the food-item filter so that only the distribution-item
            ' terms reach the second search. Each term is joined with Or_, so a row matching any
            ' id is returned; sizes with ids 5 and 9 give DistributionItemID = 5 Or
            ' DistributionItemID = 9. When no sizes are found, the second search runs with an
            ' empty filter set.
            filters = New Filters
            For Each itempurchasesize As ItemPurchaseSize In ItemPurchaseSizes
                filters.Add(New Filter("DistributionItemID", OperatorType.Equal, itempurchasesize.DistributionItemId), ComparerType.Or_)

            Next
            FoodDistributionItems = New FooddistributionItems
            DBHelper.Search(FoodDistributionItemMapping.GetMappings(), FoodDistributionItems, filters)

            Return FoodDistributionItems

        Catch ex As Exception
            Throw ex
        Finally
            ' Closing only outside a transaction leaves the connection open for a caller that
            ' groups several calls in one transaction; the same check ends most methods below.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Refuses the delete by throwing an exception whose message is a code: FOODITEMINUSE when
    ''' prescriptions use the item, FOODITEMREFERRED when any of four other tables still names it.
    ''' Only when both checks pass does it remove dependent rows and then the item.
    ''' </summary>
    Public Sub DeleteFoodItem(ByVal foodItem As FoodItem)
        Dim itemsCount, instItemsCount, pkgItemsCount, itemTypeCount As Integer
        Try
            Dim prescriptionItems As New FoodPrescriptionItems

            Dim filters As New Filters
            filters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItem.FoodItemId), ComparerType.And_)
            DBHelper.Search(FoodPrescriptionItemMapping.GetMappings, prescriptionItems, filters)

            ' Prescription use is checked first, so an item that is both prescribed and referenced
            ' elsewhere reports FOODITEMINUSE, never FOODITEMREFERRED.
            If prescriptionItems.Count > 0 Then
                Throw New Exception("FOODITEMINUSE")
            End If

            ' CHECK IF THE FOODITEM EXIST IN THE ITEMPURCHASESIZE OR FOODINSTRUMENTSITEM OR FOODPACKAGEITEM
            itemsCount = DBHelper.ExecuteScalar("select count(*) from itempurchasesize where fooditemid=" & foodItem.FoodItemId)
            ' All four counts are queried before any test, and a single nonzero count is enough to
            ' refuse the delete.
            instItemsCount = DBHelper.ExecuteScalar("select count(*) from foodinstrumentitem where fooditemid=" & foodItem.FoodItemId)
            pkgItemsCount = DBHelper.ExecuteScalar("select count(*) from foodpackageitem where fooditemid=" & foodItem.FoodItemId)
            itemTypeCount = DBHelper.ExecuteScalar("select count(*) from foodprescriptiontypeitem where fooditemid=" & foodItem.FoodItemId)

            If itemsCount > 0 Or instItemsCount > 0 Or pkgItemsCount > 0 Or itemTypeCount > 0 Then
                Throw New Exception("FOODITEMREFERRED")

            Else
                ' Dependent rows go first and the FoodItem row last through DBHelper.Delete. No
                ' transaction is started here, so if a step fails, earlier deletes stand unless
                ' the caller opened one.
                DBHelper.ExecuteNonQuery("delete from fooditemformula where fooditemid=" & foodItem.FoodItemId)
                DBHelper.ExecuteNonQuery("delete from itempurchasesize where fooditemid=" & foodItem.FoodItemId)
                DBHelper.ExecuteNonQuery("delete from foodprescriptiontypeitem where fooditemid=" & foodItem.FoodItemId)
                DBHelper.ExecuteNonQuery("delete from foodpackageitem where fooditemid=" & foodItem.FoodItemId)
                DBHelper.ExecuteNonQuery("delete from fooditemLimits where fooditemid=" & foodItem.FoodItemId)
                DBHelper.ExecuteNonQuery("delete from RiskFactorAssociation where fooditemid=" & foodItem.FoodItemId)
                DBHelper.Delete(foodItem)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Save writes the object through its mapping, and the same instance is returned, so the caller
    ''' sees whatever Save sets on it.
    ''' </summary>
    Public Function SaveFoodItem(ByVal foodItem As FoodItem) As FoodItem
        Try
            DBHelper.Save(foodItem)
            Return foodItem
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SaveFoodDistributionItem(ByVal FoodDistributionItem As FoodDistributionItem) As FoodDistributionItem
        Try
            DBHelper.Save(FoodDistributionItem)
            Return FoodDistributionItem
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves each item in turn, and the connection is closed once after the loop, not after each
    ''' save. If one save throws, the items saved before it remain saved unless the caller holds a
    ''' transaction.
    ''' </summary>
    Public Sub SaveFoodDistributionItems(ByVal FoodDistributionItems As FooddistributionItems)
        Dim FoodDistributionItem As FoodDistributionItem
        Try
            For Each FoodDistributionItem In FoodDistributionItems
                DBHelper.Save(FoodDistributionItem)
            Next

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Only the key is set before Load. The returned object carries whatever Load fills in for that
    ''' id.
    ''' </summary>
    Public Function GetFoodItem(ByVal foodItemId As Integer) As FoodItem
        Try
            Dim foodItem = New FoodItem()
            foodItem.FoodItemId = foodItemId
            DBHelper.Load(foodItem)
            Return foodItem
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Fills an untyped DataSet from the uspGetFoodItemLimits stored procedure. Every filter goes
    ''' as a VarChar except FPIII, which goes as a Bit.
    ''' </summary>
    Public Function GetFoodItemsAllowed(ByVal BasefoodCatID As String, ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean) As DataSet
        Dim dts As New DataSet

        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

        Dim sprocName As String

        Dim cmd As SqlClient.SqlCommand = Nothing


        Try

            sprocName = "uspGetFoodItemLimits"

            cmd = New SqlClient.SqlCommand(sprocName, DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@BaseFoodCategoryID", SqlDbType.VarChar).Value = BasefoodCatID
            cmd.Parameters.Add("@WicStatus", SqlDbType.VarChar).Value = WicStatusCode
            cmd.Parameters.Add("@AgeCat", SqlDbType.VarChar).Value = AgeCategoryID
            cmd.Parameters.Add("@BreastfeedingAmt", SqlDbType.VarChar).Value = BreastfeedingAmt
            cmd.Parameters.Add("@MOM", SqlDbType.VarChar).Value = MOM
            cmd.Parameters.Add("@FPIII", SqlDbType.Bit).Value = FPIII

            da.SelectCommand = cmd
            ' Fill opens the connection itself when it is closed and closes it again afterwards.
            ' If the connection is already open, Fill leaves it open for the Finally block to
            ' close.
            da.Fill(dts)

        Catch ex As Exception
            Throw ex
        Finally
            ' Unlike the mapping-based methods, this block closes an open connection without
            ' checking inTransaction. It also disposes the command and adapter whether the fill
            ' succeeded or threw.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()

            End If
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            da.Dispose()
        End Try
        ' The return sits after the Try block. On an exception the rethrow leaves the method
        ' first, so no partly filled DataSet is returned.
        Return dts

    End Function


    ''' <summary>
    ''' Fills the FoodLimits table of the typed dataset from uspGetFoodItemLimitInfo. Both optional
    ''' arguments use their default as "not given": an empty BaseCatID or a FoodItemID of 0 leaves
    ''' that parameter out of the call altogether, and nothing is sent as empty or zero.
    ''' </summary>
    Public Function GetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, Optional ByVal BaseCatID As String = "", Optional ByVal FoodItemID As Integer = 0) As dsuspGetFoodItemLimitInfo

        Dim dset As New dsuspGetFoodItemLimitInfo

        Dim dataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

        Dim sprocName As String

        Dim cmd As SqlClient.SqlCommand = Nothing

        Try

            sprocName = "uspGetFoodItemLimitInfo"

            cmd = New SqlClient.SqlCommand(sprocName, DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@WicStatus", SqlDbType.VarChar).Value = WicStatusCode
            cmd.Parameters.Add("@AgeCat", SqlDbType.VarChar).Value = AgeCategoryID
            cmd.Parameters.Add("@BreastfeedingAmt", SqlDbType.VarChar).Value = BreastfeedingAmt
            cmd.Parameters.Add("@MOM", SqlDbType.VarChar).Value = MOM
            cmd.Parameters.Add("@FPIII", SqlDbType.Bit).Value = FPIII
            cmd.Parameters.Add("@StateWicID", SqlDbType.VarChar).Value = StateWicID

            ' With BaseCatID "" only six parameters are sent; with a value such as "12" a seventh,
            ' @BaseCat, is added.
            If BaseCatID <> "" Then
                cmd.Parameters.Add("@BaseCat", SqlDbType.VarChar).Value = BaseCatID
            End If
            If FoodItemID <> 0 Then
                cmd.Parameters.Add("@FoodItemID", SqlDbType.Int).Value = FoodItemID
            End If
            dataAdapter.SelectCommand = cmd
            dataAdapter.Fill(dset.FoodLimits)

        Catch ex As Exception

            Throw ex

        Finally

            ' Closes the connection and disposes the command and adapter as in
            ' GetFoodItemsAllowed, again without the inTransaction check.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            dataAdapter.Dispose()
        End Try
        Return dset

    End Function
    ''' <summary>
    ''' Fills the BaseFoodCategories table of the typed dataset from uspGetBaseCatLimitInfo, using
    ''' the same member filters as the food-item lookup plus an ActiveOnly bit. Here every parameter
    ''' is always sent.
    ''' </summary>
    Public Function GetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean) As dsuspGetBaseCatLimitInfo

        Dim dset As New dsuspGetBaseCatLimitInfo

        Dim dataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter

        Dim sprocName As String

        Dim cmd As SqlClient.SqlCommand = Nothing

        Try

            sprocName = "uspGetBaseCatLimitInfo"

            cmd = New SqlClient.SqlCommand(sprocName, DBHelper.DatabaseConnection)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.Add("@WicStatus", SqlDbType.VarChar).Value = WicStatusCode
            cmd.Parameters.Add("@AgeCat", SqlDbType.VarChar).Value = AgeCategoryID
            cmd.Parameters.Add("@BreastfeedingAmt", SqlDbType.VarChar).Value = BreastfeedingAmt
            cmd.Parameters.Add("@MOM", SqlDbType.VarChar).Value = MOM
            cmd.Parameters.Add("@FPIII", SqlDbType.Bit).Value = FPIII
            cmd.Parameters.Add("@ActiveOnly", SqlDbType.Bit).Value = ActiveOnly


            dataAdapter.SelectCommand = cmd
            dataAdapter.Fill(dset.BaseFoodCategories)

        Catch ex As Exception

            Throw ex

        Finally

            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            dataAdapter.Dispose()
        End Try
        Return dset

    End Function

    Public Function SaveFoodPackage(ByVal foodPackage As FoodPackage) As FoodPackage
        Try
            DBHelper.Save(foodPackage)
            Return foodPackage
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    Public Function SaveFoodItemFormula(ByVal foodItemFormula As FoodItemFormula) As FoodItemFormula
        Try
            DBHelper.Save(foodItemFormula)
            Return foodItemFormula
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Builds one FoodPrescription for each row of a distinct FoodPackageId query that joins
    ''' members to their risk factors and to the reference rows matching on risk factor, WIC status
    ''' and age category. Package contents come from the local reference cache, not from the
    ''' database.
    ''' </summary>
    Public Function GetDefaultFoodPrescriptions() As FoodPrescriptions

        Dim FoodPrescription As New FoodPrescription
        Dim FoodPrescriptions As New FoodPrescriptions
        Dim filters As Filters = Nothing

        Dim localReferenceData As New LocalReferenceData
        Try
            Dim count As Integer
            Dim value As String
            Dim sql As New StringBuilder
            value = "Select distinct(RFR.FoodPackageId) from member m,riskfactor rf,riskfactorreference rfr where m.certificationid = Rf.certificationid and rf.riskfactorid=rfr.riskfactorid and rf.wicstatus=rfr.wicstatus and rf.AgeCategoryId=rfr.AgeCategoryId "
            Dim idr As IDataReader = DBHelper.ExecuteReader(value)
            While idr.Read()
                ' Val turns a non-numeric value into 0, and such a row, like a zero id, skips the
                ' block below.
                count = CInt(Val(idr.Item(0)))
                If count <> 0 Then
                    filters = New Filters
                    FoodPrescription = New FoodPrescription
                    Dim foodPackage As FoodPackage
                    Dim defaultFoodItemsInPackage As FoodPackageItems
                    Dim foodPackages As FoodPackages
                    Dim foodPrescriptionItems As New FoodPrescriptionItems

                    Dim foodPackagesLocal As New FoodPackages
                    Dim foodPackageItemsLocal As New FoodPackageItems
                    ' Both cached tables are loaded again on every row that has a nonzero package
                    ' id, and the whole set is read each time because no filter is passed.
                    localReferenceData.GetData(LocalReferenceData.TableEnum.FoodPackage, FoodPackageMapping.GetMappings(), foodPackagesLocal, Nothing, False)
                    localReferenceData.GetData(LocalReferenceData.TableEnum.FoodPackageItem, FoodPackageItemMapping.GetMappings(), foodPackageItemsLocal, Nothing, False)
                    defaultFoodItemsInPackage = Nothing

                    foodPackages = New FoodPackages
                    ' The same FoodPackageId filter serves both the package search and the
                    ' package-item search, so the items returned belong to that package.
                    filters.Add(New Filter("FoodPackageId", OperatorType.Equal, Val(idr.Item(0))), ComparerType.And_)
                    foodPackages = foodPackagesLocal.Search(filters)

                    ' When the cache has no package with this id, defaultFoodItemsInPackage stays
                    ' Nothing and the prescription is given an empty item list.
                    If foodPackages.Count > 0 Then
                        foodPackage = foodPackages.Item(0)
                        defaultFoodItemsInPackage = foodPackageItemsLocal.Search(filters)
                    End If
                    If defaultFoodItemsInPackage IsNot Nothing Then
                        For Each foodPackageItem As FoodPackageItem In defaultFoodItemsInPackage
                            Dim foodPrescriptionItem As New FoodPrescriptionItem
                            foodPrescriptionItem.PrescriptionDate = Date.Today
                            foodPrescriptionItem.FoodItemId = foodPackageItem.FoodItemId
                            foodPrescriptionItem.ItemQuantity = foodPackageItem.SuggestedQuantity
                            ' Items whose FoodItemId equals Nothing, the default value of its
                            ' type, are left out. Each kept item is dated today and takes the
                            ' package's suggested quantity.
                            If foodPackageItem.FoodItemId <> Nothing Then
                                foodPrescriptionItems.Add(foodPrescriptionItem)
                            End If
                        Next
                    End If
                    FoodPrescription.FoodPrescriptionItems = foodPrescriptionItems
                    FoodPrescription.PrescriptionDate = Date.Today
                    foodPackageItemsLocal = Nothing
                End If
                ' This Add runs for every row. For a zero id it adds whatever FoodPrescription
                ' holds at that moment: the empty instance created at the top on a first row, or
                ' otherwise the same object added for the previous row.
                FoodPrescriptions.Add(FoodPrescription)
            End While
            Return FoodPrescriptions
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            localReferenceData = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the package's FoodpackageItem rows by raw SQL first, then the package itself through
    ''' its mapping, so no item rows are left pointing at a removed package.
    ''' </summary>
    Public Sub DeleteFoodPackage(ByVal foodPackage As FoodPackage)

        Try
            DBHelper.ExecuteNonQuery("delete from FoodpackageItem where foodpackageid=" & foodPackage.FoodPackageId)
            DBHelper.Delete(foodPackage)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    Public Sub DeleteFoodPackageItem(ByVal foodPackageItem As FoodPackageItem)

        Try

            DBHelper.Delete(foodPackageItem)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Each helper runs its own search and its own connection-close step, so the packages and the
    ''' items come from two separate reads.
    ''' </summary>
    Public Function GetFoodPackageInfo() As FoodPackageInfo
        Dim foodPackageInfo As New FoodPackageInfo
        With foodPackageInfo
            .FoodPackages = GetAllFoodPackages()
            .FoodPackageItems = GetAllFoodPackageItems()
        End With
        Return foodPackageInfo
    End Function

    ''' <summary>
    ''' Search without a filter set loads every package row.
    ''' </summary>
    Private Function GetAllFoodPackages() As FoodPackages

        Try

            Dim foodPackages As New FoodPackages
            DBHelper.Search(FoodPackageMapping.GetMappings(), foodPackages)
            Return foodPackages

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    Private Function GetAllFoodPackageItems() As FoodPackageItems

        Try

            Dim foodPackageItems As New FoodPackageItems
            DBHelper.Search(FoodPackageItemMapping.GetMappings(), foodPackageItems)
            Return foodPackageItems

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Before saving the item, makes sure a FoodPackageBaseFoodCategory link exists for the item's
    ''' package and base category. The link is loaded by that key pair and saved only while it is
    ''' still marked IsNew after Load, so an existing link is not written again.
    ''' </summary>
    Public Function SaveFoodPackageItem(ByVal foodPackageItem As FoodPackageItem) As FoodPackageItem

        Try
            Dim foodPackageBaseFoodCat As New FoodPackageBaseFoodCategory
            foodPackageBaseFoodCat.BaseFoodCategoryId = foodPackageItem.BaseFoodCategoryId
            foodPackageBaseFoodCat.FoodpackageId = foodPackageItem.FoodPackageId
            DBHelper.Load(foodPackageBaseFoodCat)
            If foodPackageBaseFoodCat.IsNew Then
                DBHelper.Save(foodPackageBaseFoodCat)
            End If
            DBHelper.Save(foodPackageItem)

            Return foodPackageItem

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the certifications for one StateWicId, optionally without the terminated ones. A
    ''' blank or all-space id is refused with an exception before any search runs. A Nothing id
    ''' fails earlier, on Trim, with a NullReferenceException.
    ''' </summary>
    Private Function GetCertifications(ByVal stateWicId As String, ByVal includeInactiveCerts As Boolean) As Certifications
        Dim Certifications As New Certifications
        Dim filters As New Filters
        Try


            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            ' Without inactive certifications, only rows with no TerminationDate are returned.
            If Not includeInactiveCerts Then
                filters.Add(New Filter("TerminationDate", OperatorType.IsNull), ComparerType.And_)
            End If
            DBHelper.Search(CertificationMapping.GetMappings(), Certifications, filters)

            Return Certifications
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Follows the same id check and search pattern as GetCertifications, but with no termination
    ''' filter.
    ''' </summary>
    Private Function GetEducationContacts(ByVal stateWicId As String) As EducationContacts
        Dim educationContacts As New EducationContacts
        Dim filters As New Filters
        Try


            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            DBHelper.Search(EducationContactMapping.GetMappings(), educationContacts, filters)

            Return educationContacts
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Turns the void, replace and return rows for one distribution item into a single string with
    ''' one "#"-terminated entry per row. A Voided row with quantity 2 gives "Voided - 2 - "
    ''' followed by its date as MM/dd/yyyy, then "#". Returns Nothing when fiVRRData is Nothing or
    ''' no row matches.
    ''' </summary>
    Private Function FoodInstrNodeTextList(ByVal fiVRRData As FoodInstrumentVoidReplaceReturn, ByVal distributionItemId As String) As String
        Dim vrrRowView As Data.DataRowView

        Dim retStr As StringBuilder = Nothing

        If Not fiVRRData Is Nothing Then
            Dim filteredDataView As Data.DataView

            With fiVRRData
                filteredDataView = fiVRRData.DataSet.FiVoidsReplacesReturns.DefaultView
            End With

            ' The filter is set on the table's DefaultView itself, so it stays applied to that
            ' view after the method returns. distributionItemId is placed into the expression
            ' unquoted, so it has to read as a number for the filter to compare numerically.
            filteredDataView.RowFilter = "DistributionItemID = " & distributionItemId

            If filteredDataView.Count > 0 Then
                retStr = New StringBuilder
                Dim transTypeInt As Integer
                Dim transDate As DateTime

                For Each vrrRowView In filteredDataView
                    ' A type id that does not parse, or that matches none of the three cases, adds
                    ' no label. The entry then starts with " - ", though the quantity and date are
                    ' still added.
                    If Integer.TryParse(vrrRowView("TransactionTypeID").ToString, transTypeInt) Then
                        Select Case transTypeInt
                            Case VoidReplaceReturnTypes.Recovered
                                retStr.Append("Recovered")
                            Case VoidReplaceReturnTypes.Voided
                                retStr.Append("Voided")
                            Case VoidReplaceReturnTypes.Returned
                                retStr.Append("Returned")
                        End Select
                    End If
                    retStr.Append(" - " & vrrRowView("ItemQuantity").ToString & " - ")
                    ' When the date does not parse, the entry ends as "Voided - 2 - #" with no
                    ' date text.
                    If DateTime.TryParse(vrrRowView("TransactionDate").ToString, transDate) Then
                        retStr.Append(transDate.ToString("MM/dd/yyyy"))
                    End If
                    retStr.Append("#")
                Next

            End If

        End If

        If Not retStr Is Nothing Then

            Return retStr.ToString
        Else
            Return Nothing
        End If

    End Function
    ''' <summary>
    ''' Returns the purchase sizes of one food item. GetFoodDistributionItemsForFoodItem runs the
    ''' same search with a String id before it maps the sizes to distribution items.
    ''' </summary>
    Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As ItemPurchaseSizes
        Dim filters As New Filters
        Try
            Dim ItemPurchaseSizes As New ItemPurchaseSizes

            filters.Add(New Filter("FoodItemId", OperatorType.Equal, foodItemId), ComparerType.And_)
            DBHelper.Search(ItemPurchaseSizeMapping.GetMappings(), ItemPurchaseSizes, filters)

            Return ItemPurchaseSizes
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Search is called here without any filter set, so every ItemPurchaseSize row is returned. The
    ''' local filters object is never passed to the search.
    ''' </summary>
    Public Function GetAllItemPurchaseSizes() As ItemPurchaseSizes
        Dim filters As New Filters
        Try
            Dim ItemPurchaseSizes As New ItemPurchaseSizes


            DBHelper.Search(ItemPurchaseSizeMapping.GetMappings(), ItemPurchaseSizes)

            Return ItemPurchaseSizes
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
End Class
