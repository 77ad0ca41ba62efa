' Edits one education topic: its numeric topic code, contact method, contact type, description,
' optional WIC category and two flags. LoadCombos fills the method and type combos from the local
' dictionary and the category combo from the cached WIC statuses. Load must call it before
' selecting the edited topic's values, because SelectedValue only works on a bound list.
' btnOK_Click verifies the input, writes the form back into the topic, saves it through the
' participant services and replaces EducationTopic with the topic read from the reply. Errors go
' to HandleException and leave the dialog open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one education topic. FormMode and, for an edit, EducationTopic are set before it
''' is shown; after OK EducationTopic holds the topic as saved, with the method and type
''' descriptions the list shows. Topic code, contact method and contact type form the key, so they
''' can be chosen only when adding.
''' </summary>
Public Class frmUpdateEducationTopic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mEducationTopic As WIC.Participant.EducationTopic
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add Education Topic"
    Private Const FormTitleEditMode As String = "Edit Education Topic"

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property EducationTopic() As WIC.Participant.EducationTopic
        Get
            Return mEducationTopic
        End Get
        Set(ByVal Value As WIC.Participant.EducationTopic)
            mEducationTopic = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    Private Sub LoadCombos()
        BindDictionaryCombo(cboContactMethod, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EducationMethodType)
        BindDictionaryCombo(cboContactType, WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EducationTopicType)

        ' A topic may be for every WIC category, so the list starts with a blank entry.
        Dim wicStatuses As New WicStatuses
        Dim localData As New WIC.LocalCache.LocalReferenceData
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, wicStatuses, Nothing)
        ' A small table is built instead of binding the statuses directly, so that the blank row
        ' can sit at index 0 ahead of them.
        Dim categories As New DataTable
        categories.Columns.Add("Code", GetType(String))
        categories.Columns.Add("Description", GetType(String))
        categories.Rows.Add(String.Empty, String.Empty)
        For Each status As WicStatus In wicStatuses
            categories.Rows.Add(status.WicStatusCode, status.Description)
        Next
        With cboWicCategory
            .BindingContext = New BindingContext
            .DataSource = categories
            .DisplayMember = "Description"
            .ValueMember = "Code"
            ' Index 0 is the blank row, so a new topic starts with no category and saves an empty
            ' WicStatus unless one is picked.
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Binds one dictionary category with ExternalID as the value, so MethodCode and TypeCode hold
    ''' external IDs. The new BindingContext keeps each combo's position separate. Nothing is
    ''' preselected, so Verify catches a combo the user never touched.
    ''' </summary>
    Private Shared Sub BindDictionaryCombo(ByVal cbo As ComboBox, ByVal category As WIC.LocalCache.Dictionary.DictionaryCategoryEnum)
        With cbo
            .BindingContext = New BindingContext
            .DataSource = WIC.LocalCache.Dictionary.GetList(category, False, False)
            .DisplayMember = "Description"
            .ValueMember = "ExternalID"
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' Text boxes and combos each use their own resource message, with the control's label put in
    ''' for {Control Label}. Every failure is collected before the single exception is thrown.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If txtTopicCode.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblTopicCode.Text), "", CStr(txtTopicCode.Tag))
        End If
        If cboContactMethod.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblContactMethod.Text), "", CStr(cboContactMethod.Tag))
        End If
        If cboContactType.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblContactType.Text), "", CStr(cboContactType.Tag))
        End If
        If txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateEducationTopic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            LoadCombos()
            If mFormMode = FormModeTypeEnum.Add OrElse mEducationTopic Is Nothing Then
                Me.Text = FormTitleAddMode
                ' New topics start as active.
                chkActive.Checked = True
            Else
                Me.Text = FormTitleEditMode
                With mEducationTopic
                    txtTopicCode.Text = CStr(.TopicCode)
                    cboContactMethod.SelectedValue = .MethodCode
                    cboContactType.SelectedValue = .TypeCode
                    txtDescription.Text = .Description
                    ' A topic with no category selects the blank row, and trimming lets a stored
                    ' code with padding match a list value.
                    cboWicCategory.SelectedValue = If(.WicStatus Is Nothing, String.Empty, .WicStatus.Trim)
                    chkInitiallySelected.Checked = .IsInitiallySelected
                    chkActive.Checked = .IsActive
                End With
                ' The key controls are locked after they are filled, and btnOK_Click reads them
                ' back, so an edit saves the same key it loaded.
                txtTopicCode.Enabled = False
                cboContactMethod.Enabled = False
                cboContactType.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            Verify()

            ' In edit mode the caller's object is changed in place before the save.
            Dim topic As WIC.Participant.EducationTopic = mEducationTopic
            If topic Is Nothing Then
                topic = New WIC.Participant.EducationTopic
            End If
            With topic
                ' The box takes only digits, so CInt normally succeeds. A number too large for
                ' Integer makes it throw, which lands in the Catch and keeps the dialog open.
                .TopicCode = CInt(txtTopicCode.Text.Trim)
                .MethodCode = CStr(cboContactMethod.SelectedValue)
                .TypeCode = CStr(cboContactType.SelectedValue)
                .Description = txtDescription.Text.Trim
                ' The blank row yields an empty string here, not Nothing.
                .WicStatus = CStr(cboWicCategory.SelectedValue)
                .IsInitiallySelected = chkInitiallySelected.Checked
                .IsActive = chkActive.Checked
            End With

            translator.toXML(topic, xml)
            xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveEducationTopic(xml)

            mEducationTopic = New WIC.Participant.EducationTopic
            translator.fromXML(xml, mEducationTopic)
            ' The list shows the method and type as text, which the reply does not carry.
            mEducationTopic.MethodDescription = cboContactMethod.Text
            mEducationTopic.TypeDescription = cboContactType.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtTopicCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTopicCode.KeyPress
        ' Digits and control keys only, so the topic code can be converted with CInt.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

End Class
