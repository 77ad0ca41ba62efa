Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Security
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.FoodInstruments

''' <summary>
''' Dialog for the resolved date of a complaint; after OK, mOccurence holds the follow-up activity
''' returned by the save.
''' </summary>
Public Class frmComplaintResolved
    Inherits frmDialogBase

#Region " Consts "
    Private Const WindowTitle As String = "Complaint Resolved"
    Private Const CloseButton As String = "Close"
    Private Const EnterKey As String = "13"
#End Region

#Region "Data Members"
    Private mBrokenRules As New Rules
#End Region

    Public Sub New(ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If Not icon Is Nothing Then Me.Icon = icon

    End Sub

#Region " Methods "
    Friend Function MapURL(ByVal Url As String) As String

        ' Only the file name of Url is kept, so "a/b/Svc.asmx" becomes the configured base plus
        ' "Svc.asmx".
        Return System.IO.Path.Combine(System.Configuration.ConfigurationManager.AppSettings("Wic.ServicesURL"), System.IO.Path.GetFileName(Url))

    End Function

    Private Sub Initialize()

        Dim resolvedComplaintString As String

        Dim translator As New Translator
        Dim resolvedComplaint As New ResolvedComplaint

        Try

            ' View-only shows the saved date disabled, with Close as the only button.
            If Me.IsViewOnly Then
                btnOK.Visible = False                                                       ' Set the OK button to not be visible
                btnCancel.Text = Me.CloseButton                                             ' Change the button text to "Close"
                'Technically we don't need the Try/Catch block here.  I added one in case
                'a Resolved Complaint record doesn't exist.  It is not possible for this scenario
                'to arise - a Complaint (with no Resolved Complaint record) cannot be set as 'Done'.
                resolvedComplaintString = WIC.ServiceAgents.ServiceInstance.VendorServices.GetResolvedComplaint(mOccurence.OccurenceID)
                translator.fromXML(resolvedComplaintString, resolvedComplaint)
                If Not resolvedComplaint Is Nothing Then
                    uccComplaintResolvedDate.Text = resolvedComplaint.ResolvedDate
                    uccComplaintResolvedDate.Enabled = False
                End If

            Else

                ' Today as the default already passes the not-in-future rule.
                uccComplaintResolvedDate.Value = System.DateTime.Today							' Set the default value for the Date Complaint Resolved to be today.

            End If

        Catch exc As Exception
            ' Load errors are shown, not rethrown, so the form still opens.
            HandleException(exc, MyBase.Text)
        Finally
            translator = Nothing
        End Try

    End Sub
    Private Sub Verify()

        Dim rm As New ResourceManager

        ' Set the Mouse to be the "hour glass"
        Me.Cursor = Cursors.WaitCursor

        ' Rules are cleared on each call so those from an earlier OK click do not pile up.
        mBrokenRules.Clear()                                                        ' Clear out the Broken Rules
        ClearHalo()                                                                 ' Clear Highlighted Fields

        Try

            If IsDBNull(uccComplaintResolvedDate) OrElse uccComplaintResolvedDate.Text = "" Then

                mBrokenRules.Add(Rule.LevelTypeEnum.High, rm.GetString(10032D).Replace("{Control Label}", lblDateComplaintResolved.Text), "", CStr(uccComplaintResolvedDate.Tag))
                uccComplaintResolvedDate.Focus()
                ' Rules 10036 is not used for this form

            End If
            '  Rule 10516 - Date field needs to be a past or current date.
            If Not IsDBNull(uccComplaintResolvedDate) Then
                ' Today itself passes; only later dates break rule 10516.
                If uccComplaintResolvedDate.Value > System.DateTime.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.High, rm.GetString(10516D).Replace("{Control Label}", lblDateComplaintResolved.Text), "", CStr(uccComplaintResolvedDate.Tag))
                    uccComplaintResolvedDate.Focus()
                End If
            End If

        Catch exc As Exception

            Throw exc

        Finally
            ' Thrown from Finally, so broken rules win over any other exception, and the cursor
            ' reset below is skipped; btnOK_Click's Finally restores it.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub
#End Region

#Region " Event Handlers "
    Private Sub frmComplaintResolved_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Me.WindowTitle

        ' These replace the keyword and navigator set in the designer with topic ID 13800.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VENDOR, WIC.Common.HelpIntegration.MainExecutableModeEnum.BINARY)
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "13800")

        Initialize()

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Declare Strings
        Dim streamingContext As String = String.Empty
        Dim returnValue As String

        ' Declare business objects
        Dim resolvedComplaint As New ResolvedComplaint
        Dim translator As New Translator
        Dim updatedFollowupActivity As New FollowupActivity

        ' Set the Mouse to be the "hour glass"
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Verify must run first: it throws on an empty or future date, so CDate below never sees
        ' empty text and nothing is saved.
        Try
            ' Call the common verify routine
            Verify()

            ' Fill the Resolved Complaint Object, convert to XML
            resolvedComplaint.ResolvedDate = CDate(uccComplaintResolvedDate.Text)
            resolvedComplaint.VendorId = mOccurence.VendorId
            translator.toXML(resolvedComplaint, streamingContext)

            ' Call the service agent to save the Valid Resolved Complaint info, returning the updated Followup info
            returnValue = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveResolvedComplaint(mOccurence.StartDate, mParentId, mParentIsAnEvent, streamingContext)

            ' Convert Serialized Followup to the updated object
            translator.fromXML(returnValue, updatedFollowupActivity)
            ' The caller reads the updated activity from mOccurence once the dialog returns OK.
            mOccurence = updatedFollowupActivity

            ' Set the Dialog Positive Outcome
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch exc As Exception

            ' The error is shown but DialogResult stays unset, so the dialog stays open for
            ' correction.
            HandleException(exc, MyBase.Text)

        Finally

            translator = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Set the Dialog Results
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub
#End Region

End Class
