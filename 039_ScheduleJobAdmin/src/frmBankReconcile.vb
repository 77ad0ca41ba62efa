''' <summary>
''' Shows a plain-text file in a rich text box; set FileName before showing the form, because
''' loading reads it.
''' </summary>
Public Class frmBankReconcile

    Private mFileName As String

    Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal value As String)
            mFileName = value
        End Set

    End Property

    Private Sub frmBankReconcile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PlainText loads the file as raw text instead of parsing it as RTF markup.
        txtReconFile.LoadFile(FileName, RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
