' Lets the user choose a comma-delimited file, pulls vendor and peer group number pairs out of it,
' and sends them to the vendor services agent for reassessment. The load handler puts one format
' entry in the combo and selects it, which is the index the OK handler checks before importing.
' The OK handler builds a two-column table from the file, sends it, and then shows the returned
' reassessments or a message.
Imports WIC.Common.ResourceManager
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Vendor

Public Class frmPeerGroupAssessmentImport

    Private Sub frmPeerGroupAssessmentImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.PeerGroupAssessment)

        ' The help file is found relative to the application's base directory, one folder above
        ' it.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "23600")

        Me.cboFormat.Items.Add("Peldalix")
        Me.cboFormat.SelectedIndex = 0
    End Sub

    Private Sub btnOpenDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialog.Click
        ' Clearing the name first keeps the previous choice from being preselected when the dialog
        ' opens.
        Me.OpenFileDialog1.FileName = ""
        If Me.OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.txtFileName.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' Trim makes a blank or whitespace-only name count as empty; the throw goes to the
            ' Catch, so the form stays open.
            If Trim(Me.txtFileName.Text).Length = 0 Then
                Throw New Exception("A path and filename must be entered before importing.")
            End If


            If Me.cboFormat.SelectedIndex = 0 Then

                Dim av As New WIC.ServiceAgents.VendorServicesAgent

                Dim ds As New dsPeerGroupReassessment
                Dim importds As New DataSet
                Dim importdt As New DataTable
                importdt.Columns.Add("VendorID")
                importdt.Columns.Add("PeerGroup")
                Using Parser As FileIO.TextFieldParser = New FileIO.TextFieldParser(Me.txtFileName.Text)
                Dim CurrentRow As String()
                Parser.TextFieldType = FileIO.FieldType.Delimited
                Parser.SetDelimiters(",")
                Parser.TrimWhiteSpace = True
                While Not Parser.EndOfData
                    CurrentRow = Parser.ReadFields()
                    ' Rows without exactly three fields are skipped; for "12,North,7" the table
                    ' gets VendorID 12 and PeerGroup 7, and the middle field is dropped.
                    If CurrentRow.Length = 3 Then
                        If IsNumeric(CurrentRow(0)) AndAlso IsNumeric(CurrentRow(2)) Then                            '//assume first row(headers) and last row(totals) are not numeric
                            importdt.Rows.Add(CurrentRow(0), CurrentRow(2))
                        End If
                    End If
                End While
                End Using

                importds.Tables.Add(importdt)
                importds.AcceptChanges()

                ds = av.ReassessImportedPeerGroups(importds)

                ' An empty Reassessments table means no vendor's peer group differs from the file.
                If ds.Reassessments.Rows.Count > 0 Then
                    Dim frm As New frmPeerGroupReassessment
                    frm.ReassessmentDataset = ds
                    frm.ShowDialog()
                    frm.Dispose()
                Else
                    MsgBox("All Vendor Peer Groups are currently synchronized with the data from the selected import file.")
                End If

                ' OK is set after either outcome, closing this dialog.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As Exception
            ' Errors from reading or the service call end up here and DialogResult is left unset.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
