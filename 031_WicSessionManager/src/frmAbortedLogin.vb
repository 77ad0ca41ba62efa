''' <summary>
''' Shows a caller-supplied address as a clickable link in a small dialog. The address must be set
''' through Link before the form loads, because Load copies it into the label text and into the
''' first link's data. Clicking the link marks it visited, opens the address with the system shell,
''' and then closes the dialog.
''' </summary>
Public Class frmAbortedLogin
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private mLink As String
    ''' <summary>
    ''' Write-only, and read only in Load, so a value set after the form is shown does not change
    ''' the label.
    ''' </summary>
    Public WriteOnly Property Link() As String
        Set(ByVal Value As String)
            mLink = Value
        End Set
    End Property

    Private Sub frmAbortedLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        llExternalWebSite.Text = mLink
        ' The click handler opens this link data, not the label's visible text.
        llExternalWebSite.Links(0).LinkData = mLink
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub llExternalWebSite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llExternalWebSite.LinkClicked
        Me.llExternalWebSite.Links(Me.llExternalWebSite.Links.IndexOf(e.Link)).Visited = True
        Dim strLink As String = CStr(e.Link.LinkData)

        If strLink Is Nothing Then
            MessageBox.Show("Item clicked: " & strLink)
        Else
            System.Diagnostics.Process.Start(strLink)
            ' Reuses the OK handler so the dialog closes once the address is launched.
            btnOK_Click(sender, e)
        End If
    End Sub

End Class
