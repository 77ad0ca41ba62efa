' Edits one topic's description and active flag, checks them in Verify and saves the topic through
' the participant service. Verify runs before anything is changed or sent. It throws a
' FormVerificationException, which btnOK_Click passes to HandleException, so an invalid entry
' leaves the dialog open. On success, the topic read back from the service reply replaces
' SelectedBFContactTopic and the dialog closes with OK.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Breastfeeding
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one breastfeeding peer counselor discussion topic. FormMode, BFContactTopics (the
''' listed topics, for the duplicate check) and, for an edit, SelectedBFContactTopic are set before
''' it is shown; after OK SelectedBFContactTopic holds the topic as saved.
''' </summary>
Public Class frmUpdateBFContactTopic
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mSelectedBFContactTopic As BFContactTopic
    ''' <summary>
    ''' This may be Nothing; then only the required-description rule is checked.
    ''' </summary>
    Private mBFContactTopics As BFContactTopics
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' This is reused on each Verify call and cleared at its start, so rules from an earlier
    ''' attempt do not carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add Breastfeeding Peer Counselor Discussion Topic"
    Private Const FormTitleEditMode As String = "Edit Breastfeeding Peer Counselor Discussion Topic"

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

    Public Property SelectedBFContactTopic() As BFContactTopic
        Get
            Return mSelectedBFContactTopic
        End Get
        Set(ByVal Value As BFContactTopic)
            mSelectedBFContactTopic = Value
        End Set
    End Property

    Public Property BFContactTopics() As BFContactTopics
        Get
            Return mBFContactTopics
        End Get
        Set(ByVal Value As BFContactTopics)
            mBFContactTopics = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The description is required and may not repeat another listed topic's (case is ignored).
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
        ElseIf Not mBFContactTopics Is Nothing Then
            For Each topic As BFContactTopic In mBFContactTopics
                ' The topic being edited is skipped by reference, so it can keep its own
                ' description. Both sides are trimmed and compared ignoring case, so " Latch" and
                ' "latch" match.
                If topic IsNot mSelectedBFContactTopic AndAlso String.Compare(topic.Description.Trim, txtDescription.Text.Trim, True) = 0 Then
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, String.Format(mResourceManager.GetString(10637D), lblDescription.Text.TrimEnd(":"c)), "", CStr(txtDescription.Tag))
                    ' One duplicate is enough to break the rule, so the search stops at the first
                    ' match.
                    Exit For
                End If
            Next
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateBFContactTopic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' A missing topic is treated as an add even when FormMode is Edit. New topics start
            ' out active.
            If mFormMode = FormModeTypeEnum.Add OrElse mSelectedBFContactTopic Is Nothing Then
                Me.Text = FormTitleAddMode
                chkActive.Checked = True
            Else
                Me.Text = FormTitleEditMode
                txtDescription.Text = mSelectedBFContactTopic.Description
                chkActive.Checked = mSelectedBFContactTopic.IsActive
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            ' This runs first, so an invalid entry throws before any object is changed or anything
            ' is sent.
            Verify()

            ' In edit mode this is the caller's own object, so its description and active flag
            ' change here, before the save is attempted.
            Dim topic As BFContactTopic = mSelectedBFContactTopic
            If topic Is Nothing Then
                topic = New BFContactTopic
            End If
            topic.Description = txtDescription.Text.Trim
            topic.IsActive = chkActive.Checked

            translator.toXML(topic, xml)
            ' The reply is translated straight back into a topic, with no separate error check.
            xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveBFContactTopic(xml)
            ' The topic is read back from the reply, so the caller gets the saved id and stamps.
            mSelectedBFContactTopic = New BFContactTopic
            translator.fromXML(xml, mSelectedBFContactTopic)

            ' Setting DialogResult closes the modal dialog, after which the caller reads
            ' SelectedBFContactTopic.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without a save. Typed text reaches the topic object only inside
        ' btnOK_Click, and only after Verify has passed.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
