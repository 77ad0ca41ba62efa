' Reads participant notice and pickup lists for the selected clinics, and saves or deletes health
' facility, income eligibility and medical home records, all through the shared DBHelper
' connection. Most list methods build a Filters tree and pass it with a mapping to
' DBHelper.Search, which fills the typed collection. The tree is made of an optional agency
' condition, date bounds and an OR group of service site ids. The check pickup list instead calls
' a stored procedure through SystemManager and copies each row by hand. The pending termination
' list is then sorted, reduced to one row per StateWicId, and given a per-row language lookup plus
' zip and phone formatting. Every method closes DBHelper.DatabaseConnection in Finally unless
' DBHelper.inTransaction is set, so callers that need one connection across several calls must run
' them inside a transaction.
Imports WIC.Common
Imports WIC.Common.Item
Imports WIC.Common.Item.Item
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.DBHelper
Imports DRALENIA.BPDS.Base
Imports System.Data.SqlClient
Imports System.Text
Imports WIC.Utilities

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase


    Public Function GetCheckPickupListItems(selectedClinicIds As String(), fromDate As Date, toDate As Date, agencyID As String) As CheckPickupListItems
        Dim checkPickupListItems As New CheckPickupListItems
        Dim checkPickupListItem As CheckPickupListItem
        Try
            Dim clinicListStr As New StringBuilder
            For Each clinicId As String In selectedClinicIds
                ' Each id is left-padded with spaces to exactly three characters, and a longer id
                ' keeps only its last three: "7" becomes "  7", "12" becomes " 12", "1234" becomes
                ' "234". Every entry gets a leading comma.
                clinicListStr.Append("," + Right("   " + clinicId, 3))
            Next
            ' Strips the first comma, so ids 7 and 12 yield "  7, 12". An empty array yields an
            ' empty string instead of throwing, unlike the other list methods here.
            Dim clinicListStr_ As String = If(clinicListStr.Length <= 0, String.Empty, clinicListStr.ToString().Substring(1))

            ' Each parameter is a four-element string array: name, SqlDbType as a number, size
            ' (empty when the type takes none) and value. The numbers are converted to strings as
            ' they go into the array.
            Dim sprocParams As New List(Of String())
            Dim sprocParam As String()

            ' A fixed year-month-day pattern keeps the date text independent of the current
            ' culture's date order.
            sprocParam = New String() {"@reportDate", CInt(SqlDbType.Date), String.Empty, fromDate.ToString("yyyy-MM-dd")}
            sprocParams.Add(sprocParam)

            sprocParam = New String() {"@granteeId", CInt(SqlDbType.Int), String.Empty, 0}
            sprocParams.Add(sprocParam)

            sprocParam = New String() {"@agencyId", CInt(SqlDbType.VarChar), "3", agencyID}
            sprocParams.Add(sprocParam)

            ' Sized 8000: n ids take 4n-1 characters (three each plus separating commas), so up to
            ' 2000 ids fit.
            sprocParam = New String() {"@clinicIdList", CInt(SqlDbType.VarChar), "8000", clinicListStr_}
            sprocParams.Add(sprocParam)

            Dim systemManager As New SystemManager()
            Dim dataSet = systemManager.GetSprocDataSet("dbo.GetBenefitPickup", sprocParams.ToArray())
            ' Only the first result table is read. No rows leaves the returned collection empty.
            Dim dataTable As DataTable = dataSet.Tables(0)
            Dim objectValue As Object

            ' Columns are looked up by name, so a column missing from the procedure's result makes
            ' DataRow throw. A DBNull column is skipped and leaves that property at its default.
            ' CInt and CDate throw if a value cannot be converted.
            For Each dataRow As DataRow In dataTable.Rows
                checkPickupListItem = New CheckPickupListItem
                objectValue = dataRow("AgencyId")
                If objectValue IsNot DBNull.Value Then
                    checkPickupListItem.AgencyId = CStr(objectValue)
                End If
                If dataRow("HOUSEHOLDID") IsNot DBNull.Value Then
                    checkPickupListItem.HouseholdId = CStr(dataRow("HOUSEHOLDID"))
                End If
                If dataRow("ELDESTHOUSEHOLDMEMBERID") IsNot DBNull.Value Then
                    checkPickupListItem.EldestHouseholdMemberId = CStr(dataRow("ELDESTHOUSEHOLDMEMBERID"))
                End If

                If dataRow("SERVICESITEID") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteId = CStr(dataRow("SERVICESITEID"))
                End If
                If dataRow("STATEWICID") IsNot DBNull.Value Then
                    checkPickupListItem.StateWicId = CStr(dataRow("STATEWICID"))
                End If
                If dataRow("CERTIFICATIONID") IsNot DBNull.Value Then
                    checkPickupListItem.CertificationId = CInt(dataRow("CERTIFICATIONID"))
                End If
                If dataRow("CERTIFICATIONDUEDATE") IsNot DBNull.Value Then
                    checkPickupListItem.CertificationDueDate = CDate(dataRow("CERTIFICATIONDUEDATE"))
                End If
                If dataRow("LastCheckLastDateToUse") IsNot DBNull.Value Then
                    checkPickupListItem.LastCheckLastDateToUsed = CType(dataRow("LastCheckLastDateToUse"), Date)
                End If
                If dataRow("FIRSTNAME") IsNot DBNull.Value Then
                    checkPickupListItem.FirstName = CStr(dataRow("FIRSTNAME"))
                End If

                If dataRow("MIDDLEINITIAL") IsNot DBNull.Value Then
                    checkPickupListItem.MiddleInitial = CStr(dataRow("MIDDLEINITIAL"))
                End If

                If dataRow("LASTNAME") IsNot DBNull.Value Then
                    checkPickupListItem.LastName = CStr(dataRow("LASTNAME"))
                End If
                If dataRow("HouseholdAddress") IsNot DBNull.Value Then
                    checkPickupListItem.Address = CStr(dataRow("HouseholdAddress"))
                End If
                If dataRow("HouseholdCity") IsNot DBNull.Value Then
                    checkPickupListItem.City = CStr(dataRow("HouseholdCity"))
                End If
                If dataRow("HouseholdState") IsNot DBNull.Value Then
                    checkPickupListItem.State = CStr(dataRow("HouseholdState"))
                End If
                If dataRow("HouseholdZip") IsNot DBNull.Value Then
                    checkPickupListItem.Zip = CStr(dataRow("HouseholdZip"))
                End If
                If dataRow("TelephoneNo") IsNot DBNull.Value Then
                    checkPickupListItem.TelephoneNo = CStr(dataRow("TelephoneNo"))
                End If


                If dataRow("SERVICESITENAME") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteName = CStr(dataRow("SERVICESITENAME"))
                End If
                If dataRow("ServiceSiteAddress") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteAddress = CStr(dataRow("ServiceSiteAddress"))
                End If
                If dataRow("ServiceSiteCity") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteCity = CStr(dataRow("ServiceSiteCity"))
                End If
                If dataRow("ServiceSiteZip") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteZip = CStr(dataRow("ServiceSiteZip"))
                End If
                If dataRow("ServiceSiteState") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteState = CStr(dataRow("ServiceSiteState"))
                End If
                If dataRow("ServiceSiteTelephone") IsNot DBNull.Value Then
                    checkPickupListItem.ServiceSiteTelephone = CStr(dataRow("ServiceSiteTelephone"))
                End If
                If dataRow("AgencyName") IsNot DBNull.Value Then
                    checkPickupListItem.AgencyName = CStr(dataRow("AgencyName"))
                End If

                'lead household member
                If dataRow("LeadMemberFirstName") IsNot DBNull.Value Then
                    checkPickupListItem.LeadMemberFirstName = CStr(dataRow("LeadMemberFirstName"))
                End If
                If dataRow("LeadMemberMiddleInitial") IsNot DBNull.Value Then
                    checkPickupListItem.LeadMemberMiddleInitial = CStr(dataRow("LeadMemberMiddleInitial"))
                End If
                If dataRow("LeadMemberLastName") IsNot DBNull.Value Then
                    checkPickupListItem.LeadMemberLastName = CStr(dataRow("LeadMemberLastName"))
                End If
                If dataRow("LeadMemberCertificationDueDate") IsNot DBNull.Value Then
                    checkPickupListItem.LeadMemberCertificationDueDate = CDate(dataRow("LeadMemberCertificationDueDate"))
                End If
                If dataRow("LeadMemberLastCheckLastDateToUse") IsNot DBNull.Value Then
                    checkPickupListItem.LeadMemberLastCheckLastDateToUse = CDate(dataRow("LeadMemberLastCheckLastDateToUse"))
                End If
                If dataRow("DATEOFBIRTH") IsNot DBNull.Value Then
                    checkPickupListItem.DateOfBirth = CDate(dataRow("DATEOFBIRTH"))
                End If
                If dataRow("WICSTATUS") IsNot DBNull.Value Then
                    checkPickupListItem.WicStatus = CStr(dataRow("WICSTATUS"))
                End If

                ' Rows are kept in the procedure's order, with no sorting or de-duplication here.
                checkPickupListItems.Add(checkPickupListItem)
            Next
        Catch ex As Exception
            ' Rethrows the same exception with its stack trace. The Finally block runs either way.
            Throw
        Finally
            ' The connection is shared through DBHelper and is closed only when no transaction is
            ' active, because closing a SqlConnection with an open transaction rolls that
            ' transaction back.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        ' By the time the list is returned, the connection is already closed if no transaction was
        ' active.
        Return checkPickupListItems
    End Function

    ''' <summary>
    ''' Loads pending termination notices through DBHelper.Search and keeps only the earliest notice
    ''' per StateWicId. It then sets the language flag and formats the zip and phone fields.
    ''' </summary>
    Public Function GetPendingTerminationNoticeListItems(selectedClinicIds() As String, fromDate As Date, toDate As Date, Optional ByVal agencyID As String = "") As PendingTerminationNoticeListItems
        Dim pendingTerminationNoticeListItems As New PendingTerminationNoticeListItems
        Dim filters As New Filters
        Dim filtersSiteId As New Filters
        Try
            ' An empty agencyID, which is the default, adds no agency condition, so every agency
            ' for the selected sites is searched.
            If agencyID <> "" Then
                filters.Add(New Filter("AgencyID", OperatorType.Equal, agencyID), ComparerType.And_)
            End If

            ' An empty clinic list is rejected before any query runs.
            If selectedClinicIds.Length = 0 Then
                Throw New Exception("ClinicId is required. Operation cancelled.")
            Else
                ' The first site id is added with And_ and each later one with Or_, all inside
                ' filtersSiteId. That collection is later added as a single nested condition, so
                ' ids 1, 2 and 3 form one alternative group.
                For count As Integer = 0 To selectedClinicIds.Length - 1 Step +1
                    If count = 0 Then
                        filtersSiteId.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(count).ToString), ComparerType.And_)
                    Else
                        filtersSiteId.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(count).ToString), ComparerType.Or_)
                    End If
                Next
            End If

            ' The lower bound is always applied and includes fromDate itself.
            filters.Add(New Filter("PendingTerminationDate", OperatorType.GreaterThanOrEqual, fromDate), ComparerType.And_)

            ' In VB, comparing a Date with Nothing compares it with Date's default value, so
            ' passing the default leaves the range without an upper bound.
            If toDate <> Nothing Then
                filters.Add(New Filter("PendingTerminationDate", OperatorType.LessThanOrEqual, toDate), ComparerType.And_)
            End If
            ' The site group is ANDed last, after the agency and date conditions.
            filters.Add(filtersSiteId, ComparerType.And_)

            DBHelper.Search(Mapping.PendingTerminationNoticeListItemMapping.GetMappings, pendingTerminationNoticeListItems, filters)

            ' The ascending sort ensures that the de-duplication below keeps each participant's
            ' earliest termination date.
            If pendingTerminationNoticeListItems.Count > 1 Then
                pendingTerminationNoticeListItems.Sort("PendingTerminationDate", SortDirection.Ascending)
            End If
            ' For each position i, every later item with the same StateWicId is removed. iInner
            ' advances only when nothing was removed, because RemoveAt shifts the next item into
            ' the same index. Sorted ids A, B, A, A end as A, B. The work grows with the square of
            ' the count.
            Dim iInner As Integer
            Dim i As Integer = 0
            While i < pendingTerminationNoticeListItems.Count
                iInner = i + 1
                While iInner <= pendingTerminationNoticeListItems.Count - 1
                    If pendingTerminationNoticeListItems.Item(iInner).StateWicId = pendingTerminationNoticeListItems.Item(i).StateWicId Then
                        pendingTerminationNoticeListItems.RemoveAt(iInner)
                    Else
                        iInner = iInner + 1
                    End If
                End While
                i = i + 1
            End While
            ' Runs one count query per remaining item. Each of these calls can close the
            ' connection in its own Finally when no transaction is active. Zip and phone layouts
            ' come from Common.Utilities.
            For Each pendingTerminationNoticeListItem As PendingTerminationNoticeListItem In pendingTerminationNoticeListItems
                pendingTerminationNoticeListItem.WantsSpanishLetters = DetermineIfMemberWantsCorrespondanceInSpanish(pendingTerminationNoticeListItem.StateWicId)
                pendingTerminationNoticeListItem.Zip = Common.Utilities.FormatZip(pendingTerminationNoticeListItem.Zip)
                pendingTerminationNoticeListItem.AgencyZip = Common.Utilities.FormatZip(pendingTerminationNoticeListItem.AgencyZip)
                pendingTerminationNoticeListItem.AgencyTelephone = Common.Utilities.FormatPhone(pendingTerminationNoticeListItem.AgencyTelephone)
                pendingTerminationNoticeListItem.TelephoneNo = Common.Utilities.FormatPhone(pendingTerminationNoticeListItem.TelephoneNo)
            Next
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return pendingTerminationNoticeListItems
    End Function

    ''' <summary>
    ''' Returns True when at least one household joined to a member with this StateWicId has
    ''' languagePreference 'A'.
    ''' </summary>
    Private Function DetermineIfMemberWantsCorrespondanceInSpanish(StateWicID As String) As Boolean
        ' The id is placed inside a SQL string literal with single quotes doubled, so O'X becomes
        ' O''X and stays within the literal.
        Dim sql As String = "select count(*) from household join member on household.householdid = member.householdid where languagePreference = 'A' and member.statewicid = '" & Replace(StateWicID, "'", "''") & "'"
        Dim householdCount As Short

        Try
            ' The count is converted to Short, so it must not exceed 32767. There is no Catch, so
            ' errors propagate to the caller after Finally runs.
            householdCount = CShort(DBHelper.ExecuteScalar(sql))

        Finally
            ' Uses the same connection rule as the public methods. Inside the per-item loop above,
            ' this can close the connection once for every item.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        ' Any positive count gives True. Zero gives False.
        Return householdCount > 0

    End Function

    ''' <summary>
    ''' Returns labels whose ServiceSiteId is in the selected clinics and whose WicStatus is in the
    ''' selected categories. Both are In conditions joined with And_.
    ''' </summary>
    Public Function GetHouseholdAddressLabels(selectedClinicIds() As String, selectedWicCategories() As String) As HouseholdAddressLabels
        Dim householdAddressLabels As New HouseholdAddressLabels
        Dim filters As New Filters
        Try

            If selectedClinicIds.Length = 0 Then
                Throw New Exception("ClinicId is required. Operation cancelled.")
            Else
                ' CType to Object() reuses the same String array through array covariance; nothing
                ' is copied. The whole array becomes the value list of one In condition.
                filters.Add(New Filter("ServiceSiteId", OperatorType.In, CType(selectedClinicIds, Object())), ComparerType.And_)
            End If
            ' The category list is passed to the In condition as given.
            filters.Add(New Filter("WicStatus", OperatorType.In, CType(selectedWicCategories, Object())), ComparerType.And_)
            DBHelper.Search(Mapping.HouseholdAddressLabelMapping.GetMappings, householdAddressLabels, filters)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return householdAddressLabels
    End Function

    ''' <summary>
    ''' Get NonParticipationRemainderNoticeListItems
    ''' </summary>
    ''' <param name="selectedClinicIds">Contains Array of selected Local Agency ids</param>
    ''' <param name="fromDate">Date range to be applied to filter</param>
    ''' <param name="toDate">Date range to be applied to filter</param>
    ''' <returns>NonParticipationRemainderNoticeListItems object</returns>
    ''' <remarks></remarks>
    Public Function GetNonParticipationRemainderNoticeListItems(selectedClinicIds() As String, fromDate As Date, toDate As Date, AgencyID As String) As NonParticipationRemainderNoticeListItems
        ' Lists participants whose certification terminated in the date window for one agency,
        ' limited to two termination reason codes and the selected sites.
        Dim nonParticipationRemainderNoticeListItems As New NonParticipationRemainderNoticeListItems
        Dim filters As New Filters
        Try
            ' Both a clinic list and a non-empty AgencyID are required. Either one missing throws
            ' before any query runs.
            If selectedClinicIds.Length = 0 Then
                Throw New Exception("ClinicId is required. Operation cancelled.")
            End If

            If AgencyID.Length = 0 Then
                Throw New Exception("AgencyID is required. Operation cancelled.")
            End If

            ' filters2 collects the date conditions so they can be added to filters as one nested
            ' group.
            Dim filters2 As New Filters()
            filters2.Add(New Filter("CertTerminationDate", OperatorType.GreaterThanOrEqual, fromDate), ComparerType.And_)
            ' Adding one day and using LessThan makes the whole toDate day inclusive even when
            ' stored values carry a time. A toDate of the 10th admits everything before midnight
            ' that starts the 11th.
            Dim endDateIncludeTillDay = toDate.AddDays(1)
            filters2.Add(New Filter("CertTerminationDate", OperatorType.LessThan, endDateIncludeTillDay), ComparerType.And_)
            ' CatIneligibleDate must fall on or after that same next-day boundary, that is, after
            ' the window has ended.
            filters2.Add(New Filter("CatIneligibleDate", OperatorType.GreaterThanOrEqual, endDateIncludeTillDay), ComparerType.And_)
            filters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.And_)
            ' Splitting "6,C" gives the two reason codes "6" and "C" for the In condition.
            filters.Add(New Filter("CertTermReason", OperatorType.In, "6,C".Split(","c)), ComparerType.And_)

            Dim filters1 As New Filters
            ' Builds the same first-And_, then-Or_ site group as the pending termination list.
            For clinicCounter = 0 To selectedClinicIds.Length - 1 Step +1
                If clinicCounter = 0 Then
                    filters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(clinicCounter).ToString), ComparerType.And_)
                Else
                    filters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(clinicCounter).ToString), ComparerType.Or_)
                End If
            Next
            ' The final shape is agency AND reason AND (date group) AND (site group).
            filters.Add(filters2, ComparerType.And_)
            filters.Add(filters1, ComparerType.And_)

            DBHelper.Search(Mapping.NonParticipationRemainderNoticeListItemMapping.GetMappings, nonParticipationRemainderNoticeListItems, filters)
            filters2 = Nothing
            filters1 = Nothing
            filters = Nothing
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return nonParticipationRemainderNoticeListItems
    End Function

    ''' <summary>
    ''' Get PendingCertificationListItem
    ''' </summary>
    ''' <param name="selectedClinicIds">Contains Array of selected Local Agency ids</param>
    ''' <returns>PendingCertificationListItem object</returns>
    ''' <remarks></remarks>
    Public Function GetPendingCertificationListItems(selectedClinicIds() As String, agencyId As String) As PendingCertificationListItems
        ' Lists pending certifications for the selected sites within one agency. No date condition
        ' is applied.
        Dim pendingCertificationListItems As New PendingCertificationListItems
        Dim filters As New Filters
        Dim filtersServiceSiteId As New Filters

        Try

            ' An empty clinic list throws before any query runs.
            If selectedClinicIds.Length = 0 Then
                Throw New Exception("ClinicId is required. Operation cancelled.")
            Else
                For count As Integer = 0 To selectedClinicIds.Length - 1 Step +1
                    If count = 0 Then
                        filtersServiceSiteId.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(count).ToString), ComparerType.And_)
                    Else
                        filtersServiceSiteId.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(count).ToString), ComparerType.Or_)
                    End If
                Next
            End If
            ' The site group is added before the variable is reassigned. The instance already
            ' added keeps its conditions, and the new instance becomes a separate nested group
            ' that holds only the agency condition.
            filters.Add(filtersServiceSiteId, ComparerType.And_)

            filtersServiceSiteId = New Filters
            filtersServiceSiteId.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And_)
            filters.Add(filtersServiceSiteId, ComparerType.And_)

            ' The search runs with (site group) AND (agency group).
            DBHelper.Search(Mapping.PendingCertificationListItemMapping.GetMappings, pendingCertificationListItems, filters)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return pendingCertificationListItems
    End Function

    ''' <summary>
    ''' Get CertificationIneligibilityNoticeListItems
    ''' </summary>
    ''' <param name="selectedClinicIds">Contains Array of selected Local Agency ids</param>
    ''' <param name="fromDate">Date range to be applied to filter</param>
    ''' <param name="toDate">Date range to be applied to filter</param>
    ''' <returns>CertificationIneligibilityNoticeListItems object</returns>
    ''' <remarks></remarks>
    Public Function GetCertificationIneligibiliyNotices(selectedClinicIds() As String, fromDate As Date, toDate As Date, stateWicId As String) As CertificationIneligibilityNoticeListItems
        ' Lists certification ineligibility notices either for one participant or for the selected
        ' sites within a date range.
        Dim certificationIneligibilityNoticeListItems As New CertificationIneligibilityNoticeListItems
        Dim filters1 As New Filters
        Try
            ' A non-blank stateWicId switches the search to that participant alone and ignores
            ' clinics and dates. Only a blank or all-space id requires a clinic list.
            If stateWicId.Trim().Length() = 0 Then
                If selectedClinicIds.Length = 0 Then
                    Throw New Exception("ClinicId is required. Operation cancelled.")
                Else
                    For counter = 0 To selectedClinicIds.Length - 1 Step +1
                        If counter = 0 Then
                            filters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(counter).ToString), ComparerType.And_)
                        Else
                            filters1.Add(New Filter("ServiceSiteId", OperatorType.Equal, selectedClinicIds(counter).ToString), ComparerType.Or_)
                        End If
                    Next
                End If
                ' The date bounds go into the same collection as the site conditions, not into a
                ' nested group. Both bounds are inclusive and compared as given, with no added
                ' day.
                filters1.Add(New Filter("CertIneligibleDate", OperatorType.GreaterThanOrEqual, fromDate), ComparerType.And_)
                filters1.Add(New Filter("CertIneligibleDate", OperatorType.LessThanOrEqual, toDate), ComparerType.And_)
            Else
                filters1.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            End If
            DBHelper.Search(Mapping.CertificationIneligibilityNoticeListItemMapping.GetMappings, certificationIneligibilityNoticeListItems, filters1)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        Return certificationIneligibilityNoticeListItems
    End Function

    ''' <summary>
    ''' Saves through DBHelper.Save and returns the same instance it was given.
    ''' </summary>
    Public Function SaveHealthFacility(healthFacility As Common.HealthFacility) As Common.HealthFacility
        Try
            DBHelper.Save(healthFacility)
            Return healthFacility
        Catch ex As Exception
            ' ex.ToString includes inner exceptions, so a failure mentioning IX_HEALTHFACILITY_1
            ' anywhere is reported as "<Name> already exists." The original exception is not
            ' attached. Any other failure is rethrown unchanged.
            If ex.ToString.IndexOf("IX_HEALTHFACILITY_1") >= 0 Then
                Throw New Exception(healthFacility.Name.ToString + " already exists.")
            Else
                Throw
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Passes straight to DBHelper.Delete. Any failure is rethrown after the connection rule in
    ''' Finally.
    ''' </summary>
    Public Sub DeleteHealthFacility(healthFacility As Common.HealthFacility)
        Try
            DBHelper.Delete(healthFacility)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves through DBHelper.Save. A primary-key clash is returned as a broken rule, and other
    ''' failures are rethrown.
    ''' </summary>
    Public Function SaveIncomeEligibilityAmount(incomeEligibilityAmount As IncomeEligibilityAmount) As IncomeEligibilityAmount
        Try
            DBHelper.Save(incomeEligibilityAmount)
            Return incomeEligibilityAmount
        Catch ex As Exception
            Dim indexOfDuplicate As Integer
            indexOfDuplicate = ex.ToString.IndexOf("PK_INCOMEELIGIBILITYAMOUNT")
            Dim resourceManager As New ResourceManager

            ' When the exception text contains the primary-key name, the failure is recorded as a
            ' broken rule on the item and the item is returned instead of throwing. Callers
            ' must check BrokenRules to notice that the save failed. The full exception
            ' text, including inner exceptions, is checked here.
            If indexOfDuplicate > -1 Then

                ' The message is looked up by a numeric resource id, and its "{Control Label}"
                ' placeholder is replaced with "Income Eligibility Data". The rule is recorded at
                ' the Save level.
                incomeEligibilityAmount.BrokenRules.Add(Rule.LevelTypeEnum.Save, resourceManager.GetString(New Decimal(10375)).Replace("{Control Label}", "Income Eligibility Data"), "", "")

                Return incomeEligibilityAmount
            Else
                Throw
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    Public Sub DeleteIncomeEligibilityAmount(incomeEligibilityAmount As IncomeEligibilityAmount)
        Try
            DBHelper.Delete(incomeEligibilityAmount)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Every save failure, whatever its cause, surfaces as an exception whose message is exactly
    ''' "NameAlreadyExists", without the original exception. Callers can only match on that text.
    ''' </summary>
    Public Function SaveMedicalHome(medicalHome As MedicalHome) As MedicalHome
        Dim filters As New Filters()
        Try
            DBHelper.Save(medicalHome)
            Return medicalHome
        Catch ex As Exception
            Throw New Exception("NameAlreadyExists")
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Detaches members from the medical home first, then deletes the medical home itself.
    ''' </summary>
    Public Sub DeleteMedicalHome(medicalHome As MedicalHome)
        Try
            ' Clears medicalhomeid on every member that points at this id, so no member row keeps
            ' a reference to the deleted record. modifyuserid is DBHelper.User with quotes
            ' doubled. modifydttm is the local time as ISO-style text with milliseconds, built
            ' with the invariant culture so the text does not change with the current culture.
            ' MedicalHomeId is appended without quotes.
            DBHelper.ExecuteNonQuery("Update member set medicalhomeid= NULL , modifyuserid = '" & Replace(DBHelper.User, "'", "''") & "', modifydttm = '" & Now.ToString("yyyy-MM-dd'T'HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "' where medicalhomeid=" & medicalHome.MedicalHomeId)
            ' Runs only after the member update succeeds. If the update throws, nothing is
            ' deleted.
            DBHelper.Delete(medicalHome)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
End Class
