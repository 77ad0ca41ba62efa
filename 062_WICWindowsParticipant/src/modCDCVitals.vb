' Records certification-step outcomes, rewrites food prescriptions from per-period quantity edits,
' and resets a mother's category and default food package after an infant's breastfeeding change.
' CertHistoryManager sends a step's Y/N flag to the participant service for the open certification
' or mid-certification record, then mirrors it on the participant's history control.
' clsAlterPrescription is filled by repeated ChangeFoodQty calls keyed by last date to use, and
' can optionally be given a formula to propagate through SetFormulaForPropogation and
' RemoveFoodID. Save then writes each period and cascades the last added item into later infant
' prescriptions. DebugValue gathers short markers showing how far Save and CascadeChanges got,
' while AlterBfAmt works on its own, deriving the mother's status from all her postpartum infants.
Imports WIC.Common
Imports WIC.Common.Interfaces
Imports WIC.Security

Public Class CertHistoryManager

    ''' <summary>
    ''' Each guard below returns without error, so a missing participant, a missing history control,
    ''' no open certification, or an unrecognised history type leaves both the database and the
    ''' control untouched.
    ''' </summary>
    Public Sub UpdateCertHistory(ByRef Participant As WIC.Participant.Participant, ByVal CertStepType As String, ByVal CertificationStepTypeEnum As WIC.Participant.CertificationStepTypeEnum, ByVal CertStepValue As Boolean)

        Try

            If (Participant Is Nothing) Then
                Exit Sub
            End If

            If (Participant.CertHistoryControl Is Nothing) Then
                Exit Sub
            End If

            'added code in response to WIC-3275 defect to prevent writing Cert History data to database after finalized Cert History process
            If (Not Participant.IsCertificationInProcess() And Not Participant.IsMidCertificationAssessmentInProcess()) Then
                Exit Sub
            End If

            ' The record id comes from the control field that matches the history type:
            ' CertificationId for a certification, MidCertificationId for a mid-certification
            ' assessment.
            Dim CertHistoryId As Integer
            If Participant.CertHistoryControl.CertHistoryType Is Nothing Then
                Exit Sub
            ElseIf Participant.CertHistoryControl.CertHistoryType = WIC.Common.Enums.CGSMode.Certification Then
                CertHistoryId = Participant.CertHistoryControl.CertificationId
            ElseIf Participant.CertHistoryControl.CertHistoryType = WIC.Common.Enums.CGSMode.MidCertificationAssessment Then
                CertHistoryId = Participant.CertHistoryControl.MidCertificationId
            Else
                Exit Sub
            End If

            Dim CertStepFlag As String
            If CertStepValue Then
                CertStepFlag = "Y"
            Else
                CertStepFlag = "N"
            End If

            ' The service receives the step as a "Y" or "N" string, together with the current
            ' staff member's identity name, the local time as text and the machine id.
            ServiceAgents.Instance.ParticipantServicesAgent.UpdateCertStepInCertHistory( _
                CertHistoryId, _
                Participant.CertHistoryControl.CertHistoryType, _
                CertStepType, _
                CertStepFlag, _
                WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Identity.Name, _
                System.DateTime.Now.ToString, _
                WIC.Common.Utilities.GetMachineId)


            ' The control is updated only after the service call returns, so if the call throws,
            ' the in-memory step status stays as it was and the exception reaches the caller.
            Participant.CertHistoryControl.SetCertStepStatus(CertificationStepTypeEnum, CertStepValue)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class

''' <summary>
''' Collects quantity changes per benefit period and applies them to stored prescriptions on Save;
''' changes are added first and Save is called once, because Save removes matched entries from each
''' period's quantities as it goes.
''' </summary>
Public Class clsAlterPrescription
    Public StateWicID As String
    ''' <summary>
    ''' Keyed by last date to use, so Save handles periods in ascending date order.
    ''' </summary>
    Public dicPeriods As New SortedDictionary(Of Date, clsBenefitPeriod)
    ''' <summary>
    ''' Formula to be replaced in cascaded infant prescriptions; the default 0 means no replacement,
    ''' and CascadeChanges recalculates formula instead.
    ''' </summary>
    Public RemoveFoodID As Integer = 0
    Dim mPropogationFoodItemID As Integer
    Dim mPropogationParticipant As WIC.Participant.Participant
    Public DebugValue As String = ""

    Sub New(ByVal StateWicID As String)

        Me.StateWicID = StateWicID
    End Sub
    ''' <summary>
    ''' The first call for a given ldtu creates the period and requires fdtu and prescriptionDate;
    ''' later calls for the same ldtu ignore those two and add qty to the food's running total, so
    ''' calls of 3 and then -3 leave 0, which makes Save drop that item.
    ''' </summary>
    Public Sub ChangeFoodQty(ByVal ldtu As Date _
                           , ByVal fdtu As Date _
                           , ByVal foodItemID As Integer _
                           , ByVal qty As Decimal _
                           , ByVal prescriptionDate As Date _
                           )
        If Not dicPeriods.ContainsKey(ldtu) Then
            If fdtu = Date.MinValue Then
                Throw New Exception("First Date To Use is required.")
            End If
            If prescriptionDate = Date.MinValue Then
                Throw New Exception("Prescription Date is required.")
            End If
            dicPeriods.Add(ldtu, New clsBenefitPeriod(ldtu, fdtu, foodItemID, qty, prescriptionDate))
        Else
            dicPeriods(ldtu).AddFoodQty(foodItemID, qty)
        End If

    End Sub
    ''' <summary>
    ''' Stores the participant whose later prescriptions Save cascades into; without it Save skips
    ''' the cascade.
    ''' </summary>
    Public Sub SetFormulaForPropogation(ByVal foodItemID As Integer, ByVal p As WIC.Participant.Participant)
        mPropogationFoodItemID = foodItemID
        mPropogationParticipant = p
    End Sub
    ''' <summary>
    ''' For each period, loads the prescription for the period's prescription date, merges the
    ''' edited quantities, and saves it under the later of first date to use and prescription date,
    ''' copying it to a new record when that date differs from the loaded one.
    ''' </summary>
    Public Sub Save(ByVal LastGridDate As Date)
        ' Ends up holding the last new item added across all periods; only this item is cascaded.
        Dim NewFoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem = Nothing
        DebugValue = "SA:"
        For PeriodCount As Integer = 0 To dicPeriods.Values.Count - 1
            DebugValue = DebugValue & PeriodCount & ","

            Dim Per As clsBenefitPeriod = dicPeriods.Values(PeriodCount)
            ' The prescription is looked up by the period's prescription date, not by its first
            ' date to use.
            Dim FoodPrescription As WIC.FoodInstruments.FoodPrescription = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescription(StateWicID, Per.PrescriptionDate)

            ' Runs backwards so RemoveAt does not shift items not yet visited; matched foods leave
            ' dicFoodQty, so whatever remains afterwards is not yet on the prescription.
            For i As Integer = FoodPrescription.FoodPrescriptionItems.Count - 1 To 0 Step -1
                Dim dr As WIC.FoodInstruments.FoodPrescriptionItem = FoodPrescription.FoodPrescriptionItems(i)
                If Per.dicFoodQty.ContainsKey(dr.FoodItemId) Then
                    If Per.dicFoodQty(dr.FoodItemId).Qty = 0 Then
                        FoodPrescription.FoodPrescriptionItems.RemoveAt(i)
                    Else
                        dr.ItemQuantity = Per.dicFoodQty(dr.FoodItemId).Qty
                    End If
                    Per.dicFoodQty.Remove(dr.FoodItemId)
                End If
            Next
            DebugValue = DebugValue & "SB:"
            ' Leftover foods become new items only when their total is positive; a zero or
            ' negative total for a food not already prescribed is dropped.
            For Each pfim As clsBenefitPeriod.FoodQty In Per.dicFoodQty.Values
                If pfim.Qty > 0 Then
                    Dim f As New WIC.FoodInstruments.FoodPrescriptionItem
                    f.FoodItemId = pfim.FoodItemID
                    f.ItemQuantity = pfim.Qty
                    f.PrescriptionDate = Per.PrescriptionDate
                    f.StateWicId = StateWicID
                    NewFoodPrescriptionItem = f
                    FoodPrescription.FoodPrescriptionItems.Add(f)
                End If
            Next
            DebugValue = DebugValue & "SC:"
            ' A first date to use in the past is moved to today, and this also changes the period
            ' object itself.
            If Per.FDTU < Today() Then
                Per.FDTU = Today()
            End If
            DebugValue = DebugValue & "SD:"
            Dim SaveThisPrescription As WIC.FoodInstruments.FoodPrescription
            Dim AlreadySaved As Boolean = False
            ' Example: prescription date on day 1 and first date to use on day 10 give day 10, so
            ' the day 1 prescription is copied to a day 10 record; when both give the date the
            ' prescription was loaded under, it is saved in place.
            Dim MakeNewPrescriptionFDTU As New Date(Math.Max(Per.FDTU.Ticks, Per.PrescriptionDate.Ticks))
            If FoodPrescription.PrescriptionDate <> MakeNewPrescriptionFDTU Then
                SaveThisPrescription = CType(FoodPrescription.Copy, WIC.FoodInstruments.FoodPrescription)
                SaveThisPrescription.PrescriptionDate = MakeNewPrescriptionFDTU
                ' The copy, each of its items and each item's reason codes are re-dated and passed
                ' through ConvertToNewObject, so every row of the copy carries the new
                ' prescription date.
                WIC.Common.modDBHelper.ConvertToNewObject(SaveThisPrescription)
                For Each pitem As WIC.FoodInstruments.FoodPrescriptionItem In SaveThisPrescription.FoodPrescriptionItems
                    pitem.PrescriptionDate = SaveThisPrescription.PrescriptionDate
                    WIC.Common.modDBHelper.ConvertToNewObject(pitem)
                    DebugValue = DebugValue & "SD0:"
                    If Not pitem.ReasonCodes Is Nothing Then
                        For Each prscnitm As WIC.FoodInstruments.FoodPrescriptionItemReason In pitem.ReasonCodes
                            prscnitm.PrescriptionDate = pitem.PrescriptionDate
                            WIC.Common.modDBHelper.ConvertToNewObject(prscnitm)
                            DebugValue = DebugValue & "SD0a:"
                        Next
                    End If
                Next

                DebugValue = DebugValue & "SD1:"
                Dim AnyExistingPrescriptionAlready As WIC.FoodInstruments.FoodPrescription
                ' A prescription already stored under the target date is deleted first, so the
                ' copy saved below is the only one for that date.
                AnyExistingPrescriptionAlready = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodPrescription(StateWicID, SaveThisPrescription.PrescriptionDate)
                If Not AnyExistingPrescriptionAlready Is Nothing AndAlso Not AnyExistingPrescriptionAlready.FoodPrescriptionItems Is Nothing Then
                    ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(StateWicID, SaveThisPrescription.PrescriptionDate)
                End If
            Else
                DebugValue = DebugValue & "SE:"
                'continue with the FoodPrescription as is since no need to create a copy of it, i.e. there is only one already and it has the prescription date that we need
                AlreadySaved = True
                SaveThisPrescription = FoodPrescription
            End If
            DebugValue = DebugValue & "SF"
            ' An empty copy is never saved, and an empty in-place prescription is deleted, so
            ' removing every item leaves no prescription for that date.
            If SaveThisPrescription.FoodPrescriptionItems.Count = 0 Then
                'This section triggers when someone changes breast fed modifier, received more than maximum formula for infant 
                'and instance the cert was re-opened. 
                DebugValue = DebugValue & "SG:"
                If AlreadySaved Then
                    ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(SaveThisPrescription.StateWicId, SaveThisPrescription.PrescriptionDate)
                End If
            Else
                DebugValue = DebugValue & "SH:"
                ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(SaveThisPrescription)
            End If

        Next

        'Now for cascade changes - propogation
        If Not mPropogationParticipant Is Nothing AndAlso Not NewFoodPrescriptionItem Is Nothing Then
            DebugValue = DebugValue & "SI:"
            CascadeChanges(NewFoodPrescriptionItem, LastGridDate)
        End If
    End Sub
    ''' <summary>
    ''' Walks the participant's prescriptions later than newerThanThisDate; for those whose adjusted
    ''' status is infant it swaps or recalculates formula and saves the result, and all others are
    ''' left untouched.
    ''' </summary>
    Private Sub CascadeChanges(ByVal FPIAdded As WIC.FoodInstruments.FoodPrescriptionItem, ByVal newerThanThisDate As Date)
        DebugValue = DebugValue & "C0:"
        For Each fp As WIC.FoodInstruments.FoodPrescription In mPropogationParticipant.FoodPrescriptions.GetFuturePrescriptions(newerThanThisDate)
            DebugValue = DebugValue & "C1:" & fp.PrescriptionDate
            Dim FPhasChanged As Boolean = False
            Dim calcInputData = New WIC.Windows.FoodInstruments.CalculatorInputData(mPropogationParticipant, fp.PrescriptionDate, Nothing, Nothing)
            If calcInputData.WicStatusCodeAdjusted = WIC.Common.Enums.WicStatusCode.Infant Then
                'infants only
                Dim FpiForRemovedFormula As WIC.FoodInstruments.FoodPrescriptionItem = fp.FindFoodPrescriptionItem(RemoveFoodID, False)
                Dim QtyNeeded As Decimal
                ' Replacement keeps the formula amount: the removed formula's quantity is
                ' converted to base units and back into the added formula's units. It needs
                ' RemoveFoodID set, more than one formula on the prescription, and the removed
                ' formula present.
                If RemoveFoodID > 0 AndAlso fp.NumberOfFormulas() > 1 AndAlso Not FpiForRemovedFormula Is Nothing Then
                    'calculated QtyNeeded depends on if the additional formula replace another one or not
                    'if in conjunction with BF modifier change we are adding by replacement, then retain the total qty of formulas, otherwise calculate max
                    DebugValue = DebugValue & "C2:"
                    fp.RemoveFoodID(RemoveFoodID)
                    Dim fromConv As New WIC.FoodInstruments.UomConverter(RemoveFoodID)
                    Dim toBase As Decimal = fromConv.ConvertFoodItemQtyToBase(FpiForRemovedFormula.ItemQuantity)
                    Dim toConv As New WIC.FoodInstruments.UomConverter(FPIAdded.FoodItemId)
                    QtyNeeded = toConv.ConvertBaseQtyToFoodItem(toBase)
                Else
                    DebugValue = DebugValue & "C3:"
                    ' Otherwise every formula is taken off and the added formula gets the
                    ' calculator's maximum quantity for this prescription date.
                    fp.RemoveAllFormula()
                    Dim fic = New WIC.Windows.FoodInstruments.FoodItemCalculator2(calcInputData, FPIAdded.FoodItemId, fp.FormulaQty(), fp.HasBabyFood())
                    QtyNeeded = fic.MaxQty()
                End If
                DebugValue = DebugValue & "C4:"
                ' The copy keeps the added item's food id but takes the computed quantity and this
                ' prescription's date.
                Dim NewFoodPrescriptionItem As WIC.FoodInstruments.FoodPrescriptionItem = FPIAdded.Copy
                NewFoodPrescriptionItem.ItemQuantity = QtyNeeded
                NewFoodPrescriptionItem.SetPrescriptionDate(fp.PrescriptionDate)
                fp.FoodPrescriptionItems.Add(NewFoodPrescriptionItem)
                FPhasChanged = True
            End If
            DebugValue = DebugValue & "C5:"
            If FPhasChanged Then
                fp = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodPrescription(fp)
            End If
            DebugValue = DebugValue & "C6:"
        Next
        DebugValue = DebugValue & "C7:"
    End Sub
    ''' <summary>
    ''' One benefit period's dates and summed quantities per food item id.
    ''' </summary>
    Public Class clsBenefitPeriod

        ''' <summary>
        ''' LDTU repeats the dictionary key in clsAlterPrescription; Save reads only FDTU and
        ''' PrescriptionDate.
        ''' </summary>
        Public FDTU, LDTU As Date
        Public PrescriptionDate As Date
        Public dicFoodQty As New Dictionary(Of Integer, FoodQty)
        ''' <summary>
        ''' Leaves dates at Date.MinValue and no quantities.
        ''' </summary>
        Sub New()
        End Sub
        Sub New(ByVal ldtu As Date _
               , ByVal fdtu As Date _
               , ByVal foodItemID As Integer _
               , ByVal qty As Decimal _
               , ByVal prescriptionDate As Date _
               )
            AddFoodQty(foodItemID, qty)
            Me.FDTU = fdtu
            Me.LDTU = ldtu
            Me.PrescriptionDate = prescriptionDate
        End Sub
        ''' <summary>
        ''' A repeated food item adds to the existing total instead of replacing it, so 2 and then
        ''' 1.5 gives 3.5.
        ''' </summary>
        Public Sub AddFoodQty(ByVal foodItemID As Integer, ByVal Qty As Decimal)
            If Not dicFoodQty.Keys.Contains(foodItemID) Then
                dicFoodQty.Add(foodItemID, New FoodQty(foodItemID, Qty))
            Else
                Dim f As FoodQty = dicFoodQty(foodItemID)
                f.Qty = f.Qty + Qty
            End If

        End Sub
        Public Class FoodQty
            Public FoodItemID As Integer
            Public Qty As Decimal

            Sub New(ByVal foodItemID As Integer, ByVal qty As Decimal)
                Me.FoodItemID = foodItemID
                Me.Qty = qty
            End Sub
        End Class
    End Class
    ''' <summary>
    ''' Re-evaluates a mother's breastfeeding category after a linked infant's change and, for staff
    ''' with food package rights, rebuilds her current and future prescriptions from the default
    ''' package.
    ''' </summary>
    Public Class AlterBfAmt
        Dim mParticipant As WIC.Participant.Participant
        Dim mMotherParticipant As WIC.Participant.Participant
        Dim ReceivingMoreThanMaximumFormulaCode As String = "5"
        Const MSGBOXTITLE As String = "Participant Folder"
        ''' <summary>
        ''' Copied onto the saved mother's member before the risk factor check.
        ''' </summary>
        Dim mInvokedByCGS As Boolean

        Public Sub New(ByRef participant As WIC.Participant.Participant, _
                        ByRef motherParticipant As WIC.Participant.Participant, _
                        ByVal InvokedByCGS As Boolean)

            mParticipant = participant
            mMotherParticipant = motherParticipant
            mInvokedByCGS = InvokedByCGS
        End Sub
        ''' <summary>
        ''' Order matters: the participant is saved before risk factors are checked and saved, and
        ''' each save replaces mMotherParticipant with the returned object, so later steps work on
        ''' the saved copy.
        ''' </summary>
        Public Sub UpdateMother()
            'First, determine if we set mother breastfeeding member level code to Breastfeeding or not
            Dim pi As WIC.Participant.PostPartumInfants = New WIC.Participant.PostPartumInfants
            ' The mother id is read from mParticipant.Child, so the participant passed in must
            ' carry a linked mother.
            pi = ServiceAgents.Instance.ParticipantServicesAgent.GetPostpartumInfants(0, mParticipant.Child.MotherStateWicId, "")
            Dim MomStillBreastfeeds As Boolean = False
            For Each ppi As WIC.Participant.PostPartumInfant In pi
                If ppi.IsCurrentlyBreastfed Then
                    MomStillBreastfeeds = True
                    Exit For
                End If
            Next
            ' Captured before the change so the message below can tell whether the category moved.
            Dim WAS_WicStatusCode As String = mMotherParticipant.WicStatus
            ' Any one currently breastfed infant makes her "B"; none, including no infants at all,
            ' makes her "N".
            mMotherParticipant.Member.WicStatusCode = If(MomStillBreastfeeds, "B", "N")
            mMotherParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(mMotherParticipant)
            'update cghc changes
            mMotherParticipant.Member.InvokedByCGS = mInvokedByCGS

            If ServiceAgents.Instance.ParticipantServicesAgent.HasChangeInRiskfactors(mMotherParticipant.Member.StateWicId) Then
                mMotherParticipant = ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(mMotherParticipant)

            End If

            Dim VendorRoleUser As Boolean = False 'data.find 164985 folder permission needs to be attached to the vendor roles
            ' Either WRITE or UPDATE access to the food package feature is enough; without either,
            ' status and risk factors are still saved but prescriptions stay as they were and no
            ' message appears.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE,
                    WIC.Security.FeatureTypeEnum.FoodPackage) Then
                VendorRoleUser = True
            ElseIf WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE,
                    WIC.Security.FeatureTypeEnum.FoodPackage) Then
                VendorRoleUser = True
            End If
            If VendorRoleUser Then
                'Remove existing food prescriptions for mom
                For i As Integer = mMotherParticipant.FoodPrescriptions.Count - 1 To 0 Step -1
                    If mMotherParticipant.FoodPrescriptions(i).PrescriptionDate >= Date.Today Then
                        ServiceAgents.Instance.FoodInstrumentServiceAgent.DeleteFoodPrescription(mMotherParticipant.StateWicId, mMotherParticipant.FoodPrescriptions(i).PrescriptionDate)
                    End If
                Next
                ' The default package is built from today and saved only when it yields at least
                ' one prescription.
                Dim dfp As New WIC.Windows.FoodInstruments.DefaultPrescripton(mMotherParticipant, Date.Today, "", False, False)
                If Not dfp.FoodPrescriptions Is Nothing AndAlso dfp.FoodPrescriptions.Count > 0 Then
                    dfp.AddToParticipantAndSave()
                End If
                ' The first message is chosen when the category differs from the value captured
                ' before the update.
                If mMotherParticipant.Member.WicStatusCode <> WAS_WicStatusCode Then
                    MsgBox("Mother's WIC category was changed." & vbCrLf & vbCrLf &
                           "A new food prescription was created based on the default food package for mom." & vbCrLf & vbCrLf &
                           "New food prescription(s) were created based on the default food package for all linked infants that had their breastfeeding amounts changed.", _
                            MsgBoxStyle.Information, MSGBOXTITLE)
                Else
                    MsgBox("A new food prescription was created based on the default food package for mom." & vbCrLf & vbCrLf &
                           "New food prescription(s) were created based on the default food package for all linked infants that had their breastfeeding amounts changed.", _
                            MsgBoxStyle.Information, MSGBOXTITLE)
                End If
            End If
        End Sub
    End Class

End Class
