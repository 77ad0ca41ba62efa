#Region " File Description "

'***********************************************************************
' File: frmVendorEmailSettings.vb
' Description: Edit the vendor e-mail settings (SMTP server and sender address).
'***********************************************************************

#End Region

#Region " Imports "

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.LocalCache.BusinessRules
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Common.HelpIntegration
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.ServiceAgents

#End Region

#Region " frmRemoteMachine "

''' <summary>
''' Shows a dialog for viewing, adding or editing an SMTP server name and sender e-mail address held
''' in a CommRequest business object. The caller builds it with a mode, and that mode decides which
''' permission is checked during construction. The caller should assign CommRequest before the form
''' is shown. On load, Edit and View modes copy the object's values into the text boxes, and View
''' also makes them read-only. OK copies the boxes back into the object and validates them. If the
''' object is new or changed, it is sent as XML to the security service and the reply is read back
''' into the same object; on any failure the object is reverted.
''' </summary>
Public Class frmVendorEmailSettings
    Inherits Form

#Region " Member Variables "

    Private mCommRequest As CommRequest                     'Declare business object (e-mail settings)
    Private mMode As FormModeTypeEnum                        'Declare FormMode Property, find in WIC.Windows.Common.

#End Region

#Region " Constructors "

    ''' <summary>
    ''' This constructor is private and reached only through the mode constructor, so every instance
    ''' is created with a mode.
    ''' </summary>
    Private Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal Mode As FormModeTypeEnum)
        Me.New()

        ' The mode must be set before the check, because CheckPreConditionsOK reads mMode to
        ' choose the access level; a missing permission is reported while the form is still being
        ' constructed.
        Me.Mode = Mode
        CheckPreConditionsOK()
    End Sub

#End Region

#Region " Properties "

    Public Property CommRequest() As CommRequest
        Get
            Return mCommRequest
        End Get
        Set(ByVal Value As CommRequest)
            mCommRequest = Value
        End Set
    End Property

    Public Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Each mode maps to the same access level on the VendorESettings feature, e.g. Edit mode needs
    ''' Edit access, and message 5109 is filled with the verb and "E-mail Settings". Modes other
    ''' than Edit, Add and View skip the check, and the function returns True whenever it reaches
    ''' its end.
    ''' </summary>
    Private Function CheckPreConditionsOK() As Boolean
        Dim Msg As String

        If mMode = FormModeTypeEnum.Edit Then
            If Not ApplicationManager.CurrentStaffMember.HasPermission _
               (AccessLevelTypeEnum.Edit, FeatureTypeEnum.VendorESettings) Then
                Msg = ResourceManager.GetString _
                (5109D, _
                 New String() {"edit", "E-mail Settings"})

                RaiseBusinessException(LevelTypeEnum.ErrorL1, Msg, "", "")
            End If

        ElseIf mMode = FormModeTypeEnum.Add Then
            If Not ApplicationManager.CurrentStaffMember.HasPermission _
              (AccessLevelTypeEnum.Add, FeatureTypeEnum.VendorESettings) Then

                Msg = ResourceManager.GetString _
            (5109D, _
             New String() {"add", "E-mail Settings"})

                RaiseBusinessException(LevelTypeEnum.ErrorL1, Msg, "", "")
            End If

        ElseIf mMode = FormModeTypeEnum.View Then
            If Not ApplicationManager.CurrentStaffMember.HasPermission _
           (AccessLevelTypeEnum.View, FeatureTypeEnum.VendorESettings) Then

                Msg = ResourceManager.GetString _
            (5109D, _
             New String() {"view", "E-mail Settings"})

                RaiseBusinessException(LevelTypeEnum.ErrorL1, Msg, "", "")
            End If
        End If

        Return True
    End Function

    Private Sub ClearControls()
        txtSMTPAddress.Text = ""
        txtEmailAddress.Text = ""
    End Sub

    ''' <summary>
    ''' mCommRequest is used without a Nothing check, so CommRequest must be assigned before OK is
    ''' clicked.
    ''' </summary>
    Private Sub SetControlValuesToObject()
        With mCommRequest
            .ServerName = txtSMTPAddress.Text
            .FromEmailAddress = txtEmailAddress.Text
        End With
    End Sub

    ''' <summary>
    ''' The Nothing check lets the form load even when no object has been assigned.
    ''' </summary>
    Private Sub SetObjectValuesToControls()
        If Not mCommRequest Is Nothing Then
            With mCommRequest
                txtSMTPAddress.Text = .ServerName
                txtEmailAddress.Text = .FromEmailAddress
            End With
        End If
    End Sub

    ''' <summary>
    ''' All problems are collected in one Rules list before a single exception is thrown, so the
    ''' user sees every error together. Each box's Tag travels with its message. Trim makes
    ''' whitespace count as blank, e.g. "   " trims to length 0.
    ''' </summary>
    Private Sub Verify()
        Dim v As New Rules

        If txtSMTPAddress.Text.Trim.Length <= 0 Then
            v.Add(LevelTypeEnum.ErrorL1, ResourceManager.GetString _
                (10604D, New String() {lblSMTPAddress.Text}), _
            "", CStr(txtSMTPAddress.Tag))
        End If

        If txtEmailAddress.Text.Trim.Length <= 0 Then
            v.Add(LevelTypeEnum.ErrorL1, ResourceManager.GetString _
                (10604D, New String() {lblEmailAddress.Text}), _
            "", CStr(txtEmailAddress.Tag))
        Else
            ' The format check runs only on a non-blank address, so an empty address gives one
            ' message (10604) rather than two.
            If Not IsEmailAddressValid(txtEmailAddress.Text) Then
                v.Add(LevelTypeEnum.ErrorL1, ResourceManager.GetString _
                     (10081D, New String() {lblEmailAddress.Text}), _
                          "", CStr(txtEmailAddress.Tag))
            End If
        End If

        If v.Count > 0 Then
            Throw New FormVerificationException(v)
        End If
    End Sub

    Private Sub LockControls()
        txtSMTPAddress.ReadOnly = True
        txtEmailAddress.ReadOnly = True
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmRemoteMachine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor


            '----------------------------------------------------
            ' Set up help
            '----------------------------------------------------
            HelpProvider1.HelpNamespace = _
                AppDomain.CurrentDomain.BaseDirectory & _
                GetHelpPath(MainExecutableEnum.Console, MainExecutableModeEnum.Connected)
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "900400")

            '------------------------------
            'Add icon to this page 
            '------------------------------
            Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.VENDOR_ESETTINGS, ResourceManager.IconDimension.Small)

            ' Add mode loads no object values and leaves the boxes as designed.
            If mMode = FormModeTypeEnum.Edit Then
                SetObjectValuesToControls()
                txtSMTPAddress.Focus()
            ElseIf mMode = FormModeTypeEnum.View Then
                SetObjectValuesToControls()
                LockControls()
            End If

            txtEmailAddress.Pattern = GetEmailPattern()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Values are copied into the object before Verify, which reads the text boxes; if
            ' verification fails, the catch block's Revert removes the copied values.
            SetControlValuesToObject()                                  'Prepare to store screen data.
            Verify()                                                    'Verify data, throw exception if any problem.

            ' Or evaluates both operands. An existing, unchanged object skips the service call but
            ' still ends with DialogResult OK.
            If mCommRequest.IsNew Or mCommRequest.PropertyValuesHaveChanged Then
                Dim Translator As New Translator

                Dim xml As String = String.Empty
                Translator.toXML(mCommRequest, xml)
                ' The service returns XML, which a fresh Translator reads back into the same
                ' object, so values from the response replace the local ones.
                xml = ServiceInstance.SecurityServices.SaveCommRequest(xml)
                Translator = New Translator
                Translator.fromXML(xml, CType(mCommRequest, BusinessObject))
                Me.Hide()
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Revert undoes the screen values copied in, so the caller's object keeps no unsaved
            ' edits. DialogResult is not set on this path, so the dialog remains for another try.
            mCommRequest.Revert()

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

#End Region

End Class

#End Region
