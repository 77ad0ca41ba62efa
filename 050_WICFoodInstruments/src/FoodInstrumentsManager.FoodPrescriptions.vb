' Handles saving, deleting and loading food prescriptions for a member keyed by StateWicId, and
' builds default prescriptions from breastfeeding data and food packages. SaveFoodPrescription
' links each prescription's item set to a FoodPrescriptionType. It reuses a type whose stored
' items match exactly, or creates a new one, then saves the header and replaces its items and
' reason codes. It uses GetFoodPrecription to find the rows it replaces. Save and Delete open a
' transaction only when DBHelper has none, and only the opener commits or rolls back. Each public
' method's Finally closes the shared connection once no transaction is active.
Imports WIC.DataAccess
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports System.Text
Imports WIC.Web.Services.Data
Imports WIC.Common
Imports WIC.Web.Services.Data.Mapping
Imports WIC.FoodInstruments.Mapping

Partial Public Class FoodInstrumentsManager
    Inherits BusinessManagerBase

#Region " Methods "

    ''' <summary>
    ''' Returns the same object with FoodPrescriptionTypeId filled in. The order is: choose or
    ''' create the type, save the header, delete the previously stored items and reasons when the
    ''' object reports it is not new, then insert the current items and reasons. When called inside
    ''' a caller's transaction, all of this joins that transaction.
    ''' </summary>
    Public Function SaveFoodPrescription(ByVal foodPrescription As FoodPrescription) As FoodPrescription
        ' Records whether this call opened the transaction, so that an outer caller's transaction
        ' is never committed or rolled back here.
        Dim isTransactionStarter As Boolean = False
        'If this is the transaction initiator wrap all the database calls within a transaction
        Try
            If DBHelper.Transaction Is Nothing Then
                DBHelper.BeginTrans()
                isTransactionStarter = True
            End If
            'Check for changes and Save
            'Changes do not apply to the items not deleted WIC-1551 and make entry to typeitem WIC-1632
            Dim fpTypes As New FoodPrescriptionTypes
            Dim filters As New Filters
            ' Candidate types are selected with the where text that
            ' MakeWhereForFoodPrescriptionType builds for this prescription; each candidate is
            ' then checked item by item below.
            filters.Add(New Filter(MakeWhereForFoodPrescriptionType(foodPrescription)), ComparerType.Equal)
            DBHelper.Search(FoodPrescriptionTypeMapping.GetMappings, fpTypes, filters)
            ' With no candidate, a new type is saved first, and its FoodPrescriptionTypeId is read
            ' back after Save and copied to the prescription and to every type item.
            If fpTypes.Count = 0 Then
                Dim fpt As New FoodPrescriptionType
                DBHelper.Save(fpt)
                foodPrescription.FoodPrescriptionTypeId = fpt.FoodPrescriptionTypeId
                ' One type item is written per prescription item, carrying its FoodItemId and
                ' quantity.
                For Each fpItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                    Dim fptItem As New FoodPrescriptionTypeItem
                    fptItem.Quantity = fpItem.ItemQuantity
                    fptItem.FoodItemId = fpItem.FoodItemId
                    fptItem.FoodPrescriptionTypeId = fpt.FoodPrescriptionTypeId
                    DBHelper.Save(fptItem)
                Next
            Else
                Dim isExistTypeId As Boolean = False
                For Each typeRecord As FoodPrescriptionType In fpTypes
                    ' matchedCount counts the pairs of stored type item and prescription item that
                    ' agree on both FoodItemId and quantity.
                    Dim matchedCount As Integer = 0
                    Dim typeItems As New FoodPrescriptionTypeItems
                    Dim f As New Filters
                    f.Add(New Filter("FoodPrescriptionTypeId", OperatorType.Equal, typeRecord.FoodPrescriptionTypeId), ComparerType.Equal)
                    DBHelper.Search(FoodPrescriptionTypeItemMapping.GetMappings, typeItems, f)
                    For Each typeItem As FoodPrescriptionTypeItem In typeItems
                        For Each fpItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                            If typeItem.FoodItemId = fpItem.FoodItemId And typeItem.Quantity = fpItem.ItemQuantity Then
                                matchedCount += 1
                            End If
                        Next
                    Next
                    ' A type is reused only when both counts equal the prescription's item count.
                    ' Example: prescription items (A,2),(B,1) against a type holding (A,2),(B,1)
                    ' give 2 and 2, so that type is reused; a type holding (A,2),(B,1),(C,3) gives
                    ' matchedCount 2 but typeItems.Count 3, so it is skipped. The first matching
                    ' type wins.
                    If matchedCount = foodPrescription.FoodPrescriptionItems.Count And typeItems.Count = foodPrescription.FoodPrescriptionItems.Count Then
                        foodPrescription.FoodPrescriptionTypeId = typeRecord.FoodPrescriptionTypeId
                        isExistTypeId = True
                        Exit For
                    End If
                Next
                ' No candidate matched exactly, so a new type and its items are created just as in
                ' the empty case above.
                If isExistTypeId = False Then
                    Dim fptNew As New FoodPrescriptionType
                    DBHelper.Save(fptNew)
                    For Each fpItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                        Dim fptItemNew As New FoodPrescriptionTypeItem
                        fptItemNew.FoodItemId = fpItem.FoodItemId
                        fptItemNew.Quantity = fpItem.ItemQuantity
                        fptItemNew.FoodPrescriptionTypeId = fptNew.FoodPrescriptionTypeId
                        DBHelper.Save(fptItemNew)
                    Next
                    foodPrescription.FoodPrescriptionTypeId = fptNew.FoodPrescriptionTypeId
                End If
            End If
            ' The header is saved after FoodPrescriptionTypeId is set so the stored row refers to
            ' the chosen type.
            DBHelper.Save(foodPrescription)
            If Not foodPrescription.IsNew Then
                ' The stored items are loaded by StateWicId and PrescriptionDate and deleted with
                ' their reasons, so the inserts below replace the stored set instead of adding to
                ' it.
                Dim prevFoodPrescription As FoodPrescription = GetFoodPrecription(foodPrescription.StateWicId, foodPrescription.PrescriptionDate)
                For Each item As FoodPrescriptionItem In prevFoodPrescription.FoodPrescriptionItems
                    DBHelper.Delete(item)
                    ' GetFoodPrecription sets ReasonCodes to Nothing for an item without reasons,
                    ' which is why this check is needed.
                    If Not item.ReasonCodes Is Nothing Then
                        For Each reason As FoodPrescriptionItemReason In item.ReasonCodes
                            DBHelper.Delete(reason)
                        Next
                    End If
                Next
            End If
            ' Every current item and each of its reasons goes through CopyObjectAsNew and is then
            ' saved, after the old rows for the same key were removed above.
            For Each item As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                CopyObjectAsNew(item)
                DBHelper.Save(item)
                If Not item.ReasonCodes Is Nothing Then
                    For Each reason As FoodPrescriptionItemReason In item.ReasonCodes
                        CopyObjectAsNew(reason)
                        DBHelper.Save(reason)
                    Next
                End If
            Next
            If isTransactionStarter Then
                DBHelper.CommitTrans()
            End If
            Return foodPrescription
        Catch ex As Exception
            If isTransactionStarter Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            ' The connection is closed only when no transaction remains, so a connection an outer
            ' transaction is still using stays open.
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Deletes the FoodPrescription rows for one StateWicId and date with a direct SQL statement;
    ''' this statement touches no other table. A Nothing stateWicId fails at the Length check with a
    ''' NullReferenceException rather than with the message below.
    ''' </summary>
    Public Sub DeleteFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As DateTime)
        Dim isTransactionStarter As Boolean = False
        Try
            Dim fp As New FoodPrescription
            If DBHelper.Transaction Is Nothing Then
                DBHelper.BeginTrans()
                isTransactionStarter = True
            End If
            ' Validation runs after the transaction has begun, so a failing check goes through the
            ' Catch and rolls back when this call opened the transaction.
            If stateWicId.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            If prescriptionDate = DateTime.MinValue Then
                Throw New Exception("PrescriptionDate is required. Operation cancelled.")
            End If
            ' The date is written with ToShortDateString, so the comparison depends on the
            ' database reading the current culture's short date format.
            DBHelper.ExecuteNonQuery("Delete From FoodPrescription Where StateWicID = '" & EscapeSqlLiteral(stateWicId) & "' and PrescriptionDate = '" & prescriptionDate.ToShortDateString & "'")
            If isTransactionStarter Then
                DBHelper.CommitTrans()
            End If
        Catch ex As Exception
            If isTransactionStarter Then
                DBHelper.RollbackTrans()
            End If
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads every prescription for the member. For each one it loads the items matched on
    ''' StateWicId and PrescriptionDate, and for each item the reason codes matched additionally on
    ''' FoodItemId. That is one query plus one per prescription plus one per item. Unlike
    ''' GetFoodPrecription, every item here gets a ReasonCodes collection, which may be empty.
    ''' </summary>
    Public Function GetFoodPrescriptions(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal dateOfBirth As Date) As FoodPrescriptions
        Dim foodPrescriptions As New FoodPrescriptions
        Dim filters As New Filters
        Dim foodPrescription As FoodPrescription
        Dim foodPrescriptionItem As FoodPrescriptionItem
        Dim reasonCodes As FoodPrescriptionItemReasons
        Try
            ' Trim makes a blank or whitespace-only id fail the check, while a Nothing id fails on
            ' Trim itself.
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId is required. Opeation cancelled.")
            End If
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.Equal)
            DBHelper.Search(FoodPrescriptionMapping.GetMappings, foodPrescriptions, filters)
            filters = Nothing
            For Each foodPrescription In foodPrescriptions
                Dim foodPrescriptionItems As New FoodPrescriptionItems
                filters = New Filters
                filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.Equal)
                filters.Add(New Filter("PrescriptionDate", OperatorType.Equal, foodPrescription.PrescriptionDate), ComparerType.Equal)
                DBHelper.Search(FoodPrescriptionItemMapping.GetMappings, foodPrescriptionItems, filters)
                filters = Nothing
                For Each foodPrescriptionItem In foodPrescriptionItems
                    filters = New Filters
                    Dim foodItem As New FoodItem
                    filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.Equal)
                    filters.Add(New Filter("PrescriptionDate", OperatorType.Equal, foodPrescription.PrescriptionDate), ComparerType.Equal)
                    filters.Add(New Filter("FoodItemId", OperatorType.Equal, foodPrescriptionItem.FoodItemId), ComparerType.Equal)
                    ' bind reason codes to foodPrescriptionItem
                    reasonCodes = New FoodPrescriptionItemReasons
                    DBHelper.Search(FoodPrescriptionItemReasonMapping.GetMappings, reasonCodes, filters)
                    foodPrescriptionItem.ReasonCodes = reasonCodes
                Next
                foodPrescription.FoodPrescriptionItems = foodPrescriptionItems
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing the locals does not affect the returned collection, which is still
            ' referenced by foodPrescriptions.
            foodPrescription = Nothing
            foodPrescriptionItem = Nothing
            reasonCodes = Nothing
            filters = Nothing
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return foodPrescriptions
    End Function
    ''' <summary>
    ''' Builds an unsaved prescription dated today from the member's default food package. It reads
    ''' breastfeeding amounts, finds the best-priority FoodPackageId from the risk factor reference
    ''' for the member's certification, and copies that package's items with their suggested
    ''' quantities. When no package id is found, it returns the empty FoodPrescription created at
    ''' the top.
    ''' </summary>
    Public Function GetDefaultFoodPrescription(ByVal stateWicId As String) As FoodPrescription
        Dim mFoodPrescription As New FoodPrescription
        Dim filters As Filters
        Dim mFPDefault As New LocalCache.LocalReferenceData
        Try
            Dim lBreastFeedingAmounts As DataSet
            Dim lSQLBreastFeeding As String
            Dim sb As New StringBuilder
            Dim mMember As New Member
            mMember.StateWicId = stateWicId
            DBHelper.Load(mMember)
            ' coalesce replaces a null amount with '4', and the ascending sort puts the smallest
            ' amounts first, since only the first two are used below.
            lSQLBreastFeeding = "select coalesce(AMOUNTBREASTFEEDING, '4') from POSTPARTUM pp inner join POSTPARTUMINFANT ppi on ppi.POSTPARTUMID = pp.POSTPARTUMID where pp.STATEWICID = '" & EscapeSqlLiteral(stateWicId) & "' order by AMOUNTBREASTFEEDING asc"
            lBreastFeedingAmounts = DBHelper.ExecuteDataSet(lSQLBreastFeeding)
            Dim BreastfeedingAmount As New List(Of String)
            If Not lBreastFeedingAmounts.Tables(0) Is Nothing Then
                For Each lOneRow As DataRow In lBreastFeedingAmounts.Tables(0).Rows
                    BreastfeedingAmount.Add(lOneRow(0))
                Next lOneRow
            End If
            ' Pads the list to at least two entries. Example: one infant with '2' gives ('2','4');
            ' no rows give ('4','4'); three rows '1','2','3' keep all three, but only '1' and '2'
            ' reach the query.
            Do Until BreastfeedingAmount.Count >= 2
                BreastfeedingAmount.Add("4")
            Loop
            Dim mSQLFPDefault As String
            ' A positive PendingCertificationId joins the risk factors of the pending
            ' certification; otherwise the current certification is used. The two amounts are
            ' placed unquoted into the SQL, so they must be numeric text.
            If mMember.PendingCertificationId > 0 Then
                mSQLFPDefault = "Select RFR.FoodPackageId from member m,riskfactor rf,riskfactorreference rfr where rfr.amountbreastfeeding = " & BreastfeedingAmount.Item(0) & " and rfr.amountbreastfeeding2 = " & BreastfeedingAmount.Item(1) & " and m.Pendingcertificationid = Rf.certificationid and rf.riskfactorid=rfr.riskfactorid and rf.wicstatus=rfr.wicstatus and rf.AgeCategoryId=rfr.AgeCategoryId and m.statewicid='"
            Else
                mSQLFPDefault = "Select RFR.FoodPackageId from member m,riskfactor rf,riskfactorreference rfr where rfr.amountbreastfeeding = " & BreastfeedingAmount.Item(0) & " and rfr.amountbreastfeeding2 = " & BreastfeedingAmount.Item(1) & " and m.certificationid = Rf.certificationid and rf.riskfactorid=rfr.riskfactorid and rf.wicstatus=rfr.wicstatus and rf.AgeCategoryId=rfr.AgeCategoryId and m.statewicid='"
            End If
            sb.Append(mSQLFPDefault)
            sb.Append(EscapeSqlLiteral(stateWicId))
            ' Sorting by DfpPriority ascending makes the first row, the one the scalar read takes,
            ' the package with the lowest priority value.
            sb.Append("' Order by RFR.DfpPriority asc")
            ' Food Package Id information
            Dim foodPackageIdey As Integer
            ' A DBNull result leaves foodPackageIdey at 0; otherwise the query runs again and its
            ' value is converted to Integer.
            If Not IsDBNull(DBHelper.ExecuteScalar(sb.ToString)) Then
                foodPackageIdey = Convert.ToInt32(DBHelper.ExecuteScalar(sb.ToString))
            End If
            ' An Integer compared with Nothing is compared with 0, so this block runs only for a
            ' nonzero package id.
            If foodPackageIdey <> Nothing Then 'Well not really, if this would happen then we would have reference data issue.
                filters = New Filters
                mFoodPrescription = New FoodPrescription
                Dim foodPrescriptionItems As New FoodPrescriptionItems
                Dim foodPackages As New FoodPackages
                Dim foodPackageItems As New FoodPackageItems
                ' Packages and package items come from the LocalReferenceData cache, not a
                ' database query, and are filtered in memory below.
                mFPDefault.GetData(LocalCache.LocalReferenceData.TableEnum.FoodPackage, FoodPackageMapping.GetMappings, foodPackages, Nothing, False)
                mFPDefault.GetData(LocalCache.LocalReferenceData.TableEnum.FoodPackageItem, FoodPackageItemMapping.GetMappings, foodPackageItems, Nothing, False)
                Dim defaultFPItems As New FoodPackageItems
                Dim defaultFPItem As New FoodPackages
                ' The same FoodPackageId filter is applied to both collections; package items are
                ' looked up only when the package itself exists, otherwise defaultFPItems stays
                ' empty and the prescription gets no items.
                filters.Add(New Filter("FoodPackageId", OperatorType.Equal, foodPackageIdey), ComparerType.Equal)
                defaultFPItem = foodPackages.Search(filters)
                If defaultFPItem.Count > 0 Then
                    Dim mFindFPID As FoodPackage = defaultFPItem.Item(0) 'Should be only one.  But we need the primary key to find the foodpackageitems.
                    defaultFPItems = foodPackageItems.Search(filters) 'Should be several
                End If 'defaultFPItem.Count>0
                For Each item As FoodPackageItem In defaultFPItems
                    Dim fpItem As New FoodPrescriptionItem
                    fpItem.StateWicId = stateWicId
                    fpItem.PrescriptionDate = Date.Today
                    fpItem.FoodItemId = item.FoodItemId
                    fpItem.ItemQuantity = item.SuggestedQuantity
                    ' Package items whose FoodItemId equals its type's default value are left out
                    ' of the prescription.
                    If item.FoodItemId <> Nothing Then
                        foodPrescriptionItems.Add(fpItem)
                    End If
                Next item
                mFoodPrescription.FoodPrescriptionItems = foodPrescriptionItems
                mFoodPrescription.StateWicId = stateWicId
                mFoodPrescription.PrescriptionDate = Date.Today
                foodPackageItems = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Assigning the function name in Finally sets the return value. On success it is the
            ' built prescription or the empty one; on an exception the rethrow takes precedence.
            GetDefaultFoodPrescription = mFoodPrescription
            filters = Nothing
            mFPDefault = Nothing
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' For Pregnant status, reads ExpectMultipleBirths for the given PregnancyID and returns True
    ''' only for "Y". For BreastFeeding status, counts the non-null MultipleBirth values of
    ''' currently breastfed children linked to the member's highest PostPartumID. Example: two such
    ''' children give 2 and True, one gives False. Any other status returns the Boolean default,
    ''' False.
    ''' </summary>
    Public Function GetIsMotherOfMultiples(StateWicID As String, WicStatus As String, PregnancyID As Integer) As Boolean
        Try
            Dim mSQL As String
            If WicStatus = Wic.Common.Enums.WicStatusCode.Pregnant Then
                mSQL = "Select ExpectMultipleBirths from Pregnancy (nolock) Where StateWicID = '" & EscapeSqlLiteral(StateWicID) & "' and PregnancyID = " & PregnancyID
                Dim mExpectMultipleBirths As String = ""
                mExpectMultipleBirths = DBHelper.ExecuteScalar(mSQL)
                If mExpectMultipleBirths = "Y" Then
                    Return True
                Else
                    Return False
                End If
            ElseIf WicStatus = Wic.Common.Enums.WicStatusCode.BreastFeeding Then
                ' The PostPartum record used is the one with the largest PostPartumID for this
                ' member, with infants joined to child rows on StateWicId.
                mSQL = "select count(MultipleBirth) from PostPartumInfant join child on PostPartumInfant.StateWicId = child.StateWicID where child.CurrentlyBreastfed = 'Y' and PostPartumID = ( select max(PostPartumID) from PostPartum where StateWicID = '" & EscapeSqlLiteral(StateWicID) & "' )"
                Dim mMultipleBirth As Integer = 0
                mMultipleBirth = DBHelper.ExecuteScalar(mSQL)
                If mMultipleBirth >= 2 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Finds the PostPartum record linked through CERTCONTACT to the member's pending
    ''' certification, or the current one when none is pending. It returns the smallest
    ''' AmountBreastFeeding among linked children who are currently breastfed, using 'N' when there
    ''' are none. The subquery is compared with =, so it must yield at most one POSTPARTUMID.
    ''' </summary>
    Public Function GetLinkedInfantsBreastfeedingAmount(StateWicID As String) As String
        Try
            Dim mSQL As String = "select isnull( min(Child.AmountBreastFeeding), 'N') from PostPartumInfant (nolock) join child (nolock) on PostPartumInfant.StateWicId = child.StateWicID where Child.CurrentlyBreastfed = 'Y' and PostPartumID =  (SELECT CC.POSTPARTUMID FROM CERTCONTACT CC, MEMBER M WHERE M.STATEWICID = CC.STATEWICID AND COALESCE(M.PENDINGCERTIFICATIONID, M.CERTIFICATIONID) = CC.CERTIFICATIONID  AND CC.STATEWICID = '" & EscapeSqlLiteral(StateWicID) & "' )"
            Dim mBreastfeedingamount As String = CStr(DBHelper.ExecuteScalar(mSQL))
            ' When no breastfed child matched, the amount stored on the PostPartumInfant row
            ' itself is used instead, with '4' in place of null.
            If mBreastfeedingamount = "N" Then
                mSQL = "select isnull(AmountBreastfeeding, '4') from postpartuminfant where PostPartumID =  (SELECT CC.POSTPARTUMID FROM CERTCONTACT CC, MEMBER M WHERE M.STATEWICID = CC.STATEWICID AND COALESCE(M.PENDINGCERTIFICATIONID, M.CERTIFICATIONID) = CC.CERTIFICATIONID  AND CC.STATEWICID = '" & EscapeSqlLiteral(StateWicID) & "' )"
                mBreastfeedingamount = CStr(DBHelper.ExecuteScalar(mSQL))
            End If
            Return mBreastfeedingamount
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads all formula item rows through their mapping, with no filter.
    ''' </summary>
    Public Function GetFormulaItems() As FormulaItems
        Dim formulaItems As New FormulaItems
        Try
            DBHelper.Search(FormulaItemMapping.GetMappings, formulaItems)
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return formulaItems
    End Function
    ''' <summary>
    ''' Loads all food distribution item rows; the Finally still runs after the Return inside Try.
    ''' </summary>
    Public Function GetFoodDistributionItems() As FooddistributionItems
        Try
            Dim fooddistributionItems As New FooddistributionItems
            DBHelper.Search(FoodDistributionItemMapping.GetMappings, fooddistributionItems)
            Return fooddistributionItems
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads one header by StateWicId and PrescriptionDate. When Load leaves IsNew true, the bare
    ''' object is returned without items. Otherwise items and their reason codes are attached, with
    ''' an empty reason set stored as Nothing, which SaveFoodPrescription checks before deleting
    ''' reasons.
    ''' </summary>
    Public Function GetFoodPrecription(ByVal stateWicId As String, ByVal prescriptionDate As String) As FoodPrescription
        Dim foodPrescription As FoodPrescription
        Try
            foodPrescription = New FoodPrescription
            foodPrescription.PrescriptionDate = prescriptionDate
            foodPrescription.StateWicId = stateWicId
            DBHelper.Load(foodPrescription)
            If Not foodPrescription.IsNew Then
                Dim foodPrescriptionItems As New FoodPrescriptionItems
                Dim filters As New Filters
                filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.Equal)
                filters.Add(New Filter("PrescriptionDate", OperatorType.Equal, prescriptionDate), ComparerType.Equal)
                DBHelper.Search(FoodPrescriptionItemMapping.GetMappings, foodPrescriptionItems, filters)
                foodPrescription.FoodPrescriptionItems = foodPrescriptionItems
                filters = Nothing
                For Each foodPrescriptionItem As FoodPrescriptionItem In foodPrescription.FoodPrescriptionItems
                    filters = New Filters
                    ' Reason filters take StateWicId and PrescriptionDate from each loaded item
                    ' rather than from the parameters, plus that item's FoodItemId.
                    filters.Add(New Filter("StateWicId", OperatorType.Equal, foodPrescriptionItem.StateWicId), ComparerType.Equal)
                    filters.Add(New Filter("PrescriptionDate", OperatorType.Equal, foodPrescriptionItem.PrescriptionDate), ComparerType.Equal)
                    filters.Add(New Filter("FoodItemID", OperatorType.Equal, foodPrescriptionItem.FoodItemId), ComparerType.Equal)
                    Dim reasonCodes As New FoodPrescriptionItemReasons
                    DBHelper.Search(FoodPrescriptionItemReasonMapping.GetMappings, reasonCodes, filters)
                    If reasonCodes.Count = 0 Then
                        foodPrescriptionItem.ReasonCodes = Nothing
                    Else
                        foodPrescriptionItem.ReasonCodes = reasonCodes
                    End If
                Next
            End If
            Return foodPrescription
        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Returns CREATEUSERID of the first food instrument row matching the serial number, or an
    ''' empty string.
    ''' </summary>
    Public Function GetStaffMemberIDOnFoodInstrument(ByVal serialNo As String) As String
        Dim staffMemberID As String = ""

        Try

            Dim SQLQuery As String = "SELECT CREATEUSERID FROM FOODINSTRUMENT WHERE SERIALNO='" & EscapeSqlLiteral(serialNo) & " '"
            Dim objResult As New DataSet
            objResult = DBHelper.ExecuteDataSet(SQLQuery)

            ' With no matching instrument, an empty id is returned.
            If objResult.Tables(0).Rows.Count > 0 AndAlso objResult.Tables(0).Rows(0)(0).ToString IsNot DBNull.Value Then
                staffMemberID = objResult.Tables(0).Rows(0)(0).ToString
            End If

        Catch ex As Exception
            Throw ex
        Finally
            If (Not DBHelper.inTransaction) AndAlso (DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return staffMemberID
    End Function

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal; for example
    ''' ab'c becomes ab''c. Nothing is returned unchanged, and VB's &amp; joins Nothing as an empty
    ''' string. The quoted id and serial values in this file's SQL pass through it; the numeric and
    ''' date values are added without it.
    ''' </summary>
    Private Shared Function EscapeSqlLiteral(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

#End Region

End Class
