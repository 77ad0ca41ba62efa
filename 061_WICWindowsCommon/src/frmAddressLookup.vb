' A lookup dialog that searches addresses through a system service and lets the user pick one
' result row. Load binds the state list and the grid columns. Search checks that some criterion
' was given, trims a padded ZIP, turns the service's XML reply into a DataSet, and reformats its
' first table before binding it to the grid. OK closes the dialog only when a grid row is current,
' and the caller then reads SelectedRecord.
Imports WIC.LocalCache

Public Class frmAddressLookup


#Region " Class Members "


    Private mObjectName As String
    ''' <summary>
    ''' Holds the last search's DataSet, whose first table becomes the grid's source.
    ''' </summary>
    Private mSearchResults As New DataSet
    ''' <summary>
    ''' Always the grid's current source; it is swapped for a fresh empty table when criteria are
    ''' missing or nothing is found.
    ''' </summary>
    Private mResultsTable As New DataTable
#End Region
#Region " Public Properties "

    ''' <summary>
    ''' Callers should read this only after the dialog returned OK, which btnOK_Click allows only
    ''' when the grid has a current row.
    ''' </summary>
    Public ReadOnly Property SelectedRecord() As DataRow
        Get
            Return CType(dgvAddresses.CurrentRow.DataBoundItem, DataRowView).Row
        End Get
    End Property

#End Region

    Public Sub New(ByVal ObjectName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mObjectName = ObjectName

    End Sub

    Private Sub frmAddressLookup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mObjectName & " Lookup"
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "40800")
        cboState.DataSource = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.States, False, False)
        cboState.ValueMember = "ExternalID"
        cboState.DisplayMember = "ExternalID"
        ' With no state chosen, the empty-criteria check in btnSearch_Click counts the state as
        ' not given.
        cboState.SelectedIndex = -1
        ' Only the designer columns are shown, each bound by the DataPropertyName set below.
        dgvAddresses.AutoGenerateColumns = False
        colAddressID.DataPropertyName = "AddressID"
        colAddress1.DataPropertyName = "Address1"
        colAddressCity.DataPropertyName = "City"
        colAddressState.DataPropertyName = "StateCd"
        colAddressZip.DataPropertyName = "ZIPCode"
        dgvAddresses.DataSource = mResultsTable
        dgvAddresses.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Clearing the current cell leaves CurrentRow empty, so OK is refused until the user picks
        ' a row.
        dgvAddresses.CurrentCell = Nothing
        txtAddress1.Focus()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Cursor = Cursors.WaitCursor
        Try
            ' At least one field must hold something; otherwise the grid is emptied and no service
            ' call is made.
            If txtAddress1.Text.Trim.Length = 0 _
            AndAlso txtAddress2.Text.Trim.Length = 0 _
            AndAlso txtCity.Text.Trim.Length = 0 _
            AndAlso cboState.SelectedIndex = -1 _
            AndAlso umeZip.Text.Length = 0 Then
                mResultsTable = New DataTable
                dgvAddresses.DataSource = mResultsTable
                MsgBox("Please specify search criteria.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim ModifiedZIP As String = umeZip.Text.Trim
            ' Drops an all-zero ZIP+4 suffix, so "123450000" is sent as "12345" while "123456789"
            ' is sent unchanged.
            If ModifiedZIP.Length = 9 AndAlso ModifiedZIP.Substring(5, 4) = "0000" Then
                ModifiedZIP = ModifiedZIP.Substring(0, 5)
            End If
            mSearchResults = CType(WIC.Common.Utilities.FromXMLToObject(ServiceAgents.ServiceInstance.SystemServices().LookupAddress(txtAddress1.Text, txtAddress2.Text, txtCity.Text, CStr(cboState.SelectedValue), ModifiedZIP), GetType(DataSet)), DataSet)
            If Not IsNothing(mSearchResults) AndAlso mSearchResults.Tables(0).Rows.Count > 0 Then
                mResultsTable = mSearchResults.Tables(0)
                For Each row As DataRow In mResultsTable.Rows
                    ' Joins both address lines into Address1 because the grid has one address
                    ' column.
                    row("Address1") = row("Address1") & " " & row("Address2")
                    If Not row("ZipCode") Is DBNull.Value Then
                        ' Hyphenates bare nine-digit ZIPs, so "123456789" shows as "12345-6789";
                        ' five-digit or already hyphenated values are left alone.
                        If row("ZipCode").Trim.Length = 9 AndAlso Not row("ZipCode").Contains("-") Then
                            row("ZipCode") = row("ZipCode").Insert(5, "-")
                        End If
                    End If
                Next
            Else
                MsgBox("No results found.", MsgBoxStyle.Exclamation, Me.Text)
                mResultsTable = New DataTable
            End If
            dgvAddresses.DataSource = mResultsTable
            ' Clears the selection after rebinding so a row from an earlier search can't be
            ' confirmed.
            dgvAddresses.CurrentCell = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If dgvAddresses.RowCount = 0 OrElse IsNothing(dgvAddresses.CurrentRow) Then
            MsgBox("A valid " & mObjectName & " must be selected from the search results.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Setting DialogResult closes the modal dialog with OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub


    Private Sub AddressFields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress1.KeyPress, txtAddress2.KeyPress
        Try
            ' Marking the key handled drops any character that IsAddressValid rejects, so it never
            ' reaches the box.
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub
    Private Sub txtCity_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        Try
            ' Same filter for the city box, using IsCityValid.
            e.Handled = Not WIC.Common.Utilities.IsCityValid(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

End Class
