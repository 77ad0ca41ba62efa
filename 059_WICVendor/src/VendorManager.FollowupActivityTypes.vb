' Loads and saves the detail records that hang off vendor followup activities and vendor events,
' such as denial letters, signature pages, denials, hearings, appeals, final dispositions,
' telephone calls and educational buys, plus a few lookup lists. Each Get method puts a key on a
' new object and has DBHelper fill it, or searches into a collection through a mapping and
' optional filters. The transactional Save methods first create the parent row through
' SaveFollowupActivity or SaveEvent and reuse its generated id as the detail record's key. Then
' they save the detail, usually link the new activity to its parent with SaveRelationship, and
' commit. On an exception they roll back and rethrow, and every method's Finally closes the shared
' DBHelper connection only when no transaction is still open.
Imports WIC.Vendor.BusinessLogicLayer
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.DataAccess

Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Followup Activities Types:"

#End Region

#Region "First denial letter returned"
    ''' <summary>
    ''' DBHelper.Load finds the row by the key set on the object, so the only input needed is the
    ''' id, which is the same number as the followup activity that owns this letter.
    ''' </summary>
    Public Function GetFirstDenialLetterReturned(ByVal firstDenialLetterId As Integer) As FirstDenialLetterReturned
        Dim firstDenialLetterReturned As New FirstDenialLetterReturned
        Try

            firstDenialLetterReturned.FirstDenialLetterId = firstDenialLetterId
            DBHelper.Load(firstDenialLetterReturned)
        Catch e As Exception
            Throw e
        Finally
            ' Closing only outside a transaction lets this method run inside another method's
            ' BeginTrans without dropping the connection that transaction still needs; the outer
            ' caller's own Finally closes it after commit or rollback.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return firstDenialLetterReturned
    End Function

    ''' <summary>
    ''' Records a returned first denial letter as a new followup activity of type code 27 for the
    ''' letter's vendor, saves the letter under that activity's id, and links the activity to
    ''' parentId, with isEvent passed on to SaveRelationship; the saved activity is returned.
    ''' </summary>
    Public Function SaveFirstDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, _
                                                  ByVal isEvent As Boolean, _
                                                  ByVal firstDeniaLetterReturned As FirstDenialLetterReturned) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            ' The activity insert, the letter insert and the relationship insert share this
            ' transaction, so a failure in any of them leaves none of the three in the database.
            DBHelper.BeginTrans()
            'Create a followup Activity
            With fa
                .VendorId = firstDeniaLetterReturned.VendorId
                .StartDate = startDate
                .Type = 27
            End With
            ' The activity must be saved first because the id it comes back with is the key every
            ' later step uses; the returned object replaces the local one so FollowUpActivityId is
            ' read from the saved copy.
            fa = SaveFollowupActivity(fa)
            ' The letter has no key of its own: if the saved activity comes back with
            ' FollowUpActivityId 512, the letter is stored with FirstDenialLetterId 512 and the
            ' relationship links parentId to 512.
            firstDeniaLetterReturned.FirstDenialLetterId = fa.FollowUpActivityId
            'set foreign key
            DBHelper.Save(firstDeniaLetterReturned)
            'Create relationship
            SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
            ' Commit comes only after the letter and the relationship are written, so readers
            ' never see an activity without its letter.
            DBHelper.CommitTrans()

        Catch e As Exception
            ' Undoes whatever part of the activity, letter or relationship was already written
            ' before the exception is passed on to the caller.
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "second denial letter returned"
    ''' <summary>
    ''' Same lookup as for the first letter but keyed by SecondDenialLetterId, which again equals
    ''' the owning followup activity's id.
    ''' </summary>
    Public Function GetSecondDenialLetterReturned(ByVal secondDenialLetterId As Integer) As SecondDenialLetterReturned
        Dim SecondDenialLetterReturned As New SecondDenialLetterReturned
        Try
            SecondDenialLetterReturned.SecondDenialLetterId = secondDenialLetterId
            DBHelper.Load(SecondDenialLetterReturned)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return SecondDenialLetterReturned
    End Function

    ''' <summary>
    ''' Mirrors SaveFirstDenialLetterReturned step for step, with activity type code 30 and
    ''' SecondDenialLetterId taking the new activity's id.
    ''' </summary>
    Public Function SaveSecondDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, _
                                                  ByVal isEvent As Boolean, _
                                                  ByVal seconDeniaLetterReturned As SecondDenialLetterReturned) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            DBHelper.BeginTrans()
            'Create a followup Activity
            With fa
                .VendorId = seconDeniaLetterReturned.VendorId
                .StartDate = startDate
                .Type = 30
            End With
            fa = SaveFollowupActivity(fa)
            seconDeniaLetterReturned.SecondDenialLetterId = fa.FollowUpActivityId
            'set foreign key
            DBHelper.Save(seconDeniaLetterReturned)
            'Create relationship
            SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
            DBHelper.CommitTrans()

        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "Grid"
#Region "ActionDates"
    ''' <summary>
    ''' Passes no filters, so the result holds whatever rows ActionDateListMapping selects for the
    ''' grid.
    ''' </summary>
    Public Function GetActionDates() As ActionDates
        Dim actionDates As New ActionDates
        Try
            DBHelper.Search(ActionDateListMapping.GetMappings, actionDates)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return actionDates
    End Function

    ''' <summary>
    ''' Saves the whole collection in one DBHelper call without starting a transaction here; when
    ''' called inside a caller's transaction the Finally leaves the connection open.
    ''' </summary>
    Public Function SaveActionDates(ByVal actionDates As ActionDates) As ActionDates
        Try
            DBHelper.Save(actionDates)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return actionDates
    End Function

#End Region
#End Region

#Region "Signature Page"
    ''' <summary>
    ''' The signature page's key is the id of the followup activity that created it, so callers pass
    ''' that activity id.
    ''' </summary>
    Public Function GetSignaturePage(ByVal signaturePageId As Integer) As SignaturePage
        Dim signaturePage As New SignaturePage
        Try
            signaturePage.SignaturePageId = signaturePageId
            DBHelper.Load(signaturePage)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return signaturePage
    End Function

    ''' <summary>
    ''' Unlike the other Save methods, parentId arrives as a String and is converted with CInt
    ''' before the relationship is written; activity type code 17 is used.
    ''' </summary>
    Public Function SaveSignaturePage(ByVal signaturePage As SignaturePage, ByVal parentId As String, _
                                        ByVal isEvent As Boolean, ByVal activityDate As Date) As FollowupActivity
        Dim fa As New FollowupActivity
        Dim vendor As New Vendor_App
        Try
            DBHelper.BeginTrans()

            With fa
                .Type = 17
                .StartDate = activityDate
                .VendorId = signaturePage.VendorId
            End With
            vendor = GetVendor(signaturePage.VendorId)
            fa = SaveFollowupActivity(fa)
            ' A parentId that CInt cannot convert throws inside the Try, so the already saved
            ' activity is rolled back. Here the relationship is written before the detail record,
            ' but all of it still commits or rolls back together.
            SaveRelationship(CInt(parentId), fa.FollowUpActivityId, isEvent)
            signaturePage.SignaturePageId = fa.FollowUpActivityId
            DBHelper.Save(signaturePage)
            DBHelper.CommitTrans()
            ' Returning from inside the Try still runs the Finally, so the connection check
            ' happens after the commit.
            Return fa
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            vendor = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Denial"
    ''' <summary>
    ''' Searches the reason rows whose DenialId matches, i.e. all reasons stored by SaveDenial for
    ''' the denial keyed by that followup activity id.
    ''' </summary>
    Private Function GetDenialReasons(ByVal denialId As Integer) As DenialReasons
        Dim drc As New DenialReasons
        Dim filters As New Filters
        Try
            filters.Add(New Filter("DenialId", denialId))
            DBHelper.Search(DenialReasonMapping.GetMappings, drc, filters)
        Catch e As Exception
            Throw e
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return drc
    End Function

    ''' <summary>
    ''' Creates a denial followup activity, optionally links it to a parent, optionally marks the
    ''' vendor as denied, then saves the denial and each of its reasons under the activity's id, all
    ''' in one transaction.
    ''' </summary>
    Public Function SaveDenial(ByVal startDate As Date, ByVal parentId As Integer, _
                                 ByVal isEvent As Boolean, ByVal denial As Denial, _
                                 ByVal isNewApplicant As Boolean) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            'start transaction
            DBHelper.BeginTrans()
            'Create a followup Activity
            With fa
                ' The type code comes from the VendorDenial member rather than a literal like the
                ' other Save methods use.
                .Type = VendorDenial
                .StartDate = startDate
                .VendorId = denial.VendorId
            End With
            fa = SaveFollowupActivity(fa)
            'Create relationship
            If parentId <> 0 Then
                ' A parentId of 0 means there is no parent, so no relationship row is written for
                ' that case.
                SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
            End If
            ' For an existing vendor the record is reloaded and saved back with CurrentStatus "6";
            ' a new applicant skips this, so its stored status is untouched.
            If Not isNewApplicant Then
                'Update vendor status
                Dim vendor As New Vendor_App
                vendor = GetVendor(denial.VendorId)
                vendor.CurrentStatus = "6" 'Applicant Denied
                SaveVendor_App(vendor)
            End If
            'Save denial
            denial.DenialId = fa.FollowUpActivityId
            DBHelper.Save(denial)
            'Save reasons
            For Each reason As DenialReason In CType(denial.Reasons, ArrayList)
                ' Every reason is stamped with the denial's id before saving, so GetDenialReasons
                ' can find them later through the DenialId filter; Reasons must hold an ArrayList
                ' or the CType cast throws and everything rolls back.
                reason.DenialId = denial.DenialId
                DBHelper.Save(reason)
            Next
            DBHelper.CommitTrans()
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "Application Wizard"
    ''' <summary>
    ''' Records an application wizard run as activity type code 6 linked to parentId, saves the
    ''' vendor's current data, and stores a copy of that data under the new activity id.
    ''' </summary>
    Public Function SaveApplicationWizard(ByVal vendorInfo As VendorInfo, ByVal parentId As Integer, _
                                 ByVal isEvent As Boolean, ByVal activityDate As Date) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            'start transaction
            DBHelper.BeginTrans()
            'Create the followup activity
            With fa
                .Type = 6
                .StartDate = activityDate
                .VendorId = vendorInfo.Vendor.VendorId
            End With
            fa = SaveFollowupActivity(fa)
            'associate the followup activity with the parent
            SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
            'get a copy of the vendor
            Dim tempVendorInfo As New VendorInfo
            ' Copy is called before SaveVendorInfo, so the copy is made from vendorInfo as it
            ' arrived, and that copy is what CopyVendorInfoToActivity writes under the activity
            ' id.
            tempVendorInfo = CType(vendorInfo.Copy, VendorInfo)
            'save the vendor info
            SaveVendorInfo(vendorInfo)
            'save vendor info copy to application wizard tables
            CopyVendorInfoToActivity(tempVendorInfo, fa.FollowUpActivityId)
            DBHelper.CommitTrans()
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "ReceivedApplication"
    ''' <summary>
    ''' Searches by ApplicationReceivedId instead of loading by key, so an id with no row yields
    ''' Nothing rather than an empty object.
    ''' </summary>
    Public Function GetApplicationReceived(ByVal applicationId As Integer) As ReceivedApplication
        Dim applications As New ReceivedApplications
        Dim filters As New Filters
        Try
            filters.Add(New Filter("ApplicationReceivedId", applicationId))
            DBHelper.Search(ReceivedApplicationMapping.GetMappings, applications, filters)
            ' With more than one match only the first row is returned; the Finally still runs
            ' after either Return.
            If applications.Count > 0 Then
                Return CType(applications(0), ReceivedApplication)
            Else
                Return Nothing
            End If
        Catch e As Exception
            Throw e
        Finally
            filters = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

