' Shows a yes/no confirmation dialog: loading sets its icon and focuses the No button, and each
' button closes the form by setting DialogResult, which the caller reads back.
#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms
Imports WIC

#End Region

Namespace WIC.Windows.Inventory
Public Class frmCompleteOrder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Member Variables "

    Private mResourceManager As New WIC.Common.ResourceManager

#End Region

#Region " Event Handlers "
    Private Sub frmCompleteOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor is reset after the Try block, so it comes back even when an exception is
        ' handled.
        Me.Cursor = Cursors.WaitCursor

        Try
            'Set form icon.
            Me.Icon = mResourceManager.GetIcon(4012)

            ' Focusing No means a stray keypress lands on No rather than Yes.
            btnNo.Select()
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region " Button Event Handlers "
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns this value to
        ' the caller.
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.DialogResult = DialogResult.No
    End Sub
#End Region

End Class
End Namespace
