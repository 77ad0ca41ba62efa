' Dialog for entering or viewing the scheduled date of a vendor training occurrence held in
' mOccurence. On load, the occurrence type chooses the caption, icon and help keyword, and in View
' mode the stored schedule is fetched from the vendor service and the date control is locked. In
' edit use, OK validates the date, sends a TrainingScheduledItem as XML to the service, replaces
' mOccurence with the returned event and then opens the invitation letter dialog. In view-only
' use, OK reopens the letter for the item loaded at start-up.
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports System.IO
Imports System.Configuration

Public Class frmScheduledTrainingDate
    Inherits WIC.Windows.Vendor.frmDialogBase

    Private Const PrintCaption As String = "&Print"
    Private Const CloseCaption As String = "Close"
    Private Const EnterKey As String = "13"

    ''' <summary>
    ''' Shared by every Verify call, which clears it first so rules from an earlier attempt never
    ''' linger.
    ''' </summary>
    Protected mBrokenRules As New Rules
    Protected mResourceManager As New ResourceManager

    ''' <summary>
    ''' Filled only by OnFormLoad in View mode; the view-only branch of btnOK_Click passes it to
    ''' ShowLetter.
    ''' </summary>
    Dim mTrainingScheduledItem As TrainingScheduledItem

    ''' <summary>
    ''' False after a save, true after a reprint, so the caller can tell through IsPrint which
    ''' action closed the dialog.
    ''' </summary>
    Private mIsPrint As Boolean

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mVendorInfo = vendorInfo

    End Sub

