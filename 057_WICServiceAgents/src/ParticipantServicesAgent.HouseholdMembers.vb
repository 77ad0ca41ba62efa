' Exposes participant and household operations through one agent that branches on IsOnLine. These
' cover risk factors, alerts, member images, pregnancy and postpartum records, household listings,
' participants, income contacts and candidate link lists. When online, a method serializes its
' arguments or objects to XML with BPDS.DataAccess.Translator and calls the matching method on
' ServiceInstance.ParticipantServices(); most then deserialize the XML reply into a freshly
' constructed result object. When offline, each method calls the same operation on a new
' Participant.ParticipantManager directly. Many results start as new blank instances, so an empty
' or skipped online reply yields a blank object rather than Nothing. SaveParticipant reads and
' resets the shared mSuspendBfHistoryEntries flag, so setting it affects only the next save.
Imports System.Web
Imports System.Web.Services
Imports DRALENIA
Imports WIC.Breastfeeding
Imports WIC.Calendar
Imports WIC.Common
Imports WIC.FinancialManagement

Partial Public Class ParticipantServicesAgent
	Inherits ServiceAgentBase

	''' <summary>
	''' Sends a participant's risk factor references for storage. Online, the references are
	''' serialized to XML and sent with the state WIC id. Offline,
	''' ParticipantManager.AssignRiskFactors is called with fixed trailing arguments: Nothing, three
	''' empty strings and False. Nothing is returned, so a failure shows only as a thrown exception.
	''' </summary>
	Public Sub AssignRiskFactors(
		ByVal stateWicId As String,
		ByVal riskFactorReferences As Participant.RiskFactorReferences)

		Try
			If (Me.IsOnLine) Then
				Dim translator As New BPDS.DataAccess.Translator
				Dim riskFactorReferencesXml As String = String.Empty
				' toXML writes the serialized references into riskFactorReferencesXml, which is
				' then passed to the service; the empty-string initialization gives it a value
				' before the call.
				translator.toXML(riskFactorReferences, riskFactorReferencesXml)
				Dim result As String = ServiceInstance.ParticipantServices().AssignRiskFactors(stateWicId, riskFactorReferencesXml)
				translator = Nothing
			Else
				Dim manager As New Participant.ParticipantManager
				manager.AssignRiskFactors(stateWicId, riskFactorReferences, Nothing, "", "", "", False)
				manager = Nothing

			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Returns alerts for a household. The protected flag is passed unchanged to both the web
	''' service and the local manager. Online, ReadXMLResponse fills the pre-built AlertListItems
	''' and writes its trace and message outputs into the two locals.
	''' </summary>
	Public Function GetHouseholdAlerts(
		ByVal householdId As String,
		ByVal [protected] As Boolean) As Participant.AlertListItems

		Dim alertListItems As New Participant.AlertListItems
		Dim StackTrace As String = String.Empty
		Dim Message As String = String.Empty

		If (Me.IsOnLine) Then
			Try
				Dim xml As String = ServiceInstance.ParticipantServices().GetHouseholdAlerts(householdId, [protected])
				Dim translator As New BPDS.DataAccess.Translator
				translator.ReadXMLResponse(xml, alertListItems, StackTrace, Message)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				alertListItems = manager.GetHouseholdAlerts(householdId, [protected])
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If

		Return alertListItems
	End Function

	''' <summary>
	''' Saves an alert and returns the saved copy from the service or manager, not the argument.
	''' Online, the local named stackTrace carries the serialized alert request, and custom carries
	''' the XML reply that fromXML reads into resultAlert.
	''' </summary>
	Public Function SaveAlert(ByVal alert As Participant.Alert) As Participant.Alert
		Dim stackTrace As String = String.Empty
		Dim custom As String = String.Empty
		Dim resultAlert As New Participant.Alert

		If (Me.IsOnLine) Then
			Try
				Dim translator As New BPDS.DataAccess.Translator
				translator.toXML(alert, stackTrace)
				custom = ServiceInstance.ParticipantServices().SaveAlert(stackTrace)
				translator.fromXML(custom, resultAlert)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				resultAlert = manager.SaveAlert(alert)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If

		Return resultAlert
	End Function

	''' <summary>
	''' Uses the same round trip as SaveAlert, but for a member image: serialize into stackTrace,
	''' send, then read the reply into a new MemberImage. The offline branch has no Try block, so
	''' manager exceptions propagate as raised.
	''' </summary>
	Public Function SaveMemberImage(ByVal MemberImage As Participant.MemberImage) As Participant.MemberImage

		Dim stackTrace As String = String.Empty
		Dim custom As String = String.Empty
		Dim resultMemberImage As New Participant.MemberImage

		If (Me.IsOnLine) Then
			Try
				Dim translator As New BPDS.DataAccess.Translator
				translator.toXML(MemberImage, stackTrace)
				custom = ServiceInstance.ParticipantServices().SaveMemberImage(stackTrace)
				translator.fromXML(custom, resultMemberImage)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Dim manager As New Participant.ParticipantManager
			resultMemberImage = manager.SaveMemberImage(MemberImage)
			manager = Nothing
		End If

		Return resultMemberImage
	End Function

	''' <summary>
	''' Removes a member image identified by state WIC id and added date. The code treats a Nothing
	''' or whitespace-only reply from the service as success. Any other reply is handled as
	''' serialized exception XML and read into a local Exception.
	''' </summary>
	Public Sub DeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date)
		Dim strXML As String

		If (Me.IsOnLine) Then
			Try
				strXML = ServiceInstance.ParticipantServices().DeleteMemberImage(StateWicId, AddedDate)

				If (Not strXML Is Nothing AndAlso strXML.Trim.Length > 0) Then
					Dim ex As New Exception
					Dim translator As BPDS.DataAccess.Translator = New BPDS.DataAccess.Translator
					translator.fromXML(strXML, ex)
					translator = Nothing
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Else
			' Offline, the date is compared with the text "1/1/0001", which is the short-date form
			' of an unset Date under a month/day/year culture. Under a culture with another
			' short-date pattern, the text differs and this branch is not taken.
			If AddedDate.ToShortDateString() = "1/1/0001" Then
				AddedDate = Nothing
			End If
			Dim manager As New Participant.ParticipantManager
			manager.DeleteMemberImage(StateWicId, AddedDate)
			manager = Nothing
		End If
	End Sub


	''' <summary>
	''' Loads a pregnancy by numeric id, and an id of 0 is rejected before any call is made. Online,
	''' an empty XML reply leaves the initial blank Pregnancy as the result; otherwise a fresh
	''' instance is filled by ReadXMLResponse. Offline, the manager's return value is passed back as
	''' is.
	''' </summary>
	Public Function GetPregnancy(ByVal pregnancyId As Integer) As Participant.Pregnancy
		Dim pregnancy As New Participant.Pregnancy
		Dim pregnancyXML As String

		Dim translator As BPDS.DataAccess.Translator
		Dim StackTrace As String
		Dim Message As String

		Try
			If pregnancyId = 0 Then
				Throw New Exception("PregnancyId is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				pregnancyXML = ServiceInstance.ParticipantServices().GetPregnancy(pregnancyId)

				' Length is read directly from the reply, so a Nothing reply raises a
				' NullReferenceException here, which the outer Catch rethrows.
				If (pregnancyXML.Length > 0) Then
					pregnancy = New Participant.Pregnancy
					translator.ReadXMLResponse(pregnancyXML, pregnancy, StackTrace, Message)
					translator = Nothing
				End If
			Else
				Dim manager As New Participant.ParticipantManager
				pregnancy = manager.GetPregnancy(pregnancyId)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return pregnancy
	End Function

	''' <summary>
	''' Follows the same flow as GetPregnancy, but keyed by the state WIC id; offline it calls the
	''' manager's GetPregnancyByStateWICID. The guard rejects an id that evaluates to zero.
	''' </summary>
	Public Function GetPregnancyByStatewicid(ByVal statewicid As String) As Participant.Pregnancy
		Dim pregnancy As New Participant.Pregnancy
		Dim pregnancyXML As String

		Dim translator As BPDS.DataAccess.Translator
		Dim StackTrace As String
		Dim Message As String

		Try
			If statewicid = 0 Then
				Throw New Exception("Statewicid is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				pregnancyXML = ServiceInstance.ParticipantServices().GetPregnancyByStatewicid(statewicid)

				If (pregnancyXML.Length > 0) Then
					pregnancy = New Participant.Pregnancy
					translator.ReadXMLResponse(pregnancyXML, pregnancy, StackTrace, Message)
					translator = Nothing
				End If
			Else
				Dim manager As New Participant.ParticipantManager
				pregnancy = manager.GetPregnancyByStateWICID(statewicid)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return pregnancy
	End Function

	''' <summary>
	''' Mirrors GetPregnancyByStatewicid for postpartum records and returns a blank Postpartum when
	''' the online reply is empty.
	''' </summary>
	Public Function GetPostpartumByStatewicid(ByVal statewicid As String) As Participant.Postpartum
		Dim postpartum As New Participant.Postpartum
		Dim postpartumXML As String

		Dim translator As BPDS.DataAccess.Translator
		Dim StackTrace As String
		Dim Message As String

		Try
			If statewicid = 0 Then
				Throw New Exception("Statewicid is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				postpartumXML = ServiceInstance.ParticipantServices().GetPostpartumByStatewicid(statewicid)

				If (postpartumXML.Length > 0) Then
					postpartum = New Participant.Postpartum
					translator.ReadXMLResponse(postpartumXML, postpartum, StackTrace, Message)
					translator = Nothing
				End If
			Else
				Dim manager As New Participant.ParticipantManager
				postpartum = manager.GetPostpartumByStatewicid(statewicid)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return postpartum
	End Function

	''' <summary>
	''' Passes the state WIC id, household id and incompleteCertificationOnly flag unchanged to the
	''' service or manager and returns a HouseHoldMemberItems collection. Online, the reply is read
	''' into the pre-built collection without an emptiness check.
	''' </summary>
	Public Function GetOtherHouseHoldMembers(
				ByVal stateWicId As String,
				ByVal householdId As String,
				ByVal incompleteCertificationOnly As Boolean) _
				As Participant.HouseHoldMemberItems

		Dim relatedHouseholds As New Participant.HouseHoldMemberItems
		Dim StackTrace As String = String.Empty
		Dim Message As String = String.Empty

		If (Me.IsOnLine) Then
			Try
				Dim translator As New BPDS.DataAccess.Translator
				Dim xml As String = _
					ServiceInstance.ParticipantServices(). _
					GetOtherHouseHoldMembers(stateWicId, householdId, incompleteCertificationOnly)
				translator.ReadXMLResponse(xml, relatedHouseholds, StackTrace, Message)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager()
				relatedHouseholds = manager.GetOtherHouseHoldMembers(stateWicId, householdId, incompleteCertificationOnly)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If
		Return relatedHouseholds
	End Function

	''' <summary>
	''' Returns household history entries for a household and change type. Online, the reply is read
	''' into a new collection; offline, the manager's result is passed through.
	''' </summary>
	Public Function GetHouseholdHistorys(
				ByVal householdId As String,
				ByVal changeType As String) _
				As Participant.HouseholdHistorys

		Dim householdHistorys As New Participant.HouseholdHistorys
		Dim StackTrace As String = String.Empty
		Dim Message As String = String.Empty

		If (Me.IsOnLine) Then
			Try
				Dim translator As New BPDS.DataAccess.Translator
				Dim xml As String = _
					ServiceInstance.ParticipantServices(). _
					GetHouseholdHistorys(householdId, changeType)
				translator.ReadXMLResponse(xml, householdHistorys, StackTrace, Message)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager()
				householdHistorys = manager.GetHouseholdHistorys(householdId, changeType)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If
		Return householdHistorys
	End Function

	''' <summary>
	''' Returns certification summaries for one participant. Unlike the household and participant
	''' lookups below, it makes no check on stateWicId before the call.
	''' </summary>
	Public Function GetCertificationSummaryListItems(
			   ByVal stateWicId As String) _
			   As Participant.CertificationSummaryListItems

		Dim certificationSummaryListItems As New Participant.CertificationSummaryListItems
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetCertificationSummaryListItems(stateWicId)
				translator.ReadXMLResponse(xml, certificationSummaryListItems, StackTrace, Message)
				translator = Nothing
			Else
				Dim manager As New Participant.ParticipantManager
				certificationSummaryListItems = manager.GetCertificationSummaryListItems(stateWicId)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return certificationSummaryListItems
	End Function

	''' <summary>
	''' Returns the members of a household, and a blank or whitespace-only id is rejected up front.
	''' A Nothing id fails on Trim with a NullReferenceException, which the Catch rethrows. members
	''' is assigned only inside the branches, so every path either sets it or throws.
	''' </summary>
	Public Function GetHouseholdMembers(ByVal householdId As String) As Participant.Members
		Dim members As Participant.Members
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If householdId.Trim.Length = 0 Then
				Throw New Exception("HouseholdId is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetHouseholdMembers(householdId)
				members = New Participant.Members
				translator.ReadXMLResponse(xml, members, StackTrace, Message)
				translator = Nothing
			Else
				Dim manager As New Participant.ParticipantManager
				members = manager.GetHouseholdMembers(householdId)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return members
	End Function

	''' <summary>
	''' Loads one participant after rejecting a blank id. Among the methods here, only this one
	''' brackets its online call with StartFunction and EndFunction, passing the message produced by
	''' ReadXMLResponse to EndFunction. If the service call or the read throws, EndFunction is
	''' skipped because it follows them in the same Try block.
	''' </summary>
	Public Function GetParticipant(ByVal stateWicId As String) As Participant.Participant
		Dim wicParticipant As New Participant.Participant
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If stateWicId.Trim.Length = 0 Then
				Throw New Exception("StateWicId is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				StartFunction()
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetParticipant(stateWicId)
				wicParticipant = New Participant.Participant
				translator.ReadXMLResponse(xml, wicParticipant, StackTrace, Message)
				translator = Nothing
				EndFunction(Message)
			Else
				Dim manager As New Participant.ParticipantManager
				wicParticipant = manager.GetParticipant(stateWicId)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return wicParticipant
	End Function


	''' <summary>
	''' Uses the same validation and online/offline flow as GetHouseholdMembers, but returns a
	''' Children collection.
	''' </summary>
	Public Function GetHouseholdChildren(ByVal householdId As String) As Participant.Children
		Dim members As Participant.Children
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If householdId.Trim.Length = 0 Then
				Throw New Exception("HouseholdId is required. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetHouseholdChildren(householdId)
				members = New Participant.Children
				translator.ReadXMLResponse(xml, members, StackTrace, Message)
				translator = Nothing
			Else
				Dim manager As New Participant.ParticipantManager
				members = manager.GetHouseholdChildren(householdId)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return members
	End Function

	''' <summary>
	''' Fetches one member image; addedDate arrives as a string and is sent to the service
	''' unchanged. Offline, it is first converted to Date, so text that cannot be read as a date
	''' throws an InvalidCastException before the manager is called.
	''' </summary>
	Public Function GetMemberImage(ByVal stateWicId As String, ByVal addedDate As String) As Participant.MemberImage
		Dim memberImage As New Participant.MemberImage
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		If (Me.IsOnLine) Then
			Try
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetMemberImage(stateWicId, addedDate)
				translator.ReadXMLResponse(xml, memberImage, StackTrace, Message)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			' When the converted date prints as "1/1/0001", the string is replaced with
			' CStr(Date.MinValue). Every spelling of the unset date then reaches the manager as
			' the same text.
			If CType(addedDate, Date).ToShortDateString() = "1/1/0001" Then
				addedDate = CStr(Date.MinValue)
			End If
			Dim manager As New Participant.ParticipantManager
			memberImage = manager.GetMemberImage(stateWicId, addedDate)
			manager = Nothing
		End If

		Return memberImage
	End Function

	''' <summary>
	''' Lists all stored images for a member using the usual pattern. As in SaveMemberImage, the
	''' offline branch is not wrapped in Try.
	''' </summary>
	Public Function GetMemberImageItems(ByVal stateWicId As String) As Participant.MemberImageItems
		Dim memberImageItems As New Participant.MemberImageItems
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		If (Me.IsOnLine) Then
			Try
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetMemberImageItems(stateWicId)
				translator.ReadXMLResponse(xml, memberImageItems, StackTrace, Message)
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Dim manager As New Participant.ParticipantManager
			memberImageItems = manager.GetMemberImageItems(stateWicId)
			manager = Nothing
		End If

		Return memberImageItems
	End Function

	''' <summary>
	''' Saves a participant and returns the stored copy from the service or manager. CompactData
	''' runs on the caller's object first, so the breastfeeding handlers and both save paths all see
	''' the compacted data. mSuspendBfHistoryEntries acts as a one-shot switch: when True,
	''' HandleBfInfoChanges is skipped for this save and the flag is reset. For example, if the flag
	''' is set before two saves, only the first skips it. HandleBfStopReasonsChanges runs on every
	''' save.
	''' </summary>
	Public Function SaveParticipant(ByVal participant As Participant.Participant) As Participant.Participant
		Dim strParticipantXML As String = String.Empty
		Dim stackTrace As String = String.Empty
		Dim tempMessage As String = String.Empty
		Dim resultParticipant As New Participant.Participant

		Try
			participant.CompactData()
			If Not mSuspendBfHistoryEntries Then
				HandleBfInfoChanges(participant.Child)
			Else
				mSuspendBfHistoryEntries = False
			End If
			HandleBfStopReasonsChanges(participant)

			If (Me.IsOnLine) Then
				Dim translator As New BPDS.DataAccess.Translator
				translator.toXML(participant, strParticipantXML)
				Dim result As String = ServiceInstance.ParticipantServices().SaveParticipant(strParticipantXML)
				translator.ReadXMLResponse(result, resultParticipant, tempMessage, stackTrace)
				translator = Nothing
			Else
				Dim manager As New Participant.ParticipantManager
				resultParticipant = manager.SaveParticipant(participant)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		' Clearing the parameter affects only this method's reference. The caller's object keeps
		' the changes made by CompactData and the handlers.
		participant = Nothing

		Return resultParticipant
	End Function

	''' <summary>
	''' Returns a participant's income contacts. Online, an empty reply is an error. Visual Basic
	''' compares Nothing as equal to "", so a missing reply and an empty one both raise the "empty"
	''' exception, which the Catch rethrows.
	''' </summary>
	Public Function GetMemberIncomeContacts(ByVal stateWicId As String) As Participant.IncomeContacts
		Dim memberIncomeContacts As New Participant.IncomeContacts
		Dim xml As String
		Dim translator As New BPDS.DataAccess.Translator
		Dim reader As String = String.Empty
		Dim StackTrace As String = String.Empty

		If (Me.IsOnLine) Then
			Try
				xml = ServiceInstance.ParticipantServices().GetMemberIncomeContacts(stateWicId)
				If xml <> "" Then
					translator.ReadXMLResponse(xml, memberIncomeContacts, StackTrace, reader)
				Else
					Throw New Exception("IncomeContactsXml returned from WebService is empty ")
				End If

			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				memberIncomeContacts = manager.GetMemberIncomeContacts(stateWicId)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			Finally
				translator = Nothing
			End Try
		End If
		Return memberIncomeContacts
	End Function

	''' <summary>
	''' Returns the income contact for a participant on a screening date, falling back to a blank
	''' IncomeContact when nothing is found. Online, an empty or Nothing reply skips deserialization
	''' and leaves the initial blank object. Offline, a Nothing result from the manager is replaced
	''' with a new IncomeContact.
	''' </summary>
	Public Function GetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date) As Participant.IncomeContact
		Dim memberIncomeContact As New Participant.IncomeContact
		Dim xml As String
		Dim translator As New BPDS.DataAccess.Translator
		Dim reader As String = String.Empty
		Dim StackTrace As String = String.Empty

		If (Me.IsOnLine) Then
			Try
				xml = ServiceInstance.ParticipantServices().GetIncomeContactByDate(stateWicId, screenDate)
				If xml <> "" Then
					translator.ReadXMLResponse(xml, memberIncomeContact, StackTrace, reader)
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				memberIncomeContact = manager.GetIncomeContactByDate(stateWicId, screenDate)
				manager = Nothing
				If memberIncomeContact Is Nothing Then
					memberIncomeContact = New Participant.IncomeContact()
				End If
			Catch ex As Exception
				Throw ex
			Finally
				translator = Nothing
			End Try
		End If
		Return memberIncomeContact
	End Function

	''' <summary>
	''' Saves an income contact and returns the stored version; isInvokedFromCGS is forwarded
	''' unchanged on both paths. The two adjustment contacts are cleared on the caller's object
	''' before either path runs. As a result they are neither serialized nor passed to the manager,
	''' and the caller sees them as Nothing afterwards.
	''' </summary>
	Public Function SaveIncomeContact(ByVal incomeContact As Participant.IncomeContact, ByVal isInvokedFromCGS As Boolean) As Participant.IncomeContact
		Dim incomeContactXML As String

		Dim resultIncomeContact As New Participant.IncomeContact
		incomeContact.MemberAdjEligibilityContact = Nothing
		incomeContact.OtherHouseholdAdjContact = Nothing
		If (Me.IsOnLine) Then
			Try
				Dim strIncomeContact As String
				Dim translator As New BPDS.DataAccess.Translator

				incomeContactXML = String.Empty
				translator.toXML(incomeContact, incomeContactXML)
				strIncomeContact = ServiceInstance.ParticipantServices().SaveIncomeContact(incomeContactXML, isInvokedFromCGS)

				' A Nothing reply skips deserialization, so the method returns the blank
				' IncomeContact created at the start.
				If Not strIncomeContact Is Nothing Then
					translator.fromXML(strIncomeContact, resultIncomeContact)
					translator = Nothing
				End If

			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				resultIncomeContact = manager.SaveIncomeContact(incomeContact, isInvokedFromCGS)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If

		Return resultIncomeContact
	End Function

	''' <summary>
	''' Asks the service or manager to build a new income contact for a participant. Unlike
	''' GetIncomeContactByDate, an empty online reply raises an exception rather than returning a
	''' blank object.
	''' </summary>
	Public Function CreateIncomeContact(ByVal stateWicId As String) As Participant.IncomeContact
		Dim incomeContact As New Participant.IncomeContact
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		If (Me.IsOnLine) Then
			Try
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().CreateIncomeContact(stateWicId)
				If xml <> "" Then
					translator.ReadXMLResponse(xml, incomeContact, StackTrace, Message)
				Else
					Throw New Exception("Income Contact Details returned from WebService is empty.")
				End If
				translator = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				incomeContact = manager.CreateIncomeContact(stateWicId)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If
		Return incomeContact
	End Function

	''' <summary>
	''' Creates a pseudo certification from a certification id, category code, state WIC id and
	''' birth date. Online, only these four values are forwarded. Offline, the manager's
	''' CreatePsuedoCertification also receives fixed extras: two empty strings, True, False, False
	''' and -1.
	''' </summary>
	Public Sub CreatePseudoCertification(
			ByVal certificationId As String, ByVal wicCategoryCode As String, ByVal stateWicId As String, ByVal dateOfBirth As Date)
		If (Me.IsOnLine) Then
			Try
				ServiceInstance.ParticipantServices().CreatePseudoCertification(certificationId, wicCategoryCode, stateWicId, dateOfBirth)
			Catch ex As Exception
				Throw ex
			End Try
		Else
			Try
				Dim manager As New Participant.ParticipantManager
				manager.CreatePsuedoCertification(certificationId, wicCategoryCode, stateWicId, dateOfBirth, "", "", True, False, False, -1)
				manager = Nothing
			Catch ex As Exception
				Throw ex
			End Try
		End If
	End Sub

	''' <summary>
	''' Returns candidate link items for a delivery date, with the same empty-reply handling as
	''' GetPregnancy. An empty online reply leaves the blank ParticipantLinkItems created at the
	''' start.
	''' </summary>
	Public Function GetPossibleChildren(ByVal deliveryDate As Date) As Participant.ParticipantLinkItems

		Dim possibleChildren As New Participant.ParticipantLinkItems
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If Not IsDate(deliveryDate) Then
				Throw New Exception("Invalid deliveryDate. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetPossibleChildren(deliveryDate)

				If (xml.Length > 0) Then
					possibleChildren = New Participant.ParticipantLinkItems
					translator.ReadXMLResponse(xml, possibleChildren, StackTrace, Message)
					translator = Nothing
				End If
			Else
				Dim manager As New Participant.ParticipantManager
				possibleChildren = manager.GetPossibleChildren(deliveryDate)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return possibleChildren
	End Function

	''' <summary>
	''' Mirrors GetPossibleChildren but is keyed by a date of birth, calling GetPossibleMothers on
	''' the service or manager.
	''' </summary>
	Public Function GetPossibleMothers(ByVal dateOfBirth As Date) As Participant.ParticipantLinkItems
		Dim possibleMothers As New Participant.ParticipantLinkItems
		Dim xml As String
		Dim StackTrace As String
		Dim Message As String

		Dim translator As BPDS.DataAccess.Translator

		Try
			If Not IsDate(dateOfBirth) Then
				Throw New Exception("Invalid dateOfBirth. Operation cancelled.")
			End If

			If (Me.IsOnLine) Then
				translator = New BPDS.DataAccess.Translator
				StackTrace = String.Empty
				Message = String.Empty
				xml = ServiceInstance.ParticipantServices().GetPossibleMothers(dateOfBirth)

				If (xml.Length > 0) Then
					possibleMothers = New Participant.ParticipantLinkItems
					translator.ReadXMLResponse(xml, possibleMothers, StackTrace, Message)
					translator = Nothing
				End If
			Else
				Dim manager As New Participant.ParticipantManager
				possibleMothers = manager.GetPossibleMothers(dateOfBirth)
				manager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
		Return possibleMothers
	End Function

End Class
