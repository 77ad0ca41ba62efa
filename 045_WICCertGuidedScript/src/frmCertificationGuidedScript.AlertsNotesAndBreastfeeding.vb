' Backs the certification script form's menu items for managing household alerts and notes, and
' checks that a pregnant participant who is still breastfeeding an infant has a breastfeeding
' amount recorded. The check reads only the shared mParticipant state and reports failure through
' its return value and the cancelExit flag.
Imports DRALENIA.BPDS.Windows.Forms.Win32
Imports System.Data.SqlClient
Imports WIC.Common
Imports WIC.Utilities.Common
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.InfantFeeding
Imports WIC.InfantFeeding.InfantFeedingCommon
Imports WIC.Security
Imports WIC.LocalCache.Infant
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.DB.Assignment
Imports WIC.Participant.DB.Address
Imports WIC.Participant.DB.HealthScreening


Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Constants"
#End Region

#Region "Private Data Members"
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Delegates straight to ManageHouseholdAlerts, so any exception it raises leaves this handler.
    ''' </summary>
    Private Sub miManageAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageAlerts.Click
        ManageHouseholdAlerts()
    End Sub
    Private Sub miManageNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageNotes.Click
        ' The Finally block restores the cursor even when ManageNotes throws; the error is shown
        ' through HandleException with the form's caption.
        Cursor = Cursors.WaitCursor
        Try
            ManageNotes()
        Catch exp As Exception
            HandleException(exp, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' This function is used to validate the pregnant and breastfeeding amount. 
    ''' If the participant is pregnant and currently breastfeeding an infant 
    ''' but has no breastfeeding amount, validation fails and exit is cancelled.
    ''' </summary>
    Private Function ValidatePregnantAndBreastfeeding(Optional ByRef cancelExit As Boolean = False) As Boolean
        ' The result starts as True, and only the innermost branch sets it to False; cancelExit is
        ' only ever set to True, so when validation passes the caller's existing value is kept.
        ValidatePregnantAndBreastfeeding = True
        If mParticipant.Member.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
            ' A pregnant status with no Pregnancy record passes validation.
            If Not mParticipant.Pregnancy Is Nothing Then
                If mParticipant.Pregnancy.IsCurrentlyBreastfeedingInfant Then
                    If Not mParticipant.Pregnancy.HasBreastfeedingAmount() Then
                        ValidatePregnantAndBreastfeeding = False
                        cancelExit = True
                    End If
                End If
            End If
        End If
    End Function
End Class