#Region " Properties "

    Public Property IsPrint() As Boolean
        Get
            Return mIsPrint
        End Get
        Set(ByVal value As Boolean)
            mIsPrint = value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is a path relative to the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Throws FormVerificationException when the date is empty, so OnOk_Click stops before anything
    ''' is sent to the service. The rule text fills the label into the resource message and carries
    ''' the control's Tag.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        ClearHalo()
        If (uccTrainingDate.Value Is DBNull.Value) Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Validation, mResourceManager.GetString(10032D).Replace("{Control Label}", lblTrainingDate.Text), "", CType(uccTrainingDate.Tag, String))
        End If

        If (mBrokenRules.Count > 0) Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    Friend Function MapURL(ByVal Url As String) As String

        ' Only the file name of Url is kept. For example, "c:\temp\letter.xml" becomes
        ' "letter.xml" joined onto the Wic.ServicesURL setting.
        Return Path.Combine(ConfigurationManager.AppSettings("Wic.ServicesURL"), Path.GetFileName(Url))


    End Function

    Protected Overridable Sub OnOk_Click()
        Verify()

        Dim ActivityItem As New VendorEvent
        Dim xml As String = String.Empty
        Dim vendorEventTypeId As String = String.Empty

        ' Types 40, 42, 44 and 19 map to a training type. Any other type leaves vendorEventTypeId
        ' empty.
        Select Case (mOccurence.Type)
            Case Is = 40
                vendorEventTypeId = CStr(WIC.Vendor.TrainingTypeEnum.Training)
            Case Is = 42
                vendorEventTypeId = CStr(WIC.Vendor.TrainingTypeEnum.GroupTraining)
            Case Is = 44
                vendorEventTypeId = CStr(WIC.Vendor.TrainingTypeEnum.TrainingEngagement)
            Case Is = 19
                vendorEventTypeId = CStr(WIC.Vendor.TrainingTypeEnum.TrainingSession)
        End Select

        Dim ti As New TrainingScheduledItem()
        With ti
            .TrainingType = vendorEventTypeId
            .EventDate = mOccurence.StartDate
            .Description = mOccurence.Description
            .EventType = CStr(mOccurence.Type)
            .VendorId = mOccurence.VendorId
            .ScheduledDate = CDate(uccTrainingDate.Value)
            ' The fiscal year follows the newly chosen scheduled date, not the occurrence's event
            ' date.
            .FiscalYear = CStr(WIC.Common.Utilities.GetFiscalYearForDate(ti.ScheduledDate))
        End With

        Dim translator As New Translator()
        translator.toXML(ti, xml)

        Dim SaveTrainingResponse As String
        SaveTrainingResponse = ServiceAgents.ServiceInstance.VendorServices().SaveScheduledTraining(xml)

        ' The service replies with the saved event as XML. Replacing mOccurence lets ShowLetter
        ' and the caller see the saved state.
        translator.fromXML(SaveTrainingResponse, ActivityItem)

        mOccurence = ActivityItem

        Me.ShowLetter(ti)


    End Sub

    Private Sub ShowLetter(ByVal trainingScheduledItem As TrainingScheduledItem)
        ' Created before the Try so that Finally disposes it even when the Select exits early.
        Dim letter As New frmSendLetters(mOccurence, mVendorInfo, VendorLetterTypeEnum.TrainingInvitation, "", Nothing)
        Try
            letter.TrainingScheduledItem = trainingScheduledItem
            letter.NewOccurenceStartDate = mOccurence.StartDate
            letter.Mode = Me.Mode

            ' A letter is shown only for types 40, 42 and 44. For example, a type 19 session is
            ' saved above but returns here without a letter.
            Select Case (mOccurence.Type)
                Case Is = 40
                    letter.VendorLetterType = VendorLetterTypeEnum.TrainingInvitation
                Case Is = 42
                    letter.VendorLetterType = VendorLetterTypeEnum.GroupTrainingInvitationtoVendor
                Case Is = 44
                    letter.VendorLetterType = VendorLetterTypeEnum.TrainingEngagementInvitation
                Case Is = 41
                    Exit Sub
                Case Is = 43
                    Exit Sub
                Case Else
                    Exit Sub
            End Select

            letter.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            letter.Dispose()
        End Try
    End Sub

    Private Sub frmScheduledTrainingDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Try
            ' In Update mode the date becomes editable and Enter triggers OK.
            If (Me.Mode = FormModeTypeEnum.Update) Then
                uccTrainingDate.Enabled = True
                Me.AcceptButton = Me.btnOK
            End If
            OnFormLoad()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' DialogResult is set only after the action succeeds. A verification or service error
            ' goes to HandleException and the dialog stays open.
            If (Not IsViewOnly) Then
                OnOk_Click()
                mIsPrint = False
                Me.DialogResult = DialogResult.OK
            Else
                ShowLetter(mTrainingScheduledItem)
                mIsPrint = True
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Protected Overridable Sub OnFormLoad()
        Dim resourceManager As New ResourceManager
        ' The caption is the dictionary description of the occurrence type code.
        Me.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Vendor, CStr(mOccurence.Type), False)
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VPP_Windows, WIC.Common.HelpIntegration.MainExecutableModeEnum.Standalone)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Dim OccurenceType As Integer
        ' Only types 40, 42 and 44 get their own icon and help keyword. Other types keep the
        ' form's defaults.
        Select Case (mOccurence.Type)
            Case Is = 40
                Me.Icon = resourceManager.GetIcon(4072D)
                HelpProvider1.SetHelpKeyword(Me, "26600")
            Case Is = 42
                Me.Icon = resourceManager.GetIcon(4074D)
                HelpProvider1.SetHelpKeyword(Me, "38800")
            Case Is = 44
                Me.Icon = resourceManager.GetIcon(4073D)
                HelpProvider1.SetHelpKeyword(Me, "27700")

            Case Is = 31
                OccurenceType = 1
            Case Is = 33
                OccurenceType = 2
            Case Is = 35
                OccurenceType = 3
            Case Is = 39
                OccurenceType = 4
        End Select

        ' View mode turns OK into Print and Cancel into Close, and makes Close the Enter-key
        ' button.
        If (Mode = FormModeTypeEnum.View) Then


            Dim translator As New Translator
            mTrainingScheduledItem = New TrainingScheduledItem
            btnOK.Text = PrintCaption
            btnCancel.Text = CloseCaption
            Me.AcceptButton = Me.btnCancel

            ' The item is looked up by vendor id and occurrence id, then its date is shown
            ' read-only.
            translator.fromXML(ServiceAgents.ServiceInstance.VendorServices.GetTrainingScheduledByEventID(Me.mVendorInfo.Vendor.VendorId, mOccurence.OccurenceID), mTrainingScheduledItem)
            translator = Nothing

            uccTrainingDate.Value = mTrainingScheduledItem.ScheduledDate
            uccTrainingDate.Enabled = False

        End If

    End Sub

End Class
