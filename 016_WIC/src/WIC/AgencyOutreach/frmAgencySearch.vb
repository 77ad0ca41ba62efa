Namespace WIC.AgencyOutreach
''' <summary>
''' Asks for the start of an outreach agency's organization name. frmAgencyList reads
''' mOrganizationName after OK and lists the agencies whose name starts with it.
''' </summary>
Public Class frmAgencySearch
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>The name typed, trimmed; set when the user presses OK.</summary>
    Public mOrganizationName As String = String.Empty

    Private Const WindowTitle As String = "Find Agency"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        mOrganizationName = txtOrganizationName.Text.Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
