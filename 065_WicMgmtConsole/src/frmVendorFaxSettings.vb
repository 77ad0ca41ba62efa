' Dialog for editing the server name of one CommRequest and saving it through the security
' service. The caller builds the form with a form mode, which is checked at once against the
' current staff member's RemoteVendor permission for that action, and then assigns the CommRequest
' before showing the form. When the form loads in Edit mode, the request's server name is copied
' into the text box. On OK the text is written back and verified, and only a new or changed
' request is sent to the service as XML, then reloaded from the XML the service returns. A failure
' is reported through HandleException and undoes the request's edits with Revert.
Partial Public Class frmVendorFaxSettings

#Region " Public Properties "

    Public Property CommRequest() As WIC.Security.CommRequest
        Get
            Return mCommRequest
        End Get
        Set(ByVal Value As WIC.Security.CommRequest)
            mCommRequest = Value
        End Set
    End Property
    '-------------------------------------------------------------------
    Public Property Mode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mMode = Value
        End Set
    End Property

#End Region

#Region " Private Members "

    'this form object contains a CommRequest object
    Private mCommRequest As WIC.Security.CommRequest

    'mode for adding, editing, etc...
    Private mMode As WIC.Windows.Common.FormModeTypeEnum

#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Private, so the form can only be built through the mode constructor, which runs the
    ''' permission check.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Public Methods "

    Public Sub New(ByVal Mode As WIC.Windows.Common.FormModeTypeEnum)
        Me.New()
        ' Mode is set before the check because CheckPreConditionsOK branches on it.
        Me.Mode = Mode
        ' determine if form may be invoked prior to doing so
        CheckPreConditionsOK()
    End Sub

#End Region

#Region " Private Methods "

''' <summary>
''' Picks the access level that matches the mode; for example, Add mode needs Add access to
''' RemoteVendor. A missing permission leads to a CancelError business exception whose message is
''' resource 5109 filled with the action word and the caption. A mode other than Edit, Add or View
''' is not checked, and every path that reaches the end returns True.
''' </summary>
Private Function CheckPreConditionsOK() As Boolean

        Const FORM_CAPTION As String = "Fax Settings"
        Dim Message As String

        If Mode = WIC.Windows.Common.FormModeTypeEnum.Edit AndAlso Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.RemoteVendor) Then
            Message = WIC.Common.ResourceManager.GetString(5109D, "edit", FORM_CAPTION)
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.CancelError, Message, "", "")
        ElseIf Mode = WIC.Windows.Common.FormModeTypeEnum.Add AndAlso _
               Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.RemoteVendor) Then
            Message = WIC.Common.ResourceManager.GetString(5109D, "add", FORM_CAPTION)
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.CancelError, Message, "", "")
        ElseIf Mode = WIC.Windows.Common.FormModeTypeEnum.View AndAlso _
               Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.RemoteVendor) Then
            Message = WIC.Common.ResourceManager.GetString(5109D, "view", FORM_CAPTION)
            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.CancelError, Message, "", "")
        End If
        Return True
    End Function


    Private Sub frmRemoteMachine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Cursor = Cursors.WaitCursor

            'used for help file
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() + WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICMgmtConsole, WIC.Common.HelpIntegration.MainExecutableModeEnum.Open)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            'Note:  This form does not currently have a tag containing its topic Id, so its defaulted to the main form"
            HelpProvider1.SetHelpKeyword(Me, "900500")

            ' form icon
            Me.Icon = WIC.Common.ResourceManager.GetIcon(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.WICMgmtConsoleForm, WIC.Common.ResourceManager.IconDimension.x16)

            ' set control values
            If mMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                ' Only Edit mode pre-fills the text box; in other modes it starts as the designer
                ' left it.
                SetObjectValuesToControls()
                txtFaxServer.Focus()
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '----------------------------------------------------------
    Private Sub SetControlValuesToObject()

        ' This method has no Nothing check, so OK needs CommRequest to be assigned before it is
        ' clicked.
        With mCommRequest

            .ServerName = txtFaxServer.Text

        End With

    End Sub

    '----------------------------------------------------------
    Private Sub SetObjectValuesToControls()

        ' This guard lets an Edit-mode form load without an assigned request.
        If mCommRequest Is Nothing Then Exit Sub
        With mCommRequest

            txtFaxServer.Text = .ServerName

        End With

    End Sub

#End Region

#Region " Event Trapping "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Dim sXML As String

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Controls are copied into the object before Verify and before the change test, so
            ' that PropertyValuesHaveChanged sees the typed value.
            SetControlValuesToObject()

            ' Verify throws when the server name is blank; the save is then skipped and the Catch
            ' block reverts the request.
            Verify()

            If mCommRequest.IsNew Or mCommRequest.PropertyValuesHaveChanged Then
                translator = New DRALENIA.BPDS.DataAccess.Translator
                sXML = String.Empty
                ' The request goes out as XML, and the service's XML reply is read back into the
                ' same object so that it reflects what was saved.
                translator.toXML(mCommRequest, sXML)
                sXML = WIC.ServiceAgents.ServiceInstance.SecurityServices().SaveCommRequest(sXML)
                translator = New DRALENIA.BPDS.DataAccess.Translator
                translator.fromXML(sXML, mCommRequest)

                ' The form is hidden only after a save; an unchanged request goes straight on to
                ' setting DialogResult.
                Me.Hide()
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Text)
            ' Revert runs after the error is shown and discards the ServerName value written by
            ' SetControlValuesToObject.
            mCommRequest.Revert()
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '----------Verify---------------------------------------
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules
        With rules
            ' Trim makes a name of only spaces count as blank; the rule carries the text box Tag
            ' and a message built from resource 10604 and the label text.
            If txtFaxServer.Text.Trim.Length <= 0 Then
                .Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CancelError, WIC.Common.ResourceManager.GetString(10604D, lblFaxServer.Text), "", txtFaxServer.Tag)
            End If

            If .Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If

        End With

    End Sub

    '************* user clicked on CANCEL button
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel disposes the form instead of setting a DialogResult.
        Me.Dispose()
    End Sub

    Private Sub LockControls()
        '--- lock out controls if appropriate

        txtFaxServer.ReadOnly = True

    End Sub

#End Region

End Class
