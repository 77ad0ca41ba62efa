' Partial class of ParticipantManager that keeps participant, income and EBT records in step with
' the database through the inherited DBHelper. SaveAllRiskFactorsforHousehold reads the
' household's flags and adds or removes three system-assigned risk factors on each changed
' member's certification. The smaller helpers read or clear the original values held on a business
' object, delete income rows for a screen date, and fetch an original screen date through a stored
' procedure. SaveEBTBenefitMessage turns script items sent as XML into a SOAP benefit message and
' parses the reply. ResolveEBTPendingVoid matches pending food-instrument item details against the
' EBT transaction history, moving each matched row into FoodInstrumentItemDetail inside its own
' transaction. The public methods and the income delete close the shared connection in their
' Finally blocks only when DBHelper has no open transaction, so a caller that owns a transaction
' keeps its connection.
Imports System.Collections.Generic
Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Gets the household's member list and loads the household once, then visits each member whose
    ''' risk factors changed. For each one it tries three codes (801, 802, 904), each paired with a
    ''' household flag. When a code may be system assigned, it finds the latest certification, turns
    ''' it into the certification returned by CreatePsuedoCertification, and for 904 copies the
    ''' household smoking code onto the member's status record. It then inserts the risk factor when
    ''' the flag is set and the code is missing, or deletes it when the flag is clear and the code
    ''' exists. Rows whose reference AssignmentMethod is "C" are never added or deleted here.
    ''' </summary>
    Public Sub SaveAllRiskFactorsforHousehold(ByVal householdId As String)
        ' Holds the risk factor code for the current pass of the three-code loop; it is written
        ' before every use, so the String.Empty set before the loop is only a starting value.
        Dim risk As String

        ' Highest and second-highest breastfeeding amounts over the participant's infants, kept as
        ' strings because they are compared as filter values against the reference rows.
        Dim calamtBF As String
        Dim calamtBF2 As String

        Dim listMember As WIC.Participant.MemberListItems
        Dim member As WIC.Participant.MemberListItem
        Dim pt As WIC.Participant.Participant
        Dim ageGrp As String
        Dim rsk As Integer
        ' True only when the member has at least one certification; it is set on both branches of
        ' the certification lookup, so it never carries over from an earlier member or code.
        Dim fnd As Boolean
        ' Despite the name, this holds whichever household condition belongs to the current code:
        ' homeless for 801, migrant for 802, and a smoking environment for 904.
        Dim isHomeless As Boolean
        Dim child As WIC.Participant.Child
        Dim postpartum As WIC.Participant.Postpartum
        Dim pregnancy As WIC.Participant.Pregnancy
        Dim refilter As DRALENIA.BPDS.DataAccess.Filters
        Dim refdata As WIC.Participant.RiskFactorReferences
        Dim confdata As WIC.Participant.RiskFactors
        Dim newcrfilter As DRALENIA.BPDS.DataAccess.Filters
        Dim newconf As WIC.Participant.RiskFactor
        Dim oldconf As WIC.Participant.RiskFactor
        Dim newconddata As WIC.Participant.RiskFactor
        Dim newcondfilter As DRALENIA.BPDS.DataAccess.Filters

        Dim household As WIC.Participant.Household
        Dim certs As WIC.Participant.Certifications
        Dim cert As WIC.Participant.Certification
        Try
            listMember = GetMemberListItems(householdId)
            household = New WIC.Participant.Household
            household.HouseholdId = householdId
            ' The household is loaded once before the member loop, so all members and all three
            ' codes are judged against the same household flags.
            Me.DBHelper.Load(household)

            ' These start as empty objects so the variables are never Nothing; each member's real
            ' certifications replace them inside the loop.
            certs = New WIC.Participant.Certifications
            cert = New WIC.Participant.Certification
            risk = String.Empty

            For Each member In listMember
                ' Members for whom HasChangeInRiskFactors returns False are skipped, so none of
                ' their risk factors or smoking codes are touched.
                If Not HasChangeInRiskFactors(member.StateWicId) Then
                    ' no need to assign risk factors for this participant
                    Continue For
                Else
                    pt = GetParticipant(member.StateWicId)
                    ' Both amounts and the age group are computed once per member and reused in
                    ' the reference filters for all three codes.
                    calamtBF = pt.GetMaximumBreastfeedingAmountOfAllInfants
                    calamtBF2 = pt.GetSecondHighestBreastfeedingAmountOfAllInfants
                    ' The age category id comes from the member's WIC status and date of birth,
                    ' and it later matches AgeCategoryCode in the reference data.
                    ageGrp = Me.WebReferenceData.AgeCategories.GetAgeCategoryID(pt.Member.WicStatusCode, pt.Member.DateOfBirth)

                    'loop covers three risk factor codes
                    For rsk = 1 To 3
                        ' Maps the loop counter to a code and its condition. For example, rsk = 3
                        ' with SmokingEnvironmentCode "1" gives risk 904 and a True flag, while
                        ' any other smoking code, empty included, gives False.
                        Select Case rsk
                            Case 1 ' homeless
                                risk = RiskFactorCode801
                                isHomeless = household.IsHomeless
                            Case 2 ' migrant
                                risk = RiskFactorCode802
                                isHomeless = household.IsMigrant
                            Case 3 ' smoking in the household
                                risk = RiskFactorCode904
                                If household.SmokingEnvironmentCode = "1" Then
                                    isHomeless = True
                                Else
                                    isHomeless = False
                                End If
                        End Select

                        '1) check if this risk factor should be assigned by the system
                        If RiskFactorCanBeSystemAssigned(risk, GetParticipant(member.StateWicId)) Then

                            ' Certifications are fetched again for every code, so each of the
                            ' three passes starts from what is currently stored, including
                            ' anything saved on an earlier pass.
                            certs = GetCertifications(member.StateWicId)
                            If Not certs Is Nothing AndAlso certs.Count > 0 Then
                                ' Sorting by CertificationId descending comes before LatestCert is
                                ' read, so the newest ids sit first in the collection.
                                certs.Sort("CertificationId", DRALENIA.BPDS.DataAccess.SortDirection.Desc)
                                cert = certs.LatestCert
                                fnd = True
                                Dim Add09Cert As Boolean = False
                                ' An unset EffectiveDate (DateTime.MinValue) is the only thing
                                ' that sets Add09Cert, which is passed on to
                                ' CreatePsuedoCertification.
                                If cert.EffectiveDate = DateTime.MinValue Then
                                    Add09Cert = True
                                End If
                                ' From here on, cert is the object this call returns, so the
                                ' validity check, the risk factor search and every insert or
                                ' delete use its CertificationId and WicStatusCode.
                                cert = CreatePsuedoCertification(cert.CertificationId, cert.WicStatusCode, member.StateWicId, member.DateOfBirth, member.AgencyId, member.ClinicId, False, Add09Cert, False, -1)

                                certs = GetCertifications(member.StateWicId)
                            Else
                                ' may need to shows some kind of error message later. It 
                                ' will be an edge case thought.
                                fnd = False
                            End If

                            ' Section to update the household smoking code of the participant
                            If risk = RiskFactorCode904 Then
                                ' Status strings are compared against the enum names from
                                ' ToString. Infant and Child both write to the Child record, the
                                ' two postpartum statuses write to Postpartum, and any other
                                ' status updates nothing.
                                Select Case member.WicStatus
                                    Case WIC.Common.Enums.WicStatusCode.Infant.ToString, WIC.Common.Enums.WicStatusCode.Child.ToString
                                        ' The Child is keyed by StateWicId and loaded before its
                                        ' smoking code changes, so the save keeps the rest of the
                                        ' stored child fields.
                                        child = New WIC.Participant.Child()
                                        If Not child Is Nothing Then
                                            child.StateWicId = member.StateWicId
                                            DBHelper.Load(child)
                                            child.HouseholdSmokingCode = household.SmokingEnvironmentCode
                                            DBHelper.Save(child)
                                        End If
                                    Case WIC.Common.Enums.WicStatusCode.NonBreastFeeding.ToString, WIC.Common.Enums.WicStatusCode.BreastFeeding.ToString
                                        ' The postpartum record comes from GetPostpartum and is
                                        ' saved only when one exists.
                                        postpartum = GetPostpartum(member.StateWicId)
                                        If Not postpartum Is Nothing Then
                                            postpartum.HouseholdSmokingCode = household.SmokingEnvironmentCode
                                            DBHelper.Save(postpartum)
                                        End If
                                    Case WIC.Common.Enums.WicStatusCode.Pregnant.ToString
                                        pregnancy = GetPregnancy(member.StateWicId)
                                        If Not pregnancy Is Nothing Then
                                            ' The pregnancy from GetPregnancy is reloaded before
                                            ' the smoking code is set, so the save writes current
                                            ' stored values apart from that one field.
                                            Me.DBHelper.Load(pregnancy)
                                            pregnancy.HouseholdSmokingCode = household.SmokingEnvironmentCode
                                            DBHelper.Save(pregnancy)
                                        End If
                                End Select

                            End If

                            ' Nothing is assigned or removed unless the certification is valid and
                            ' has a positive id. This also covers a member whose certification
                            ' list came back empty.
                            If cert.IsValid AndAlso cert.CertificationId > 0 Then
                                If fnd Then
                                    '2) system should assign this risk factor
                                    ' Query the business rules

                                    refdata = GetRiskFactorReferences(member.WicStatus, risk)
                                    ' Loads every risk factor already stored for this
                                    ' certification so the code below can decide between insert,
                                    ' delete or no action.
                                    confdata = New WIC.Participant.RiskFactors
                                    newcrfilter = New DRALENIA.BPDS.DataAccess.Filters
                                    newcrfilter.Add(New DRALENIA.BPDS.DataAccess.Filter("CertificationId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cert.CertificationId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                    Me.DBHelper.Search(WIC.Participant.Mapping.RiskFactorMapping.GetMappings, confdata, newcrfilter)
                                    ' When the certification already has risk factors, this branch
                                    ' handles both adding and removing. An empty certification can
                                    ' only gain a risk factor, in the ElseIf further down.
                                    If confdata.Count > 0 Then
                                        newcrfilter = New DRALENIA.BPDS.DataAccess.Filters
                                        newcrfilter.Add(New DRALENIA.BPDS.DataAccess.Filter("RiskFactorCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, risk), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                        ' Contains is checked with a filter on RiskFactorCode
                                        ' alone, so any existing row with this code counts as
                                        ' present.
                                        If Not confdata.Contains(newcrfilter) Then
                                            '3) this risk factor does not exist yet for this cert
                                            If isHomeless And refdata(0).AssignmentMethod <> "C" Then

                                                ' The risk factor is saved only when no reference
                                                ' row matches this age category and both
                                                ' breastfeeding amounts together. Every insert
                                                ' copies its amounts and method from refdata(0), so
                                                ' refdata must hold at least one row; if it is
                                                ' empty, the index throws and the exception is
                                                ' rethrown.
                                                refilter = New DRALENIA.BPDS.DataAccess.Filters
                                                refilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ageGrp), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                                refilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding", DRALENIA.BPDS.DataAccess.OperatorType.Equal, calamtBF), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                                refilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding2", DRALENIA.BPDS.DataAccess.OperatorType.Equal, calamtBF2), DRALENIA.BPDS.DataAccess.ComparerType.And_)

                                                If Not refdata.Contains(refilter) Then

                                                    ' The new risk factor is keyed by CertificationId
                                                    ' and loaded before its fields are set, then saved
                                                    ' with the code, the certification's status,
                                                    ' IsHighRisk False, and the first reference row's
                                                    ' amounts and assignment method.
                                                    newconf = New WIC.Participant.RiskFactor()
                                                    If Not newconf Is Nothing Then
                                                        newconf.CertificationId = cert.CertificationId
                                                        DBHelper.Load(newconf)
                                                        newconf.RiskFactorCode = risk
                                                        newconf.WicStatusCode = cert.WicStatusCode
                                                        newconf.IsHighRisk = False
                                                        newconf.AmountBreastfeeding = refdata(0).AmountBreastfeeding
                                                        newconf.AmountBreastfeeding2 = refdata(0).AmountBreastfeeding2
                                                        newconf.AssignmentMethod = refdata(0).AssignmentMethod
                                                        DBHelper.Save(newconf)
                                                    End If

                                                End If
                                            End If
                                        ElseIf Not isHomeless And refdata(0).AssignmentMethod <> "C" Then
                                            '3.1) this risk factor already exists for this cert and no longer applies,
                                            '4) so remove it from the current cert
                                            oldconf = New WIC.Participant.RiskFactor()
                                            ' The old row is identified by both CertificationId
                                            ' and RiskFactorCode, loaded and then deleted, so only
                                            ' this code is removed from the certification.
                                            If Not oldconf Is Nothing Then
                                                oldconf.CertificationId = cert.CertificationId
                                                oldconf.RiskFactorCode = risk
                                                DBHelper.Load(oldconf)
                                                DBHelper.Delete(oldconf)
                                            End If
                                        End If
                                    ElseIf isHomeless And refdata(0).AssignmentMethod <> "C" Then

                                        ' Same insert as the earlier one, reached when the
                                        ' certification had no risk factors at all, so no
                                        ' existence check by code is needed.
                                        newconddata = New WIC.Participant.RiskFactor
                                        If Not newconddata Is Nothing Then
                                            newcondfilter = New DRALENIA.BPDS.DataAccess.Filters
                                            newcondfilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AgeCategoryCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ageGrp), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                            newcondfilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding", DRALENIA.BPDS.DataAccess.OperatorType.Equal, calamtBF), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                                            newcondfilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AmountBreastfeeding2", DRALENIA.BPDS.DataAccess.OperatorType.Equal, calamtBF2), DRALENIA.BPDS.DataAccess.ComparerType.And_)

                                            ' As with the earlier insert, a reference row matching
                                            ' the age category and both breastfeeding amounts
                                            ' stops the save.
                                            If Not refdata.Contains(newcondfilter) Then
                                                newconddata.CertificationId = cert.CertificationId
                                                DBHelper.Load(newconddata)
                                                newconddata.RiskFactorCode = risk
                                                newconddata.WicStatusCode = cert.WicStatusCode
                                                newconddata.IsHighRisk = False
                                                newconddata.AmountBreastfeeding = refdata(0).AmountBreastfeeding
                                                newconddata.AmountBreastfeeding2 = refdata(0).AmountBreastfeeding2
                                                newconddata.AssignmentMethod = refdata(0).AssignmentMethod
                                                Me.DBHelper.Save(newconddata)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    Next
                    ' for validation of homelessness risk factor
                End If

            Next

        Catch ex As Exception
            ' Bare Throw rethrows with the original stack trace; the Finally block still runs to
            ' close the connection.
            Throw
        Finally
            ' there are cases where the Participant object can create an instance of 
            ' ParticipantManager and kill a Transaction.  If this Participant object was
            ' passed to this SaveParticipant method by the ParticipantManager
            ' the connection object doesn't have the ability to close.
            If Not DBHelper.inTransaction _
                AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                ' The connection is closed only when no transaction is open, so a caller's
                ' transaction keeps its connection for later commit or rollback.
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Walks FieldMappings and FieldValues together by index, on the rule that entry ii in each
    ''' belongs to the same property. The name is matched without regard to case, and the first
    ''' match's OriginalValue is returned. For example, "statewicid" matches a mapping named
    ''' "StateWicId".
    ''' </summary>
    Private Function OriginalValue(ByVal BO As DRALENIA.BPDS.BusinessObject, ByVal PropertyName As String) As Object
        'gets the original value for a mapped property name
        'if PropertyName is not found in the FieldMappings collection, then Nothing is returned
        Dim i As Int32 = Bo.FieldMappings.Count
        Dim fieldMapping As DRALENIA.BPDS.DataAccess.FieldMapping
        Dim fv As DRALENIA.BPDS.DataAccess.FieldValue


        ' The loop count comes from FieldMappings, so FieldValues must have at least as many
        ' entries as FieldMappings or the indexer at the next line fails.
        For ii As Integer = 0 To i - 1
            fv = Bo.FieldValues(ii)
            fieldMapping = Bo.FieldMappings.Item(ii)
            If fieldMapping.PropertyName.ToLower = PropertyName.ToLower Then
                Return fv.OriginalValue
            End If
        Next

        Return Nothing


    End Function

    ''' <summary>
    ''' Uses the base constructor with no arguments; DBHelper's verification setting is left as the
    ''' base class sets it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal isOffline As Boolean)
        MyBase.New(isOffline)
        ' Offline managers turn verification off and online ones turn it on, so this flag follows
        ' the constructor argument.
        DBHelper.VerificationIsEnabled = Not isOffline
    End Sub

    ''' <summary>
    ''' Clears OriginalValue on every field value of the object, after which OriginalValue returns
    ''' Nothing for every mapped property of it.
    ''' </summary>
    Private Sub CopyObjectAsNew(ByRef bo As DRALENIA.BPDS.BusinessObject)
        For ii As Integer = 0 To bo.FieldValues.Count - 1
            bo.FieldValues.Item(ii).OriginalValue = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Removes all income items and contact adjunctive items for one participant on one screen
    ''' date. Single quotes in the id are doubled before the SQL is built, and the date goes in
    ''' through VB's default Date-to-String conversion.
    ''' </summary>
    Private Sub DeleteAllExistingIncomeRecords(ByVal statewicid As String, ByVal screenDate As Date)
        'Delete the matching Screen date records of the participant
        Try
            ' The two deletes run as separate statements with no transaction of their own; they
            ' share a transaction only when the caller already has one open on DBHelper.
            DBHelper.ExecuteNonQuery("delete from IncomeItem where screendate='" & screenDate & "' and statewicid='" & Replace(statewicid, "'", "''") & "'")
            DBHelper.ExecuteNonQuery("delete from IncomeContactAdjunctiveItem where screendate='" & screenDate & "' and statewicid='" & Replace(statewicid, "'", "''") & "'")
        Catch ex As Exception
            Throw
        Finally
            ' there are cases where the Participant object can create an instance of 
            ' ParticipantManager and kill a Transaction.  If this Participant object was
            ' passed to this SaveParticipant method by the ParticipantManager
            ' the connection object doesn't have the ability to close.
            If Not DBHelper.inTransaction _
                AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs uspGetOriginalScreenDate with the participant id, the original screen date and the
    ''' screen date, then casts its single scalar result to a Date.
    ''' </summary>
    Private Function GetOriginalScreenDate(ByVal statewicId As String, ByVal screenDate As Date, ByVal originalScreenDate As Date) As Date
        Try
            Dim command As System.Data.SqlClient.SqlCommand = Nothing
            command = New System.Data.SqlClient.SqlCommand("dbo.uspGetOriginalScreenDate")
            command.CommandType = CommandType.StoredProcedure
            command.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = statewicId
            command.Parameters.Add("@pOriginalScreenDate", SqlDbType.DateTime).Value = originalScreenDate
            command.Parameters.Add("@pScreenDate", SqlDbType.DateTime).Value = screenDate
            ' Joins the caller's open transaction, if there is one, so the procedure runs on the
            ' same connection and transaction as the caller's pending work.
            If Me.DBHelper.inTransaction Then
                command.Transaction = Me.DBHelper.Transaction
            End If

            ' A NULL scalar result cannot be cast to Date, so it throws and ends up in the Catch
            ' block.
            Dim originalScreenDateInDB As Date = CType(WIC.Common.DBUtil.ExecuteScalar(command, Me.DBHelper.DatabaseConnection), Date)
            Return originalScreenDateInDB
        Catch ex As Exception
            ' Any failure, including a bad cast, calls DBUtil.Rollback on DBHelper before the
            ' error is passed up.
            WIC.Common.DBUtil.Rollback(Me.DBHelper)
            ' The new exception carries the original message text with a prefix, but not the
            ' original exception type or stack trace.
            Throw New Exception("Original Screen Date calculation exception " & ex.Message)
        Finally
            ' DBUtil.Close runs on every exit path, success or failure.
            WIC.Common.DBUtil.Close(Me.DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Reads the script items from the XML argument, turns each row into a script item, and
    ''' serializes them with the other arguments into a SOAP request. It sends the request through
    ''' SendOnlineBenefitTransaction and returns the reply parsed into an EBTBenefitMessage, or a
    ''' new empty message when the reply is empty.
    ''' </summary>
    Public Function SaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, _
        ByVal expireDate As String, ByVal issuanceNumber As String, ByVal clinicId As String, ByVal numberOfRxItems As String, _
        ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String) As EBTBenefitMessage
        Try
            ' Connection details are loaded at the LoadConnectionInfo call before anything is
            ' serialized, because both the serializer and the sender read this object, including
            ' its SOAP action.
            Dim qualatiaCI As Ralrivel.PrineTix.QUALATIAConnectionInfo = New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
            Dim dsQUALATIABenefitMessage As dsQUALATIAScriptItem
            Dim i As Integer
            Dim benefitMessage As EBTBenefitMessage
            Dim qualatiaTrans As Ralrivel.PrineTix.QUALATIATransaction
            Dim inSoap As String = String.Empty
            Dim outSoap As String = String.Empty
            Dim dst As WIC.Common.DataSetTranslator = New WIC.Common.DataSetTranslator()
            Dim scriptItemHandler As System.Collections.Generic.List(Of Ralrivel.PrineTix.QUALATIAScriptItem)
            Dim scriptItem As Ralrivel.PrineTix.QUALATIAScriptItem
            Dim balanceinquiry As String = "0"
            Dim freshdate As String = "0"
            Dim sReader As System.IO.StringReader
            Dim expireDays As String = "20" ' This is the # for days that scripts expire after being issued
            Dim result As Ralrivel.PrineTix.QUALATIATransactionOutcome
            ' this is Expire days in Possession and needs to have a matching value in proc_update.lib()
            ' used in Function "proc_is_eligible_for_voucher"

            Try
                sReader = New System.IO.StringReader(dsScriptItemsXML)
                dsQUALATIABenefitMessage = New dsQUALATIAScriptItem()
                ' The XML must fill the ScriptItems table with Category, Sub_Cat and Quantity
                ' columns, which the loop below reads row by row.
                dsQUALATIABenefitMessage.ReadXml(sReader)
                benefitMessage = New EBTBenefitMessage(New dsEBTBenefitMessage, System.Environment.MachineName)
                result = New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.dsQUALATIATransactionOutcome)
                qualatiaTrans = New Ralrivel.PrineTix.QUALATIATransaction

                qualatiaCI.LoadConnectionInfo()
                scriptItemHandler = New List(Of Ralrivel.PrineTix.QUALATIAScriptItem)
                ' One script item is built per XML row in row order. When the XML has no rows, the
                ' list is empty and the request is still sent.
                For i = 0 To dsQUALATIABenefitMessage.ScriptItems.Rows.Count - 1
                    scriptItem = New Ralrivel.PrineTix.QUALATIAScriptItem()
                    scriptItem.CATEGORY = dsQUALATIABenefitMessage.ScriptItems.Rows(i).Item("Category")
                    scriptItem.SUB_CAT = dsQUALATIABenefitMessage.ScriptItems.Rows(i).Item("Sub_Cat")
                    scriptItem.QUANTITY = dsQUALATIABenefitMessage.ScriptItems.Rows(i).Item("Quantity")
                    scriptItemHandler.Add(scriptItem)
                Next
                inSoap = benefitMessage.GetSerializedQUALATIABenefitMessageMessage(qualatiaCI, actionCode, recipientNumber, startDate, _
                    expireDate, issuanceNumber, clinicId, numberOfRxItems, scriptItemHandler, agencyId, computerName, RecipClinicID)
                ' Besides the serialized request, the original script XML and the recipient number
                ' are passed to the sender, together with the user id taken from the message
                ' object built above.
                outSoap = qualatiaTrans.SendOnlineBenefitTransaction(inSoap, "2000", benefitMessage.UserID, computerName, qualatiaCI.BenefitMessageSOAPAction, qualatiaCI, dsScriptItemsXML, recipientNumber)

                ' An empty reply is replaced by a new, empty message, so the caller gets an object
                ' with no parsed reply data instead of the request object.
                If outSoap = "" Then
                    benefitMessage = New EBTBenefitMessage(New dsEBTBenefitMessage, System.Environment.MachineName)
                Else
                    benefitMessage.DeserializeQUALATIABenefitMessageMessage(outSoap)
                End If
                If Not sReader Is Nothing Then
                    sReader.Dispose()
                End If
                Return benefitMessage

            Catch ex As Exception
                Throw
            End Try
        Finally
            ' Same rule as the other Finally blocks: the connection closes only when no
            ' transaction is open.
            If DBHelper.inTransaction = False AndAlso _
            DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Loads the household's pending extend item details, queries EBT history between their
    ''' earliest and latest CreateDttm, and looks for a matching history row for each pending row. A
    ''' matching pending row is copied into FoodInstrumentItemDetail and deleted from the pending
    ''' table in one transaction. The method returns True, and deletes the pending household entry,
    ''' only when every pending row found a match.
    ''' </summary>
    Public Function ResolveEBTPendingVoid(ByVal householdID As String, ByVal householdChangeId As String, ByVal clinicId As String, ByVal agencyId As String) As Boolean
        Try
            Dim qualatiaCI As Ralrivel.PrineTix.QUALATIAConnectionInfo
            Dim ebtPurchaseHistoryView As DataView
            Dim ebtVoidTransactionData As DataSet
            Dim vPRow As Int32
            Dim rtc As WIC.Common.DataSetTranslator
            Dim ebtVoidTransaction As EBTTransactionHistory
            Dim XMLErrorString As String
            Dim bRetVoid As Boolean
            Dim sFIStartDate As Date 'Start date of the very first Ebt Script
            Dim sFIEndDate As Date ' End date of the very last Ebt Script
            Dim bNeedsVoid As Boolean
            Dim historyRowView As System.Data.DataRowView
            Dim strBuilder As System.Text.StringBuilder
            Dim hvrow As Int32
            Dim purchaseDate As System.DateTime
            Dim purchaseQuantity As Double
            Dim historyDate As System.DateTime

            Try
                ebtVoidTransactionData = New DataSet()
                ebtPurchaseHistoryView = New DataView()
                rtc = New WIC.Common.DataSetTranslator()
                ' Sentinels for the min/max scan. After the loop sFIEndDate holds the earliest
                ' CreateDttm and sFIStartDate the latest; for example, rows created on the 3rd and
                ' the 5th give 3rd and 5th. With no rows they stay at MaxValue and MinValue.
                sFIEndDate = Date.MaxValue
                sFIStartDate = Date.MinValue
                bNeedsVoid = False
                strBuilder = New Text.StringBuilder()
                qualatiaCI = New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
                ' The connection info is loaded here because the matching loop reads its
                ' TimeZoneDifference for every comparison.
                qualatiaCI.LoadConnectionInfo()

                'Get all EbtPendingFoodInstruments with a PendingTransactionTypeID of 3 (extend) for the householdId         
                ebtVoidTransactionData = Me.GetEbtPendingFoodInstrumentItemDetails(householdID, 3)
                ' The view is over the same table that was just scanned, so the matching loop
                ' walks the same pending rows.
                ebtPurchaseHistoryView = ebtVoidTransactionData.Tables(0).DefaultView


                'get an ebt transaction history dataset
                For vPRow = 0 To ebtVoidTransactionData.Tables(0).Rows.Count - 1

                    'get the earliest purchase date from the purchase dataset and save it
                    If ebtVoidTransactionData.Tables(0).Rows(vPRow).Item("CreateDttm") < sFIEndDate Then
                        sFIEndDate = ebtVoidTransactionData.Tables(0).Rows(vPRow).Item("CreateDttm")
                    End If
                    'get the latest purchase date from the purchase dataset and save it
                    If ebtVoidTransactionData.Tables(0).Rows(vPRow).Item("CreateDttm") > sFIStartDate Then
                        sFIStartDate = ebtVoidTransactionData.Tables(0).Rows(vPRow).Item("CreateDttm")
                    End If
                Next

                ebtVoidTransaction = New EBTTransactionHistory( _
                        New dsEBTTransactionHistory, householdID)
                ' The earliest date is passed before the latest, so the history query spans the
                ' whole range of pending rows.
                XMLErrorString = Me.GetEBTTransactionHistory(ebtVoidTransaction.UserID, _
                        System.Environment.MachineName, householdID, sFIEndDate, sFIStartDate, clinicId, agencyId)

                'write rtc
                rtc.CheckForException(XMLErrorString)
                ' The reply is first checked by CheckForException, then read as XML into
                ' HistoryDataset, and AcceptChanges leaves its rows marked unchanged.
                ebtVoidTransaction.HistoryDataset.ReadXml(New IO.StringReader(XMLErrorString))
                ebtVoidTransaction.HistoryDataset.AcceptChanges()
                ' Starts True and becomes False as soon as any pending row finds no match. With no
                ' pending rows it stays True, so the household's pending entry is still deleted.
                bRetVoid = True
                'For every row in the EBTPrurchases topic..
                For Each historyRowView In ebtPurchaseHistoryView

                    'Initialize flag to false on each loop.. by default we think this purchase 
                    'does not need to be resolved
                    bNeedsVoid = False

                    'For every row in the DataSet...
                    For hvrow = 0 To ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows.Count - 1
                        ' Category "19" history quantities are multiplied by 100 before the
                        ' comparison, so a history quantity of 1.5 matches a pending ItemQuantity
                        ' of 150.
                        purchaseQuantity = ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("Quantity")
                        If ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("Category") = "19" Then
                            purchaseQuantity = purchaseQuantity * 100
                        End If
                        'Is this row from the EBTPurchase table (in Project TableData) the same as the
                        'current row from DataSet.TransactionHistory?
                        'categories, 
                        If historyRowView("FoodCategoryCd") = ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("Category") _
                            AndAlso _
                            historyRowView("FoodSubCategoryCd") = ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("SubCategory") _
                            AndAlso _
                            historyRowView("EbtIssuanceNbr") = ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("IssuanceNumber") _
                            AndAlso _
                            historyRowView("ItemQuantity") = purchaseQuantity Then

                            ' non Food Instruments are created and updated by the same transaction type (501 purchase
                            ' Food Instruments are created and extended by two different transaction types
                            ' splitting the two to read the correct transaction codes and read the correct transaction date

                            If historyRowView("FoodInstrumentSetId") = 0 Then
                                ' Pending rows with no instrument set must match code 208, and
                                ' rows with a set must match code 907. Either way the timestamps
                                ' must also fall within the 10-minute window.
                                If ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionCode") = 208 Then

                                    'check to see if food instruments caused this. 
                                    purchaseDate = DateAdd(DateInterval.Hour, CDbl(qualatiaCI.TimeZoneDifference), CDate(historyRowView("CreateDttm")))
                                    ' Date and time come from two history columns, joined with a
                                    ' space and parsed by CDate. Example: CreateDttm 10:00 with
                                    ' TimeZoneDifference -2 gives 08:00, so a history time of
                                    ' 08:07 matches while 08:10 does not, because 10 is not below
                                    ' 10.
                                    historyDate = CDate(ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionDate") & _
                                        " " & ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionTime"))
                                    'Get the number of minutes between the time of the history row and the time of the purchaseRow
                                    If Math.Abs(DateDiff(DateInterval.Minute, purchaseDate, historyDate)) < 10 Then
                                        'If the history row timestamp is within 10 minutes of the purchaseRow timestamp, then
                                        'we can assume that this history row is the corresponding row for our purchaseRow
                                        bNeedsVoid = True
                                        ' Stops at the first matching history row, so one pending
                                        ' row is voided at most once even if several history rows
                                        ' fit.
                                        Exit For
                                    End If
                                End If
                            Else
                                If ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionCode") = 907 Then
                                    purchaseDate = DateAdd(DateInterval.Hour, CDbl(qualatiaCI.TimeZoneDifference), CDate(historyRowView("CreateDttm")))
                                    historyDate = CDate(ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionDate") & _
                                        " " & ebtVoidTransaction.HistoryDataset.TransactionHistory.Rows(hvrow).Item("TransactionTime"))
                                    'Get the number of minutes between the time of the history row and the time of the purchaseRow
                                    If Math.Abs(DateDiff(DateInterval.Minute, purchaseDate, historyDate)) < 10 Then
                                        'If the history row timestamp is within 10 minutes of the purchaseRow timestamp, then
                                        'we can assume that this history row is the corresponding row for our purchaseRow
                                        bNeedsVoid = True
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next 'end for loop through the History Dataset

                    If bNeedsVoid Then

                        'Do Void
                        Dim datarow As System.Data.DataRowView = historyRowView
                        ' Each matched pending row gets its own transaction covering the insert
                        ' and the delete, so a failure in either one is rolled back by the Catch
                        ' block.
                        DBHelper.BeginTrans()
                        'Insert into FoodInstrumentItemDetail to void

                        strBuilder = New Text.StringBuilder()
                        ' The new DetailItemID is worked out in the same SQL batch as MAX plus 1,
                        ' or 1 when the table is empty; for example, an existing max of 41 gives
                        ' 42.
                        strBuilder.Append("DECLARE @id int " & _
                        "set @id = (SELECT COALESCE(Max(DetailItemID), 0) + 1 FROM FoodInstrumentItemDetail) ")

                        strBuilder.Append("INSERT INTO FoodInstrumentItemDetail (DetailItemId, FoodInstrumentId, FoodCategoryCd, FoodSubcategoryCd, DistributionItemID, " & _
                        "ItemQuantity, TransactionTypeID, CreateUserID, CreateDtTm, ModifyUserId, ModifyDtTm) ")

                        ' Every column is copied from the pending row except ModifyUserId, which
                        ' repeats CREATEUSERID, and ModifyDtTm, which is the current local time as
                        ' text. Text columns have their quotes doubled, while numeric ones are
                        ' inserted as they are.
                        strBuilder.Append("VALUES ( @id, " & _
                            datarow.Item("FOODINSTRUMENTID") & ", '" & _
                            Replace(datarow.Item("FOODCATEGORYCD").ToString, "'", "''") & "', '" & _
                            Replace(datarow.Item("FOODSUBCATEGORYCD").ToString, "'", "''") & "', " & _
                            datarow.Item("DISTRIBUTIONITEMID") & ", " & _
                            datarow.Item("ITEMQUANTITY") & ", '" & _
                            Replace(datarow.Item("TRANSACTIONTYPEID").ToString, "'", "''") & "', '" & _
                            Replace(datarow.Item("CREATEUSERID").ToString, "'", "''") & "', '" & _
                            datarow.Item("CREATEDTTM").ToString & "', '" & _
                                Replace(datarow.Item("CREATEUSERID").ToString, "'", "''") & "', '" & _
                            Now.ToString & "')")
                        DBHelper.ExecuteNonQuery(strBuilder.ToString)

                        'Delete From Ebtpending_FoodInstrumentItemDetail
                        strBuilder = New Text.StringBuilder()
                        ' Only the pending row just copied is removed, chosen by its DetailItemId,
                        ' so unmatched pending rows stay for a later run.
                        strBuilder.Append("DELETE FROM EbtPending_FoodInstrumentItemDetail WHERE DetailItemId = '" & _
                        Replace(datarow.Item("DetailItemId").ToString, "'", "''") & "'")

                        DBHelper.ExecuteNonQuery(strBuilder.ToString)
                        ' Committing here ends the transaction, so the check in the Finally block
                        ' can close the connection once the method finishes.
                        DBHelper.CommitTrans()
                        datarow = Nothing

                    Else
                        'Do not resolve Void
                        bRetVoid = False
                    End If
                Next 'End for loop through Purchases view

                If bRetVoid Then
                    ' Only runs when every pending row was matched and voided; otherwise the
                    ' household's pending entry stays and the method returns False.
                    Me.DeleteEbtPendingHouseholds(householdID, 7)
                End If
                Return bRetVoid
            Catch ex As Exception
                ' Any exception in the block, whether from the history call or the SQL, calls
                ' RollbackTrans and is then rethrown.
                Me.DBHelper.RollbackTrans()
                Throw
            End Try
        Finally
            ' there are cases where the Participant object can create an instance of 
            ' ParticipantManager and kill a Transaction.  If this Participant object was
            ' passed to this SaveParticipant method by the ParticipantManager
            ' the connection object doesn't have the ability to close.
            If Not DBHelper.inTransaction _
                AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open Then

                ' Closes the connection unless a transaction is still open, for example one owned
                ' by the caller.
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
End Class
