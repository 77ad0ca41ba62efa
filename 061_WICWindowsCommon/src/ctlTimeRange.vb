' A user control with two text entry fields for a start time and an end time. It exposes them as
' strings, can clear both, and selects all existing text on entry so that typing replaces the old
' value.
Imports WIC.Common

Public Class ctlTimeRange

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


    Private mStartTime As String
    Private mEndTime As String
    Private mResourcemanager As New ResourceManager

    Public Property StartTime() As String
        Get
            ' Reads are trimmed, but writes are stored as given, so a value set with padding reads
            ' back without it.
            Return umeStart.Text.Trim
        End Get
        Set(ByVal Value As String)
            umeStart.Text = Value
        End Set
    End Property

    Public Property EndTime() As String
        Get
            Return umeEnd.Text.Trim
        End Get
        Set(ByVal Value As String)
            umeEnd.Text = Value
        End Set
    End Property

    Public Sub ClearAll()

        umeEnd.Text = ""
        umeStart.Text = ""
    End Sub

    Private Sub umeEnd_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeEnd.Enter
        ' Selecting everything on entry means the first keystroke replaces the whole existing
        ' time.
        umeEnd.SelectAll()
    End Sub

    Private Sub umeStart_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeStart.Enter
        umeStart.SelectAll()
    End Sub
End Class
