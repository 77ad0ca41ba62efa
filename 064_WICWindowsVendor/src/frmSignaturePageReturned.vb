' Dialog that records when a vendor's signature page came back and when the contract was sent,
' either entering new dates or showing saved ones. The caller sets WizardMode, Id, VendorId,
' IsEvent, the contract date bounds and FollowupActivity before showing it, and Load then fills
' the three date controls and picks the buttons for that mode. In Insert mode OK runs Verify,
' serializes a SignaturePage to XML, sends it to the vendor service and turns the returned XML
' into a new FollowupActivity for the caller to read back. View mode loads the saved page by Id
' and offers only a Close button.
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmSignaturePageReturned
    Inherits frmDialogBase
    ''' <summary>
    ''' Load branches on this value; only Insert and View are handled, so any other mode leaves the
    ''' controls unfilled and the buttons as designed.
    ''' </summary>
    Private mWizardMode As WIC.Windows.Common.FormModeTypeEnum
    Private mReturnedDate As Date
    Private mContractSentDate As Date
    ''' <summary>
    ''' Serves as the default start date in Insert mode and as the lower bound in Verify; btnOK
    ''' overwrites it with the chosen start date so the caller can read it back.
    ''' </summary>
    Private mContractStartDate As Date
    ''' <summary>
    ''' Upper bound for the start date in Verify. If it is left at its default, every entered start
    ''' date is later than it and fails the check.
    ''' </summary>
    Private mContractEndDate As Date
    Private mVendorId As String
    ''' <summary>
    ''' In View mode this is parsed with CInt to fetch the page, so it must hold a whole number; a
    ''' non-numeric value throws and is passed to HandleException. btnOK passes it unchanged to the
    ''' save call.
    ''' </summary>
    Private mId As String
    Private mIsEvent As Boolean
    Private mFollowupActivity As WIC.Vendor.FollowupActivity

    Protected mResourceManager As New WIC.Common.ResourceManager

    Private Const FormTitle As String = "Signature Page Returned"
    Private Const Enrolled As String = "3"

    Private Const EnterKey As String = "13"

    Public Property FollowupActivity() As WIC.Vendor.FollowupActivity
        Get
            Return Me.mFollowupActivity
        End Get
        Set(ByVal Value As WIC.Vendor.FollowupActivity)
            mFollowupActivity = Value
        End Set
    End Property

    Public Property IsEvent() As Boolean
        Get
            Return mIsEvent
        End Get
        Set(ByVal Value As Boolean)
            mIsEvent = Value
        End Set
    End Property

    Public Property Id() As String
        Get
            Return mId
        End Get
        Set(ByVal Value As String)
            mId = Value
        End Set
    End Property

    Public Property WizardMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mWizardMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mWizardMode = Value
        End Set
    End Property

    Public Property ReturnedDate() As Date
        Get
            Return mReturnedDate
        End Get
        Set(ByVal Value As Date)
            mReturnedDate = Value
        End Set
    End Property

    Public Property ContractSentDate() As Date
        Get
            Return mContractSentDate
        End Get
        Set(ByVal Value As Date)
            mContractSentDate = Value
        End Set
    End Property

    Public Property ContractStartDate() As Date
        Get
            Return mContractStartDate
        End Get
        Set(ByVal Value As Date)
            mContractStartDate = Value
        End Set
    End Property

    Public Property ContractEndDate() As Date
        Get
            Return mContractEndDate
        End Get
        Set(ByVal Value As Date)
            mContractEndDate = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private Sub Verify()
        ' This local instance shadows the form-level resource manager inside Verify.
        Dim mResourceManager As New WIC.Common.ResourceManager()
        Dim l_Rules As New DRALENIA.BPDS.Rules

        ClearHalo()
        Try

            ' Each failed check adds a rule instead of stopping, so the user sees every problem at
            ' once. The message template's "{Control Label}" placeholder is replaced with the
            ' on-screen label.
            If uccDateSignature.Value Is DBNull.Value Then
                l_Rules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", lblDateSignature.Text), _
                      "", "Date Signature Page Returned")
            End If
            If uccDateContractSent.Value Is DBNull.Value Then
                l_Rules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", lblDateContractSent.Text), _
                      "", "Date Contract Sent")
            End If
            If uccContractStartDate.Value Is DBNull.Value Then
                l_Rules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032D).Replace( _
                               "{Control Label}", lblContractStartDate.Text), _
                      "", "Contract Start Date")
            End If
            If uccDateSignature.Value IsNot DBNull.Value Then
                ' Future dates are rejected. Comparing against Date.Today means today itself
                ' passes.
                If uccDateSignature.Value > Date.Today Then
                    l_Rules.Add(Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10005D).Replace( _
                                   "Date entered", lblDateSignature.Text), _
                          "", "Date Signature Page Returned")
                End If
            End If
            If uccDateContractSent.Value IsNot DBNull.Value Then
                If uccDateContractSent.Value > Date.Today Then
                    l_Rules.Add(Rule.LevelTypeEnum.Error, _
                        mResourceManager.GetString(10005D).Replace( _
                                   "Date entered", lblDateContractSent.Text), _
                          "", "Date Contract Sent")
                End If
            End If

            If uccContractStartDate.Value IsNot DBNull.Value Then
                ' Both bounds are inclusive. With bounds 01/01/2020 and 12/31/2020, 12/31/2020
                ' passes and 01/01/2021 fails.
                If uccContractStartDate.Value < Me.mContractStartDate Or uccContractStartDate.Value > Me.mContractEndDate Then
                    l_Rules.Add(Rule.LevelTypeEnum.Error, _
                        "The Contract Start Date must be between " & mContractStartDate.ToString("MM/dd/yyyy") & " and " & mContractEndDate.ToString("MM/dd/yyyy") & " inclusive.", _
                          "", "Contract Start Date")
                End If
            End If

            ' Throwing here stops btnOK before anything is built or saved. Its handler reports the
            ' rules, and DialogResult is never set, so the dialog stays open.
            If l_Rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(l_Rules)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            mResourceManager = Nothing
            l_Rules = Nothing
        End Try
    End Sub
    Private Sub frmSignaturePageReturned_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim lSignaturePage As WIC.Vendor.SignaturePage
        Dim lXML As String

        Me.Text = FormTitle
        Me.Cursor = Cursors.WaitCursor

        ' The help file is looked up one folder above the application's base directory.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "330")

        Me.Icon = Me.mResourceManager.GetIcon(4085D)
        Try
            ' Insert mode fills the two event dates with today and the start date with the
            ' caller's bound, then makes all three fields editable.
            If Me.mWizardMode = FormModeTypeEnum.Insert Then
                uccDateSignature.Value = Date.Today
                uccDateContractSent.Value = Date.Today
                uccContractStartDate.Value = Me.mContractStartDate
                btnOK.Visible = True
                btnCancel.Visible = True
                btnClose.Visible = False
                Me.uccDateSignature.ReadOnly = False
                Me.uccDateContractSent.ReadOnly = False
                Me.uccContractStartDate.ReadOnly = False
            ElseIf Me.mWizardMode = FormModeTypeEnum.View Then

                lSignaturePage = New WIC.Vendor.SignaturePage

                lTranslator = New DRALENIA.BPDS.DataAccess.Translator

                ' The service returns the saved page as XML, which the Translator copies into
                ' lSignaturePage.
                lXML = WIC.ServiceAgents.ServiceInstance.VendorServices().GetSignaturePage(CInt(Me.mId))

                lTranslator.FromXML(lXML, lSignaturePage)
                ' A date is shown only if the stored value parses as a date, so a missing value
                ' leaves that control as it was.
                If IsDate(lSignaturePage.ReturendDate) Then
                    uccDateSignature.Value = lSignaturePage.ReturendDate
                End If
                If IsDate(lSignaturePage.ContractSentDate) Then
                    uccDateContractSent.Value = lSignaturePage.ContractSentDate
                End If
                ' Comparing a Date with Nothing compares it with Date.MinValue, so this tests
                ' whether the caller supplied a start date.
                If Me.mContractStartDate <> Nothing Then
                    uccContractStartDate.Value = Me.mContractStartDate
                End If
                btnClose.Visible = True
                btnOK.Visible = False
                btnCancel.Visible = False
                ' The three fields are disabled so that nothing can be edited in View mode.
                uccDateSignature.Enabled = False
                uccContractStartDate.Enabled = False
                uccDateContractSent.Enabled = False
                lSignaturePage = Nothing
                lTranslator = Nothing

            End If
            ' Making Close the CancelButton lets Escape dismiss the dialog in View mode.
            If btnClose.Enabled And Me.mWizardMode = FormModeTypeEnum.View Then
                CancelButton = btnClose
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default


        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim lTranslator As New DRALENIA.BPDS.DataAccess.Translator

        Dim lSignaturePage As New WIC.Vendor.SignaturePage
        Dim lXML As String = String.Empty
        Dim lFollowupActivity As WIC.Vendor.FollowupActivity

        lFollowupActivity = New WIC.Vendor.FollowupActivity
        Try
            Verify()

            lSignaturePage.VendorId = Me.mVendorId

            ' The control values go straight onto the page. Verify has already ensured that none
            ' of them is DBNull.
            lSignaturePage.ReturendDate = uccDateSignature.Value
            lSignaturePage.ContractSentDate = uccDateContractSent.Value
            lSignaturePage.ContractInitDate = uccContractStartDate.Value

            Me.mContractStartDate = uccContractStartDate.Value

            ' The Translator fills lXML by reference with the serialized page.
            lTranslator.ToXML(lSignaturePage, lXML)

            ' The caller must have set FollowupActivity beforehand, because its StartDate is read
            ' here; the service's XML reply describes the follow-up activity that results.
            lXML = WIC.ServiceAgents.ServiceInstance.VendorServices().SaveSignaturePage(lXML, Me.mId, Me.mIsEvent, Me.mFollowupActivity.StartDate)

            lTranslator.FromXML(lXML, lFollowupActivity)

            ' This replaces the caller-supplied activity, so the caller should read
            ' FollowupActivity only after an OK result.
            Me.FollowupActivity = lFollowupActivity

            ' Setting DialogResult closes the modal dialog. It is reached only when Verify and the
            ' save both succeed.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            lTranslator = Nothing
            lSignaturePage = Nothing
            lFollowupActivity = Nothing
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close and Cancel both return Cancel, so the caller cannot tell them apart.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmSignaturePageReturned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress


    End Sub
End Class
