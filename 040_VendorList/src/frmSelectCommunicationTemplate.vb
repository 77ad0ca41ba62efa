Imports WIC.Common
Imports WIC.Windows.Common

''' <summary>
''' Lists the current communication templates of one system (for example "Vendor") and opens the
''' chosen one in the template editor. The list is read again after each edit.
''' </summary>
Public Class frmSelectCommunicationTemplate
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>The column of the template list that holds the template's id.</summary>
    Private Const TemplateIdColumnName As String = "CommunicationTemplateID"

    Private mSystemName As String

    ''' <summary>
    ''' systemName selects the templates listed, e.g. "Vendor".
    ''' </summary>
    Public Sub New(ByVal systemName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mSystemName = systemName
    End Sub

    Private Sub frmSelectCommunicationTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadTemplates()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with the first table of the current templates of the system. The id column
    ''' is kept but hidden.
    ''' </summary>
    Private Sub LoadTemplates()
        Dim ds As DataSet

        Me.Cursor = Cursors.WaitCursor
        Try
            ds = WIC.ServiceAgents.Instance.SystemServicesAgent.GetCurrentCommunicationTemplates(mSystemName)

            dgvTemplates.DataSource = Nothing
            If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                dgvTemplates.DataSource = ds.Tables(0)
                If dgvTemplates.Columns.Contains(TemplateIdColumnName) Then
                    dgvTemplates.Columns(TemplateIdColumnName).Visible = False
                End If
            End If

            btnEdit.Enabled = dgvTemplates.Rows.Count > 0
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected template in the editor; after it closes with OK the list is read again.
    ''' </summary>
    Private Sub EditSelectedTemplate()
        Dim frmEdit As frmEditCommunicationTemplate = Nothing

        If dgvTemplates.CurrentRow Is Nothing Then Exit Sub

        Try
            Dim row As DataRowView = CType(dgvTemplates.CurrentRow.DataBoundItem, DataRowView)

            frmEdit = New frmEditCommunicationTemplate(CInt(row.Item(TemplateIdColumnName)))

            If frmEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                LoadTemplates()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            If Not frmEdit Is Nothing Then
                frmEdit.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditSelectedTemplate()
    End Sub

    Private Sub dgvTemplates_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTemplates.CellDoubleClick
        ' A double-click on the column headers does not open a template.
        If e.RowIndex >= 0 Then
            EditSelectedTemplate()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
