' Reads and writes participant records for the WIC participant manager: peer counselor referrals,
' group class credits recorded as education contacts, clinic transfers, risk factor references,
' staff e-signatures, certifications and members. Every method works through the shared DBHelper,
' and the class keeps one of two cleanup habits. Read and single-save methods close the connection
' only when no transaction is open, so they can run inside a caller's transaction. Multi-step
' writes begin a transaction, then commit, or roll back and rethrow on error, and finally close
' through Close or DBUtil.Close. Referral saves turn object graphs into XML, which one stored
' procedure then processes.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.DataAccess
Imports WIC.BusinessObjects
Imports WIC.Common
Imports WIC.Participant.Mapping
Imports WIC.Utilities
Imports DRALENIA.BPDS.DataAccess.SQLServer

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region " Private constants "

#End Region

#Region " Class Methods "

    ''' <summary>
    ''' Saves Peer Counselor Referral.
    ''' </summary>
    ''' <returns>PeerCounselorReferral</returns>
    Public Function SavePeerCounselorReferral(ByVal PeerCounselorReferral As PeerCounselorReferral) As PeerCounselorReferral

        ' Only save if PeerCounselorReferral has a PeerCounselorReferralItems
        If PeerCounselorReferral IsNot Nothing AndAlso
           PeerCounselorReferral.PeerCounselorReferralItems IsNot Nothing AndAlso
           PeerCounselorReferral.PeerCounselorReferralItems.Count > 0 Then

            ' Both the parent referral and its items are sent to one stored procedure call, so
            ' either both XML documents are processed or the call fails and the Catch below rolls
            ' back.
            Try

                ' These lists limit which properties become XML columns. The item list repeats the
                ' three parent fields and adds RefDictExternalID, so each item row carries its
                ' parent's identifying values.
                Const PeerCounselorReferralFieldList As String = "StateWicId," & _
                                                          "ReferralDate," & _
                                                          "CertStartDate"
                Const PeerCounselorReferralItemFieldList As String = "StateWicId," & _
                                                              "ReferralDate," & _
                                                              "CertStartDate," & _
                                                              "RefDictExternalID"

                ' Declared outside the Using blocks so the XML text and row patterns remain
                ' available after each DataSet is disposed.
                Dim dsPeerCounselorReferral As String = Nothing
                Dim dsPeerCounselorReferralItem As String = Nothing

                Dim rowPatternForPeerCounselorReferral As String = Nothing
                Dim rowPatternForPeerCounselorReferralItem As String = Nothing

                ' Convert PeerCounselorReferral to XML
                Using ds As DataSet = ObjectTranslator.toDataSet(
                    PeerCounselorReferral,
                    GetType(PeerCounselorReferrals),
                    GetType(PeerCounselorReferral))
                    dsPeerCounselorReferral = ds.GetXml
                    ' Builds an XPath to the row elements from the DataSet and first-table names.
                    ' For example, DataSet "A" with table "B" gives "/A/B". Only Tables(0) is
                    ' used.
                    rowPatternForPeerCounselorReferral = "/" & ds.DataSetName & "/" & ds.Tables(0).TableName
                End Using

                ' Convert PeerCounselorReferralItems to XML
                Using ds As DataSet = ObjectTranslator.toDataSet(
                    PeerCounselorReferral.PeerCounselorReferralItems,
                    GetType(PeerCounselorReferralItems),
                    GetType(PeerCounselorReferralItem))
                    dsPeerCounselorReferralItem = ds.GetXml
                    rowPatternForPeerCounselorReferralItem = "/" & ds.DataSetName & "/" & ds.Tables(0).TableName
                End Using

                ' Save in stored procedure

                Using cmdSave As New SqlClient.SqlCommand("dbo.uspPeerCounselorReferralItemsSave")

                    ' Parameter names use the "Contact" prefix for the parent and "ContactItem"
                    ' for the items, whatever the procedure does with them.
                    cmdSave.CommandType = CommandType.StoredProcedure

                    AddParameter( _
                        cmdSave, _
                        "@pModifyUserID", _
                        PeerCounselorReferral.ModifyUserId _
                        )

                    ' Sends the ReferralDate value recorded as original rather than the current
                    ' one, typed as DateTime, so the procedure receives both the edited date
                    ' (inside the XML) and the earlier one.
                    AddParameter( _
                        cmdSave, _
                        "@pOriginalDate", _
                        WIC.Common.Utilities.GetOriginalValue(PeerCounselorReferral, "ReferralDate"), _
                        GetType(DateTime) _
                        )

                    AddParameter( _
                        cmdSave, _
                        "@pContactXml", _
                        dsPeerCounselorReferral _
                        )
                    AddParameter( _
                        cmdSave, _
                        "@pContactRowPattern", _
                        rowPatternForPeerCounselorReferral _
                        )
                    ' Column names and column types come from the same field-list constant, so the
                    ' two stay aligned. Editing PeerCounselorReferralFieldList changes both
                    ' parameters together.
                    AddParameter( _
                        cmdSave, _
                        "@pContactColumnPattern", _
                        DBUtil.GetXmlColumnList( _
                            GetType(PeerCounselorReferral), _
                            Nothing, _
                            PeerCounselorReferralFieldList, _
                            "") _
                        )
                    AddParameter( _
                        cmdSave, _
                        "@pContactColumnDeclaration", _
                        DBUtil.GetXmlColumnTypes( _
                            GetType(PeerCounselorReferral), _
                            Nothing, _
                            PeerCounselorReferralFieldList, _
                            "") _
                        )

                    ' Same four-parameter pattern as the parent, this time built from the items
                    ' collection and PeerCounselorReferralItemFieldList.
                    AddParameter( _
                        cmdSave, _
                        "@pContactItemXml", _
                        dsPeerCounselorReferralItem _
                        )
                    AddParameter( _
                        cmdSave, _
                        "@pContactItemRowPattern", _
                        rowPatternForPeerCounselorReferralItem _
                        )
                    AddParameter( _
                        cmdSave, _
                        "@pContactItemColumnPattern", _
                        DBUtil.GetXmlColumnList( _
                            GetType(PeerCounselorReferralItem), _
                            Nothing, _
                            PeerCounselorReferralItemFieldList, _
                            "") _
                        )
                    AddParameter( _
                        cmdSave, _
                        "@pContactItemColumnDeclaration", _
                        DBUtil.GetXmlColumnTypes( _
                            GetType(PeerCounselorReferralItem), _
                            Nothing, _
                            PeerCounselorReferralItemFieldList, _
                            "") _
                        )

                    ' Runs the procedure through DBHelper, so it shares whatever connection and
                    ' transaction DBHelper holds.
                    ExecuteNonQueryUpdate(cmdSave, DBHelper)

                End Using

            Catch ex As Exception
                ' Rolls back before rethrowing so a partial save is not left pending on DBHelper.
                Rollback(DBHelper)
                WIC.Common.Utilities.Rethrow(ex)

            Finally
                ' Runs on success and failure alike, releasing DBHelper's connection after the
                ' procedure call.
                Close(DBHelper)

            End Try

            ' Reached after the Try completes. Copying current keys to original keys makes a later
            ' save of the same objects treat the values just saved as their originals.
            CopyCurrentKeysToOriginalKeys(PeerCounselorReferral)
            CopyCurrentKeysToOriginalKeys(PeerCounselorReferral.PeerCounselorReferralItems)

        End If

        ' Returns the same instance it received. When the referral is Nothing or has no items,
        ' nothing is saved and the argument comes back untouched.
        Return PeerCounselorReferral

    End Function

    ''' <summary>
    ''' Deletes Peer Counselor Referral
    ''' </summary>
    Public Sub DeletePeerCounselorReferral(ByVal PeerCounselorReferral As PeerCounselorReferral)

        ' Items and parent are deleted in one transaction so a failure part way leaves neither
        ' removed.
        Try
            With DBHelper
                .BeginTrans()

                ' Items are deleted before the parent.
                For Each PeerCounselorReferralItem As PeerCounselorReferralItem In PeerCounselorReferral.PeerCounselorReferralItems
                    ' The helper sees that a transaction is open and therefore leaves the
                    ' connection open for the remaining deletes.
                    DeletePeerCounselorReferralItem(PeerCounselorReferralItem)
                Next

                If PeerCounselorReferral IsNot Nothing Then
                    DBHelper.Delete(PeerCounselorReferral)
                End If

                ' Commit happens only after every item and the parent have been deleted without
                ' error.
                .CommitTrans()

            End With

        Catch ex As Exception
            ' Plain Throw keeps the original exception and stack trace after the rollback.
            DBHelper.RollbackTrans()
            Throw

        Finally
            ' Closes the connection regardless of outcome once the transaction has been committed
            ' or rolled back.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Deletes one item and closes the connection only when DBHelper has no open transaction, so it
    ''' can be used alone or inside DeletePeerCounselorReferral.
    ''' </summary>
    Private Sub DeletePeerCounselorReferralItem(ByVal PeerCounselorReferralItem As PeerCounselorReferralItem)

        Try
            DBHelper.Delete(PeerCounselorReferralItem)

        Catch ex As Exception
            Throw

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Credits the Group class based on the requested array list of individuals
    ''' </summary>
    ''' <returns>WIC.Common.Log</returns>
    Public Function CreditGroupClass(ByRef onsiteListItems As OnSiteListItems, ByVal selectedTopics() As Integer) As Log

        ' Collects one log entry per member: skipped as a duplicate, skipped for certification,
        ' credited, or failed. The log is the only report of outcomes.
        Dim log As New Log()
        Dim message As System.Text.StringBuilder
        Dim logItem As LogItem
        ' Declared outside the loop so the outer Catch can still name the member that was being
        ' processed.
        Dim onSiteListItem As New OnSiteListItem
        Dim educationContact As EducationContact
        Dim educationContactItem As EducationContactItem
        Dim topic As Integer

        Try
            ' The inner Try isolates each member, so one failure is logged and the loop moves on
            ' to the next member.
            For Each onSiteListItem In onsiteListItems
                Try
                ' Looks up an existing contact for this member and today's date. The same "2"
                ' values are written below as MethodCode and TypeCode of new contacts.
                educationContact = GetEducationContact("2", Today.Date, onSiteListItem.StateWicId, "2")

                ' A missing contact is replaced by an empty one so the date comparison below has
                ' an object to read.
                If educationContact Is Nothing Then educationContact = New EducationContact
                ' Both dates are formatted with STD_DATE_FORMAT, so only the calendar date is
                ' compared. For example, a contact saved at 09:15 today matches a run at 14:00,
                ' and the member is skipped.
                If Format(educationContact.ContactDate, STD_DATE_FORMAT) = Format(DateTime.Now, STD_DATE_FORMAT) Then
                    message = New System.Text.StringBuilder()
                    message.Append("Group class for ")
                    message.Append(onSiteListItem.StateWicId)
                    message.Append(" not credited since only one group education contact is allowed")
                    message.Append(" per day. A group education contact for today already exisits for")
                    message.Append(" this member.")
                    logItem = New WIC.Common.LogItem()
                    logItem.EventText = message.ToString()
                    log.Add(logItem)
                ElseIf onSiteListItem.HasValidCertification = False Or IsDBNull(onSiteListItem.HasValidCertification) = True Then
                    message = New System.Text.StringBuilder()
                    message.Append("Group class for ")
                    message.Append(onSiteListItem.StateWicId)
                    message.Append(" not credited since the Member does not have a Valid Certification")
                    logItem = New WIC.Common.LogItem()
                    logItem.EventText = message.ToString()
                    log.Add(logItem)
                Else
                    ' A fresh contact is built even when one was loaded above. The loaded contact
                    ' is used only for the same-day check.
                    educationContact = New EducationContact()
                    educationContact.StateWicId = onSiteListItem.StateWicId
                    ' Assigns today's date as a formatted string, which drops the time of day from
                    ' ContactDate.
                    educationContact.ContactDate = Format(DateTime.Now, STD_DATE_FORMAT)
                    educationContact.MethodCode = "2"
                    educationContact.TypeCode = "2"
                    educationContact.Refused = onSiteListItem.Refused
                    educationContact.NoShow = onSiteListItem.NoShow
                    educationContact.WICStatusCode = onSiteListItem.WicStatusCode
                    educationContact.CreateUserId = onSiteListItem.ModifyUserID
                    educationContact.ModifyUserId = onSiteListItem.ModifyUserID

                    ' Creates one item per nonzero topic and skips zero entries. For example,
                    ' topics {3, 0, 7} give two items, with TopicCode 3 and 7.
                    For Each topic In selectedTopics
                        If topic <> 0 Then
                            educationContactItem = New EducationContactItem()
                            ' Each item copies the parent's key fields so the items match the
                            ' contact they belong to.
                            educationContactItem.CertStartDate = educationContact.CertStartDate
                            educationContactItem.ContactDate = educationContact.ContactDate
                            educationContactItem.MethodCode = educationContact.MethodCode
                            educationContactItem.StateWicId = educationContact.StateWicId
                            educationContactItem.TypeCode = educationContact.TypeCode
                            educationContactItem.TopicCode = topic
                            educationContactItem.CreateUserId = onSiteListItem.ModifyUserID
                            educationContactItem.ModifyUserId = onSiteListItem.ModifyUserID
                            educationContact.EducationContactItems.Add(educationContactItem)
                        End If
                    Next

                    ' Saves the contact with its items. If the save throws, the inner Catch logs
                    ' the failure and no success entry is written.
                    SaveEducationContact(educationContact, "2")

                    message = New System.Text.StringBuilder()
                    message.Append("Group class for ")
                    message.Append(onSiteListItem.StateWicId)
                    message.Append(" credited successfully")
                    logItem = New WIC.Common.LogItem()
                    logItem.EventText = message.ToString()
                    log.Add(logItem)

                    educationContactItem = Nothing
                    educationContact = Nothing

                End If
                Catch ex As Exception
                    ' Only a generic message is logged here, and the exception details are
                    ' discarded.
                    message = New System.Text.StringBuilder()
                    message.Append("Group class for ")
                    message.Append(onSiteListItem.StateWicId)
                    message.Append(" not credited.- Unexpected error encountered")
                    message.Append(" while crediting group class")
                    logItem = New WIC.Common.LogItem()
                    logItem.EventText = message.ToString()
                    log.Add(logItem)
                End Try
            Next
        Catch ex As Exception
            ' Reached only if the loop itself fails. It logs against whichever member was last
            ' assigned to onSiteListItem.
            message = New System.Text.StringBuilder()
            message.Append("Group class for ")
            message.Append(onSiteListItem.StateWicId)
            message.Append(" not credited.- Unexpected error encountered")
            message.Append(" while crediting group class")
            logItem = New WIC.Common.LogItem()
            logItem.EventText = message.ToString()
            log.Add(logItem)
        Finally
            ' Clears the working references. The log built so far is still returned below.
            onSiteListItem = Nothing
            logItem = Nothing
            message = Nothing
        End Try

        ' Callers read the outcome for each member from the log. Per-member errors are recorded in
        ' it rather than thrown.
        Return log

    End Function

#End Region

#Region " Participant Transfer "

    ''' <summary>
    ''' Transfers a participant to a new clinic.
    ''' </summary>
    Public Sub XferParticipant(ByVal stateWicId As String, ByVal toAgencyId As String, ByVal toClinicId As String)

        Dim oCmd As SqlClient.SqlCommand = Nothing
        Dim transferHistory As New TransferHistory
        Dim member As New Member()

        Try
            ' The history record and the stored procedure share one transaction, so a transfer is
            ' recorded only if the move succeeds.
            DBHelper.BeginTrans()

            member.StateWicId = stateWicId
            ' Loads the current member so that the current agency and clinic can be written as the
            ' From values in the history.
            DBHelper.Load(member)

            With transferHistory
                .StateWicId = stateWicId
                .EffectiveDate = Date.Today
                ' Records the time separately from the date, formatted with STD_TIME_FORMAT.
                .EffectiveTime = Format(Now, STD_TIME_FORMAT)
                .FromAgencyId = member.AgencyId
                .ToAgencyId = toAgencyId
                .FromClinicId = member.ClinicId
                .ToClinicId = toClinicId
            End With

            ' Load and Save both run inside the transaction begun above.
            DBHelper.Load(transferHistory)
            DBHelper.Save(transferHistory)


            oCmd = New SqlClient.SqlCommand("dbo.uspTransferParticipant")
            oCmd.CommandType = CommandType.StoredProcedure
            ' The sizes set here bound each value sent: 8 for the id, 3 for agency and clinic, 20
            ' for the user.
            oCmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = stateWicId
            oCmd.Parameters.Add("@pToAgencyId", SqlDbType.VarChar, 3).Value = toAgencyId
            oCmd.Parameters.Add("@pToClinicId", SqlDbType.VarChar, 3).Value = toClinicId
            oCmd.Parameters.Add("@pUserId", SqlDbType.VarChar, 20).Value = DBHelper.User

            ' After BeginTrans above, DBHelper is normally in a transaction, so the command joins
            ' it. The else branch starts one if not.
            If DBHelper.inTransaction Then
                oCmd.Transaction = DBHelper.Transaction
            Else
                oCmd.Transaction = DBHelper.BeginTrans
            End If

            ' Runs on DBHelper's own connection so the command belongs to the same transaction as
            ' the history save.
            WIC.Common.DBUtil.ExecuteNonQuery(oCmd, DBHelper.DatabaseConnection)

            ' A single commit covers both the history save and the procedure.
            DBHelper.CommitTrans()

        Catch ex As Exception
            ' Rolls back the history save and the procedure together, then rethrows the original
            ' exception.
            WIC.Common.DBUtil.Rollback(DBHelper)
            Throw

        Finally
            ' Closes the connection and disposes the command whether or not the transfer
            ' succeeded.
            WIC.Common.DBUtil.Close(DBHelper)
            If oCmd IsNot Nothing Then
                oCmd.Dispose()
            End If

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Returns category defaulted risk factors ordered by the risk factor category.
    ''' </summary>
    ''' <returns>RiskFactorReferences</returns>
    Public Function GetRiskFactorReferences(ByVal wicStatusCode As String, ByVal riskFactorCode As String, ByVal partialDescription As String, ByVal DateOfBirth As DateTime) As RiskFactorReferences
        Dim filters As New Filters
        Dim riskFactorReferences As New RiskFactorReferences

        Try

            ' The age category is derived from status and birth date, then used as a search key
            ' together with the other criteria.
            Dim ageCategoryId As String = Me.WebReferenceData.AgeCategories.GetAgeCategoryID(wicStatusCode, DateOfBirth)
            Dim dv As DataView = Me.WebReferenceData.RiskFactorReferences.SearchRiskFactors(riskFactorCode, wicStatusCode, ageCategoryId, partialDescription)

            ' Maps each row of the view, in the view's order, to one RiskFactorReference. An empty
            ' view yields an empty collection.
            For intCount As Integer = 0 To dv.Count - 1
                Dim riskFactorReference As New RiskFactorReference
                ' Columns read with plain CStr must not be null, since converting DBNull.Value
                ' that way throws.
                riskFactorReference.RiskFactorCode = CStr(dv.Item(intCount)("RISKFACTORID"))
                riskFactorReference.WicStatusCode = CStr(dv.Item(intCount)("WICSTATUS"))
                riskFactorReference.AgeCategoryCode = CStr(dv.Item(intCount)("AGECATEGORYID"))
                riskFactorReference.PriorityCode = CStr(dv.Item(intCount)("PRIORITY"))
                ' True only when HIGHRISK is exactly "Y". Any other value, such as "N" or "y",
                ' gives False.
                riskFactorReference.IsHighRisk = (dv.Item(intCount)("HIGHRISK") = "Y")
                ' Null numeric columns become 0 here and for FOODPACKAGEID.
                riskFactorReference.ThresholdId = CInt(IIf(dv.Item(intCount)("THRESHOLDID") Is DBNull.Value, 0, dv.Item(intCount)("THRESHOLDID")))
                riskFactorReference.Description = CStr(dv.Item(intCount)("DESCRIPTION"))
                riskFactorReference.AssignmentMethod = CStr(dv.Item(intCount)("ASSIGNMENTMETHOD"))
                riskFactorReference.DefaultFoodPackageId = CInt(IIf(dv.Item(intCount)("FOODPACKAGEID") Is DBNull.Value, 0, dv.Item(intCount)("FOODPACKAGEID")))
                riskFactorReference.DfpPriorityCode = CStr(dv.Item(intCount)("DFPPRIORITY"))
                ' Null text columns become empty strings.
                riskFactorReference.DefaultAssessment = CStr(IIf(dv.Item(intCount)("DEFAULTASSESSMENT") Is DBNull.Value, "", dv.Item(intCount)("DEFAULTASSESSMENT")))
                riskFactorReference.DefaultPlan = CStr(IIf(dv.Item(intCount)("DEFAULTPLAN") Is DBNull.Value, "", dv.Item(intCount)("DEFAULTPLAN")))
                ' Null dates become Date.MinValue, which callers must treat as "no date".
                riskFactorReference.EffectiveDate = CDate(IIf(dv.Item(intCount)("EFFECTIVEDATE") Is DBNull.Value, Date.MinValue, dv.Item(intCount)("EFFECTIVEDATE")))
                riskFactorReference.ExpirationDate = CDate(IIf(dv.Item(intCount)("EXPIRATIONDATE") Is DBNull.Value, Date.MinValue, dv.Item(intCount)("EXPIRATIONDATE")))
                ' Null breastfeeding amounts default to the string "4" for both columns.
                riskFactorReference.AmountBreastfeeding = CStr(IIf(dv.Item(intCount)("AmountBreastfeeding") Is DBNull.Value, "4", dv.Item(intCount)("AmountBreastfeeding")))
                riskFactorReference.AmountBreastfeeding2 = CStr(IIf(dv.Item(intCount)("AmountBreastfeeding2") Is DBNull.Value, "4", dv.Item(intCount)("AmountBreastfeeding2")))
                riskFactorReference.AssignmentRestriction = CStr(IIf(dv.Item(intCount)("ASSIGNMENTRESTRICTION") Is DBNull.Value, "", dv.Item(intCount)("ASSIGNMENTRESTRICTION")))
                riskFactorReferences.Add(riskFactorReference)
            Next

        Catch ex As Exception
            Throw

        Finally
            filters = Nothing

        End Try

        ' May be empty when no reference matches the search.
        Return riskFactorReferences

    End Function

    ''' <summary>
    ''' Gets all the actual risk factors for a certification.
    ''' </summary>
    ''' <returns>RiskFactors</returns>
    Public Function GetCertificationRiskFactors(ByVal certificationId As Integer) As RiskFactors

        Dim riskFactors As New RiskFactors()
        Dim filters As New Filters()

        Try

            ' Ids below 1 are rejected before any query runs.
            If certificationId < 1 Then
                Throw New Exception("No search criteria")
            End If

            filters.Add(New Filter("CertificationId", OperatorType.Equal, certificationId), ComparerType.[And])

            ' Fills riskFactors using the RiskFactor mappings and the CertificationId filter.
            DBHelper.Search(RiskFactorMapping.GetMappings, riskFactors, filters)

        Catch ex As Exception
            Throw

        Finally
            filters = Nothing
            ' The connection is closed only when no transaction is open, so this read can run
            ' inside a caller's transaction.
            If DBHelper.inTransaction = False AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        Return riskFactors

    End Function

