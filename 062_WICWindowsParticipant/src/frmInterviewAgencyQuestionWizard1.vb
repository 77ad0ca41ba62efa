' A form that hosts an Options control and exposes that control's interview agency package as its
' own Package. Mode changes are pushed into Options and decide whether the targeting-questions
' button shows and how the cancel button reads. Validation runs Options' rules before the base
' form's. Both action buttons follow one order: Verify, save through Options only when HasChanges
' reports edits, then either open the targeting-questions dialog on the same package or end with
' DialogResult.Yes.
Imports WIC.Windows.Common
Imports WIC.Common
Imports DRALENIA.BPDS

Public Class frmInterviewAgencyQuestionWizard1
    Inherits WIC.Windows.Common.BaseForm
    Implements WIC.Participant.IInterviewAgencyPackage

    Public Enum ButtonClickEnum
        TargetingQuestions
        [Next]
        Cancel
    End Enum

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal FormTitle As System.String, ByVal FeatureType As WIC.Security.FeatureTypeEnum, ByVal FormMode As WIC.Windows.Common.FormModeTypeEnum)
        MyBase.New(FormTitle, FeatureType, FormMode)
    End Sub

#End Region

#Region " IInterviewAgencyPackage Implementation "
    ''' <summary>
    ''' Reads and writes go straight to Options.Package, so the form keeps no package field of its
    ''' own, and setting Package here is how callers hand data to the Options control.
    ''' </summary>
    Public Property Package() As WIC.Participant.InterviewAgencyPackage Implements WIC.Participant.IInterviewAgencyPackage.Package
        Get
            Return Me.Options.Package
        End Get
        Set(ByVal value As WIC.Participant.InterviewAgencyPackage)
            Me.Options.Package = value
        End Set
    End Property
#End Region

#Region " Public Methods "
    Protected Overrides Function HasChanges() As Boolean
        ' View mode always reports no changes, so neither button click saves while viewing,
        ' whatever Options.HasChanges would say.
        If Mode = WIC.Windows.Common.FormModeTypeEnum.View Then
            Return False
        Else
            Return Options.HasChanges
        End If
    End Function
#End Region

#Region " Protected Methods "
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)

        Catch exp As Exception
            HandleException(exp, Text)
        End Try
    End Sub
    Protected Overrides Sub OnInitialize()
        ' Controls are created first so that Options and the buttons exist before the base
        ' initialization runs.
        Me.InitializeComponent()
        MyBase.OnInitialize()
    End Sub
    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnFeatureTypeChanged(e)

            ' Any other feature type leaves the help topic unchanged; the second argument picks
            ' the topic within the chosen help path.
            Select Case FeatureType
                Case WIC.Security.FeatureTypeEnum.ParticipantInterviewAgencyQuestion
                    SetHelpTopic(HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Online), "101300")
                Case WIC.Security.FeatureTypeEnum.VendorInterviewAgencyQuestions
                    SetHelpTopic(HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.Vendor, HelpIntegration.MainExecutableModeEnum.Online), "402000")
            End Select

        Catch exp As Exception
            HandleException(exp, Text)
        End Try
    End Sub
    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnModeChanged(e)

            ' At design time this is skipped, so mode changes only reach Options and the buttons
            ' at run time.
            If WIC.Common.Utilities.DesignMode(Me) = False Then
                Me.Options.Mode = Mode
                ' In Add mode the targeting-questions button is hidden, so the page can only be
                ' left through Next or Cancel.
                btnTargetingQuestions.Visible = (Mode <> FormModeTypeEnum.Add)
                btnCancel.Text = If(Mode = FormModeTypeEnum.View, "Close", "Cancel")
            End If

        Catch exp As Exception
            HandleException(exp, Text)
        End Try
    End Sub
    Protected Overrides Sub OnVerifyControls(ByVal BrokenRules As Rules)
        ' Options adds its broken rules to the same collection before the base form adds its own.
        Options.OnVerifyControls(BrokenRules)
        MyBase.OnVerifyControls(BrokenRules)
    End Sub
#End Region

#Region " Control Event Handlers "
    Private Sub btnTargetingQuestions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetingQuestions.Click
        Try
            ' If Verify or SaveData throws, the catch handles it and the targeting-questions
            ' dialog is never opened.
            Me.Verify()
            If HasChanges() Then
                Options.SaveData()
            End If

            ' The child dialog gets this form's feature type and mode and whatever Package
            ' returns, and Using disposes it once ShowDialog returns.
            Using frm As New frmInterviewAgencyTargettingQuestions
                frm.Text = "Targeting Questions"
                frm.Icon = Icon
                frm.FeatureType = FeatureType
                frm.Mode = Mode
                frm.Package = Package
                frm.ShowDialog()
            End Using

        Catch exp As Exception
            HandleException(exp, Text)
        End Try
    End Sub
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        Try
            Me.Verify()
            If HasChanges() Then
                Options.SaveData()
            End If
            ' On a modally shown form, setting DialogResult closes it and returns Yes to the code
            ' that showed it.
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes

        Catch exp As Exception
            ' Only a verified page sets Yes, which shows page 2; btnNext has no DialogResult of its own (Mono
            ' closed the wizard as the button set it), so the wizard stays open when verifying or saving fails.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            HandleException(exp, Text)
        End Try
    End Sub
#End Region

End Class
