' These methods delete the records attached to vendor events and look up vendors, store hours and
' vendor food prices through the shared DBHelper. Most deletes fetch the entity by id, either
' through a Get method or by setting its key and calling DBHelper.Load, then pass it to
' DBHelper.Delete, deleting child rows before their parent where there are children. Every method
' except GetVendors ends with the same Finally: it closes the shared connection only when DBHelper
' reports no open transaction. A caller can therefore begin a transaction, chain several of these
' calls on one open connection, and commit once. Only the two-argument DeleteFinalDisposition
' opens and commits a transaction of its own.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Vendor.CustomComponents
Imports WIC.Reporting
Imports WIC.LocalCache
Imports WIC.Vqs

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Other Methods"

    ''' <summary>
    ''' Deletes a returned compliance buy from the leaves up: every violation of each check, then
    ''' that check, then the buy itself. A buy with no checks, or a check with no violations, just
    ''' skips the inner loops.
    ''' </summary>
    Private Sub DeleteReturnedComplianceBuy(ByVal returnedComplianceBuyId As Integer)
        Dim returnedComplianceBuy As ReturnedComplianceBuy
        Dim returnedComplianceBuyChecks As ReturnedComplianceBuyCheck
        Dim returnedCompCheckViolations As ReturnedCompCheckViolation
        Try
            returnedComplianceBuy = GetReturnedComplianceBuy(returnedComplianceBuyId)
            For Each returnedComplianceBuyChecks In returnedComplianceBuy.ReturnedComplianceBuyChecks
                For Each returnedCompCheckViolations In returnedComplianceBuyChecks.ReturnedCompCheckViolations
                    DBHelper.Delete(returnedCompCheckViolations)
                Next
                DBHelper.Delete(returnedComplianceBuyChecks)
            Next
            DBHelper.Delete(returnedComplianceBuy)
            returnedComplianceBuy = Nothing
        Catch ex As Exception
            ' Unlike the other helpers here, a failure rolls back DBHelper's transaction before
            ' rethrowing, so work already done in the caller's open transaction is undone too.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            ' Inside a transaction the connection must stay open for the caller's later calls; it
            ' is closed only when no transaction is in progress.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets only the key, loads the row into the same object, then deletes that loaded object.
    ''' </summary>
    Private Sub DeleteViolation(ByVal violationId As Integer)
        Dim violation As New Violation

        Try
            violation.ViolationId = violationId
            DBHelper.Load(violation)
            DBHelper.Delete(violation)
        Catch ex As Exception
            Throw ex
        Finally
            violation = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Removes every RETURNEDCOMPLIANCEBUYVIOLATION row for the violation with a single statement.
    ''' An id of zero or less sends no statement, so ViolationID 0 does nothing and 15 deletes all
    ''' rows whose VIOLATIONID is 15.
    ''' </summary>
    Public Sub DeleteReturnedComplianceBuyViolation(ByVal ViolationID As Integer)
        Try
            If ViolationID > 0 Then
                DBHelper.ExecuteNonQuery("DELETE RETURNEDCOMPLIANCEBUYVIOLATION WHERE VIOLATIONID = " & ViolationID)
            End If
        Catch ex As Exception
            ' Throw without an operand rethrows the caught exception with its original stack
            ' trace.
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes each reason of the denial before the denial itself; a denial with no reasons goes
    ''' straight to the final delete.
    ''' </summary>
    Private Sub DeleteDenial(ByVal denialId As Integer)
        Dim denial As New Denial
        Dim reason As DenialReason

        Try
            ' The Denial created on the declaration is replaced here by the loaded one.
            denial = GetDenial(denialId)

            For Each reason In denial.Reasons
                DBHelper.Delete(reason)
            Next

            DBHelper.Delete(denial)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    Private Sub DeleteSignaturePageReturned(ByVal id As Integer)
        Dim sig As New SignaturePage

        Try
            sig.SignaturePageId = id
            DBHelper.Load(sig)
            DBHelper.Delete(sig)
        Catch ex As Exception
            Throw ex
        Finally
            sig = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Deletes a final disposition and gives its event back the sanction points that disposition
    ''' had removed. Example: an event at 4 points with a disposition that removed 3 is saved with
    ''' 7, then the disposition is deleted.
    ''' </summary>
    Private Sub DeleteFinalDisposition(ByVal eventId As Integer, ByVal finalDispositionId As Integer)
        Dim finaldisposition As FinalDisposition
        Dim ppEvent As VendorEvent

        Try
            ppEvent = GetEvent(eventId)
            finaldisposition = GetFinalDisposition(finalDispositionId)

            ' Both records are read before the transaction starts, so only the event save and the
            ' delete run inside it and commit or roll back together.
            DBHelper.BeginTrans()

            ppEvent.SanctionPoints = ppEvent.SanctionPoints + finaldisposition.SanctionPointsRemoved

            SaveEvent(ppEvent)
            DBHelper.Delete(finaldisposition)

            DBHelper.CommitTrans()
        Catch ex As Exception
            ' A failure in SaveEvent or Delete undoes both, leaving the event's points and the
            ' disposition as they were.
            DBHelper.RollbackTrans()
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' This overload deletes only the disposition. It leaves the event's sanction points unchanged
    ''' and opens no transaction of its own.
    ''' </summary>
    Private Sub DeleteFinalDisposition(ByVal finalDispositionid As Integer)
        Dim finaldisposition As FinalDisposition

        Try
            finaldisposition = GetFinalDisposition(finalDispositionid)

            DBHelper.Delete(finaldisposition)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The Hearing created on the declaration is discarded; the one returned by GetHearing is the
    ''' one deleted.
    ''' </summary>
    Private Sub DeleteHearing(ByVal hearingId As Integer)
        Dim hearing As New Hearing
        Try
            hearing = GetHearing(hearingId)
            DBHelper.Delete(hearing)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads the appeal through GetAppeal and deletes it, with no child records handled here.
    ''' </summary>
    Private Sub DeleteAppeal(ByVal appealId As Integer)
        Dim appeal As Appeal
        Try
            appeal = GetAppeal(appealId)

            DBHelper.Delete(appeal)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' If GetTermDisqualification returns Nothing, nothing is deleted and no error is raised.
    ''' </summary>
    Private Sub DeleteDisqualification(ByVal id As Integer)
        Dim d As New TermDisqualification
        Try
            d = GetTermDisqualification(id)
            If d IsNot Nothing Then DBHelper.Delete(d)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The parameter is used as the FineId key of the fine to delete.
    ''' </summary>
    Private Sub DeleteFinesCollected(ByVal followupId As Integer)
        Dim fc As New Fine

        Try
            fc.FineId = followupId
            DBHelper.Load(fc)
            DBHelper.Delete(fc)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, load and delete pattern, keyed on FirstDenialLetterId.
    ''' </summary>
    Private Sub DeleteFirstDenialLetterReturned(ByVal firstDenialLetterReturnedId As Integer)
        Dim firstDenialLetter As New FirstDenialLetterReturned

        Try
            firstDenialLetter.FirstDenialLetterId = firstDenialLetterReturnedId
            DBHelper.Load(firstDenialLetter)
            DBHelper.Delete(firstDenialLetter)

        Catch ex As Exception
            Throw ex
        Finally
            firstDenialLetter = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a Hearing row by setting HearingId and loading it directly, rather than going
    ''' through GetHearing as DeleteHearing does.
    ''' </summary>
    Private Sub DeleteRescheduledHearingDate(ByVal id As Integer)
        Dim hearingDate As New Hearing

        Try
            hearingDate.HearingId = id
            DBHelper.Load(hearingDate)
            DBHelper.Delete(hearingDate)

        Catch ex As Exception
            Throw ex
        Finally
            hearingDate = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, load and delete pattern, keyed on ResolvedComplaintId.
    ''' </summary>
    Private Sub DeleteResolvedComplaint(ByVal id As Integer)
        Dim resolvedComplaint As New ResolvedComplaint

        Try
            resolvedComplaint.ResolvedComplaintId = id
            DBHelper.Load(resolvedComplaint)
            DBHelper.Delete(resolvedComplaint)

        Catch ex As Exception
            Throw ex
        Finally
            resolvedComplaint = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, load and delete pattern, keyed on SecondDenialLetterId.
    ''' </summary>
    Private Sub DeleteSecondDenialLetterReturned(ByVal secondDenialLetterReturnedId As Integer)
        Dim secondDenialLetter As New SecondDenialLetterReturned

        Try
            secondDenialLetter.SecondDenialLetterId = secondDenialLetterReturnedId
            DBHelper.Load(secondDenialLetter)
            DBHelper.Delete(secondDenialLetter)

        Catch ex As Exception
            Throw ex
        Finally
            secondDenialLetter = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same key, load and delete pattern, keyed on StampReturnedId.
    ''' </summary>
    Private Sub DeleteStampReturned(ByVal stampReturnedId As Integer)
        Dim stampReturned As New StampReturned

        Try
            stampReturned.StampReturnedId = stampReturnedId
            DBHelper.Load(stampReturned)
            DBHelper.Delete(stampReturned)

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Searches for every ProbationReason with this ProbationId and deletes each one, then loads
    ''' and deletes the probation itself. With no matching reasons, only the probation is removed.
    ''' </summary>
    Private Sub DeleteProbationWithRelatedReasons(ByVal probationId As Integer)
        Dim probation As New Probation
        Dim reasons As New ProbationReasons
        Dim filters As New Filters
        Dim reason As ProbationReason
        ' The exception variable is declared here, and the Catch below reuses it rather than
        ' declaring its own.
        Dim ex As Exception

        Try
            filters.Add(New Filter("ProbationId", probationId))

            DBHelper.Search(ProbationReasonMapping.GetMappings, reasons, filters)

            For Each reason In reasons
                DBHelper.Delete(reason)
            Next

            probation.ProbationId = probationId
            DBHelper.Load(probation)
            DBHelper.Delete(probation)


        Catch ex
            Throw ex
        Finally
            probation = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reinstatement through GetReinstate and deletes it; the New Reinstate on the
    ''' declaration is discarded.
    ''' </summary>
    Private Sub DeleteReinstate(ByVal reinstateId As Integer)
        Dim reinstate As New Reinstate
        Try
            reinstate = GetReinstate(reinstateId)

            DBHelper.Delete(reinstate)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Same key, load and delete pattern, keyed on TrainingId.
    ''' </summary>
    Private Sub DeleteTrainingAttended(ByVal id As Integer)
        Dim training As New TrainingAttendedItem

        Try
            training.TrainingId = id
            DBHelper.Load(training)
            DBHelper.Delete(training)

        Catch ex As Exception
            Throw ex
        Finally
            training = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same key, load and delete pattern, keyed on AbuseId.
    ''' </summary>
    Private Sub DeleteAbuseNoted(ByVal abuseId As Integer)
        Dim abuse As New Abuse

        Try
            abuse.AbuseId = abuseId
            DBHelper.Load(abuse)
            DBHelper.Delete(abuse)
        Catch ex As Exception
            Throw ex
        Finally
            abuse = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first store-hours item whose VendorId matches, or Nothing when there is none.
    ''' When several match, only index 0 is returned, in the order Search filled the collection.
    ''' </summary>
    Private Function GetStoreHours(ByVal vendorId As String) As StoreHoursItem
        Dim storeHoursItems As New StoreHoursItems
        Dim filters As New Filters

        Try
            filters.Add(New Filter("VendorId", vendorId))
            DBHelper.Search(StoreHoursMapping.GetMappings, storeHoursItems, filters)
            If storeHoursItems.Count > 0 Then
                Return storeHoursItems(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            storeHoursItems = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Loads the vendor row by id, then attaches its addresses and contacts as a DataSet. That
    ''' DataSet comes from SystemManager, queried with the entity name "Vendor" and the same id.
    ''' </summary>
    Public Function GetVendor(ByVal vendorId As String) As Vendor_App

        Dim vendor As New Vendor_App
        Dim accessMonitoringTypes As DataSet = Nothing
        Dim violationTypes As DataSet = Nothing
        Try

            vendor.VendorId = vendorId

            DBHelper.Load(vendor)

            Dim sm As New WIC.Utilities.SystemManager
            vendor.AddressesAndContacts = sm.GetAddressesAndContactsDataSet("Vendor", vendorId)

            Return vendor
        Catch ex As Exception
            Throw ex
        Finally
            ' Each DataSet is disposed only if it was set, so the Finally is safe to run when they
            ' are still Nothing.
            If accessMonitoringTypes IsNot Nothing Then
                accessMonitoringTypes.Dispose()
            End If
            If violationTypes IsNot Nothing Then
                violationTypes.Dispose()
            End If
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function
    ''' <summary>
    ''' Calls GetVendor once for each list entry, converting the entry with CStr, and keeps only
    ''' vendors with a VendorId above zero. There is no Finally here because each GetVendor call
    ''' already closes the connection when no transaction is open.
    ''' </summary>
    Public Function GetVendors(ByVal selectedVendorIds As ArrayList) As Vendors_App
        Dim vendors As New Vendors_App
        Dim vendor As Vendor_App
        Dim i As Integer
        Try
            For i = 0 To selectedVendorIds.Count - 1
                vendor = GetVendor(CStr(selectedVendorIds(i)))
                ' A vendor whose VendorId is still zero or less after Load is left out of the
                ' result rather than raising an error.
                If vendor IsNot Nothing AndAlso vendor.VendorId > 0 Then
                    vendors.Add(vendor)
                End If
            Next
            Return vendors
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Compares the parent id as a string. Exactly "0" switches to an Exists filter on
    ''' CorporateParentId instead of matching a value; any other string, including "00", is matched
    ''' as a value.
    ''' </summary>
    Public Function GetCorporateVendors(ByVal corporateParentId As String) As Vendors_App
        Dim vendors As New Vendors_App
        Dim filters As New Filters

        Try
            If corporateParentId <> "0" Then
                filters.Add(New Filter("CorporateParentId", corporateParentId))
                DBHelper.Search(VendorMapping.GetMappings, vendors, filters)
            Else
                filters.Add(New Filter("CorporateParentId", OperatorType.Exists))
                DBHelper.Search(VendorMapping.GetMappings, vendors, filters)

            End If

            Return vendors
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes 0 into CurrentPrice on the object passed in and saves that same object, so the
    ''' caller's instance also holds the reset price.
    ''' </summary>
    Private Sub ResetCurrentPrice(ByVal vendorPrice As VendorPrice)
        Dim vendorFoodPriceListItem As VendorPrice = vendorPrice

        Try
            vendorFoodPriceListItem.CurrentPrice = 0.0
            DBHelper.Save(vendorFoodPriceListItem)
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Always filters on vendor. CurrentPrice = "Y" is added only when bIncludeOnlyCurPrice is
    ''' True, and Active = True only when includeActive is True. Example: (id, True) returns
    ''' current-price rows whether active or not, because the default False adds no Active filter at
    ''' all rather than filtering for inactive rows.
    ''' </summary>
    Private Function GetVendorFoodPrices(ByVal vendorId As String, _
                        ByVal bIncludeOnlyCurPrice As Boolean, Optional ByVal includeActive As Boolean = False) As VendorFoodPriceListItems
        Dim filters As New Filters
        Dim vendorFoodPriceListItems As New VendorFoodPriceListItems

        Try
            filters.Add(New Filter("VendorId", vendorId))
            If bIncludeOnlyCurPrice Then filters.Add(New Filter("CurrentPrice", "Y"))
            If includeActive Then filters.Add(New Filter("Active", True))
            DBHelper.Search(VendorFoodPriceListItemMapping.GetMappings, vendorFoodPriceListItems, filters)
            Return vendorFoodPriceListItems
        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the applicant and returns the same object that was passed in, so whatever Save sets on
    ''' it, such as a generated key, is visible to the caller.
    ''' </summary>
    Private Function SaveApplicant(ByVal applicant As Applicant) As Applicant
        Try
            DBHelper.Save(applicant)
            Return applicant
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