#Region " Staff ESignature logic "

    ''' <summary>
    ''' Saves the Staff eSignature.
    ''' </summary>
    Public Function SaveStaffESignature(ByVal staffESignature As StaffESignature) As Boolean

        Try
            ' Save database record
            DBHelper.Save(staffESignature)

        Catch ex As Exception
            Throw

        Finally
            If DBHelper.inTransaction = False AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

        ' A failed save throws, so the method returns True or nothing at all and never returns
        ' False.
        Return True

    End Function

#End Region

#Region " Certificaiton logic "

    ''' <summary>
    ''' Gets existing certification.
    ''' </summary>
    ''' <returns>Certification</returns>
    Public Function GetCertification(ByVal certificationId As Integer) As Certification

        Dim certification As New Certification
        Dim certificationList As Certifications

        Try
            ' For an Integer, comparing with Nothing means comparing with 0, so only 0 is rejected
            ' here. Negative ids pass and are searched.
            If certificationId = Nothing Then
                Throw New Exception("CertificationId is required. Operation cancelled.")
            End If

            certificationList = New Certifications()
            Dim mappings As FieldMappings = CertificationMapping.GetMappings()
            ' Points the search at the CERTCONTACT table instead of the table the mappings would
            ' otherwise use.
            mappings.TableName = "CERTCONTACT"
            Dim filters As New Filters
            filters.Add(New Filter("CertificationId", OperatorType.Equal, certificationId), ComparerType.[And])
            DBHelper.Search(mappings, certificationList, filters)
            ' Only the first match is used when several rows share the id.
            If certificationList.Count > 0 Then certification = certificationList.Item(0)

            ' When the search found nothing, the instance created at declaration is checked. IsNew
            ' decides between returning Nothing and returning the certification.
            If certification.IsNew = True Then
                Return Nothing
            Else
                Return certification
            End If

        Catch ex As Exception
            Throw

        Finally
            If DBHelper.inTransaction = False AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Gets the min FDTUs for a Cert.
    ''' </summary>
    ''' <returns>Date</returns>
    Public Function GetCertificationMinFDTU(ByVal certificationId As Integer) As Date

        ' Nothing for a Date is Date.MinValue, so that value is returned when no minimum exists.
        Dim minFDTU As Date = Nothing

        Try
            ' As in GetCertification, only a 0 id is rejected by this check.
            If certificationId = Nothing Then
                Throw New Exception("CertificationId is required. Operation cancelled.")
            End If

            Using dbCommand As New SqlClient.SqlCommand("dbo.uspGetMinFDTUForCert")

                dbCommand.CommandType = CommandType.StoredProcedure
                dbCommand.Parameters.Add("@CertificationID", SqlDbType.Int).Value = certificationId

                ' Runs on DBHelper's connection without setting a transaction on the command.
                Dim result As Object = DBUtil.ExecuteScalar(dbCommand, DBHelper.DatabaseConnection)

                ' A null, DBNull or non-date result leaves the return value as Date.MinValue
                ' rather than raising an error.
                If result IsNot Nothing AndAlso IsDate(result) Then
                    minFDTU = CType(result, Date)
                Else
                    minFDTU = Nothing
                End If

            End Using

            Return minFDTU

        Catch ex As Exception
            Throw

        Finally
            If DBHelper.inTransaction = False AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns the effective date the stored procedure reports for this member and start date, and
    ''' raises an error when it reports no end date.
    ''' </summary>
    Public Function GetCertEffectiveDateForPsuedoCert(ByVal statewicid As String, ByVal certStartDate As Date) As Date

        Dim certEffectiveDate As Date
        Dim certEndDate As Date
        Dim dbCommand As SqlClient.SqlCommand = Nothing
        Dim retVal As Date
        Dim certdates As DataTable = Nothing

        dbCommand = New SqlClient.SqlCommand("dbo.uspGetCertEffectiveDateForPsuedoCert")
        dbCommand.CommandType = CommandType.StoredProcedure
        dbCommand.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = statewicid.Trim
        ' A start date equal to Nothing, that is Date.MinValue, is sent as database NULL.
        dbCommand.Parameters.Add("@pCertStartDate", SqlDbType.DateTime).Value = IIf(certStartDate = Nothing, DBNull.Value, certStartDate)

        Try

            ' An empty id is rejected after the command has already been built.
            If statewicid = String.Empty Then
                Throw New Exception("Statewicid is required. Operation cancelled.")
            End If

            ' Joins the caller's transaction when one is open, so the procedure can see
            ' uncommitted changes.
            If DBHelper.inTransaction Then
                dbCommand.Transaction = DBHelper.Transaction
            End If

            certdates = DBUtil.ExecuteDataTable(dbCommand, DBHelper.DatabaseConnection)

            If certdates IsNot Nothing AndAlso certdates.Rows.Count > 0 Then
                ' Columns are read by position: column 0 is taken as the end date and column 1 as
                ' the effective date. Null values become Date.MinValue.
                certEndDate = IIf(IsDBNull(certdates.Rows(0).Item(0)), Nothing, certdates.Rows(0).Item(0))
                certEffectiveDate = IIf(IsDBNull(certdates.Rows(0).Item(1)), Nothing, certdates.Rows(0).Item(1))
            End If

            ' No rows, or a null end date, both end here with this message, even though the check
            ' is on the end date.
            If certEndDate = Nothing Then
                Throw New Exception("CertStartDate is required. Operation cancelled.")
            End If

            ' The effective date may still be Date.MinValue when column 1 was null but the end
            ' date was present.
            retVal = certEffectiveDate

            Return retVal

        Catch ex As Exception
            ' Uses DBUtil.Rollback and DBUtil.Close, as XferParticipant does, rather than the
            ' transaction-aware close used by the other readers.
            DBUtil.Rollback(DBHelper)
            Throw

        Finally
            DBUtil.Close(DBHelper)
            If Not dbCommand Is Nothing Then dbCommand.Dispose()

        End Try


    End Function
#End Region

#Region " Member "
    ''' <summary>
    ''' Gets certification on matching StateWICId and StartDate.
    ''' </summary>
    ''' <returns>A certification object matching the StateWICId and StartDate</returns>
    Public Function GetCertificationByStartDate(ByVal StateWICId As String, ByVal StartDate As Date) As Certification

        Dim certification As New Certification
        Try
            ' Switches the key flags on this instance's mappings so Load locates the row by
            ' StateWicId and StartDate instead of CertificationId.
            certification.FieldMappings.Item("CertificationId").IsPrimaryKey = False
            certification.FieldMappings.Item("StateWicId").IsPrimaryKey = True
            certification.FieldMappings.Item("StartDate").IsPrimaryKey = True

            ' Length compared with Nothing means Length = 0, so only an empty string is rejected.
            If StateWICId.Length = Nothing Then
                Throw New Exception("StateWICId required. Operation cancelled.")
            End If

            certification.StateWicId = StateWICId
            certification.StartDate = StartDate
            ' Uses the StateWicId and StartDate set above as the lookup key.
            DBHelper.Load(certification)

            ' IsNew after Load decides between Nothing and the loaded certification.
            If certification.IsNew = True Then
                Return Nothing
            Else
                Return certification
            End If
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Gets a participant.
    ''' </summary>
    ''' <returns>Member</returns>
    Public Function GetMember(ByVal stateWicId As String) As Member

        Dim member As New Member

        Try

            member.StateWicId = stateWicId
            ' Loads by StateWicId as the key. The IsNew check below turns a member that was not
            ' found into Nothing.
            DBHelper.Load(member)

            If member.IsNew Then
                Return Nothing

            Else
                Return member

            End If

        Catch ex As Exception
            Throw

        Finally
            ' Closes the connection only outside a transaction, so the XferParticipant style of
            ' caller can keep using it.
            If DBHelper.inTransaction = False AndAlso
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function

#End Region

End Class
