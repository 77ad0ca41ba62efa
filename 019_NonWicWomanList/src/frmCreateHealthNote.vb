Imports WIC.NonWicApp
Imports WIC.ServiceAgents
Imports WIC.Shared.SharedConstants
Imports System.Security.Principal
Imports System.Threading
Imports DRALENIA.BPDS
Imports System.Windows.Forms
Imports WIC.Common
Imports System.Windows.Forms.DialogResult

Public Class frmCreateHealthNote
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private mResource As New ResourceManager
    Private mBrokenRules As New Rules
    Protected mNonWicWomanId As Integer

#Region " Constants "

    Private Const SearchA As String = "A:"
    Private Const SearchS As String = "S:"
    Private Const CharsToSkip As Integer = 3

#End Region

#Region " Public Property "

    Public Property NonWicWomanId() As Integer
        Get
            Return Me.mNonWicWomanId
        End Get
        Set(ByVal nonWicWomanId As Integer)
            Me.mNonWicWomanId = nonWicWomanId
        End Set
    End Property

#End Region

#Region " Form Events "

    Private Sub frmCreateHealthNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Shows help for current screen.
            Me.HelpProvider1.HelpNamespace = HelpConstants.HelpFile     ' Initialize this form's HelpProvider to the current help file
            Me.HelpProvider1.SetHelpKeyword(Me, "OtherBPI\Create_Note_SCREEN.htm")
            Me.txtNoteText.Focus()
            Me.txtNoteText.Select(2, 0)

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
       
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Create a new Note object and initialize it with the WomanID.
            Dim newNote As NonWicNote = New NonWicNote(CStr(Me.mNonWicWomanId))

            ' Set the note's text.
            newNote.Text = txtNoteText.Text.Replace(vbCrLf, vbLf)

            ' Set the creation information for the note.
            newNote.CreateUserId = Thread.CurrentPrincipal.Identity.Name
            newNote.CreateDate = Now

            ' Validate all required fields
            Me.ClearHalo()
            ' Cleared on each OK click so rules from an earlier failed attempt are not reported
            ' again.
            mBrokenRules.Clear()

            ' Validate un-blank note
            If Me.txtNoteText.Text.Trim().Length = 0 Then
                ' The field name matches txtNoteText.Tag.
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResource.GetString(10027D), "", "NoteText")
            End If

            ' Throw exception if any Broken Rules found
            If Me.mBrokenRules.Count > 0 Then
                ' Throwing here skips SaveNote and Close, so a blank note is never saved and the
                ' dialog stays open with the error shown.
                Throw New FormVerificationException(Me.mBrokenRules)
            End If

            ' Save the note
            Instance.NonWicServicesAgent.SaveNote(newNote)
            ' Closes only after SaveNote returns; if the save throws, the typed text stays in the
            ' box for another try.
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Restores the cursor on every path, including validation and save failures.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Dispose()
    End Sub

    Private Sub frmCreateHealthNote_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Once these are Nothing, btnOK_Click would fail, so this instance must not be shown again
        ' after closing.
        mResource = Nothing
        mBrokenRules = Nothing
    End Sub

#End Region


End Class