#Region "Hearing"
    Public Function GetHearing(ByVal hearingId As Integer) As Hearing
        Dim hearing As New Hearing
        Try
            hearing.HearingId = hearingId
            DBHelper.Load(hearing)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return hearing

    End Function
    ''' <summary>
    ''' Creates a vendor event of type 23 rather than a followup activity and stores the hearing
    ''' under the event's id; no parent relationship is written here.
    ''' </summary>
    Public Function SaveHearingEvent(ByVal startDate As Date, ByVal description As String, ByVal hearing As Hearing) As VendorEvent
        Dim ven_ev As New VendorEvent
        Try
            'start transaction
            DBHelper.BeginTrans()
            'Create the vendor event
            With ven_ev
                .VendorId = hearing.VendorId
                .Description = description
                .StartDate = startDate
                .Type = 23
            End With
            ven_ev = SaveEvent(ven_ev)
            ' The hearing's key becomes the new event's EventId, which GetHearing later uses to
            ' load it.
            hearing.HearingId = ven_ev.EventId
            DBHelper.Save(hearing)
            DBHelper.CommitTrans()
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ven_ev
    End Function
    ''' <summary>
    ''' Creates a hearing followup activity, stores the hearing under its id with the activity's
    ''' vendor, and links it to parentId in one transaction.
    ''' </summary>
    Public Function SaveHearingFollowup(ByVal startDate As Date, ByVal parentId As Integer, _
                                        ByVal isEvent As Boolean, ByVal hearing As Hearing) As FollowupActivity
        Dim fa As New FollowupActivity
        Dim Eventrel As New EventRelationship
        Dim Follrel As New FollowupRelationship
        Try
            'start transaction
            DBHelper.BeginTrans()
            'Create the followup activity
            With fa
                ' Rescheduled equal to exactly "Y" picks type 28; any other value, including
                ' Nothing or "y", picks type 23.
                If hearing.Rescheduled = "Y" Then
                    .Type = 28 'Hearing Rescheduled
                Else
                    .Type = 23 'Hearing
                End If

                .StartDate = startDate
            End With
            fa.VendorId = hearing.VendorId
            fa.StartDate = startDate
            fa = SaveFollowupActivity(fa)
            hearing.HearingId = fa.FollowUpActivityId
            hearing.VendorId = fa.VendorId
            DBHelper.Save(hearing)
            ' followupId is the same number as fa.FollowUpActivityId, because the hearing's key
            ' was just set from it; the relationship is written after the hearing row here.
            Dim followupId As Integer = hearing.HearingId
            'associate the followup activity with the parent
            SaveRelationship(parentId, followupId, isEvent)

            DBHelper.CommitTrans()
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region
#Region "Appeal"
    ''' <summary>
    ''' The appeal's key is the id of the followup activity that created it in SaveAppeal.
    ''' </summary>
    Public Function GetAppeal(ByVal appealId As Integer) As Appeal
        Dim appeal As Appeal
        Try
            appeal = New Appeal
            appeal.AppealId = appealId
            DBHelper.Load(appeal)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return appeal
    End Function

    ''' <summary>
    ''' Returns surveys whose SurveyTypeCd filter value is "AP", searched through SurveyMapping from
    ''' the survey business objects library.
    ''' </summary>
    Public Function GetApplicationSurveys() As RALRIVEL.VQS.BusinessObjects.Surveys
        Dim surveys As RALRIVEL.VQS.BusinessObjects.Surveys
        Try
            surveys = New RALRIVEL.VQS.BusinessObjects.Surveys
            'add the filter
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters
            ' This filter is the only search condition, so every matching survey of that type code
            ' comes back.
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("SurveyTypeCd", "AP"))

            DBHelper.Search(RALRIVEL.VQS.BusinessObjects.SurveyMapping.GetMappings, surveys, filters)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return surveys
    End Function
    ''' <summary>
    ''' Creates a followup activity of type code 24, saves the appeal under its id, and links it to
    ''' parentId, committing all three together.
    ''' </summary>
    Public Function SaveAppeal(ByVal startDate As Date, ByVal parentId As Integer, _
                               ByVal isEvent As Boolean, ByVal appeal As Appeal) As FollowupActivity
        Dim fa As FollowupActivity
        Try
            'start transaction
            DBHelper.BeginTrans()
            'create a followup activity
            fa = New FollowupActivity
            With fa
                .VendorId = appeal.VendorId
                .Type = 24
                .StartDate = startDate
            End With
            fa = SaveFollowupActivity(fa)
            appeal.AppealId = fa.FollowUpActivityId
            'save the appeal data
            DBHelper.Save(appeal)
            ' appeal.AppealId already equals fa.FollowUpActivityId, so the relationship points at
            ' the new activity.
            SaveRelationship(parentId, appeal.AppealId, isEvent)
            'commit changes
            DBHelper.CommitTrans()
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "Final Disposition"
    ''' <summary>
    ''' Loads the disposition by its key, which equals the id of the followup activity
    ''' SaveFinalDisposition created for it.
    ''' </summary>
    Public Function GetFinalDisposition(ByVal finalDispositionId As Integer) As FinalDisposition
        Dim finalDisposition As FinalDisposition
        Try
            finalDisposition = New FinalDisposition
            finalDisposition.FinalDispositionId = finalDispositionId
            DBHelper.Load(finalDisposition)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return finalDisposition
    End Function
    ''' <summary>
    ''' Creates a followup activity of type code 20 for the disposition's vendor, saves the
    ''' disposition under its id and links it to parentId; NotUsed_eventId and NotUsed_followupIds
    ''' are not read in this method.
    ''' </summary>
    Public Function SaveFinalDisposition(ByVal startDate As Date, ByVal parentId As Integer, _
                                            ByVal isEvent As Boolean, ByVal NotUsed_eventId As Integer, _
                                            ByVal NotUsed_followupIds As String, ByVal finalDisposition As FinalDisposition) As FollowupActivity
        Dim fa As FollowupActivity
        Try
            fa = New FollowupActivity
            DBHelper.BeginTrans()
            'Create a followup Activity
            With fa
                .VendorId = finalDisposition.VendorId
                .Type = 20
                .StartDate = startDate
                'Truncate sanction points by adding a negative number
                If finalDisposition.SanctionPointsRemoved > 0 Then
                    ' With SanctionPointsRemoved of 3 the activity carries SanctionPoints -3; with
                    ' 0 or a negative value this line is skipped and SanctionPoints keeps whatever
                    ' value the new FollowupActivity starts with.
                    .SanctionPoints = -finalDisposition.SanctionPointsRemoved
                End If
            End With
            fa = SaveFollowupActivity(fa)
            finalDisposition.FinalDispositionId = fa.FollowUpActivityId
            DBHelper.Save(finalDisposition)
            SaveRelationship(parentId, finalDisposition.FinalDispositionId, isEvent)
            DBHelper.CommitTrans()

        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region

