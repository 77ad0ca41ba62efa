' Opens the dialogs behind the vendor event log and applies what they return. Each method shows a
' form or calls a vendor service, then adds or syncs the resulting occurrence in tvEventLog, and
' usually raises RefreshChangesToDB so the vendor info reloads. OpenGenericDialog is the shared
' path for ordinary event forms, and OpenDocumentDialog routes through it. Renewals, waiting
' lists, monitoring visits, letters and special training each save through the service layer in
' their own flow, often followed by a frmSendLetters step. All of them read the current vendor
' from mVendorInfo, and several set a wait cursor that is restored in Finally.
Option Explicit On

Imports System.ComponentModel
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security.Classes
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.LocalCache
Imports WIC.Vendor
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor
Imports WIC.Shared
Imports WIC.Windows.Reporting

Partial Public Class ctlEvents
    Inherits ctlTabBase

#Region "Privates"

    ''' <summary>
    ''' Binds the occurrence and mode to the given form, shows it, and on OK records the result in
    ''' the tree. The form is disposed in Finally on every path, so callers must not reuse it. When
    ''' the form's precondition check fails, a message may be shown and the method returns Nothing,
    ''' which for the DialogResult enum is None (0). Only a ReturnFaPToVendor without an ancestor
    ''' returns Cancel instead. VIC defaults to -1, meaning no vendor-info change is reported.
    ''' </summary>
    Private Function OpenGenericDialog(ByVal EorF As Occurence, ByVal formMode As FormModeTypeEnum, ByVal frm As frmDialogBase, Optional ByVal VIC As VendorInfoChangedEnum = CType(-1, VendorInfoChangedEnum), Optional ByVal LockControls As Boolean = False) As DialogResult
        Try
            Dim oLastStartDate As Date
            frm.Occurence = EorF
            frm.Mode = formMode
            frm.StartPosition = FormStartPosition.CenterScreen

            If frm.CheckPreConditionsOK = False Then
                Select Case CType(EorF, Occurence).Type
                    Case EventsTypeEnum.FollowupActivity
                        If Not frm.AncestorFound Then
                            MsgBox("All violations have been assessed.", MsgBoxStyle.Information, "Follow-up Activities")
                        End If
                    Case EventsTypeEnum.Rescission
                        If Not frm.AncestorFound Then
                            MsgBox("A Rescission can only be added below a Claim, Fine, or Civil Money Penalty.", MsgBoxStyle.Information, "Follow-up Activities")
                        End If
                    Case EventsTypeEnum.Collection
                        If Not frm.AncestorFound Then
                            MsgBox("A collection can only be added below a Claim, Fine, or Civil Money Penalty.", MsgBoxStyle.Information, "Follow-up Activities")
                        End If
                    Case EventsTypeEnum.ReturnFaPToVendor
                        If Not frm.AncestorFound Then
                            MsgBox("A vendor must be in disqualified or terminated status to return a stamp.", MsgBoxStyle.Information, "Follow-up Activities")
                            Return DialogResult.Cancel
                        End If
                End Select
                ' Other event types, and the listed types when an ancestor was found, reach this
                ' return without any message.
                Return Nothing
            End If

            ' The start date is captured before the dialog opens. In Add mode it is written back
            ' after OK, so the stored occurrence keeps this date whatever the dialog changed it
            ' to.
            oLastStartDate = EorF.StartDate

            Dim dr As DialogResult = frm.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                If formMode = FormModeTypeEnum.Add Then
                    'Then we are adding
                    frm.Occurence.StartDate = oLastStartDate


                    ' The form's ParentId places the new node; a second event created by the form
                    ' is added with Integer.MinValue as its parent id.
                    tvEventLog.AddOccurence(frm.Occurence, frm.ParentId)

                    If Not frm.SecondCreatedEvent Is Nothing Then
                        tvEventLog.AddOccurence(frm.SecondCreatedEvent, Integer.MinValue)
                    End If

                    ' Only callers that passed a VIC value trigger VendorInfoHasChanged, together
                    ' with their LockControls flag; the default -1 skips it.
                    If VIC <> CType(-1, VendorInfoChangedEnum) Then
                        Me.VendorInfoHasChanged(VIC, LockControls)
                    End If
                Else
                    'Then we are editing
                    tvEventLog.SyncTreeToOccurence(frm.Occurence)
                    ' After an edit the existing node is resynced and the tree takes focus back
                    ' from the closed dialog.
                    tvEventLog.Focus()
                End If

                'If we are not view only, then refresh the vendor info.
                If formMode <> FormModeTypeEnum.View Then
                    ' This refresh passes the current vendor id, where the other methods in this
                    ' class pass an empty string.
                    RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, mVendorInfo.Vendor.VendorId)
                End If

            End If

            Return dr

        Catch ex As Exception
            ' Throw alone rethrows with the original stack trace; the Finally block still disposes
            ' the form.
            Throw
        Finally
            frm.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Saves the event through the vendor service, then opens a letter form for the saved copy and
    ''' adds that copy to the tree. The event round-trips as XML: Translator serializes VE,
    ''' SaveEvent returns the stored event as XML, and it is read into oVEconv. The tree therefore
    ''' gets the service's version, not VE. Errors are reported through HandleException instead of
    ''' propagating.
    ''' </summary>
    Private Sub OpenRenewals(ByVal VE As VendorEvent, ByVal mode As FormModeTypeEnum)
        If mode = FormModeTypeEnum.View Then Return

        Dim StoreTypeID As String
        Dim oVEconv As New VendorEvent
        Dim sxml As String = String.Empty
        Dim sEventReturned As String
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim tr As New Translator
            tr.toXML(VE, sxml)
            sEventReturned = ServiceAgents.ServiceInstance.VendorServices.SaveEvent(sxml)
            tr.fromXML(sEventReturned, oVEconv)
            ' StoreTypeId is converted to a string, so the Select below matches text such as "3"
            ' rather than numbers.
            StoreTypeID = CType(mVendorInfo.Vendor.StoreTypeId, String)

            Dim SendLetterForm As New frmSendLetters(oVEconv, mVendorInfo, VendorLetterTypeEnum.BlankDocLetter, SENDVENDORAPPLICATIONLETTERTITLE, Nothing)
            'There should be no change when initiating application letters from the events tab for new applications
            '(applications that don't need data entry boxes). Here are the storetypes and the letter that should be produced:
            '3 - Applte 
            '4 - Applty 
            '8 - Applti 
            '9 - Applbc 
            '10 - Applbk 
            'These go on automatically.
            Select Case StoreTypeID
                ' Store types not listed fall to Case Else and get the same blank-document letter
                ' as this group; for example, a store type of "7" yields BlankDocLetter.
                Case "3", "4", "8", "9", "10"
                    SendLetterForm.VendorLetterType = VendorLetterTypeEnum.BlankDocLetter
                Case "1"
                    SendLetterForm.VendorLetterType = VendorLetterTypeEnum.VA1AHSanctionLetter
                Case "5"
                    SendLetterForm.VendorLetterType = VendorLetterTypeEnum.VA1Booklet
                Case "6", "2"
                    SendLetterForm.VendorLetterType = VendorLetterTypeEnum.AnyVendorAppBooklet
                Case Else
                    SendLetterForm.VendorLetterType = VendorLetterTypeEnum.BlankDocLetter
            End Select

            SendLetterForm.ShowDialog()
            SendLetterForm.Dispose()

            ' The event was saved before the letter form opened, so it is added to the tree even
            ' if the letter dialog is cancelled.
            tvEventLog.AddOccurence(oVEconv, Integer.MinValue)

            'If we are add/edit mode, then refresh the vendor info.
            If mode <> FormModeTypeEnum.View Then
                ' Mode cannot be View here because of the early return, so this refresh always
                ' runs.
                RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, String.Empty)
            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Saves a waiting-list follow-up through VendorServicesAgent using the activity's start date,
    ''' parent and vendor, then works with the activity the service returns. The acknowledgement
    ''' letter is offered only when StatusTo matches the WaitingList status. The tree is updated
    ''' only in Add mode, so in Edit mode the save happens without a tree change. Errors go to
    ''' HandleException.
    ''' </summary>
    Private Sub OpenWaitingList(ByVal FA As FollowupActivity, ByVal mode As FormModeTypeEnum, ByVal StatusTo As String)
        If mode = FormModeTypeEnum.View Then Return

        Dim StoreTypeID As String
        Dim oFAconv As New FollowupActivity
        Dim sxml As String = String.Empty
        Dim sEventReturned As String
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim fa_returned As FollowupActivity = Nothing
            fa_returned = Instance.VendorServicesAgent.SaveWaitingList(FA.StartDate, FA.ParentID, FA.ParentIsAnEvent, FA.VendorId)

            If StatusTo = VendorStatusEnum.WaitingList Then
                StoreTypeID = CType(mVendorInfo.Vendor.StoreTypeId, String)
                ' The form is built as a blank-document letter; the next line switches it to the
                ' acknowledgement letter before it is shown.
                Dim SendLetterForm As New frmSendLetters(fa_returned, mVendorInfo, VendorLetterTypeEnum.BlankDocLetter, "Send Vendor Waiting List Letter", Nothing)
                SendLetterForm.VendorLetterType = VendorLetterTypeEnum.WaitingListAcknowledgementLetter
                SendLetterForm.ShowDialog()
                SendLetterForm.Dispose()
            End If

            If mode = FormModeTypeEnum.Add Then
                Me.tvEventLog.AddFollowupToSelectedNode(fa_returned)
            End If

        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    'Attach Document handled here
    Private Sub OpenDocumentDialog(ByVal EorF As Occurence, ByVal mode As FormModeTypeEnum, Optional ByVal parent As Occurence = Nothing, Optional ByVal parentEvent As Occurence = Nothing)
        ' View mode shows the read-only frmDocument for the occurrence's type. Other modes build
        ' frmAttachDocument with an icon from ResourceManager and the dictionary description of
        ' the Document occurrence type, linked to parent.
        Dim oDoc As frmDialogBase = Nothing
        Try
            If mode = FormModeTypeEnum.View Then
                OpenGenericDialog(EorF, mode, New frmDocument(CType(EorF.Type, EventsTypeEnum), mode))
            Else
                oDoc = New frmAttachDocument(ResourceManager.GetIcon(4156), Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.OccurenceType, CType(EventsTypeEnum.Document, String), False), EventsTypeEnum.Document, mVendorInfo, parent)
                OpenGenericDialog(EorF, mode, oDoc)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' OpenGenericDialog already disposes the form it shows. This block also disposes oDoc,
            ' covering the case where building or opening it throws first.
            If oDoc IsNot Nothing Then
                oDoc.Dispose()
                oDoc = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Records a completed monitoring visit through VendorServicesAgent and adds the returned
    ''' follow-up under the selected tree node. In any mode other than Add it does nothing, and
    ''' exceptions propagate to the caller.
    ''' </summary>
    Private Sub MarkMonitoringVisitCompleted(ByVal FA As FollowupActivity, ByVal formMode As FormModeTypeEnum)

        Try

            If formMode = FormModeTypeEnum.Add Then

                Dim fa_returned As FollowupActivity = Nothing
                fa_returned = Instance.VendorServicesAgent.SaveMonitoringVisitCompleted(FA.StartDate, FA.ParentID, FA.VendorId, FA.ParentIsAnEvent)
                If formMode = FormModeTypeEnum.Add Then
                    Me.tvEventLog.AddFollowupToSelectedNode(fa_returned)
                End If

                fa_returned = Nothing
            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Sets frmScheduleMonitoringVisit up for a single vendor (counter 1 of 1) with an empty
    ''' dsMonitoringVisit. The schedule id is 0 unless View mode loads the existing schedule through
    ''' the occurrence id. On OK in Add mode, the dialog's user and schedule id are copied onto EorF
    ''' before it is added to the tree. The dialog is disposed in Finally.
    ''' </summary>
    Private Sub OpenScheduleMonitoringVisitDialog(ByVal EorF As Occurence, ByVal formMode As FormModeTypeEnum)
        Dim smvDialog As New frmScheduleMonitoringVisit
        Try
            smvDialog.VendorCounter = 1
            smvDialog.TotalVendors = 1
            smvDialog.ScheduleID = 0
            smvDialog.dsVendors = New dsMonitoringVisit
            smvDialog.FormMode = formMode
            ' The ?. operator yields Nothing when the parent form has no icon, so Clone is not
            ' called on a null icon.
            smvDialog.Icon = Me.ParentForm.Icon?.Clone
            smvDialog.VendorID = EorF.VendorId
            smvDialog.VendorName = mVendorInfo.Vendor.TradeName
            smvDialog.Occurence = EorF


            If formMode = FormModeTypeEnum.View Then
                smvDialog.ScheduleID = EorF.OccurenceID
            End If

            Dim dr As DialogResult = smvDialog.ShowDialog()
            If dr = Windows.Forms.DialogResult.OK Then
                If formMode = FormModeTypeEnum.Add Then
                    'Then we are adding
                    EorF.UserId = smvDialog.UserId
                    ' The tree node takes its occurrence id from the schedule the dialog saved,
                    ' not from the value EorF arrived with.
                    EorF.OccurenceID = smvDialog.ScheduleID
                    tvEventLog.AddOccurence(EorF, Integer.MinValue)
                End If

                'If we are add/edit mode, then refresh the vendor info.
                If formMode <> FormModeTypeEnum.View Then
                    RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, String.Empty)
                End If
            End If
        Catch ex As Exception
            Throw
        Finally
            smvDialog.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs two dialogs: frmVendorLetterGeneration, preseeded with this vendor's id, chooses the
    ''' letter, then a frmSendLetters built from it sends it. The new occurrence is added only when
    ''' both dialogs return OK in Add mode, under ParentOccurence's id, or 0 when there is none. The
    ''' vendor refresh follows any OK from the first dialog, even if sending is cancelled.
    ''' </summary>
    Private Sub OpenLetterSentDialog(ByVal ParentOccurence As Occurence, ByVal formMode As FormModeTypeEnum)
        If formMode = FormModeTypeEnum.View Then Return
        Dim sldlg As frmVendorLetterGeneration = Nothing
        Try
            sldlg = New frmVendorLetterGeneration


            '@ All other notices should trigger the date selection dialog prior to drilling down to the vendor.  
            'Upon selection of the date and item, the system should drill down to the vendor level in order to accommodate 
            'the vendor selection of mass mailings.
            sldlg.SelectedVendorIds.Add(mVendorInfo.Vendor.VendorId)


            If sldlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Using SendLetterForm As New frmSendLetters(sldlg, mVendorInfo, ParentOccurence, SelectedItemDescription)
                    If SendLetterForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If formMode = FormModeTypeEnum.Add Then
                            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                            Dim ParentOccurenceID As Integer = 0
                            If Not ParentOccurence Is Nothing Then
                                ParentOccurenceID = ParentOccurence.OccurenceID
                            End If

                            tvEventLog.AddOccurence(SendLetterForm.NewOccurence, ParentOccurenceID)

                        End If
                    End If
                End Using

                'If we are add/edit mode, then refresh the vendor info.
                If formMode <> FormModeTypeEnum.View Then
                    RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, String.Empty)
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            ' The cursor is reset here on every path, so an exception after the wait cursor was
            ' set does not leave it on.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            If sldlg IsNot Nothing Then
                sldlg.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Add mode collects training data and saves it as a SpecialTrainingItem with VE's start date
    ''' and description. It then replaces VE with the event the service returns, sends the training
    ''' plan letter and adds that event to the tree. Other modes load the existing training by
    ''' VE.EventId into the dialog and, on OK, resend the letter in that mode and sync the tree. If
    ''' the service returns Nothing, no dialog is shown. Errors go to HandleException.
    ''' </summary>
    Private Sub ShowSpecialTrainingDialog(ByVal VE As VendorEvent, ByVal mode As FormModeTypeEnum)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim oTranslator As New Translator
        Dim lstdlg As New frmSpecialTraining

        Try
            lstdlg.VendorInfo = Me.mVendorInfo
            lstdlg.Mode = mode


            If mode = FormModeTypeEnum.Add Then
                If lstdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim objserItrn As SpecialTrainingItem = New SpecialTrainingItem
                    objserItrn.VendorId = VE.VendorId
                    objserItrn.SpecialTrainingTypeCode = lstdlg.TrainingType
                    objserItrn.ScheduleDate = lstdlg.ScheduledDate
                    objserItrn.Comments = lstdlg.TrainingDescription

                    Dim sxml As String = String.Empty
                    oTranslator.toXML(objserItrn, sxml)

                    'Change to specific recipient#SCR22066
                    Dim oSPevent As VendorEvent = New VendorEvent
                    Dim sEventReturned As String = ServiceAgents.ServiceInstance.VendorServices.SaveSpecialTraining(sxml, VE.StartDate, VE.Description)
                    oTranslator.fromXML(sEventReturned, oSPevent)

                    ' From here on VE is the saved event, so the letter and the tree node use the
                    ' service's copy rather than the caller's.
                    VE = oSPevent
                    Dim SendLetterForm As New frmSendLetters(VE, mVendorInfo, VendorLetterTypeEnum.VendorTrainingPlanLetter, "", Nothing)

                    SendLetterForm.ScheduleDate = lstdlg.ScheduledDate
                    SendLetterForm.TrainingType = lstdlg.TrainingTypeDescription
                    SendLetterForm.ShowDialog()
                    SendLetterForm.Dispose()

                    tvEventLog.AddOccurence(VE, Integer.MinValue)

                    lstdlg.Dispose()

                    Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, String.Empty)
                End If
            Else
                'FTB 1069-get data from breeze
                Dim objserItrn As SpecialTrainingItem = New SpecialTrainingItem
                Dim sEventReturned As String = ServiceAgents.ServiceInstance.VendorServices.GetSpecialTraining(VE.EventId)
                If sEventReturned IsNot Nothing Then
                    oTranslator.fromXML(sEventReturned, objserItrn)
                    lstdlg.TrainingType = objserItrn.SpecialTrainingTypeCode
                    lstdlg.TrainingDescription = objserItrn.Comments
                    lstdlg.ScheduledDate = objserItrn.ScheduleDate

                    If lstdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim SendLetterForm As New frmSendLetters(VE, mVendorInfo, VendorLetterTypeEnum.VendorTrainingPlanLetter, "", Nothing)
                        SendLetterForm.ScheduleDate = lstdlg.ScheduledDate
                        SendLetterForm.TrainingType = lstdlg.TrainingTypeDescription
                        SendLetterForm.Mode = mode
                        SendLetterForm.ShowDialog()
                        SendLetterForm.Dispose()
                        tvEventLog.SyncTreeToOccurence(VE)

                        Me.RaiseVendorInfoChanged(VendorInfoChangedEnum.RefreshChangesToDB, String.Empty)
                    End If
                End If
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' lstdlg is disposed here on every path, including when its dialog was cancelled or
            ' never shown.
            lstdlg.Dispose()
        End Try


    End Sub


#End Region

End Class
