' Creates and reads fiscal-year caseload records, eligible estimates and two report lists through
' the shared DBHelper. SaveFiscalYear and SaveEligibleEstimatesMonth create starting rows for each
' clinic, agency, county or municipality, and the Get and Save methods read and write those rows
' by fiscal year or service site. The report methods load a SQL template from a database view,
' fill in its bracketed placeholders, run it, and copy each result row into a list item. Most
' methods end with the same cleanup: if DBHelper is not inside a transaction and its connection is
' open, the connection is closed. A call made while a transaction is open therefore leaves the
' connection to the code that owns the transaction.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ApplicationBlocks.Data
Imports DRALENIA.BPDS.DataAccess
Imports WIC.CaseloadMgmt.Mapping
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Utilities
Imports DRALENIA.BPDS.ApplicationBlocks.Base

Partial Public Class CaseLoadManager
    Inherits BusinessManagerBase


    ''' <summary>
    ''' Creates a fiscal year together with blank eligibility and estimate rows for every unit that
    ''' will later need figures, all in one transaction. If any save fails, the transaction is
    ''' rolled back, so no partial set of rows is left behind.
    ''' </summary>
    Public Function SaveFiscalYear(ByVal fiscalYearId As String) As FiscalYearItem

        ' The same instance is saved and then returned, so the caller gets back whatever
        ' DBHelper.Save sets on it.
        Dim newFiscalYear As New FiscalYearItem()


        Dim sysManager As New WIC.Utilities.SystemManager()
        Try


            ' The transaction starts before the first save, so the fiscal-year row and every child
            ' row commit or roll back together.
            DBHelper.BeginTrans()

            newFiscalYear.FiscalYearId = fiscalYearId
            ' A new fiscal year starts as not ready to send.
            newFiscalYear.IsReadyToSend = False

            DBHelper.Save(newFiscalYear)

            'Goal of this new code is drop agency level hierarchy level if
            ' there is no caseload at this level.  We are describing service
            'site level as where caseload is allocated.  
            If BusinessRules.GetCaseloadServiceSite Then


                ' Each clinic's AgencyId is copied along with its ServiceSiteId, so site-level
                ' rows still record their parent agency.
                Dim allClinics As ServiceSites = sysManager.GetAllClinics()
                Dim clinicItem As ServiceSite

                For Each clinicItem In allClinics
                    Dim newEligible As New ClinicEligiblesItem()

                    With newEligible
                        .FiscalYearId = fiscalYearId
                        .AgencyId = clinicItem.AgencyId
                        .ServiceSiteId = clinicItem.ServiceSiteId
                    End With

                    DBHelper.Save(newEligible)

                Next clinicItem

            Else ' agency level eligibles 

                ' When caseload is kept at agency level, one AgencyEligiblesItem is created per
                ' agency and no site-level rows are created.
                Dim allAgencies As Agencies = sysManager.GetAllAgencies()

                Dim agencyItem As Agency
                For Each agencyItem In allAgencies
                    Dim newEligible As New AgencyEligiblesItem()

                    With newEligible
                        .FiscalYearId = fiscalYearId
                        .AgencyId = agencyItem.AgencyId
                    End With

                    DBHelper.Save(newEligible)

                Next agencyItem

            End If

            '-----------------------------------------------------
            'new code for County level eligibility not needed to move down to 
            ' hierarchy which is service site level only

            '-----------------------------------------------------
            Dim allCounties As WIC.Utilities.Counties = sysManager.GetCounties
            Dim countyItem As County

            For Each countyItem In allCounties
                Dim newEligible As New CountyEstimatedItem()

                With newEligible

                    ' This reads the id back from the saved fiscal-year item. It holds the same
                    ' value as the fiscalYearId parameter used elsewhere in this method.
                    .FiscalYearId = newFiscalYear.FiscalYearId
                    .CountyCode = countyItem.CountyCode

                End With


                DBHelper.Save(newEligible)

            Next countyItem
            '-----------------------------------------------------------
            Dim allLegalMunicipalities As WIC.Utilities.LegalMunicipalities = sysManager.GetLegalMunicipalities()
            Dim legalMunicipalityItem As LegalMunicipality
            For Each legalMunicipalityItem In allLegalMunicipalities
                Dim newEligible As New MunicipalityEstimatedItem()

                With newEligible

                    .FiscalYearId = fiscalYearId
                    ' The municipality's LegalMunicipalityId is stored in the estimate's
                    ' LegalMunicipalityCode field.
                    .LegalMunicipalityCode = legalMunicipalityItem.LegalMunicipalityId

                End With

                DBHelper.Save(newEligible)

            Next legalMunicipalityItem


            '-----------------------------------------------------------
            DBHelper.CommitTrans()

            Return newFiscalYear


        Catch ex As Exception

            ' Undoes the fiscal-year row and every child row saved before the failure.
            DBHelper.RollbackTrans()

            Throw ex
        Finally
            sysManager = Nothing
            ' This is the shared cleanup. If a transaction is still open, the connection is left
            ' alone. Otherwise an open connection is closed.
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function


    ''' <summary>
    ''' Saves the whole clinic eligibles collection in one DBHelper call and returns the same
    ''' collection. It opens no transaction of its own.
    ''' </summary>
    Public Function SaveClinicEligibles(ByVal clinicEligiblesItems As ClinicEligiblesItems) As ClinicEligiblesItems
        Try
            DBHelper.Save(clinicEligiblesItems)
            Return clinicEligiblesItems
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try

    End Function

    ''' <summary>
    ''' Agency-level counterpart of SaveClinicEligibles. It saves the collection in one call and
    ''' returns it unchanged.
    ''' </summary>
    Public Function SaveAgencyEligibles(ByVal AgencyEligiblesItems As AgencyEligiblesItems) As AgencyEligiblesItems
        Try
            DBHelper.Save(AgencyEligiblesItems)
            Return AgencyEligiblesItems
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
    
        End Try

    End Function
    ''' <summary>
    ''' Returns every county estimate row whose FiscalYearId equals the argument. If no rows match,
    ''' an empty collection comes back.
    ''' </summary>
    Public Function GetCountyEstimates(ByVal fiscalYearId As String) As CountyEstimatedItems
        Dim dataFilters As New Filters()

        Dim countyEstimates As CountyEstimatedItems = New CountyEstimatedItems()
        Try

            dataFilters.Add(New Filter("FiscalYearId", OperatorType.Equal, fiscalYearId), ComparerType.And)

            ' The mapping tells DBHelper how to fill the collection, and the single filter limits
            ' the rows to one fiscal year.
            DBHelper.Search(CountyEstimatedItemMapping.GetMappings(), countyEstimates, dataFilters)
            Return countyEstimates
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try

    End Function


    ''' <summary>
    ''' Returns the municipality estimate rows for one fiscal year. The result is returned after the
    ''' Try block, which is only reached when the search did not throw.
    ''' </summary>
    Public Function GetMunicipalityEstimates(ByVal fiscalYearId As String) As MunicipalityEstimatedItems
        Dim dataFilters As New Filters()

        Dim municipalityEstimates As New MunicipalityEstimatedItems()
        Dim estimatedItems As MunicipalityEstimatedItems

        Try

            dataFilters.Add(New Filter("FiscalYearId", OperatorType.Equal, fiscalYearId), ComparerType.And)

            DBHelper.Search(MunicipalityEstimatedItemMapping.GetMappings(), municipalityEstimates, dataFilters)
            estimatedItems = municipalityEstimates


        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try

        Return estimatedItems

    End Function
    ''' <summary>
    ''' Saves municipality and county estimates in one transaction, so a failure in either save
    ''' rolls back both.
    ''' </summary>
    Public Sub SaveCountyMunicipalityCaseload(ByVal municipalityEstimates As MunicipalityEstimatedItems, ByVal countyEstimates As CountyEstimatedItems)
        Try
            DBHelper.BeginTrans()
            DBHelper.Save(municipalityEstimates)
            DBHelper.Save(countyEstimates)

            DBHelper.CommitTrans()

        Catch ex As Exception
            DBHelper.RollbackTrans()

            Throw ex
        Finally
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
    
        End Try
    End Sub
    ''' <summary>
    ''' Loads every eligible estimate row whose ServiceSiteId equals clinicId, with no filter on
    ''' month, agency or county.
    ''' </summary>
    Public Function GetEligibleEstimates(ByVal clinicId As String) As EligibleEstimates
        Dim dataFilters As New Filters()
        Try


            Dim estimates As New EligibleEstimates()

            dataFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId), ComparerType.And)

            DBHelper.Search(EligibleEstimateMapping.GetMappings(), estimates, dataFilters)
            Return estimates

        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try

    End Function
    ''' <summary>
    ''' Saves a collection of estimates in one DBHelper call and returns it.
    ''' SaveEligibleEstimatesMonth calls this once with all the rows it created.
    ''' </summary>
    Public Function SaveEligibleEstimates(ByVal eligibleEstimates As EligibleEstimates) As EligibleEstimates
        Try
            DBHelper.Save(eligibleEstimates)
            Return eligibleEstimates
        Catch ex As Exception
            Throw ex
        Finally
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function
    ''' <summary>
    ''' Makes sure every clinic has a zero-filled estimate for the given month. Only the missing
    ''' rows are created and saved, and they are returned, so a second call for the same month
    ''' returns an empty collection.
    ''' </summary>
    Public Function SaveEligibleEstimatesMonth(ByVal month As String) As EligibleEstimates
        Dim newEstimates As New EligibleEstimates()
        Dim dataFilters As Filters
        Dim newEstimate As EligibleEstimate

        Dim sysManager As New WIC.Utilities.SystemManager()
        Try
            Dim estimatesArray As EligibleEstimates
            ' Each clinic's estimates are fetched separately through GetEligibleEstimates. That
            ' method's cleanup may close the connection between iterations, because no transaction
            ' is open here.
            Dim allClinics As ServiceSites = sysManager.GetAllClinics()
            Dim clinicItem As ServiceSite


            For Each clinicItem In allClinics
                estimatesArray = GetEligibleEstimates(clinicItem.ServiceSiteId)

                'People calling this function relies on items having agencyId, 
                'serviceSiteId, and counrtyCode set.
                dataFilters = New Filters()
                ' An existing row counts as a match only if agency, county and estimate month all
                ' equal this clinic's values. The search has already limited the rows to this
                ' clinic's service site.
                dataFilters.Add(New Filter("AgencyId", OperatorType.Equal, clinicItem.AgencyId), ComparerType.And)
                dataFilters.Add(New Filter("CountyCode", OperatorType.Equal, clinicItem.CountyCode), ComparerType.And)
                dataFilters.Add(New Filter("EstimateDate", OperatorType.Equal, month), ComparerType.And)

                If (Not estimatesArray.Contains(dataFilters)) Then

                    ' The new row carries the clinic's agency, site and county keys, and all of
                    ' its counts and percentages are set to zero.
                    newEstimate = New EligibleEstimate()

                    With newEstimate

                        .AgencyId = clinicItem.AgencyId
                        .ServiceSiteId = clinicItem.ServiceSiteId
                        .CountyCode = clinicItem.CountyCode
                        .EstimateDate = month
                        .CensusEligible = 0
                        .EstimatedUnservedEligibles = 0
                        .EstimatedUnservedPercent = 0D
                        .OtherTribeEligible = 0
                        .StateAgencyEligible = 0
                        .StateEligible = 0

                    End With

                    newEstimates.Add(newEstimate)

                End If

            Next clinicItem

            ' The save is skipped when every clinic already had a row, so an empty collection is
            ' never written.
            If (newEstimates.Count > 0) Then
                SaveEligibleEstimates(newEstimates)
            End If

            allClinics = Nothing

            Return newEstimates
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            sysManager = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the food-instrument redemption list for one calendar month, optionally narrowed by
    ''' agency, clinic, WIC status and priority. The SQL text is loaded from a view and filled in
    ''' here rather than searched through Filters.
    ''' </summary>
    Public Function GetFIRedemptions(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal priority As String, ByVal month As Integer, ByVal year As Integer) As FIRedemptionListItems
        Dim fiRedemptionItems As New FIRedemptionListItems()
        Dim fiRedemptionItem As New FIRedemptionListItem()
        Dim ds As New DataSet()
        Dim dataFilters As Filters
        Try
            dataFilters = New Filters()
            '
            ' Build Filter for Date Range
            '
            Dim BeginDate As DateTime
            Dim BeginPlusOneMonthDate As DateTime
            Dim EndDate As DateTime
            ' DateSerial rolls an out-of-range month forward. For month 12, month + 1 gives
            ' January 1 of the next year, so EndDate becomes December 31.
            BeginPlusOneMonthDate = DateSerial(year, month + 1, 1)
            BeginDate = DateSerial(year, month, 1)
            EndDate = BeginPlusOneMonthDate.AddDays(-1)

            Dim partYrMon As String
            ' The key is the year followed by the month padded to two digits, so month 7 ends in
            ' 07. The value passes through Integer before it is stored as a string.
            partYrMon = CType(year.ToString + month.ToString.PadLeft(2, Convert.ToChar("0")), Integer)

            Dim strSQL As String
            ' The SQL template is read as a single value from the view. Its bracketed tokens are
            ' replaced below.
            strSQL = DBHelper.ExecuteScalar("SELECT SQLText from V_FI_RECS_SQLTEXT")


            strSQL = strSQL.Replace("[YRMON]", partYrMon)
            ' The DateTime values are inserted in their default string form.
            strSQL = strSQL.Replace("[BEGINDT]", BeginDate)
            strSQL = strSQL.Replace("[ENDDT]", EndDate)



            ' Each optional filter uses two placeholders: one for the value, and a COMMENT one
            ' that becomes empty to keep the filter line, or "--" to turn that line into a SQL
            ' comment. Single quotes in values are doubled.
            If agencyId.Trim <> String.Empty Then
                strSQL = strSQL.Replace("[AGENCYID]", agencyId.Replace("'", "''"))
                strSQL = strSQL.Replace("[COMMENTAGENCYID]", "")
                ' The clinic filter is only considered when an agency is given. A blank agency
                ' comments out both lines.
                If clinicId.Trim <> String.Empty Then
                    strSQL = strSQL.Replace("[CLINICID]", clinicId.Replace("'", "''"))
                    strSQL = strSQL.Replace("[COMMENTCLINICID]", "")
                Else
                    strSQL = strSQL.Replace("[COMMENTCLINICID]", "--")
                End If
            Else
                strSQL = strSQL.Replace("[COMMENTAGENCYID]", "--")
                strSQL = strSQL.Replace("[COMMENTCLINICID]", "--")
            End If

            If wicStatus.Trim <> String.Empty Then
                strSQL = strSQL.Replace("[WICSTATUS]", wicStatus.Replace("'", "''"))
                strSQL = strSQL.Replace("[COMMENTWICSTATUS]", "")
                ' The priority filter likewise only applies when a WIC status is given.
                If priority.Trim <> String.Empty Then
                    strSQL = strSQL.Replace("[PRIORITY]", priority.Replace("'", "''"))
                    strSQL = strSQL.Replace("[COMMENTPRIORITY]", "")
                Else
                    strSQL = strSQL.Replace("[COMMENTPRIORITY]", "--")
                End If
            Else
                strSQL = strSQL.Replace("[COMMENTWICSTATUS]", "--")
                strSQL = strSQL.Replace("[COMMENTPRIORITY]", "--")

            End If

            ds = DBHelper.ExecuteDataSet(strSQL)

            Dim dr As DataRowView
            ' Each row becomes one list item. NULL priority becomes an empty string, NULL
            ' redemption counts and amounts become zero, and a NULL instrument type leaves FIType
            ' unset.
            For Each dr In ds.Tables(0).DefaultView

                fiRedemptionItem = New FIRedemptionListItem()

                With fiRedemptionItem
                    .AgencyId = CType(dr("AGENCYID"), String)
                    .AgencyDesc = CType(dr("AGENCYNAME"), String)
                    .ServiceSiteId = CType(dr("SERVICESITEID"), String)
                    .ServiceSiteDesc = CType(dr("SERVICESITENAME"), String)
                    .WicStatus = CType(dr("WICSTATUS"), String)

                    If (dr("PRIORITY") Is DBNull.Value) Then
                        .PriorityCode = ""
                    Else
                        .PriorityCode = CType(dr("PRIORITY"), String)
                    End If
                    If dr("FOODINSTRUMENTTYPE") Is DBNull.Value Then
                    Else
                        ' Instrument types are left-padded with zeros to five characters, so 42
                        ' becomes 00042.
                        .FIType = CType(dr("FOODINSTRUMENTTYPE"), String).ToString.PadLeft(5, "0"c)
                    End If

                    ' The issued counts are cast directly, so these two columns must not be NULL.
                    .FITypeNumIssued = CType(dr("FITYPENUMISSUED"), Integer)

                    .TotalFIIssued = CType(dr("TOTALFIISSUED"), Integer)
                    If dr("FITYPENUMREDEEMED") Is DBNull.Value Then
                        .FITypeRedeemed = 0
                    Else
                        .FITypeRedeemed = CType(dr("FITYPENUMREDEEMED"), Integer)
                    End If
                    If dr("TOTALFIREDEEMED") Is DBNull.Value Then
                        .TotalFIRedeemed = 0
                    Else
                        .TotalFIRedeemed = CType(dr("TOTALFIREDEEMED"), Integer)
                    End If

                    If dr("FIAMOUNTREDEEMED") Is DBNull.Value Then
                        .FIAmountRedeemed = 0D
                    Else
                        .FIAmountRedeemed = CType(dr("FIAMOUNTREDEEMED"), Decimal)
                    End If
                End With

                fiRedemptionItems.Add(fiRedemptionItem)
            Next
            ds = Nothing
            With fiRedemptionItems
                ' The sorts are applied one after another, ending with FIType.
                .Sort("ServiceSiteId", SortDirection.Ascending)
                .Sort("WicStatus", SortDirection.Ascending)
                .Sort("PriorityCode", SortDirection.Ascending)
                .Sort("FIType", SortDirection.Ascending)
            End With
            Return fiRedemptionItems
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try
    End Function

    ''' <summary>
    ''' Searches income eligibility rows, adding an equality filter for each argument that is not
    ''' blank after trimming. The arguments must not be Nothing, because each one is trimmed.
    ''' </summary>
    Public Function GetIncomeEligibilityItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal raceEthenic As String, ByVal incomeType As String) As IncomeEligibilityListItems
        Dim dataFilters As Filters
        Dim incomeItems As New IncomeEligibilityListItems()
        Try
            dataFilters = New Filters()

            If agencyId.Trim <> String.Empty Then
                dataFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.And)
            End If

            If clinicId.Trim <> String.Empty Then
                dataFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId), ComparerType.And)
            End If

            If wicStatus.Trim <> String.Empty Then
                dataFilters.Add(New Filter("WicStatus", OperatorType.Equal, wicStatus), ComparerType.And)
            End If

            If raceEthenic.Trim <> String.Empty Then
                dataFilters.Add(New Filter("RaceEthnic", OperatorType.Equal, raceEthenic), ComparerType.And)
            End If

            If incomeType.Trim <> String.Empty Then
                dataFilters.Add(New Filter("IncomeType", OperatorType.Equal, incomeType), ComparerType.And)
            End If

            '-------------------------------------------------------
            'Only include in output those records related to the current fiscal year
            '-------------------------------------------------------
            dataFilters.Add(New Filter("FiscalYear", OperatorType.Equal, WIC.Common.Utilities.GetCurrentFiscalYear()), ComparerType.And)

            If (dataFilters.Count > 0) Then
                DBHelper.Search(IncomeEligibilityListItemMapping.GetMappings(), incomeItems, dataFilters)
            Else
                DBHelper.Search(IncomeEligibilityListItemMapping.GetMappings(), incomeItems)
            End If
            Return incomeItems

        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try
    End Function

    ''' <summary>
    ''' Builds the formula usage list for one month. Each argument equal to AllText is left out of
    ''' the filter, and any other value becomes an equality condition on its column.
    ''' </summary>
    Public Function GetFormualUsageItems(ByVal agencyId As String, ByVal clinicId As String, ByVal wicStatus As String, ByVal formula As String, ByVal month As Integer, ByVal year As Integer) As FormulaUsageListItems
        Dim formulaUsageItems As New FormulaUsageListItems()
        Dim formulaUsageItem As New FormulaUsageListItem()
        Dim ds As New DataSet()
        Dim dataFilters As New Filters()

        Try
            '-------------------------------------------------------
            Dim strSQL As String
            ' The SQL template comes from a view. [PartYrMon] gets the same yyyymm number that
            ' GetFIRedemptions builds, and [AddConstraints] gets the filter clause.
            strSQL = DBHelper.ExecuteScalar("select SQLText from V_FORMULA_USAGE_ITEMS")

            'Set report's year and month arguments
            strSQL = strSQL.Replace("[PartYrMon]", CType(year.ToString + month.ToString.PadLeft(2, Convert.ToChar("0")), Integer))

            'Create filter from input parameters
            Dim constraints As New System.Collections.Generic.List(Of String)()

            ' These comparisons are exact, so a value that differs from AllText only in case or
            ' spacing is still used as a filter.
            If Not agencyId = AllText Then
                constraints.Add(EqualsConstraint("FIS.AgencyId", agencyId))
            End If

            If Not clinicId = AllText Then
                constraints.Add(EqualsConstraint("FIS.ServiceSiteId", clinicId))
            End If

            If Not wicStatus = AllText Then
                constraints.Add(EqualsConstraint("FIS.WICSTATUS", wicStatus))
            End If

            If Not formula = AllText Then
                constraints.Add(EqualsConstraint("FDI.DISTRIBUTIONITEMID", formula))
            End If

            'Add filter criteria to report query
            If constraints.Count > 0 Then
                ' The conditions are joined with AND and wrapped in parentheses. For example,
                ' agency and status together give (FIS.AgencyId = 'x' AND FIS.WICSTATUS = 'y').
                Dim filterText As String = String.Join(" AND ", constraints)

                strSQL = strSQL.Replace("[AddConstraints]", "(" + filterText + ")")
            Else
                ' With no conditions, an always-true comparison fills the placeholder, so the SQL
                ' around it stays valid.
                strSQL = strSQL.Replace("[AddConstraints]", "( '' = '' )")
            End If

            'Execute query and build output
            ds = DBHelper.ExecuteDataSet(strSQL)

            Dim dr As DataRowView
            ' Only FIAMOUNTREDEEMED and MiddleInitial are checked for NULL. Every other column is
            ' cast directly, and a NULL in any of them would make CType throw.
            For Each dr In ds.Tables(0).DefaultView

                formulaUsageItem = New FormulaUsageListItem()

                With formulaUsageItem
                    .ParticipationDate = CType(dr("ParticipationDate"), String)
                    .WicStatusCode = CType(dr("WICSTATUS"), String)
                    .FoodInstrumentType = CType(dr("FOODINSTRUMENTTYPE"), String)
                    .FormulaDescription = CType(dr("FORMULADESCRIPTION"), String)
                    .FITypeNumIssued = CType(dr("FITYPENUMISSUED"), Integer)
                    .FITypeRedeemed = CType(dr("FITYPEREDEEMED"), Integer)
                    .ParticipantIssued = CType(dr("PARTICIPANTISSUED"), Integer)
                    If dr("FIAMOUNTREDEEMED") Is DBNull.Value Then
                        .FIAmountRedeemed = 0D
                    Else
                        .FIAmountRedeemed = CType(dr("FIAMOUNTREDEEMED"), Decimal)
                    End If
                    .FirstName = CType(dr("FirstName"), String)
                    .LastName = CType(dr("LastName"), String)
                    If dr("MiddleInitial") Is DBNull.Value Then
                        .MiddleInitial = ""
                    Else
                        .MiddleInitial = CType(dr("MiddleInitial"), String)
                    End If
                    .Address = CType(dr("Address"), String)
                    .City = CType(dr("City"), String)
                    .StateCode = CType(dr("StateCD"), String)
                    .ZipCode = CType(dr("Zip"), String)
                    .WicStatusDesc = CType(dr("WICSTATUSDESC"), String)
                    .AgencyId = CType(dr("AGENCYID"), String)
                    .AgencyName = CType(dr("AGENCYNAME"), String)
                    .ServiceSiteId = CType(dr("SERVICESITEID"), String)
                    .ServiceSiteName = CType(dr("SERVICESITENAME"), String)
                    .DistributionId = CType(dr("DistributionItemID"), Integer)
                End With

                formulaUsageItems.Add(formulaUsageItem)
            Next

            ds = Nothing

            Return formulaUsageItems
        Catch ex As Exception
            Throw ex
        Finally
            dataFilters = Nothing
            If DBHelper.inTransaction Then
            ElseIf DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

         End Try
    End Function

    ''' <summary>
    ''' Builds a single-quoted equality condition. Nothing becomes an empty string, and embedded
    ''' quotes are doubled, so column X with value A'B gives X = 'A''B'.
    ''' </summary>
    Private Shared Function EqualsConstraint(ByVal columnName As String, ByVal value As String) As String
        Dim literal As String = If(value, String.Empty).Replace("'", "''")
        Return columnName + " = '" + literal + "'"
    End Function

    ''' <summary>
    ''' Required override of the base class. It does nothing here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
