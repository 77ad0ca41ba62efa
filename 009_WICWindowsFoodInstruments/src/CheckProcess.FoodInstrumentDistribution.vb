' Turns the benefits issued to household members into food instrument sets (checks, vouchers or
' EBT instruments) and prints direct-shipment formula paperwork.
' DistributeFoodInstrumentsForHousehold and DistributeFoodInstrumentsForMember call
' CreateFISetsforMemberIssuance, which calls CreateFoodInstrumentSetForIssuance once per
' BenefitsIssuance. That method first runs DetermineFICount, which prorates each item through
' ProrateFoodItem and CanDistribute and then fixes the multi-item and single-item check counts. It
' then creates the instruments, splits each item across purchase sizes and places it on checks.
' GetBenefitToXfer builds a new BenefitsIssuance from an outstanding set that is valid today, and
' mIssuanceType steers both the check counts and the per-check maximum step.
#Region "Imports"

Imports DRALENIA.BPDS.BusinessObjects
Imports DRALENIA.BPDS.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Enums
Imports WIC.LocalCache
Imports WIC.LocalCache.BusinessRules
Imports WIC.FoodInstruments
Imports WIC.Shared

#End Region

#Region "Class: CheckProcess"

Partial Public Class CheckProcess

	''' <summary>
	''' Adds at most one BenefitsIssuance to memberIssuance, copied from the first outstanding
	''' household set whose use window contains today. It also leaves that set's dates in mFDTU,
	''' mLDTU and mPrintedFDTU and the chosen prescription in mSelectedFoodPrescription, for later
	''' use by this object.
	''' </summary>
	Public Sub GetBenefitToXfer(ByVal memberIssuance As MemberIssuance)
		Dim currentBenefitsIssuance As BenefitsIssuance
		Dim outstandingSets As FoodInstrumentSetListItems
		Dim currentDate As Date

		' Looks the member up in the household's issued sets by StateWicId and the true
		' certification effective date; a Nothing or empty result adds nothing.
		outstandingSets = mHHIssuedFiSetListItems.GetOutstandingSets(memberIssuance.StateWicId, memberIssuance.GetTrueCertEffectiveDate)
		If Not outstandingSets Is Nothing Then
			If outstandingSets.Count = 0 Then
				Exit Sub
			End If
			currentDate = Date.Today
			Dim onOrAfterToday As Boolean = False

			Dim ini As Integer
			' Sets are scanned in list order and the first match wins, so overlapping windows
			' resolve to the earliest listed set.
			For ini = 0 To outstandingSets.Count - 1
				If outstandingSets(ini).FirstUseDate <= currentDate AndAlso _
					 outstandingSets(ini).LastUseDate >= currentDate Then
					Me.mFDTU = outstandingSets(ini).FirstUseDate
					Me.mLDTU = outstandingSets(ini).LastUseDate
					Me.mPrintedFDTU = outstandingSets(ini).PrintedFDTU
					onOrAfterToday = True
					Exit For
				End If
			Next

			' When no set covers today, the member fields keep whatever values they held before
			' this call.
			If Not onOrAfterToday Then
				Exit Sub
			End If

			' The prescription is chosen for today and the matched last-use date, not for the
			' printed first-use date.
			Me.mSelectedFoodPrescription = GetCurrentPrescription(memberIssuance, currentDate, Me.mLDTU)
			currentBenefitsIssuance = New BenefitsIssuance
			With currentBenefitsIssuance
				.PrintedFDTU = mPrintedFDTU
				.FDTU = mFDTU
				.LDTU = mLDTU
				.IssueDate = currentDate
				.PackageSize = GetPackageSize(Me.mPrintedFDTU, Me.mLDTU, memberIssuance.WicStatusCode)
				' The participation month comes from the printed first-use date and is written as
				' year plus zero-padded month, so month 3 becomes "03" after the four-digit year.
				Dim issueDate As Date = .PrintedFDTU
				Dim issueMonth As String
				issueMonth = issueDate.Month.ToString()
				If issueMonth.Length = 1 Then
					issueMonth = "0" & issueMonth
				End If
				.ParticipationDate = issueDate.Year.ToString & issueMonth
				.PrescriptionDate = Me.mSelectedFoodPrescription.PrescriptionDate
				.WicStatusCode = Me.mSelectedFoodPrescription.WicStatusCode
				.BenefitsIssuanceItems = SetBenefitIssuanceItems(mSelectedFoodPrescription, _
					memberIssuance.DateOfbirth, memberIssuance.AmountBreastfeedingCode, _
					memberIssuance.IsMotherOfMultiples, .PackageSize, memberIssuance.GetTrueCertEffectiveDate, memberIssuance.CertEndDate, mFDTU, False)
			End With

			Call memberIssuance.BenefitsIssuanceSet.Add(currentBenefitsIssuance)
		End If

	End Sub

	''' <summary>
	''' Walks every issuance, set and instrument, and for each direct-shipment instrument makes one
	''' service call by serial number. It prints an order report and/or a receipt report according
	''' to that instrument's PrintOrder and PrintReceipt flags. Instruments with no notifications
	''' print nothing.
	''' </summary>
	Public Sub PrintDirectShipOrdersAndReceipts(ByVal foodInstrumentIssuanceList As FoodInstrumentIssuanceList)

		For Each currentFoodInstrumentIssuance As FoodInstrumentIssuance In foodInstrumentIssuanceList
			For Each currentFoodInstrumentSet As FoodInstrumentSet In currentFoodInstrumentIssuance.FoodInstrumentSets
				For Each currentFoodInstrument As FoodInstrument In currentFoodInstrumentSet.FoodInstruments
					If currentFoodInstrument.DeliverySystemType = Enums.DeliverySystemType.DirectShipment Then
						Dim directShipmentNotificationItems As DirectShipmentNotificationItems = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetDirectShipmentOrderNotifications(currentFoodInstrument.SerialNo)
						If Not directShipmentNotificationItems Is Nothing AndAlso directShipmentNotificationItems.Count > 0 Then
							If currentFoodInstrument.PrintOrder Then
								Dim report As New DirectShipmentOfFormulaNotificationReport(directShipmentNotificationItems, DirectShipmentOfFormulaNotificationReport.TemplateType.PrintOrder)
								report.Print()
							End If
							If currentFoodInstrument.PrintReceipt Then
								Dim report As New DirectShipmentOfFormulaNotificationReport(directShipmentNotificationItems, DirectShipmentOfFormulaNotificationReport.TemplateType.PrintReceipt)
								report.Print()
							End If
						End If
					End If
				Next
			Next
		Next

	End Sub

	''' <summary>
	''' Only the clinic and agency IDs are set here; mIssuanceType keeps its Checks default.
	''' </summary>
	Public Sub New(ByVal clinicId As String, ByVal agencyId As String)
		mUsrAgencyID = agencyId
		mUsrClinicID = clinicId
	End Sub

	''' <summary>
	''' Builds one FoodInstrumentIssuance per member that ends up with at least one set and returns
	''' them in member order. Outside preview mode it first syncs the participant's
	''' PendingProofBenefitIssued flag, saving the participant on each change. Each save replaces
	''' currentParticipant with the returned object, so later checks read the saved state.
	''' </summary>
	Public Function DistributeFoodInstrumentsForHousehold(ByVal memberissuanceList As MemberIssuanceList, Optional ByVal bIsPreview As Boolean = False) As FoodInstrumentIssuanceList

		Dim memberFoodInstrumentIssuance As FoodInstrumentIssuance

		' Loop thru members

		Dim _FoodInstrumentIssuanceList As New FoodInstrumentIssuanceList

		Try
			For Each memberIssuance As MemberIssuance In memberissuanceList

				Dim currentParticipant As Participant.Participant = ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(memberIssuance.StateWicId)

				If Not bIsPreview Then

					Dim pendingBenefitMarked As Boolean = False

					' Either a pending proof on this issuance or a pending residency proof on the
					' participant record sets the flag the first time; pendingBenefitMarked stops
					' the block below from acting again in the same pass.
					If memberIssuance.PendingProof OrElse _
						 currentParticipant.Member.ResidencyProofCode = BusinessRules.GetPendingResidencyProofValue() Then
						If Not currentParticipant.Member.PendingProofBenefitIssued Then
							currentParticipant.Member.PendingProofBenefitIssued = True
							currentParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(currentParticipant)
							pendingBenefitMarked = True
						End If
					End If

					' When the flag was not just set, it is cleared once this issuance no longer
					' carries a pending proof but the participant still has the flag set.
					If Not pendingBenefitMarked Then
						If currentParticipant.Member.ResidencyProofCode = BusinessRules.GetPendingResidencyProofValue AndAlso Not currentParticipant.Member.PendingProofBenefitIssued Then
							currentParticipant.Member.PendingProofBenefitIssued = True
							currentParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(currentParticipant)
						ElseIf Not memberIssuance.PendingProof AndAlso currentParticipant.Member.PendingProofBenefitIssued Then
							currentParticipant.Member.PendingProofBenefitIssued = False
							currentParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(currentParticipant)
						End If
					End If

				End If

				' Members whose sets come back empty are left out of the result, but their
				' appointment is still marked kept below.
				Dim memberFoodInstrumentSets As FoodInstrumentSets = CreateFISetsforMemberIssuance(memberIssuance)

				' Add each member to householdMember object
				If memberFoodInstrumentSets.Count > 0 Then
					memberFoodInstrumentIssuance = New FoodInstrumentIssuance
					memberFoodInstrumentIssuance.FoodInstrumentSets = memberFoodInstrumentSets
					memberFoodInstrumentIssuance.FirstName = memberIssuance.FirstName
					memberFoodInstrumentIssuance.MI = memberIssuance.MIddleInitial
					memberFoodInstrumentIssuance.LastName = memberIssuance.LastName
					Call _FoodInstrumentIssuanceList.Add(memberFoodInstrumentIssuance)
				End If

				' Marked member as having had appointment kept
				MarkAppointmentKeptForMemberDuringCheckIssuance(memberIssuance.StateWicId)

			Next
			Return _FoodInstrumentIssuanceList
		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Same build as the household path for one member, without any participant flag update.
	''' Returns Nothing when no set was produced, although the appointment is still marked kept.
	''' </summary>
	Public Function DistributeFoodInstrumentsForMember(ByVal memberIssuance As MemberIssuance) As FoodInstrumentIssuance

		Dim memberFoodInstrumentSets As FoodInstrumentSets
		Dim memberFoodInstrumentIssuance As FoodInstrumentIssuance = Nothing

		Try
			memberFoodInstrumentSets = CreateFISetsforMemberIssuance(memberIssuance)

			' Add each member to householdMember object
			If memberFoodInstrumentSets.Count > 0 Then
				memberFoodInstrumentIssuance = New FoodInstrumentIssuance
				memberFoodInstrumentIssuance.FoodInstrumentSets = memberFoodInstrumentSets
				memberFoodInstrumentIssuance.FirstName = memberIssuance.FirstName
				memberFoodInstrumentIssuance.MI = memberIssuance.MIddleInitial
				memberFoodInstrumentIssuance.LastName = memberIssuance.LastName
			End If

			' Marked member as having had appointment kept
			MarkAppointmentKeptForMemberDuringCheckIssuance(memberIssuance.StateWicId)

			Return memberFoodInstrumentIssuance

		Catch ex As Exception
			Throw ex

		End Try

	End Function

	''' <summary>
	''' Creates one set per BenefitsIssuance and stamps it with member, date, package and priority
	''' data. The result is all or nothing: if any issuance yields no instruments, every set built
	''' so far is cleared and an empty collection is returned.
	''' </summary>
	Private Function CreateFISetsforMemberIssuance(ByVal memberIssuance As MemberIssuance) As FoodInstrumentSets

		Dim memberFoodInstrumentSets As New FoodInstrumentSets
		Dim memberFoodInstrumentSet As FoodInstrumentSet

		Try
			For Each currentBenefitsIssuance As BenefitsIssuance In memberIssuance.BenefitsIssuanceSet
				memberFoodInstrumentSet = New FoodInstrumentSet
				memberFoodInstrumentSet = CreateFoodInstrumentSetForIssuance(currentBenefitsIssuance, memberIssuance)

				If memberFoodInstrumentSet.FoodInstruments.Count > 0 Then
					memberFoodInstrumentSet.StateWicId = memberIssuance.StateWicId
					memberFoodInstrumentSet.AgencyID = memberIssuance.AgencyId
					memberFoodInstrumentSet.ServiceSiteId = memberIssuance.ClinicId
					memberFoodInstrumentSet.WicStatusCode = memberIssuance.WicStatusCode
					memberFoodInstrumentSet.IssuedDate = currentBenefitsIssuance.IssueDate
					memberFoodInstrumentSet.ParticipationDate = currentBenefitsIssuance.ParticipationDate
					memberFoodInstrumentSet.FirstUseDate = currentBenefitsIssuance.FDTU
					memberFoodInstrumentSet.LastUseDate = currentBenefitsIssuance.LDTU
					memberFoodInstrumentSet.PrintedFDTU = currentBenefitsIssuance.PrintedFDTU
					memberFoodInstrumentSet.PackageSize = currentBenefitsIssuance.PackageSize
					memberFoodInstrumentSet.CycleAdjust = currentBenefitsIssuance.CycleAdjust
					memberFoodInstrumentSet.Added = currentBenefitsIssuance.Added
					memberFoodInstrumentSet.Replacement = currentBenefitsIssuance.Replacement
					If Mailed Then
						memberFoodInstrumentSet.Mailed = "Y"
					Else
						memberFoodInstrumentSet.Mailed = "N"
					End If
					memberFoodInstrumentSet.UpdateRecord = "N"

					' Sorting by CertificationId ascending makes Certifications(0) the
					' lowest-numbered certification. At least one certification must exist
					' whenever a set is built for a non-compliance-buy issuance.
					memberIssuance.Certifications.Sort("CertificationId", SortDirection.Ascending)

					' Compliance-buy sets always get priority "3" and a blank subpriority,
					' whatever the certification says.
					If currentBenefitsIssuance.ComplianceBuy Then
						memberFoodInstrumentSet.Priority = "3"
						memberFoodInstrumentSet.SubPriority = ""
					Else
						memberFoodInstrumentSet.Priority = memberIssuance.Certifications(0).AssignedPriorityCode
						memberFoodInstrumentSet.SubPriority = memberIssuance.Certifications(0).AssignedSubpriorityCode
					End If

					memberFoodInstrumentSet.IsComplianceBuy = currentBenefitsIssuance.ComplianceBuy
					memberFoodInstrumentSet.AmountBreastfed = memberIssuance.AmountBreastfeedingCode

					Call memberFoodInstrumentSets.Add(memberFoodInstrumentSet)
				Else
					memberFoodInstrumentSets.Clear()
					Exit For
				End If
			Next

			Return memberFoodInstrumentSets
		Catch ex As Exception
			Throw ex
		End Try
	End Function

