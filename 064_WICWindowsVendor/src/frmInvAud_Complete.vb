' Records the completion date of an inventory audit that ran over two visits. On load the form
' sets up help, its icon and a view-only or editable state, then reads the audit tied to
' SecondAuditEvent to prefill the date and to remember that audit's visit date. On save, Verify
' checks the date first. When adding, the occurrence is saved, and its followup activities are
' reloaded. The completed date and followup ID are then written to two audits: the second-visit
' audit, and the audit of that event's parent. SecondAuditEvent must be set before the form loads
' or saves.
Option Explicit On

Imports System.Text
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports WIC.Vendor



Public Class frmInvAud_Complete
    Inherits frmDialogBase

    Protected mResourceManager As New WIC.Common.ResourceManager
    Private mFirstAuditEvent As Occurence
    Private mSecondAuditEvent As Occurence
    ''' <summary>
    ''' Visit date of the second-visit audit, filled on load. It keeps the default DateTime when
    ''' there is no such audit or date, and Verify then applies no lower bound.
    ''' </summary>
    Private mInvAudit2AuditDate As DateTime
    Private mCloseForm As Boolean = False

    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mVendorInfo = DirectCast(vendorInfo, VendorInfo)

    End Sub
    ''' <summary>
    ''' The event whose audit is completed. Its ParentID identifies the event of the first-visit
    ''' audit, which is updated on save as well.
    ''' </summary>
    Public Property SecondAuditEvent() As Occurence
        Get
            Return mSecondAuditEvent
        End Get
        Set(value As Occurence)
            mSecondAuditEvent = value
        End Set
    End Property

    Private Sub frmInvAud_Complete_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub frmInvAuditComplete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The help file is found one folder above the application's base directory.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "25600")

            Icon = mResourceManager.GetIcon(4169)

            ' In view-only mode the date is locked, Save is hidden and Cancel becomes Close.
            If IsViewOnly Then
                uccDateCompleted.Enabled = False
                btnSave.Visible = False
                btnCancel.Text = "Close"
                btnCancel.Select()
            Else

                uccDateCompleted.Enabled = True
                btnSave.Visible = True
                btnCancel.Text = "Cancel"
            End If


            ' With no second event assigned, the date picker keeps its designer default and no
            ' visit-date bound is set.
            If Not mSecondAuditEvent Is Nothing Then

                Dim Audit As InvAudit = ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditByEventID(mSecondAuditEvent.OccurenceID)

                If Not Audit Is Nothing AndAlso Not Audit.AuditDate = Nothing Then
                    ' FormatDateTime returns a string, and the implicit conversion back drops the
                    ' time, so a visit at 14:30 is stored at midnight.
                    mInvAudit2AuditDate = FormatDateTime(Audit.AuditDate, DateFormat.ShortDate)
                End If

                If Not Audit Is Nothing AndAlso Not Audit.CompletedDate = Nothing Then
                    uccDateCompleted.Value = Audit.CompletedDate
                Else
                    ' Without a stored completion date, today is offered.
                    uccDateCompleted.Value = Today
                End If

            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Verify throws FormVerificationException when any rule fails. Nothing below runs,
            ' HandleException reports it and the dialog stays open.
            Verify()

            mCloseForm = True

            ' Only in add mode is the occurrence saved, with the completion date as its start
            ' date. The returned object replaces the local one so its OccurenceID can be used
            ' below.
            If IsAdd Then
                mOccurence.StartDate = CDate(uccDateCompleted.Value)
                mOccurence = ServiceAgents.Instance.VendorServicesAgent.SaveOccurence(mOccurence, ParentId, ParentIsAnEvent)
            End If

            'there is only one Followup-Activity for this compliance pass. To avoid modifiying more business logic
            'get the Followup-Activity from the compliance event setup the collection with one item
            If Not mOccurence Is Nothing Then
                Dim savedOccurence As Occurence = Nothing
                ' Reloaded from the service so the followup activities saved with the occurrence
                ' are attached to the local copy.
                savedOccurence = ServiceAgents.Instance.VendorServicesAgent.GetOccurenceAndActivities(mOccurence.OccurenceID)

                mOccurence.FollowupActivities = savedOccurence.FollowupActivities

            End If

            Dim auditInfo As InvAudit = ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditByEventID(mSecondAuditEvent.OccurenceID)
            ' The first-visit audit is looked up through the second event's ParentID. If either
            ' lookup returns Nothing, the assignments below throw and HandleException reports it.
            Dim auditPrevInfo As InvAudit = ServiceAgents.Instance.VendorServicesAgent.GetInventoryAuditByEventID(mSecondAuditEvent.ParentID)

            ''assign audit info for previous first audit
            auditPrevInfo.CompletedDate = CDate(uccDateCompleted.Value)
            auditPrevInfo.CompletedFollowupID = mOccurence.OccurenceID
            ''Assigning the the Audit info for First/ Second audit.
            auditInfo.CompletedDate = CDate(uccDateCompleted.Value)
            auditInfo.CompletedFollowupID = mOccurence.OccurenceID

            ' The first-visit audit is saved before the second-visit audit.
            ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(auditPrevInfo)
            ServiceAgents.Instance.VendorServicesAgent.SaveInventoryAudit(auditInfo)

            ' OK tells the caller the save completed.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Collects every failed check in one Rules list and throws once from Finally, so the user sees
    ''' all errors together.
    ''' </summary>
    Private Sub Verify()
        Dim mResourceManager As New WIC.Common.ResourceManager
        Dim ruleList As New Rules
        Try
            ClearHalo()
            ruleList.Clear()

            Dim AuditDate As DateTime

            'validate Date Audit was Completed
            If uccDateCompleted.Value Is DBNull.Value Then
                ' The resource message gets the field's label placed in its {Control Label}
                ' placeholder.
                ruleList.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024).Replace("{Control Label}", Label2.Text), "", CStr(uccDateCompleted.Tag))
            Else
                AuditDate = FormatDateTime(CDate(uccDateCompleted.Value), DateFormat.ShortDate)
            End If

            If uccDateCompleted.Value IsNot DBNull.Value Then

                If Not IsDate(AuditDate) Then
                    ruleList.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10503).Replace("{Control Label}", Label2.Text), "", CStr(uccDateCompleted.Tag))
                ElseIf AuditDate > Now.Date Then
                    ruleList.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10503).Replace("{Control Label}", Label2.Text), "", CStr(uccDateCompleted.Tag))
                ElseIf mInvAudit2AuditDate <> Nothing Then
                    Dim auditdate2 As DateTime = FormatDateTime(mInvAudit2AuditDate, DateFormat.ShortDate)

                    If AuditDate < auditdate2 Then
                        ruleList.Add(Rule.LevelTypeEnum.Error, "The Date Audit Completed must be greater than or equal to the Date of Visit for the Inventory Audit - Second Visit (Final Inventory).", "", CStr(uccDateCompleted.Tag))
                    End If
                End If

            End If

        Catch ex As Exception
            ' An unexpected error becomes a rule, so the Finally block reports it as a
            ' verification failure.
            ruleList.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If ruleList.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(ruleList)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mCloseForm = True
        Me.Close()
    End Sub
End Class
