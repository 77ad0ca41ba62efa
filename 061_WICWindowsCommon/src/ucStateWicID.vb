' A user control around one text box that takes only keys the shared utility counts as numeric,
' selects all text on focus, and on losing focus left-pads short, non-empty entries with zeros to
' a fixed width.
Imports WIC.Common

Public Class ucStateWicID

    ''' <summary>
    ''' Target width for zero padding; entries of this length or longer are left unchanged.
    ''' </summary>
    Private mMaxLen As Integer = 8
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property Text() As String
        Get
            Return TB.Text
        End Get
        Set(ByVal Value As String)
            TB.Text = Value
        End Set
    End Property

    Private Sub ucStampNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TB_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TB.GotFocus
        TB.SelectAll()
    End Sub

    Private Sub TB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        ' Marking the event handled drops any key the utility rejects.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))
    End Sub

    Private Sub TB_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TB.LostFocus
        ' Empty text is left empty rather than becoming all zeros; with width 8, "42" becomes
        ' "00000042".
        If sender.Text.Length < mMaxLen And sender.Text.Length > 0 Then
            sender.Text = sender.Text.PadLeft(mMaxLen, "0"c)
        End If
    End Sub

End Class
