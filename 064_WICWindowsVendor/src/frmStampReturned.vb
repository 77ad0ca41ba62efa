' Records the date a vendor's stamp was returned, or shows a saved date read-only. In view-only
' mode, loading fetches the saved record by the current occurrence id and fills the date control;
' otherwise the user enters a date and presses OK or Enter. OK runs Verify, which throws a
' verification exception listing any broken rules. When no rules are broken, OK serializes
' mStampReturned to XML, saves it through the vendor services and keeps the returned follow-up
' activity as the current occurrence.
Imports WIC.Vendor
Imports WIC.Vendor.Translator
Imports System.Resources
Imports WIC.Common
Imports WIC.Common.Constants
Imports WIC.Common.Enumerations
Imports WIC.Participant
Imports WIC.ServiceAgents

Public Class frmStampReturned
    Inherits frmDialogBase
    ''' <summary>
    ''' Collects validation failures; Verify clears it at the start of each run so rules from an
    ''' earlier attempt don't carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Shared by Initialize, which fills it from the service XML when viewing, and btnOK_Click,
    ''' which fills it from the control and serializes it for saving.
    ''' </summary>
    Private mStampReturned As New StampReturned
    Private Const WindowTitle As String = "Stamp Returned"
    Private Const CancelText As String = "Close"
    ''' <summary>
    ''' The string is converted implicitly when compared with Asc of the pressed key, which yields
    ''' 13 for Enter.
    ''' </summary>
    Private Const EnterKey As String = "13"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' btnOK_Click reads the vendor id and stamp number from this info when saving.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
    End Sub
#Region "References to Methods in the Services Layer"
    Friend Function MapURL(ByVal Url As String) As String
        ' Keeps only the file name of Url and combines it with the Wic.ServicesURL app setting, so
        ' "a/b/Svc.asmx" becomes that setting plus "Svc.asmx".
        Return System.IO.Path.Combine(System.Configuration.ConfigurationManager.AppSettings("Wic.ServicesURL"), System.IO.Path.GetFileName(Url))
    End Function
#End Region
#Region "Initialize"
    Private Sub Initialize()
        Dim str As String
        Dim transFormSvc As New DRALENIA.BPDS.DataAccess.Translator

        Try

            ' Only view mode loads data; in edit mode the form opens with an empty date.
            If IsViewOnly Then
                uccStampReturnedDate.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = CancelText
                str = ServiceInstance.VendorServices().GetStampReturned(mOccurence.OccurenceID)
                transFormSvc.fromXML(str, mStampReturned)


                uccStampReturnedDate.Text = mStampReturned.StampReturnedDate

            End If

        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        End Try
    End Sub
#End Region
#Region "Verification"

    ' Verify
    Private Sub Verify()
        Dim ruleFactory As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        mBrokenRules.Clear()

        ClearHalo()

        Try

            ' An empty date control reports DBNull; the message template's placeholder is replaced
            ' with the date label's text.
            If uccStampReturnedDate.Value Is DBNull.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, ruleFactory.GetString(10024).Replace("{Control Label}", lblDateStampReturned.Text), "", uccStampReturnedDate.Tag)
                uccStampReturnedDate.Focus()
            End If

            ' Must not be in future
            If Not uccStampReturnedDate.Value Is DBNull.Value AndAlso uccStampReturnedDate.Value > Date.Now Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, ruleFactory.GetString(10126), "", uccStampReturnedDate.Tag)
                uccStampReturnedDate.Focus()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Throwing here means any broken rule stops btnOK_Click before saving, and its handler
            ' reports the rules.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region
#Region "Form Event Procedures"

    Private Sub frmStampReturned_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = WindowTitle
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "475")
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Vendor)
        'initialize
        Me.Initialize()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim responseXML As String = String.Empty
        Dim translatorSvc As New DRALENIA.BPDS.DataAccess.Translator
        Dim followup As New FollowupActivity

        Me.Cursor = Cursors.WaitCursor

        Try

            Verify()

            ' Copies the date, the vendor's stamp number and the "N" update flag before the record
            ' is serialized.
            If uccStampReturnedDate.Value IsNot DBNull.Value Then
                mStampReturned.StampReturnedDate = uccStampReturnedDate.Text
                mStampReturned.StampNumber = mVendorInfo.Vendor.StampNumber
                mStampReturned.UpdateRecord = "N"
            End If

            mStampReturned.VendorId = mVendorInfo.Vendor.VendorId
            translatorSvc.toXML(mStampReturned, responseXML)
            ' The service returns XML for a follow-up activity, which replaces mOccurence so the
            ' caller can read it after the OK result.
            Dim str As String = ServiceInstance.VendorServices().SaveStampReturned(mStampReturned.StampReturnedDate, ParentId, ParentIsAnEvent, responseXML)
            translatorSvc.fromXML(str, followup)
            mOccurence = followup
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, MyBase.Text)
        Finally
            translatorSvc = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form directly rather than setting a DialogResult.
        Me.Dispose()
    End Sub

    Private Sub frmStampReturned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter saves only while OK is visible, so view-only mode ignores it.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region
End Class
