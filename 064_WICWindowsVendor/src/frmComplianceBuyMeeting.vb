' A dialog that records a meeting date and time for a returned compliance buy. On load, new mode
' defaults the date to today and blanks the time, while other modes copy both from the
' ReturnedComplianceBuy property, which is expected to be set beforehand. OK runs Verify, which
' throws a FormVerificationException when any check fails. Otherwise OK writes the values back
' into that object, creating one if none was supplied, and sets DialogResult to OK so the caller
' can read the result.
Imports WIC.Vendor

Public Class frmComplianceBuyMeeting

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Class Scope Declarations"
    Dim mReturnedComplianceBuy As ReturnedComplianceBuy
    Dim mProgramMode As WIC.Windows.Common.FormModeTypeEnum
#End Region

#Region " Class Properties "

    Public Property ReturnedComplianceBuy() As ReturnedComplianceBuy
        Get
            Return mReturnedComplianceBuy
        End Get
        Set(ByVal Value As ReturnedComplianceBuy)
            mReturnedComplianceBuy = Value
        End Set
    End Property

    Public Property ProgramMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mProgramMode = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Every failed check is added to a Rules set instead of stopping at the first, so all problems
    ''' are reported together. Each rule carries the offending control's Tag. An unexpected
    ''' exception during checking becomes one more fatal rule.
    ''' </summary>
    Private Sub Verify()

        Dim rulBase As New DRALENIA.BPDS.Rules
        Dim strMeetingTime As String

        Try
            ClearHalo()

            If uccMeetingDate.Value Is DBNull.Value Then
                rulBase.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidDateRequired).Replace("{Control Label}", "Meeting Date"), "", CStr(uccMeetingDate.Tag))
            End If

            strMeetingTime = Convert.ToString(umeMeetingTime.Value).Trim
            If strMeetingTime.Length = 0 Then
                rulBase.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidDateRequired).Replace("{Control Label}", "Meeting Time"), "", CStr(umeMeetingTime.Tag))
            ElseIf strMeetingTime.Length < 8 Then
                rulBase.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.InvalidTimeFormat).Replace("{control label}", lblMeetingTime.Text), "", CStr(umeMeetingTime.Tag))
            End If

        Catch exp As System.Exception
            rulBase.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, exp.Message, "", "")
        Finally
            ' Throwing from Finally sends the exception to btnOk_Click's Catch, so the fields are
            ' never written and DialogResult is not set.
            If rulBase.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rulBase)
            End If
        End Try

    End Sub 'Verify

#End Region

#Region "Event Handlers"

    Private Sub frmComplianceBuyMeeting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "17500")

        Try
            Me.Text = "Meeting"
            If mProgramMode = Common.FormModeTypeEnum.NewModeType Then
                uccMeetingDate.Value = Today.Date
                umeMeetingTime.Value = String.Empty
            Else
                uccMeetingDate.Value = mReturnedComplianceBuy.MeetingDate
                umeMeetingTime.Value = mReturnedComplianceBuy.MeetingTime
            End If
        Catch excp As Exception
            HandleException(excp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Verify()

            ' An object is created only when the caller supplied none, so new mode works without a
            ' preset instance.
            If mReturnedComplianceBuy Is Nothing Then
                mReturnedComplianceBuy = New ReturnedComplianceBuy
            End If
            mReturnedComplianceBuy.MeetingDate = CDate(uccMeetingDate.Value)
            ' Convert.ToDateTime parses the masked time text. An unparsable value that passed
            ' Verify's length check throws here, before DialogResult is set.
            mReturnedComplianceBuy.MeetingTime = WIC.Common.Utilities.ConvertTimeToString(Convert.ToDateTime(umeMeetingTime.Value))

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch excp As Exception
            HandleException(excp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class 'frmComplianceBuyMeeting
