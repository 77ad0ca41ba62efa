' Collects a new alert's type, security flag, text and active date from the dialog's controls,
' checks them and saves the alert through the participant service agent. On load the form defaults
' to household and not protected, and it enables the security choice only for staff allowed to add
' secure alerts. OK runs CreateAlert, Verify and SaveAlert in that order, so the checks see the
' values just copied from the controls. Any failure goes to HandleException, and DialogResult is
' then not set to OK.
Imports System.ComponentModel
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security

Partial Public Class frmAddAlert

    Private Const EnterKey As String = "13"
    Private mAlert As Alert = New Alert
    ''' <summary>
    ''' Gathers the Alert's own broken rules plus the form's radio-button checks, so both reach the
    ''' user in one exception.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Public Methods "
    Public Property Alert() As Alert
        Get
            Return mAlert
        End Get
        Set(ByVal Value As Alert)
            mAlert = Value
        End Set
    End Property

    ''' <summary>
    ''' Throws FormVerificationException when any rule is broken and returns normally only when none
    ''' are.
    ''' </summary>
    Protected Sub Verify()
        Dim rm As New ResourceManager
        Try
            ' Clearing first stops rules from an earlier failed OK press from being reported
            ' again.
            mBrokenRules.Clear()
            Alert.Verify()

            If Alert.BrokenRules.Count > 0 Then
                For Each rule As DRALENIA.BPDS.Rule In Alert.BrokenRules
                    mBrokenRules.Add(rule)
                Next

            End If

            If radAlertTypeIndividual.Checked = False And _
                radAlertTypeHousehold.Checked = False Then
                ' Resource string 10032 has its "{Control Label}" placeholder filled with the
                ' group box caption, so the message names the unanswered group.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, rm.GetString(10032).Replace("{Control Label}", grpAlertType.Text), _
                  "", "AlertType")
            End If

            If radSecurityNotProtected.Checked = False And _
                radSecurityProtected.Checked = False Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, rm.GetString(10032).Replace("{Control Label}", grpAlertSecurity.Text), _
                  "", "AlertSecurity")
            End If

        Catch ex As Exception
            ' A failure during checking becomes one more broken rule instead of escaping on its
            ' own.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exclamation, ex.Message, "", "")
        Finally
            rm = Nothing
            ' The throw sits in Finally, after Catch has run, so a rule added from a caught
            ' exception is thrown as well.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub

#End Region

#Region " Protected Methods "
    Private Sub SaveAlert()
        Try
            ServiceAgents.Instance.ParticipantServicesAgent.SaveAlert(Alert)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Protected Sub CreateAlert()
        Try

            'Create a new Alert object from information entered in the user interface.
            Alert.IsProtected = radSecurityProtected.Checked
            Alert.IsHousehold = radAlertTypeHousehold.Checked
            ' Each CRLF becomes the two characters backslash and n, so the stored text holds no
            ' real line breaks.
            Alert.MessageText = txtAlertText.Text.Replace(ControlChars.CrLf, "\n")

            ' An empty date control reports DBNull, which is stored as Date.MinValue.
            If uccActiveDate.Value Is DBNull.Value Then
                Alert.ActiveDate = Date.MinValue
            Else
                Alert.ActiveDate = CDate(uccActiveDate.Value)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Protected Overridable Sub OnFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Dim rm As New ResourceManager
        Try
            Icon = rm.GetIcon(4177)
            MyBase.Text = "Add Alert"
            uccActiveDate.Value = Today

            radAlertTypeHousehold.Checked = True
            radSecurityNotProtected.Checked = True

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ADD, FeatureTypeEnum.SecureAlert) Then
                grpAlertSecurity.Enabled = True
            Else
                grpAlertSecurity.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            rm = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Protected Overridable Sub OnOKButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            CreateAlert()
            Verify()
            SaveAlert()
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Private Methods "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Cancel disposes the form directly and sets no DialogResult.
        Me.Dispose()

    End Sub

    Private Sub uccActiveDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccActiveDate.KeyDown
        ' With no date entered, Up and Down are swallowed so they cannot act on the empty value.
        If uccActiveDate.Value Is DBNull.Value And _
                (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmAddAlert_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mBrokenRules = Nothing
    End Sub

    Private Sub frmAddAlert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

#End Region

End Class