#Region "TelephoneCall"
    ''' <summary>
    ''' Saves a telephone call as a vendor event of type 51. A TelephoneCallId of 0 means a new
    ''' call; any other value means an existing call whose event already exists.
    ''' </summary>
    Public Function SaveTelephoneCallEvent(ByVal startDate As Date, ByVal description As String, ByVal telephoneCall As TelephoneCall) As VendorEvent
        Dim vendorEvent As New VendorEvent
        Try
            ' New call: the event is created first and its EventId becomes the call's key before
            ' the call row is saved.
            If telephoneCall.TelephoneCallId = 0 Then
                'start transaction
                DBHelper.BeginTrans()
                'Create the vendor event
                With vendorEvent
                    .VendorId = telephoneCall.VendorId
                    .Description = description
                    .StartDate = startDate
                    .Type = 51
                End With
                vendorEvent = SaveEvent(vendorEvent)
                telephoneCall.TelephoneCallId = vendorEvent.EventId
                DBHelper.Save(telephoneCall)
                DBHelper.CommitTrans()
                ' This Return inside the Try still triggers the Finally, so the connection is
                ' checked for closing after the commit.
                Return vendorEvent
            Else
                ' Existing call: only the call row is updated in its own short transaction; the
                ' event is not rewritten, so description and startDate are ignored on this path.
                DBHelper.BeginTrans()
                DBHelper.Save(telephoneCall)
                DBHelper.CommitTrans()
                ' Event and call share one id, so the existing event is reloaded by the call's id
                ' and returned to the caller.
                vendorEvent.EventId = telephoneCall.TelephoneCallId
                DBHelper.Load(vendorEvent)
            End If
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return vendorEvent
    End Function

    ''' <summary>
    ''' Followup counterpart of SaveTelephoneCallEvent: a zero TelephoneCallId creates a type 51
    ''' activity, keys the call by it and links it to parentId; a nonzero id only updates the call.
    ''' </summary>
    Public Function SaveTelephoneCallFollowup(ByVal startDate As Date, ByVal parentId As Integer, _
                                        ByVal isEvent As Boolean, ByVal telephoneCall As TelephoneCall) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            ' For a new call the relationship is written before the call row, but both share the
            ' transaction with the activity insert.
            If telephoneCall.TelephoneCallId = 0 Then
                'start transaction
                DBHelper.BeginTrans()
                'Create the followup activity
                With fa
                    .VendorId = telephoneCall.VendorId
                    .StartDate = startDate
                    .Type = 51
                End With
                fa = SaveFollowupActivity(fa)
                telephoneCall.TelephoneCallId = fa.FollowUpActivityId
                'associate the followup activity with the parent
                SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
                DBHelper.Save(telephoneCall)
                DBHelper.CommitTrans()
            Else
                DBHelper.BeginTrans()
                DBHelper.Save(telephoneCall)
                DBHelper.CommitTrans()
                ' The existing activity is reloaded by the shared id, so startDate, parentId and
                ' isEvent have no effect when the call already exists.
                fa.FollowUpActivityId = telephoneCall.TelephoneCallId
                DBHelper.Load(fa)
            End If
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
    ''' <summary>
    ''' Loads the call by its key, which equals the id of the event or followup activity that
    ''' created it.
    ''' </summary>
    Public Function GetTelephoneCall(ByVal telephoneId As Integer) As TelephoneCall
        Dim telephoneCall As New TelephoneCall
        Try
            telephoneCall.TelephoneCallId = telephoneId
            DBHelper.Load(telephoneCall)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return telephoneCall
    End Function
