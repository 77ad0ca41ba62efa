' Lets the user search contacts by first name, middle initial and last name through the system
' service, then pick one result from the grid. Load binds the grid columns and an empty results
' table. Each search replaces mResultsTable and rebinds the grid to it. OK sets DialogResult only
' when the grid has a current row, and the caller then reads SelectedRecord. KeyPress handlers
' drop unwanted characters from the three search boxes.
Imports WIC.ServiceAgents

Partial Public Class frmContactLookup
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Private Variables"
    Private mObjectName As String
    Private mSearchResults As New DataSet
    ''' <summary>
    ''' The grid's data source. Each search assigns a new table here rather than clearing rows, so
    ''' the grid must be rebound after every assignment.
    ''' </summary>
    Private mResultsTable As New DataTable
#End Region

#Region "Properties"
    Public ReadOnly Property SelectedRecord() As DataRow
        Get
            ' Unwraps the grid's current DataRowView to the DataRow from mResultsTable. It needs a
            ' current row, which btnOK_Click checks before it sets DialogResult to OK.
            Return CType(dgvContacts.CurrentRow.DataBoundItem, DataRowView).Row
        End Get
    End Property
#End Region

#Region "New"
    Sub New(ByVal ObjectName As String)
        InitializeComponent()
        mObjectName = ObjectName
    End Sub
#End Region

#Region "Private Functions"
    Private Sub frmContactLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mObjectName + " Lookup"

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20000")

        'data bind
        dgvContacts.AutoGenerateColumns = False
        ' AutoGenerateColumns is off, so only these designer columns show. Each DataPropertyName
        ' must match a column name in the table the service returns, or that column stays blank.
        Me.colContactID.DataPropertyName = "ContactID"
        Me.colFirstName.DataPropertyName = "FirstName"
        Me.colMiddleInitial.DataPropertyName = "MiddleInitial"
        Me.colLastName.DataPropertyName = "LastName"
        Me.colDateOfBirth.DataPropertyName = "DateOfBirth"
        colDateOfBirth.DefaultCellStyle.Format = "MM/dd/yyyy"
        Me.colTelephone.DataPropertyName = "Telephone"

        ' Binds the empty table first, so the grid shows no rows until a search succeeds.
        dgvContacts.DataSource = mResultsTable

        'the data grid should only allow row selections
        dgvContacts.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        'reset the current cell
        dgvContacts.CurrentCell = Nothing

        txtFirstName.Focus()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' When all three boxes are blank after trimming, the grid is cleared and the service
            ' is not called.
            If txtFirstName.Text.Trim.Length = 0 AndAlso txtMiddleInitial.Text.Trim.Length = 0 AndAlso txtLastName.Text.Trim.Length = 0 Then
                mResultsTable = New DataTable
                dgvContacts.DataSource = mResultsTable
                MsgBox("Please specify search criteria.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            'populate the data table
            mSearchResults = CType(WIC.Common.Utilities.FromXMLToObject(ServiceInstance.SystemServices.LookupContacts(txtFirstName.Text, txtMiddleInitial.Text, txtLastName.Text), GetType(DataSet)), DataSet)

            ' An empty first table counts as no results, the same as a missing DataSet.
            If IsNothing(mSearchResults) = False AndAlso mSearchResults.Tables(0).Rows.Count > 0 Then
                mResultsTable = mSearchResults.Tables(0)

                For Each Row As DataRow In mResultsTable.Rows
                    If Not Row("Telephone") Is DBNull.Value Then
                        ' Formats only values of exactly 10 characters with no dash. For example,
                        ' "5551234567" becomes "555-1234567" after Insert(3), then "555-123-4567"
                        ' after Insert(7), because index 7 counts the first dash.
                        If Row("Telephone").Trim.Length = 10 AndAlso Not Row("Telephone").Contains("-") Then
                            Row("Telephone") = Row("Telephone").Insert(3, "-").Insert(7, "-")
                        End If
                    End If
                Next

            Else
                ' A fresh empty table replaces the old results, so earlier matches are not left
                ' showing beside the message.
                mResultsTable = New DataTable
                MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
            End If
            dgvContacts.DataSource = mResultsTable

            'reset the current cell
            dgvContacts.CurrentCell = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The current cell is reset to Nothing after each search, so the user has to click a row
        ' before OK is accepted.
        If dgvContacts.RowCount = 0 OrElse IsNothing(dgvContacts.CurrentRow) Then
            MsgBox("A valid " & mObjectName & " must be selected from the search results.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress
        Try
            ' Setting Handled to True discards the keystroke, so only characters that IsNameValid
            ' accepts reach the box.
            e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtLastName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLastName.KeyPress
        Try
            e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    Private Sub txtMiddleInitial_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress
        Try
            ' The middle initial box uses IsAlphaCharacter instead of IsNameValid.
            e.Handled = Not WIC.Common.Utilities.IsAlphaCharacter(Asc(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

#End Region

End Class
