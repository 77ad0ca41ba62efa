' Edits the name of one fixed nighttime location. Verify checks the name against the other
' locations in FixedLocationListItems and skips the edited item by reference, so the caller must
' pass the same object it holds in that list. btnOK_Click then saves the location through the
' participant services and replaces SelectedFixedLocation with the location read from the reply.
' Errors, including failed verification, go to HandleException and leave the dialog open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one fixed nighttime location. FormMode, FixedLocationListItems (the listed
''' locations, for the duplicate check) and, for an edit, SelectedFixedLocation are set before it
''' is shown; after OK SelectedFixedLocation holds the location as saved.
''' </summary>
Public Class frmUpdateFixedLocation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mSelectedFixedLocation As WIC.Participant.FixedLocationListItem
    ''' <summary>
    ''' May be Nothing, in which case Verify runs only the required-name check.
    ''' </summary>
    Private mFixedLocationListItems As WIC.Participant.FixedLocationListItems
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add Fixed Nighttime Location"
    Private Const FormTitleEditMode As String = "Edit Fixed Nighttime Location"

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

    Public Property SelectedFixedLocation() As WIC.Participant.FixedLocationListItem
        Get
            Return mSelectedFixedLocation
        End Get
        Set(ByVal Value As WIC.Participant.FixedLocationListItem)
            mSelectedFixedLocation = Value
        End Set
    End Property

    Public Property FixedLocationListItems() As WIC.Participant.FixedLocationListItems
        Get
            Return mFixedLocationListItems
        End Get
        Set(ByVal Value As WIC.Participant.FixedLocationListItems)
            mFixedLocationListItems = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' The name is required and may not repeat another listed location's (case is ignored).
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If txtDescription.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDescription.Text), "", CStr(txtDescription.Tag))
        ElseIf Not mFixedLocationListItems Is Nothing Then
            For Each location As WIC.Participant.FixedLocationListItem In mFixedLocationListItems
                ' IsNot compares references, so editing "Shelter" and keeping its name does not
                ' match itself. Adding "shelter " next to an existing "Shelter" does fail, because
                ' both are trimmed and the compare ignores case.
                If location IsNot mSelectedFixedLocation AndAlso String.Compare(location.Description.Trim, txtDescription.Text.Trim, True) = 0 Then
                    ' The message gets the typed name, not the label, in place of {Control Label}.
                    ' Exit For stops at the first clash so that only one message is added.
                    mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10375D).Replace("{Control Label}", txtDescription.Text.Trim), "", CStr(txtDescription.Tag))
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

    Private Sub frmUpdateFixedLocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' A missing location is handled as add mode, whatever FormMode says.
            If mFormMode = FormModeTypeEnum.Add OrElse mSelectedFixedLocation Is Nothing Then
                Me.Text = FormTitleAddMode
            Else
                Me.Text = FormTitleEditMode
                txtDescription.Text = mSelectedFixedLocation.Description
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

            Verify()

            ' In edit mode this is the caller's object, updated in place before the save.
            Dim location As WIC.Participant.FixedLocationListItem = mSelectedFixedLocation
            If location Is Nothing Then
                location = New WIC.Participant.FixedLocationListItem
            End If
            location.Description = txtDescription.Text.Trim

            translator.toXML(location, xml)
            xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveFixedLocationListItem(xml)
            ' The location is read back from the reply, so the caller gets the saved id and stamps.
            mSelectedFixedLocation = New WIC.Participant.FixedLocationListItem
            translator.fromXML(xml, mSelectedFixedLocation)

            ' The dialog closes with OK only after both the save and the read-back have succeeded.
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

#End Region

End Class
