' Lets a user enter a hearing date for a vendor occurrence and save it through the vendor service,
' or view a saved hearing read-only. On load, the rescheduling flag picks the help topic and the
' title, and InitializeInterface either clears the date (add mode) or fetches the saved hearing
' and locks the field. OK runs Verify, fills mHearing, serializes it with Translator, saves it as
' a new event or as a follow-up under a parent, and replaces mOccurence with the object the
' service returns.
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS
Imports Wic.Common.HelpIntegration
Imports WIC.Common
Imports WIC.ServiceAgents
Partial Public Class frmScheduleHearingDate
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region "Declarations"
    Private mBrokenRules As New Rules
    Private mResourceManager As New ResourceManager
    Private mHearing As New Hearing()
    ''' <summary>
    ''' Chooses the title and help keyword, and marks the hearing as rescheduled only when it is
    ''' saved as a follow-up.
    ''' </summary>
    Private mIsDialogCalledForRescheduling As Boolean = False
#End Region

#Region "Constants"
    Private Const TitleReschedule As String = "Rescheduled Hearing Date"
    Private Const TitleSchedule As String = "Hearing"
    Private Const Yes As String = "Y"
    Private Const No As String = "N"
#End Region

#Region "Public Instance Constructors"

    Public Sub New(ByVal vendorInfo As VendorInfo, ByVal isDialogCalledForRescheduling As Boolean, ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mVendorInfo = vendorInfo
        mIsDialogCalledForRescheduling = isDialogCalledForRescheduling

        ' A Nothing icon leaves the form's own icon in place.
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If

    End Sub


#End Region

#Region "Public Instance Methods"
    Public Sub InitializeInterface()

        Dim mResult As String

        Dim mVendorHearing As New Hearing()
        Dim mTranslator As New Translator()


        Try

            If mIsDialogCalledForRescheduling Then
                Me.Text = TitleReschedule

            Else
                Me.Text = TitleSchedule

            End If

            ' View mode reads the hearing by mOccurence.OccurenceID, so mOccurence must be set
            ' before the form loads.
            If IsAdd Then
                Me.btnOK.Visible = True
                Me.btnCancel.Text = "Cancel"

                'Set Hearing Date to empty
                Me.uccDateOfHearing.Value = ""

            Else
                mResult = ServiceInstance.VendorServices().GetHearing(mOccurence.OccurenceID)
                mTranslator.fromXML(mResult, mVendorHearing)


                Me.uccDateOfHearing.Value = mVendorHearing.HearingDate
                Me.uccDateOfHearing.Enabled = False
                Me.btnOK.Visible = False
                Me.btnCancel.Text = "Close"
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

#Region "Private Instance Methods"
    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            Me.ClearHalo()

            'Verify that the Hearing Date is entered. This is a required field
            If Me.uccDateOfHearing.Value Is DBNull.Value Or IsDate(Me.uccDateOfHearing.Value) = False Then
                ' The resource message has its "{Control Label}" placeholder replaced by the label
                ' text, and the rule is tied to "DateOfHearing" so the field can be highlighted.
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Standard, mResourceManager.GetString(CType(10024.0, Decimal)).Replace("{Control Label}", Me.lblDateOfHearing.Text), "", "DateOfHearing"))
                Me.uccDateOfHearing.Focus()
            End If

        Catch ex As Exception
            'need to add to the broken Rules Collection so FormVerificationException can display
            mBrokenRules.Add(Rule.LevelTypeEnum.Standard, ex.Message, "", "")
        Finally
            'If there are any broken rules, throw the exception
            If mBrokenRules.Count > 0 Then
                ' Errors caught above also become rules, so any failure in Verify surfaces as this
                ' single exception.
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub
#End Region

#Region "Event Handling"

    Private Sub frmScheduleHearingDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWindows, HelpIntegration.MainExecutableModeEnum.Context)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        If mIsDialogCalledForRescheduling Then
            HelpProvider1.SetHelpKeyword(Me, "550")
        Else
            HelpProvider1.SetHelpKeyword(Me, "540")
        End If


        ' This runs after the help setup on every load; the edit-or-view choice is made by IsAdd.
        Me.InitializeInterface()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim mXML As String = ""
        Dim mVendorEvent As New VendorEvent()
        Dim mTranslator As New Translator()
        Dim mResult As String

        Me.Cursor = Cursors.WaitCursor

        Try
            ' A failed check throws here, before anything is saved, so DialogResult stays unset
            ' and the dialog remains open.
            Verify()

            mHearing.HearingDate = CDate(uccDateOfHearing.Text)
            mHearing.VendorId = mVendorInfo.Vendor.VendorId
            ' New top-level events always keep "N"; only the follow-up path below can change it to
            ' "Y".
            mHearing.Rescheduled = "N"

            ' A parent id of 0 means there is no parent, so the hearing is saved as its own event
            ' using the occurrence's start date and description.
            If mParentId = 0 Then
                Dim hearingEvent As New VendorEvent()
                mTranslator.toXML(mHearing, mXML)
                mResult = ServiceInstance.VendorServices().SaveHearingEvent(mOccurence.StartDate, mOccurence.Description, mXML)
                mTranslator.fromXML(mResult, hearingEvent)

                ' The caller can read the saved record back from mOccurence after the dialog
                ' returns OK.
                mOccurence = hearingEvent
            Else
                If mIsDialogCalledForRescheduling Then
                    mHearing.Rescheduled = "Y"
                End If

                Dim rescheduleHearing As New FollowupActivity()
                mTranslator.toXML(Me.mHearing, mXML)

                ' The follow-up is attached to mParentId, and mParentIsAnEvent tells the service
                ' what kind of record that parent is.
                mResult = ServiceInstance.VendorServices().SaveHearingFollowup(mOccurence.StartDate, mParentId, Me.mParentIsAnEvent, mXML)
                mTranslator.fromXML(mResult, rescheduleHearing)

                mOccurence = rescheduleHearing

            End If
            ' Reached only when both verification and the save succeed; otherwise HandleException
            ' reports the error and the form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.DialogResult = DialogResult.Cancel

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
