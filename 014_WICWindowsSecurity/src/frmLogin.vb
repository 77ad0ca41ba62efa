''' <summary>
''' Login dialog that collects a user id and password, checks them against limits read from
''' WIC.LocalCache.BusinessRules, and reports the outcome through DialogResult. The caller builds it
''' with the command-line args, which set up help. It may then preload the fields with
''' SetUserIdAndPassword and set the attempt counters before showing it. On OK, Verify gathers every
''' broken rule into one list and throws, so HandleException shows them and the dialog stays open.
''' Both attempt counters go through DisplayAttempts each time either one is assigned.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Kept private so outside code must use the args overload, which also wires up help for the
    ''' form.
    ''' </summary>
    Private Sub New()
        MyBase.New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal args() As String)
        Me.New()

        SetHelpTopic(args)

    End Sub

#Region "Class Methods"
#Region "Private"

    Private mNumberOfAttempts As Integer
    Private mNumberOfAttemptsAllowed As Integer

#End Region
#End Region

#Region "Class Methods"
    Public Sub SetHelpTopic(ByVal args() As String)

        ' The help file path is the application base directory joined with whatever path
        ' GetHelpPath derives from the args.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(args)

        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

        ' Pressing help on this form opens the help file at topic id 501.
        HelpProvider1.SetHelpKeyword(Me, "501")

    End Sub
#End Region

#Region "Class Properties"
    Public ReadOnly Property UserId() As String
        Get
            Return txtUserId.Text
        End Get
    End Property
    Public ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property
    Public Property NumberOfAttempts() As Integer
        Get
            Return mNumberOfAttempts
        End Get
        Set(ByVal Value As Integer)
            mNumberOfAttempts = Value
            ' Each assignment refreshes the attempt labels, so the two counters can be set in
            ' either order.
            DisplayAttempts()
        End Set
    End Property
    Public Property NumberOfAttemptsAllowed() As Integer
        Get
            Return mNumberOfAttemptsAllowed
        End Get
        Set(ByVal Value As Integer)
            mNumberOfAttemptsAllowed = Value
            DisplayAttempts()
        End Set
    End Property
#End Region

    ''' <summary>
    ''' DialogResult is set only after Verify returns without throwing; any failed check leaves the
    ''' dialog open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim ExceptionObject As Exception

        Try

            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ExceptionObject

            HandleException(ExceptionObject, Me.Text)

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ExceptionObject As Exception

        Try

            ' If any lookup throws, the limits after it are not applied, the error is shown, and
            ' the form still opens.
            txtUserId.MaxLength = WIC.LocalCache.BusinessRules.GetUserIdMaxLength()
            txtUserId.Pattern = WIC.LocalCache.BusinessRules.GetUserIdPattern()
            txtPassword.MaxLength = WIC.LocalCache.BusinessRules.GetPasswordMaxLength()
            txtPassword.Pattern = WIC.LocalCache.BusinessRules.GetPasswordPattern()

        Catch ExceptionObject

            HandleException(ExceptionObject, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Preloads both fields; nothing is checked until OK is pressed.
    ''' </summary>
    Public Sub SetUserIdAndPassword(ByVal sUserId As String, ByVal sPassword As String)

        Me.txtUserId.Text = sUserId
        Me.txtPassword.Text = sPassword

    End Sub

#Region "Rule Verification Methods"
    ''' <summary>
    ''' Collects all failures before throwing so the user sees every problem at once. The user id is
    ''' judged on its trimmed length: empty gives message 10604, otherwise the length must lie
    ''' within min..max inclusive. For example, with min 3 and max 8, a 2-character id fails with
    ''' message 10033 and a 5-character id passes. The password is checked only for being non-blank.
    ''' </summary>
    Private Sub Verify()

        Dim Rules As DRALENIA.BPDS.Rules = Nothing

        Try

            Rules = New DRALENIA.BPDS.Rules

            Dim FieldName As String = ""
            Dim UserIdMaxLen As Integer
            Dim UserIdMinLen As Integer

            UserIdMinLen = WIC.LocalCache.BusinessRules.GetUserIdMinLength()
            UserIdMaxLen = WIC.LocalCache.BusinessRules.GetUserIdMaxLength()

            If Me.txtUserId.Text.Trim.Length = 0 Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Property, WIC.Common.ResourceManager.GetString(10604, lblUserId.Text), "", txtUserId.Tag)
            ElseIf Me.txtUserId.Text.Trim.Length < UserIdMinLen OrElse _
              Me.txtUserId.Text.Trim.Length > UserIdMaxLen Then
                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Property, WIC.Common.ResourceManager.GetString(10033, lblUserId.Text, CStr(UserIdMinLen), CStr(UserIdMaxLen)), "", txtUserId.Tag)
            End If

            If Me.txtPassword.Text.Trim.Length = 0 Then

                Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Property, WIC.Common.ResourceManager.GetString(10604, lblPassword.Text), "", txtPassword.Tag)

            End If

        Catch ex As Exception

            ' A failure during checking, such as a failed limit lookup, becomes one more rule with
            ' no field tag, so it still surfaces through the same exception.
            Rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Property, ex.Message, "", "")

        End Try

        If Rules.Count > 0 Then

            Throw New DRALENIA.BPDS.FormVerificationException(Rules)

        End If

    End Sub
#End Region
    Private Sub DisplayAttempts()

        ' Both counts must be positive for the labels to show: 2 of 3 shows all four labels, while
        ' leaving either count at 0 hides them all.
        If Me.NumberOfAttempts > 0 And _
          Me.NumberOfAttemptsAllowed > 0 Then

            Me.lblAttemptsCount.Text = mNumberOfAttempts
            Me.lblAttemptsTotal.Text = mNumberOfAttemptsAllowed
            Me.lblAttemptsCount.Visible = True
            Me.lblAttemptsTotal.Visible = True
            Me.lblAttemptsTotalPrefix.Visible = True
            Me.lblAttemptsTotalSuffix.Visible = True

        Else

            Me.lblAttemptsCount.Visible = False
            Me.lblAttemptsTotal.Visible = False
            Me.lblAttemptsTotalPrefix.Visible = False
            Me.lblAttemptsTotalSuffix.Visible = False

        End If

    End Sub

End Class