#Region "CreateFoodInstrumentSetForIssuance"

	''' <summary>
	''' Returns a set whose FoodInstruments are created for the combined multi-item and single-item
	''' check count, with each item split into purchase sizes and placed on those checks. When
	''' DetermineFICount yields zero checks, the set is returned without creating instruments.
	''' </summary>
	Public Function CreateFoodInstrumentSetForIssuance(ByVal benefitsIssuance As BenefitsIssuance, Optional ByVal memberIssuance As MemberIssuance = Nothing) As FoodInstrumentSet

		Dim _FoodInstrumentSet As New FoodInstrumentSet
		Dim currentItemCheckCount As Integer = 0
		Dim distributed As Boolean = False

		Try
			' Determine the number of checks and the position where each item
			' will start
			DetermineFiCount(benefitsIssuance)

			If benefitsIssuance.MultiItemCheckCount + benefitsIssuance.SingleItemCheckCount > 0 Then

				' Create Food Instrument
				Dim newFoodInstruments As WIC.FoodInstruments.FoodInstruments = CreateFoodInstruments(benefitsIssuance.MultiItemCheckCount + _
																							benefitsIssuance.SingleItemCheckCount, benefitsIssuance.LDTU)
				_FoodInstrumentSet.FoodInstruments = newFoodInstruments
				_FoodInstrumentSet.FirstUseDate = benefitsIssuance.FDTU
				_FoodInstrumentSet.PrintedFDTU = benefitsIssuance.PrintedFDTU
				_FoodInstrumentSet.OverrideReasonCode = benefitsIssuance.OverrideReason
				' Counts from the multi-item check count and is passed on with each item to
				' PlaceItemsOnChecks, so single-item checks are numbered after the multi-item
				' ones.
				currentItemCheckCount = benefitsIssuance.MultiItemCheckCount

				For Each currentBenefitsIssuanceItem As BenefitsIssuanceItem In benefitsIssuance.BenefitsIssuanceItems

					Dim purchaseSizes As WIC.FoodInstruments.ItemPurchaseSizes = GetItemPurchaseSizes(currentBenefitsIssuanceItem.FooditemID)

					' Rule "5" splits the quantity through the purchase-size list's own range
					' method and gets an empty list when the item has none.
					If currentBenefitsIssuanceItem.DistributionRule = "5" Then 'Distribute by Range
						If purchaseSizes Is Nothing Then
							purchaseSizes = New WIC.FoodInstruments.ItemPurchaseSizes
						End If
						purchaseSizes.DistributeAcrossPurchaseSizes(currentBenefitsIssuanceItem.ItemQuantity, currentBenefitsIssuanceItem.FooditemID, memberIssuance, False)
					Else
						distributed = DistributeAcrossPurchaseSizes(Convert.ToSingle(currentBenefitsIssuanceItem.ItemQuantity), purchaseSizes, currentBenefitsIssuanceItem.FooditemID, memberIssuance)
					End If

					' Clearing the instruments here makes CreateFISetsforMemberIssuance drop every
					' set for the member.
					If Not distributed Then
						_FoodInstrumentSet.FoodInstruments.Clear()
						Exit For
					End If

					PlaceItemsOnChecks(_FoodInstrumentSet, currentBenefitsIssuanceItem, _
														 benefitsIssuance.IssueDate, purchaseSizes, benefitsIssuance.MultiItemCheckCount, _
														 benefitsIssuance.SingleItemCheckCount, currentItemCheckCount)

				Next

				' Compress the check items into 1 row for multiple purchase sizes
				_FoodInstrumentSet.CompressCheckItems()

				' Do check maximum quantity for each check
				' if an item's total exceeds the maximum on the check
				' the item will spill over to a second check
				If Not mIssuanceType = IssuanceTypeEnum.EBT And Not mIssuanceType = IssuanceTypeEnum.DirectDistribution Then
					' Only check and voucher issuance splits items over the per-check maximum; EBT
					' and direct distribution skip this step.
					CheckMaximumItemsOnCheck(_FoodInstrumentSet)
				End If
			End If

			Return _FoodInstrumentSet
		Catch ex As Exception
			Throw ex
		End Try

	End Function

#End Region ' CreateFoodInstrumentSetForIssuance

#Region "DetermineFICount"

	''' <summary>
	''' Sets each item's ItemQuantity, then writes MultiItemCheckCount and SingleItemCheckCount onto
	''' the issuance. mProrateErrFoodItems is rebuilt on every call and lists the items whose
	''' prorated quantity came out zero.
	''' </summary>
	Private Sub DetermineFICount(ByVal benefitsIssuance As BenefitsIssuance)
		Dim checkCount As Integer
		Dim instrumentCount As Decimal
		Dim directShipCount As Integer = 0
		Dim proratedFlg As Integer = 0
		Dim directShipReq As Boolean = False

		Try
			mProrateErrFoodItems = New ArrayList
			For Each itm As BenefitsIssuanceItem In benefitsIssuance.BenefitsIssuanceItems
				' Under EBT a direct-ship item is forced onto distribution rule "4", which gives
				' it its own single-item check.
				If mIssuanceType = IssuanceTypeEnum.EBT AndAlso itm.DirectShip Then
					itm.DistributionRule = "4"
					If Not directShipReq Then directShipReq = True
				End If

				' Package size "0" or a non-proratable item keeps the full prescribed quantity.
				If benefitsIssuance.PackageSize = "0" OrElse Not itm.CanProrate Then
					itm.ItemQuantity = itm.PrescribedQuantity
				Else
					proratedFlg = ProrateFoodItem(itm, benefitsIssuance.PackageSize)
					' A zero quantity is an error unless ProrateFoodItem returned 2, the proration
					' rule that zeroes a quantity on purpose.
					If itm.ItemQuantity = 0 And Not proratedFlg = 2 Then
						If mProrateErrFoodItems Is Nothing Then mProrateErrFoodItems = New ArrayList
						mProrateErrFoodItems.Add(itm.FooditemID)
					End If
				End If

				Select Case itm.DistributionRule
					' This is a string range, so any rule that sorts between "1" and "2" lands
					' here. The count needed is ceiling of quantity over the per-check maximum,
					' and the largest over all items wins: a quantity of 5 with a maximum of 2
					' needs 3 checks.
					Case "1" To "2"
						If itm.MaxQtyOnCheck = 0 Then
							instrumentCount = 0
						Else
							instrumentCount = Math.Ceiling(itm.ItemQuantity / itm.MaxQtyOnCheck)
						End If

						If instrumentCount > checkCount Then
							checkCount = CInt(instrumentCount)
						End If
					' Fixed-position items raise the count to their CheckNumber, and a position of
					' zero still needs at least one check.
					Case "3", "5"
						If itm.CheckNumber > checkCount Then
							checkCount = itm.CheckNumber
						ElseIf checkCount = 0 Then
							' Check count will be zero if the formula check is put on the first check, which
							' is the position that item was distributed to more than 1 check.
							checkCount = 1
						End If
					' Rule "4" items each get their own single-item checks: one for a direct-ship
					' item, otherwise the ceiling as above. These counts add up across items
					' instead of taking the maximum.
					Case "4"
						If itm.MaxQtyOnCheck = 0 Then
							instrumentCount = 0
						ElseIf itm.DirectShip Then
							instrumentCount = 1
						Else
							instrumentCount = Math.Ceiling(itm.ItemQuantity / itm.MaxQtyOnCheck)
						End If

						itm.RequiredSingleItemChecks = CInt(instrumentCount)
						directShipCount += instrumentCount
				End Select
			Next

			' Vouchers with a per-period count use exactly that many multi-item instruments and no
			' single-item ones.
			If mIssuanceType = IssuanceTypeEnum.Vouchers And GetVouchersPerPeriod() > 0 Then
				benefitsIssuance.MultiItemCheckCount = GetVouchersPerPeriod()
				benefitsIssuance.SingleItemCheckCount = 0
			ElseIf mIssuanceType = IssuanceTypeEnum.EBT Then
				If checkCount > 0 Then
					benefitsIssuance.MultiItemCheckCount = 1
				Else
					benefitsIssuance.MultiItemCheckCount = 0
				End If

				If directShipReq Then
					benefitsIssuance.SingleItemCheckCount = directShipCount
				Else
					benefitsIssuance.SingleItemCheckCount = 0
				End If
			Else
				benefitsIssuance.MultiItemCheckCount = checkCount
				benefitsIssuance.SingleItemCheckCount = directShipCount
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Scales the prescribed quantity by package size: "1" gives 75%, "2" gives 50% and "3" gives
	''' 25%, each rounded up, and any other size keeps it whole. For 10 units, "1" gives
	''' ceiling(7.5) = 8 and "2" gives 5. Returns the food item's proration rule when its minimum
	''' applied, otherwise 0.
	''' </summary>
	Function ProrateFoodItem(ByVal BenefitsIssuanceItem As BenefitsIssuanceItem, ByVal PackageSize As String) As Integer
		Dim minFlg As Integer = 0
		Dim itm As FoodItem
		Dim prorateQty As Decimal
		Dim ProrateCheckCount As Decimal
		Dim tmpPPS As WIC.FoodInstruments.ItemPurchaseSizes
		Dim wrkPS As Integer

		Try
			tmpPPS = GetItemPurchaseSizes(BenefitsIssuanceItem.FooditemID)
			wrkPS = CInt(BenefitsIssuanceItem.PrescribedQuantity)

			Select Case PackageSize
				Case "1"
					prorateQty = Math.Ceiling(wrkPS * 0.75)
				Case "2"
					prorateQty = Math.Ceiling(wrkPS * 0.5)
				Case "3"
					prorateQty = Math.Ceiling(wrkPS * 0.25)
				Case Else
					prorateQty = Math.Ceiling(wrkPS)
			End Select

			itm = ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodItem(BenefitsIssuanceItem.FooditemID)

			If Not itm Is Nothing Then
				' Below the item's minimum, rule 1 raises the quantity to that minimum and rule 2
				' zeroes it.
				If itm.UseMinimumProrationQty AndAlso CDbl(prorateQty) < itm.MinimumProrationQty Then

					Select Case itm.ProrationRule
						Case 1
							prorateQty = CDbl(itm.MinimumProrationQty)
						Case 2
							prorateQty = 0
					End Select

					minFlg = CInt(itm.ProrationRule)
				End If
			End If

			' Steps upward from the prorated quantity to the full prescribed amount and keeps the
			' first value CanDistribute can build exactly from purchase sizes. If none fits,
			' ItemQuantity is not set here.
			For ProrateCheckCount = prorateQty To Int(wrkPS)
				If CanDistribute(CInt(ProrateCheckCount), tmpPPS) Then
					BenefitsIssuanceItem.ItemQuantity = ProrateCheckCount
					Exit For
				End If
			Next
		Catch ex As Exception
			Throw ex
		End Try
		Return minFlg
	End Function

	''' <summary>
	''' Tells whether QtyToDistribute can be made from whole units of the given purchase sizes,
	''' leaving the chosen unit counts in each size's RequiredUnits. Formerror holds the result, and
	''' True means an exact split was found.
	''' </summary>
	Private Function CanDistribute(ByVal QtyToDistribute As Integer, ByVal ItemPurchaseSizes As WIC.FoodInstruments.ItemPurchaseSizes) As Boolean

		Dim i As Integer
		Dim ii As Integer
		Dim j As Integer
		Dim tmpqty As Single
		Dim remainingQty As Single
		Dim Formerror As Boolean

		Try
			j = ItemPurchaseSizes.Count - 1

			For i = 0 To j
				' -99 marks a size whose unit count is not chosen yet.
				ItemPurchaseSizes.Item(i).RequiredUnits = -99
			Next i

			Formerror = False
			' A single size is taken at once when ten times the quotient leaves no remainder mod
			' 10. For example, 12 over size 4 gives 30, which passes, while 12 over size 5 gives
			' 24, which does not.
			For i = 0 To j
				If (QtyToDistribute / ItemPurchaseSizes.Item(i).Quantity * 10) _
					 Mod 10 = 0 Then
					ItemPurchaseSizes.Item(i).RequiredUnits = QtyToDistribute / ItemPurchaseSizes.Item(i).Quantity
					Formerror = True
					Exit For
				End If
			Next i

			' Otherwise a greedy search runs with backtracking, in list order. Each size takes as
			' many units as fit and the rest moves on to the next size; at the end of the list an
			' earlier count is lowered by one and the search resumes from its saved
			' WorkingQuantity. For 10 with sizes 4 then 3, the search first tries 2×4, leaving 2
			' with nothing to fill it, then backs off to 1×4 and finds 2×3.
			If Not Formerror Then
				tmpqty = QtyToDistribute
				remainingQty = 0
				ii = 0
				While ii <= j
					If ItemPurchaseSizes.Item(ii).RequiredUnits = -99 Then
						ItemPurchaseSizes.Item(ii).RequiredUnits = Int(CSng(tmpqty) / ItemPurchaseSizes.Item(ii).Quantity)
					End If
					remainingQty = tmpqty - CInt(ItemPurchaseSizes.Item(ii).RequiredUnits * ItemPurchaseSizes.Item(ii).Quantity)
					ItemPurchaseSizes.Item(ii).WorkingQuantity = CInt(tmpqty)
					If remainingQty = 0 Then
						Formerror = True
						Exit While
					End If

					If ItemPurchaseSizes.Item(ii).RequiredUnits = 0 Then
						If ii < j Then
							ii = ii + 1
							tmpqty = remainingQty
						Else
							' Clears every size after the first, then retries with one fewer unit
							' of the first size, or stops when it has none left to remove.
							For ii = j To 1 Step -1
								ItemPurchaseSizes.Item(ii).RequiredUnits = -99
							Next
							ii = 0
							If ItemPurchaseSizes.Item(ii).RequiredUnits > 0 Then
								ItemPurchaseSizes.Item(ii).RequiredUnits = ItemPurchaseSizes.Item(ii).RequiredUnits - 1
								tmpqty = ItemPurchaseSizes.Item(ii).WorkingQuantity
							Else
								Exit While
							End If
						End If
					Else
						If remainingQty < ItemPurchaseSizes.Item(ii).Quantity Then
							If ii < j Then
								ItemPurchaseSizes.Item(ii).WorkingQuantity = CInt(tmpqty)
								ii = ii + 1
								tmpqty = remainingQty
							Else
								' With a remainder at the last size, that size is reset and the
								' nearest earlier size that still has units is lowered by one. The
								' search stops once it would need to go before the first size.
								ItemPurchaseSizes.Item(ii).RequiredUnits = -99
								ii = ii - 1
								If ii = -1 Then Exit While
								If ItemPurchaseSizes.Item(ii).RequiredUnits > 0 Then
									ItemPurchaseSizes.Item(ii).RequiredUnits = ItemPurchaseSizes.Item(ii).RequiredUnits - 1
								Else
									If ii = 0 Then
										Exit While
									End If
									ii = ii - 1
									If ItemPurchaseSizes.Item(ii).RequiredUnits > 0 Then
										ItemPurchaseSizes.Item(ii).RequiredUnits = ItemPurchaseSizes.Item(ii).RequiredUnits - 1
									ElseIf ii = 0 Then
										Exit While
									End If
								End If
								tmpqty = ItemPurchaseSizes.Item(ii).WorkingQuantity
							End If
						Else
							ii = ii + 1
							tmpqty = remainingQty
						End If
					End If
				End While
			End If

			Return Formerror
		Catch ex As Exception
			Throw ex
		End Try

	End Function

#End Region

#Region "Properties"

	Private mResourceManager As New WIC.Common.ResourceManager
	Private mErrMsgSent As Boolean = False
	Private mHouseholdHasPendingIssuancesToAlignTo As Boolean = False
	Private mGenerateNotice4MomOfInfantReceivingMoreThanMaxAmountOfFormula As Boolean = False
	Private mGeneratedNotice4MomOfInfants4IssueBenefits As Boolean = False
	Public mPrintInEligibleMomNotice As Boolean = False
	Private mFoodInfo As New WIC.FoodInstruments.FoodInfo
	Public mHasVoidedFoodInstruments As Boolean = False
	Private mCancelIssuance As Boolean = False
	Private mCanManuallyCycleAdjust As Boolean = False
	''' <summary>
	''' Household sets already issued, which GetBenefitToXfer searches for one that is valid today.
	''' </summary>
	Private mHHIssuedFiSetListItems As New FoodInstrumentSetListItems
	Private mPossibleFISetListItems As New FoodInstrumentSetListItems
	Private mCycleAdjustRange As New FoodInstrumentSetListItems.DateRange
	Private mShowMaxBenefits As Boolean = False
	Private mIssuanceNumber As String = String.Empty
	''' <summary>
	''' Chooses the counting branch in DetermineFICount and whether CheckMaximumItemsOnCheck runs.
	''' </summary>
	Private mIssuanceType As IssuanceTypeEnum = IssuanceTypeEnum.Checks


#End Region

End Class

#End Region
