' User control around the text box TB for entering stamp numbers. It accepts only the keys
' IsNumericCharacter allows and takes its maximum length from business rules when SpiritRunMode is
' set. It left-pads with zeros on losing focus and re-raises TextChanged with the control as
' sender. Validity is an exact match against a list fetched once from the vendor service and kept
' in mValidStampNumbers.
Imports WIC.Common.Utilities
Public Class ucStampNumber
    Public Event TextChanged(sender As Object, e As EventArgs)
    ''' <summary>
    ''' A caller may fill this beforehand. While it is Nothing, the first validity check fetches it
    ''' from the service.
    ''' </summary>
    Public mValidStampNumbers As List(Of String) = Nothing

    ''' <summary>
    ''' Default length, kept unless Load reads a different one from the business rules.
    ''' </summary>
    Dim mMaxLen As Integer = 10
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Property Text() As String
        Get
            Return TB.Text
        End Get
        Set(value As String)
            TB.Text = value
        End Set
    End Property

    Private Sub ucStampNumber_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' If reading the rule throws, the error is swallowed and the default length stays.
            If WIC.Common.modDBHelper.SpiritRunMode Then
                mMaxLen = WIC.LocalCache.BusinessRules.GetStampLength()
            End If

        Catch ex As Exception

        End Try

        ' Applied at Load, so TB is not limited by this length before the control loads.
        TB.MaxLength = mMaxLen

    End Sub

    Public Function IsValidStampNumber() As Boolean
        Return IsValidStampNumber(TB.Text)
    End Function

    Public Function IsValidStampNumber(StampNum As String) As Boolean
        ' The list is fetched on the first check and reused afterwards. Matching is exact and
        ' case-sensitive, so the padded form counts. For example, with length 10, "123" only
        ' matches as "0000000123", which is the form LostFocus produces.
        If mValidStampNumbers Is Nothing Then mValidStampNumbers = WIC.ServiceAgents.Instance.VendorServicesAgent.GetValidVendorStamps()


        If mValidStampNumbers.Contains(StampNum) Then
            Return True
        End If


        Return False
    End Function
    Private Sub TB_GotFocus(sender As Object, e As System.EventArgs) Handles TB.GotFocus
        ' Selecting everything on focus lets new typing replace the old number.
        TB.SelectAll()
    End Sub

    Private Sub TB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        ' Setting Handled drops every key IsNumericCharacter rejects, judged by its character
        ' code.
        e.Handled = Not IsNumericCharacter(Asc(e.KeyChar))
    End Sub

    Private Sub TB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB.LostFocus
        ' Empty text and text already at full length are left alone. For example, with length 10,
        ' "45" becomes "0000000045". That change also raises TextChanged.
        If ((sender.Text.Length < mMaxLen) And (sender.Text.Length > 0)) Then
            sender.Text = sender.Text.PadLeft(mMaxLen, "0"c)
        End If
    End Sub

    Private Sub TB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB.TextChanged
        ' Callers receive this control as sender rather than the inner text box.
        RaiseEvent TextChanged(Me, e)
    End Sub
End Class
