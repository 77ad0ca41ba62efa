' Supplies the read queries behind vendor reports: the TIP report list, vendors without recent
' redemptions, pending price lists, ad hoc report datasets and single statements, plus one delete.
' All of them share DBHelper. Each query method closes that shared connection in its Finally block
' unless DBHelper reports a transaction in progress, so a caller running a transaction keeps its
' connection open across these calls. Option Strict Off lets DataRow values, typed Object, be
' assigned straight to typed properties, converting implicitly at run time.
Option Strict Off
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.BusinessObject
Imports WIC.Vendor.Mapping

Imports WIC.Common.Constants
Imports WIC.Common

Partial Public Class VendorManager
    Inherits BusinessManagerBase


#Region "TIP Report Queries"

    ''' <summary>
    ''' Runs uspTIPReportData for the date range and turns each row of its first table into a
    ''' TipReportListItem. highRiskMethod decides where the high-risk flags come from. The exact,
    ''' case-sensitive value "ANALYSIS" reads HighRiskFromAnalysis and then calls a second procedure
    ''' once per vendor. Any other value, including Nothing, reads HighRisk and the HighRisk_A to
    ''' HighRisk_X columns of the main row. With "ANALYSIS" the number of database calls grows with
    ''' the number of vendors returned.
    ''' </summary>
    Public Function GetTipReportListItems(ByVal startDate As Date, ByVal endDate As Date, ByVal highRiskMethod As String) As TipReportListItems
        Try
            Dim tipReportListItems As New TipReportListItems
            ' The dates are sent as yyyy-MM-ddT00:00:00, which the server reads the same under any date setting.
            Dim SQLStatement As String = "EXEC uspTIPReportData '" & startDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "', '" & endDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "'"
            ' Only Tables(0) is read. A procedure that returns no rows gives back an empty
            ' collection rather than Nothing.
            Dim retVal As DataSet = DBHelper.ExecuteDataSet(SQLStatement)
            'split out the data in to objects
            For Each row As DataRow In retVal.Tables(0).Rows
                Dim tipReportListItem As New TipReportListItem
                ' Nullable columns are copied only when present, so a null leaves the property at
                ' its default. The address fields further down are the exception and fall back to
                ' an empty string.
                If Not row.IsNull("AgencyCode") Then
                    tipReportListItem.AgencyCode = row("AgencyCode")
                End If
                If Not row.IsNull("AuthorizationDate") Then
                    tipReportListItem.AuthorizationDate = row("AuthorizationDate")
                End If
                ' The average is fixed at zero here and is not derived from TotalRedemption or
                ' CountOfRedemptionMonths within this method.
                tipReportListItem.AverageMonthlyRedemption = 0
                If Not row.IsNull("DATEINITCONTRACT") Then
                    tipReportListItem.ContactInitDate = row("DATEINITCONTRACT")
                End If
                If Not row.IsNull("ContractStartDate") Then
                    tipReportListItem.ContractDate = row("contractstartdate")
                End If
                ' This column is read without a null check, so the procedure must always return a
                ' value. A DBNull here fails the implicit conversion and aborts the whole report.
                tipReportListItem.CountOfRedemptionMonths = row("CountOfMonthsRedeemed")
                If Not row.IsNull("FSAUTHORIZATIONNUMBER") Then
                    tipReportListItem.FSStampAuthorizationNumber = row("FSAUTHORIZATIONNUMBER")
                End If
                ' Each flag column holds a number that is reduced to a Boolean by testing it above
                ' zero, so ChargedForFoodsNotRedeemed = 3 gives True and 0 gives False. Like the
                ' line above, these CInt calls expect non-null values.
                tipReportListItem.HasChargedForFoodsNotReceived = CInt(row("ChargedForFoodsNotRedeemed")) > 0
                tipReportListItem.HasOvercharged = CInt(row("OverCharged")) > 0
                tipReportListItem.HasPerformedInteractiveTraining = CInt(row("InteractiveTrainingAttended")) > 0
                tipReportListItem.HasPerformedTraining = CInt(row("TrainingAttended")) > 0
                tipReportListItem.HasSanctionCivilMoneyPenalty = CInt(row("SanctionCivilMoneyPenalty")) > 0
                tipReportListItem.HasSanctionDisqualification = CInt(row("SanctionDisqualified")) > 0
                tipReportListItem.HasSanctionFine = CInt(row("SanctionFined")) > 0
                tipReportListItem.HasSanctionOther = CInt(row("SanctionOther")) > 0
                tipReportListItem.HasStateSanction = CInt(row("StateSanction")) > 0
                tipReportListItem.HasSanctionWarningLetter = CInt(row("SanctionWarningLetter")) > 0
                tipReportListItem.HasSubstitutedNonFood = CInt(row("SubstitutedNonFood")) > 0
                tipReportListItem.HasTrafficked = CInt(row("Trafficked")) > 0
                tipReportListItem.HasVendorAgreementExpired = CInt(row("VendorAgreementExpired")) > 0
                tipReportListItem.HasVendorAgreementTerminated = CInt(row("VendorAgreementTerminated")) > 0
                ' The same exact comparison is repeated below to choose how the per-category flags
                ' are filled.
                If highRiskMethod = "ANALYSIS" Then
                    tipReportListItem.IsHighRisk = CInt(row("HighRiskFromAnalysis")) > 0
                Else
                    tipReportListItem.IsHighRisk = CInt(row("HighRisk")) > 0
                End If
                If Not row.IsNull("FirstDateReferredToSNAP") Then
                    tipReportListItem.DateReferredToFoodStamps = row("FirstDateReferredToSNAP")
                End If
                'lets initialize it for now
                tipReportListItem.NumberOfMonitoringVisits = row("NumberOfMonitoringVisits")
                ' Unlike the other nullable columns, each physical address part is set to "" when
                ' null, so these five properties always receive a value from the row.
                If Not row.IsNull("PHYSICALADDRESS1") Then
                    tipReportListItem.PhysicalAddress1 = row("PHYSICALADDRESS1")
                Else
                    tipReportListItem.PhysicalAddress1 = ""
                End If
                If Not row.IsNull("PHYSICALADDRESS2") Then
                    tipReportListItem.PhysicalAddress2 = row("PHYSICALADDRESS2")
                Else
                    tipReportListItem.PhysicalAddress2 = ""
                End If
                If Not row.IsNull("PHYSICALCITY") Then
                    tipReportListItem.PhysicalCity = row("PHYSICALCITY")
                Else
                    tipReportListItem.PhysicalCity = ""
                End If
                If Not row.IsNull("PHYSICALZIPCODE") Then
                    tipReportListItem.PhysicalZipCode = row("PHYSICALZIPCODE")
                Else
                    tipReportListItem.PhysicalZipCode = ""
                End If
                If Not row.IsNull("PHYSICALSTATECD") Then
                    tipReportListItem.StateCode = row("PHYSICALSTATECD")
                Else
                    tipReportListItem.StateCode = ""
                End If
                If Not row.IsNull("TotalAmountRedeemed") Then
                    tipReportListItem.TotalRedemption = row("TotalAmountRedeemed")
                End If
                If Not row.IsNull("VendorID") Then
                    ' VendorId has to be set before the "ANALYSIS" branch below, which passes it
                    ' to the per-vendor procedure.
                    tipReportListItem.VendorId = row("VendorID")

                End If
                If Not row.IsNull("TRADENAME") Then
                    tipReportListItem.VendorName = row("TRADENAME")
                End If
                If Not row.IsNull("STORETYPEID") Then
                    tipReportListItem.VendorStoreType = row("STORETYPEID")
                End If
                If Not row.IsNull("VendorType") Then
                    tipReportListItem.VendorType = row("VendorType")
                End If

                ' Open the TIP Calculation to get those flags.
                If highRiskMethod = "ANALYSIS" Then
                    ' Builds the per-vendor call from the vendor id, the year of endDate as text,
                    ' and the same two invariant-format dates used above. Single quotes in the id
                    ' are doubled so they stay inside the literal, so AB'1 is sent as 'AB''1'.
                    SQLStatement = "EXEC uspGetTipVendorReportData '" & Replace(tipReportListItem.VendorId, "'", "''") & "', '" & endDate.Year.ToString & "', '" & startDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "', '" & endDate.ToString("yyyy-MM-dd'T00:00:00'", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    Dim tipVendorData As DataSet = DBHelper.ExecuteDataSet(SQLStatement)
                    ' A Nothing result or one with no tables skips the loop. The item then keeps
                    ' the HighRiskFromAnalysis value and its default category flags.
                    If tipVendorData IsNot Nothing AndAlso tipVendorData.Tables.Count > 0 Then
                        For Each tipVendorRow As DataRow In tipVendorData.Tables(0).Rows
                            ' IsHighRisk is overwritten on every row, so the last row decides it,
                            ' and it replaces the HighRiskFromAnalysis value. For example, a row
                            ' with score 12.5 and cutoff 10 sets True, and a later row with 8 and
                            ' 10 turns it back to False.
                            tipReportListItem.IsHighRisk = (CDbl(tipVendorRow.Item("HighRiskScore")) > CDbl(tipVendorRow.Item("Cutoff")))
                            ' Tip codes are matched exactly and grouped by their letter, so "A1"
                            ' and "A2" both set HasHighRisk_A, while "F", "F1" and "F2" all set
                            ' HasHighRisk_F. Flags are only ever set to True, so several rows add
                            ' up categories. Codes with no branch, including any for S, T or U,
                            ' change nothing.
                            Dim highRiskType As String = tipVendorRow.Item("Tip").ToString()

                            If highRiskType = "A1" OrElse highRiskType = "A2" Then
                                tipReportListItem.HasHighRisk_A = True
                            ElseIf highRiskType = "B1" OrElse highRiskType = "B2" Then
                                tipReportListItem.HasHighRisk_B = True
                            ElseIf highRiskType = "C1" OrElse highRiskType = "C2" Then
                                tipReportListItem.HasHighRisk_C = True
                            ElseIf highRiskType = "D" Then
                                tipReportListItem.HasHighRisk_D = True
                            ElseIf highRiskType = "E1" Then
                                tipReportListItem.HasHighRisk_E = True
                            ElseIf highRiskType = "F1" OrElse highRiskType = "F2" OrElse highRiskType = "F" Then
                                tipReportListItem.HasHighRisk_F = True
                            ElseIf highRiskType = "G1" OrElse highRiskType = "G2" Then
                                tipReportListItem.HasHighRisk_G = True
                            ElseIf highRiskType = "H" Then
                                tipReportListItem.HasHighRisk_H = True
                            ElseIf highRiskType = "I" Then
                                tipReportListItem.HasHighRisk_I = True
                            ElseIf highRiskType = "J" Then
                                tipReportListItem.HasHighRisk_J = True
                            ElseIf highRiskType = "K" Then
                                tipReportListItem.HasHighRisk_K = True
                            ElseIf highRiskType = "L" Then
                                tipReportListItem.HasHighRisk_L = True
                            ElseIf highRiskType = "M1" OrElse highRiskType = "M2" Then
                                tipReportListItem.HasHighRisk_M = True
                            ElseIf highRiskType = "N" Then
                                tipReportListItem.HasHighRisk_N = True
                            ElseIf highRiskType = "O" Then
                                tipReportListItem.HasHighRisk_O = True
                            ElseIf highRiskType = "P" Then
                                tipReportListItem.HasHighRisk_P = True
                            ElseIf highRiskType = "Q" Then
                                tipReportListItem.HasHighRisk_Q = True
                            ElseIf highRiskType = "R" Then
                                tipReportListItem.HasHighRisk_R = True
                            ElseIf highRiskType = "V" Then
                                tipReportListItem.HasHighRisk_V = True
                            ElseIf highRiskType = "W" Then
                                tipReportListItem.HasHighRisk_W = True
                            ElseIf highRiskType = "X" Then
                                tipReportListItem.HasHighRisk_X = True
                            End If
                        Next
                    End If
                Else ' Original: Closed TIP
                    ' Without "ANALYSIS", every category from A to X, including S, T and U, comes
                    ' straight from its own column. Each one is True when positive, False when
                    ' zero, and left at its default when null.
                    If Not row.IsNull("HighRisk_A") Then tipReportListItem.HasHighRisk_A = (CInt(row("HighRisk_A")) > 0)
                    If Not row.IsNull("HighRisk_B") Then tipReportListItem.HasHighRisk_B = (CInt(row("HighRisk_B")) > 0)
                    If Not row.IsNull("HighRisk_C") Then tipReportListItem.HasHighRisk_C = (CInt(row("HighRisk_C")) > 0)
                    If Not row.IsNull("HighRisk_D") Then tipReportListItem.HasHighRisk_D = (CInt(row("HighRisk_D")) > 0)
                    If Not row.IsNull("HighRisk_E") Then tipReportListItem.HasHighRisk_E = (CInt(row("HighRisk_E")) > 0)
                    If Not row.IsNull("HighRisk_F") Then tipReportListItem.HasHighRisk_F = (CInt(row("HighRisk_F")) > 0)
                    If Not row.IsNull("HighRisk_G") Then tipReportListItem.HasHighRisk_G = (CInt(row("HighRisk_G")) > 0)
                    If Not row.IsNull("HighRisk_H") Then tipReportListItem.HasHighRisk_H = (CInt(row("HighRisk_H")) > 0)
                    If Not row.IsNull("HighRisk_I") Then tipReportListItem.HasHighRisk_I = (CInt(row("HighRisk_I")) > 0)
                    If Not row.IsNull("HighRisk_J") Then tipReportListItem.HasHighRisk_J = (CInt(row("HighRisk_J")) > 0)
                    If Not row.IsNull("HighRisk_K") Then tipReportListItem.HasHighRisk_K = (CInt(row("HighRisk_K")) > 0)
                    If Not row.IsNull("HighRisk_L") Then tipReportListItem.HasHighRisk_L = (CInt(row("HighRisk_L")) > 0)
                    If Not row.IsNull("HighRisk_M") Then tipReportListItem.HasHighRisk_M = (CInt(row("HighRisk_M")) > 0)
                    If Not row.IsNull("HighRisk_N") Then tipReportListItem.HasHighRisk_N = (CInt(row("HighRisk_N")) > 0)
                    If Not row.IsNull("HighRisk_O") Then tipReportListItem.HasHighRisk_O = (CInt(row("HighRisk_O")) > 0)
                    If Not row.IsNull("HighRisk_P") Then tipReportListItem.HasHighRisk_P = (CInt(row("HighRisk_P")) > 0)
                    If Not row.IsNull("HighRisk_Q") Then tipReportListItem.HasHighRisk_Q = (CInt(row("HighRisk_Q")) > 0)
                    If Not row.IsNull("HighRisk_R") Then tipReportListItem.HasHighRisk_R = (CInt(row("HighRisk_R")) > 0)
                    If Not row.IsNull("HighRisk_S") Then tipReportListItem.HasHighRisk_S = (CInt(row("HighRisk_S")) > 0)
                    If Not row.IsNull("HighRisk_T") Then tipReportListItem.HasHighRisk_T = (CInt(row("HighRisk_T")) > 0)
                    If Not row.IsNull("HighRisk_U") Then tipReportListItem.HasHighRisk_U = (CInt(row("HighRisk_U")) > 0)
                    If Not row.IsNull("HighRisk_V") Then tipReportListItem.HasHighRisk_V = (CInt(row("HighRisk_V")) > 0)
                    If Not row.IsNull("HighRisk_W") Then tipReportListItem.HasHighRisk_W = (CInt(row("HighRisk_W")) > 0)
                    If Not row.IsNull("HighRisk_X") Then tipReportListItem.HasHighRisk_X = (CInt(row("HighRisk_X")) > 0)
                End If
                ' The compliance counts and the AdministrativeReviews and FromOutsideOfSystem
                ' values are copied as they are. The ReasonForSanction columns become Booleans by
                ' the same above-zero test, and all of these are skipped when null.
                If Not row.IsNull("ComplianceInvestigation") Then tipReportListItem.ComplianceInvestigation = row("ComplianceInvestigation")
                If Not row.IsNull("NumComplianceBuys") Then tipReportListItem.NumComplianceBuys = row("NumComplianceBuys")
                If Not row.IsNull("NumInventoryAudits") Then tipReportListItem.NumInventoryAudits = row("NumInventoryAudits")
                If Not row.IsNull("NumAdministrativeReviews") Then tipReportListItem.NumAdministrativeReviews = row("NumAdministrativeReviews")
                If Not row.IsNull("ReasonForSanctionT") Then tipReportListItem.ReasonForSanctionT = (CInt(row("ReasonForSanctionT")) > 0)
                If Not row.IsNull("ReasonForSanctionA") Then tipReportListItem.ReasonForSanctionA = (CInt(row("ReasonForSanctionA")) > 0)
                If Not row.IsNull("ReasonForSanctionI") Then tipReportListItem.ReasonForSanctionI = (CInt(row("ReasonForSanctionI")) > 0)
                If Not row.IsNull("ReasonForSanctionO") Then tipReportListItem.ReasonForSanctionO = (CInt(row("ReasonForSanctionO")) > 0)
                If Not row.IsNull("ReasonForSanctionR") Then tipReportListItem.ReasonForSanctionR = (CInt(row("ReasonForSanctionR")) > 0)
                If Not row.IsNull("ReasonForSanctionF") Then tipReportListItem.ReasonForSanctionF = (CInt(row("ReasonForSanctionF")) > 0)
                If Not row.IsNull("ReasonForSanctionC") Then tipReportListItem.ReasonForSanctionC = (CInt(row("ReasonForSanctionC")) > 0)
                If Not row.IsNull("ReasonForSanctionFSP") Then tipReportListItem.ReasonForSanctionFSP = (CInt(row("ReasonForSanctionFSP")) > 0)
                'ReasonForSanctionU, ReasonForSanctionV new columns for TIP Report
                If Not row.IsNull("ReasonForSanctionU") Then tipReportListItem.ReasonForSanctionU = (CInt(row("ReasonForSanctionU")) > 0)
                If Not row.IsNull("ReasonForSanctionV") Then tipReportListItem.ReasonForSanctionV = (CInt(row("ReasonForSanctionV")) > 0)
                If Not row.IsNull("AdministrativeReviews") Then tipReportListItem.AdministrativeReviews = row("AdministrativeReviews")
                If Not row.IsNull("FromOutsideOfSystem") Then tipReportListItem.FromOutsideOfSystem = row("FromOutsideOfSystem")
                ' The item is added only after every field, including the high-risk flags from
                ' either branch, has been filled.
                tipReportListItems.Add(tipReportListItem)
            Next
            Return tipReportListItems
        Catch ex As Exception
            ' The exception goes back to the caller after the Finally block has run.
            Throw ex
        Finally
            ' The connection is left open while DBHelper is in a transaction, so later statements
            ' in that transaction can reuse it. Otherwise it is closed only when its state is
            ' Open, so an already closed connection is left alone.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the ContactCrossRef row whose key equals ownerid. The Integer is concatenated into
    ''' the statement as a numeric literal. This method has no Finally block closing the connection.
    ''' </summary>
    Public Sub DeletePartnershipOwner(ByVal ownerid As Integer)
        DBHelper.ExecuteNonQuery("DELETE FROM ContactCrossRef WHERE ContactCrossRefID = " & ownerid)
    End Sub
#End Region

#Region "Redemption Report Queries"
    ''' <summary>
    ''' Fills a new VendorNoRedemptionListItems through DBHelper.Search, using the column mappings
    ''' from VendorNoRedemptionListItemMapping, and returns it. If the search finds nothing, the
    ''' returned collection is empty.
    ''' </summary>
    Public Function GetVendorsWithNoRedemptionsInLast90Days(ByVal startDate As Date, ByVal endDate As Date) As VendorNoRedemptionListItems
        Try
            Dim vendorNoRedemptionListItems As New VendorNoRedemptionListItems
            Dim filters As New Filters
            ' Each Filter pairs a column name with an operator and a value. These describe
            ' PaidDate after startDate and up to endDate inclusive, and ContractDate on or before
            ' startDate.
            filters.Add(New Filter("PaidDate", OperatorType.GreaterThan, startDate))
            filters.Add(New Filter("PaidDate", OperatorType.LessThanOrEqualTo, endDate))
            filters.Add(New Filter("ContractDate", OperatorType.LessThanOrEqualTo, startDate))
            DBHelper.Search(VendorNoRedemptionListItemMapping.GetMappings, vendorNoRedemptionListItems)
            Return vendorNoRedemptionListItems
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
    ''' Returns price list entries whose PriceListDate falls within the whole of both boundary days.
    ''' The mapping and the two filters are handed to DBHelper.Search, which fills the collection.
    ''' </summary>
    Public Function GetVendorPendingPriceList(ByVal fromDate As Date, ByVal toDate As Date) As VendorPendingPriceListItems
        Dim items As New VendorPendingPriceListItems
        Dim filters As New Filters()
        Try
            ' Using strictly less than the day after toDate includes everything on toDate itself.
            ' With fromDate on day 10 and toDate on day 12 at midnight, the range is day 10 00:00
            ' up to but not including day 13 00:00, so an entry at 15:00 on day 12 is included. A
            ' time part on either argument shifts its boundary by the same amount.
            filters.Add(New Filter("PriceListDate", OperatorType.LessThan, toDate.AddDays(1)))
            filters.Add(New Filter("PriceListDate", OperatorType.GreaterThanOrEqualTo, fromDate))
            DBHelper.Search(VendorPendingPriceListItemsMapping.GetMappings, items, filters)
            Return items
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the local reference to the filter list is released here. Connection handling
            ' follows the same transaction rule as the other queries.
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Runs the caller's SQL text exactly as given and wraps the resulting DataSet in a ReportData
    ''' through SetReportData. The caller is responsible for the whole statement.
    ''' </summary>
    Public Function GetDataSet(ByVal SQLText As String) As WIC.Reporting.ReportData
        Try
            Dim retData As New WIC.Reporting.ReportData
            retData.SetReportData(DBHelper.ExecuteDataSet(SQLText))
            Return retData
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
    ''' Sets only the key on a new Statement and lets DBHelper.Load populate the remaining fields.
    ''' The returned object is the same instance whose key was set here.
    ''' </summary>
    Public Function GetStatement(ByVal statementId As Integer) As Statement
        Dim statement As New Statement
        Dim filters As New Filters
        Try
            statement.StatementId = statementId
            DBHelper.Load(statement)
            Return statement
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

End Class