#End Region

#Region "EducationalBuy"
    ''' <summary>
    ''' The key passed in is the id of the event or followup activity the educational buy was saved
    ''' under.
    ''' </summary>
    Public Function GetEducationalBuy(ByVal EducationalBuyID As Integer) As EducationalBuy
        Dim EducationalBuy As New EducationalBuy
        Try
            EducationalBuy.EducationalBuyID = EducationalBuyID
            DBHelper.Load(EducationalBuy)
        Catch e As Exception
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return EducationalBuy
    End Function
    ''' <summary>
    ''' Same flow as SaveTelephoneCallEvent with event type 72: an EducationalBuyID of 0 creates the
    ''' event and keys the record by it, any other value updates the record and reloads the existing
    ''' event.
    ''' </summary>
    Public Function SaveEducationalBuyEvent(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As EducationalBuy) As VendorEvent
        Dim vendorEvent As New VendorEvent
        Try
            ' Zero is the marker for an unsaved record; for a nonzero id no new event is created
            ' and description and startDate are not used.
            If EducationalBuy.EducationalBuyID = 0 Then
                'start transaction
                DBHelper.BeginTrans()
                'Create the vendor event
                With vendorEvent
                    .VendorId = EducationalBuy.VendorId
                    .Description = description
                    .StartDate = startDate
                    .Type = 72
                End With
                vendorEvent = SaveEvent(vendorEvent)
                EducationalBuy.EducationalBuyID = vendorEvent.EventId
                DBHelper.Save(EducationalBuy)
                DBHelper.CommitTrans()
                Return vendorEvent
            Else
                DBHelper.BeginTrans()
                DBHelper.Save(EducationalBuy)
                DBHelper.CommitTrans()
                vendorEvent.EventId = EducationalBuy.EducationalBuyID
                DBHelper.Load(vendorEvent)
            End If
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return vendorEvent
    End Function

    ''' <summary>
    ''' Same flow as SaveTelephoneCallFollowup with activity type 72: a new record gets an activity,
    ''' a key and a parent link, while an existing one is only updated and its activity reloaded.
    ''' </summary>
    Public Function SaveEducationalBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, _
                                        ByVal isEvent As Boolean, ByVal EducationalBuy As EducationalBuy) As FollowupActivity
        Dim fa As New FollowupActivity
        Try
            ' The relationship to parentId is written only for a new record; updating an existing
            ' one never adds a second link.
            If EducationalBuy.EducationalBuyID = 0 Then
                'start transaction
                DBHelper.BeginTrans()
                'Create the followup activity
                With fa
                    .VendorId = EducationalBuy.VendorId
                    .StartDate = startDate
                    .Type = 72
                End With
                fa = SaveFollowupActivity(fa)
                EducationalBuy.EducationalBuyID = fa.FollowUpActivityId
                'associate the followup activity with the parent
                SaveRelationship(parentId, fa.FollowUpActivityId, isEvent)
                DBHelper.Save(EducationalBuy)
                DBHelper.CommitTrans()
            Else
                DBHelper.BeginTrans()
                DBHelper.Save(EducationalBuy)
                DBHelper.CommitTrans()
                fa.FollowUpActivityId = EducationalBuy.EducationalBuyID
                DBHelper.Load(fa)
            End If
        Catch e As Exception
            DBHelper.RollbackTrans()
            Throw e
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return fa
    End Function
#End Region
End Class
