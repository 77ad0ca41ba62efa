' Shows one business day's note in a dialog and, in edit mode, lets the user replace or clear it.
' The caller assigns BusinessDay and Mode before showing the form. Load then fills the title and
' text box from that day and shows the OK and Delete buttons only in edit mode. OK and Delete
' change only the in-memory BusinessDay.NoteText and return DialogResult.OK, while Close returns
' Cancel, so the caller decides from DialogResult whether to save.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows

Namespace WIC.Windows.Calendar
Public Class frmNotesForTheDay
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private Const Title As String = "Notes for the Day"

    ''' <summary>
    ''' Load still reads mBusinessDay, so BusinessDay must be assigned even when this constructor is
    ''' used, and Load replaces the title set here.
    ''' </summary>
    Public Sub New(ByVal notes As String, ByVal notesDate As Date)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Gives the full month name, a two-digit day and a four-digit year.
        Me.Text = "Notes for the Day - " & Format(notesDate, "MMMM dd, yyyy")
        Me.txtNotes.Text = notes
        Me.btnClose.Text = "Close"
    End Sub

    Private mBusinessDay As WIC.Calendar.BusinessDay
    Private mBrokenrules As New DRALENIA.BPDS.Rules
    Private mMode As FormTypeEnum

    Public Enum FormTypeEnum
        fmView
        fmEdit
        ''' <summary>
        ''' Calendar shares fmEdit's value, so a form opened with Mode = Calendar shows OK and
        ''' Delete just as edit mode does.
        ''' </summary>
        Calendar = fmEdit
    End Enum

    Public Property BusinessDay() As WIC.Calendar.BusinessDay
        Get
            Return mBusinessDay
        End Get
        Set(ByVal Value As WIC.Calendar.BusinessDay)
            mBusinessDay = Value
        End Set
    End Property

    Public Property Mode() As FormTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormTypeEnum)
            mMode = Value
        End Set
    End Property

    Private Sub frmNotesForTheDay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Desktop)
            Dim rsrc As New WIC.Common.ResourceManager
            Me.Icon = rsrc.GetIcon(4121D)
            Me.Text = "Notes for the Day - " & Format(Me.mBusinessDay.BusinessDate, "MMMM dd, yyyy")
            ' An empty note leaves the text box as it is, so text passed to the constructor
            ' survives when the day has no note.
            If Me.mBusinessDay.NoteText.Length > 0 Then
                Me.txtNotes.Text = Me.mBusinessDay.NoteText
            End If
            If mMode = FormTypeEnum.fmEdit Then
                btnOk.Visible = True
                btnDelete.Visible = True
            Else
                btnOk.Visible = False
                btnDelete.Visible = False
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Setting DialogResult on a modal form hides it and returns Cancel to the caller.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim rsrc As New WIC.Common.ResourceManager
        Dim trans As New DRALENIA.BPDS.DataAccess.Translator
        Try
            mBrokenrules.Clear()
            ' A blank or whitespace-only note raises a verification exception before NoteText is
            ' touched, so the form stays open; the stored text is not trimmed.
            If Me.txtNotes.Text.Trim.Length = 0 Then
                mBrokenrules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Minor, rsrc.GetString(10448D), "", "Note")
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenrules)
            End If
            Me.mBusinessDay.NoteText = Me.txtNotes.Text
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim rsrc As New WIC.Common.ResourceManager
        ' Delete permission is checked before the confirmation prompt, so users without it never
        ' see that prompt.
        If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Security.AccessLevelTypeEnum.Delete, Security.FeatureTypeEnum.CalendarNote) Then
            If MsgBox(rsrc.GetString(5084D), MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Ok Then
                ' Clearing NoteText and returning OK is how a deletion reaches the caller, which
                ' sees an empty note.
                Me.mBusinessDay.NoteText = String.Empty
                DialogResult = DialogResult.OK
                Close()
            End If
        Else
            ' The #MSG# placeholder in the general message is replaced by the delete-specific
            ' text.
            MsgBox(rsrc.GetString(5001D).Replace("#MSG#", rsrc.GetString(5086D)), MsgBoxStyle.Exclamation, Text)
        End If
        rsrc = Nothing
    End Sub
End Class
End Namespace
