''' <summary>
''' Builds a grid of certification steps in code when the form loads. Six columns are created and
''' bound by DataPropertyName to a DataTable built in place, and its 19 rows are then locked and
''' shaded by hard-coded row and column position. The order matters: columns are added first,
''' automatic column generation is switched off, the table is bound, and only then are the generated
''' rows styled. Changing the row order of the table changes which steps get locked.
''' </summary>
Public Class frmActivities

    Private Sub frmActivities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddSearchColumnsToDataGrid()

    End Sub


    ''' <summary>
    ''' Adds the necessary search columns and initial row
    ''' to the datagridview control on this form.
    ''' </summary>
    ''' <remarks>
    ''' The search columns must be a combobox column in the
    ''' data grid view.
    ''' </remarks>
    Private Sub AddSearchColumnsToDataGrid()
        ' Create a DataGridViewCheckboxColumn

        Dim myDataGridCheckBoxColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        ' Grid column 0; no block below makes this cell read-only, so the Active box stays
        ' editable on every row.
        With myDataGridCheckBoxColumn
            .DataPropertyName = "Active"
            .HeaderText = "Active"
            .Width = 50
        End With 'myDataGridCheckBoxColumn
        Dim myDataGridButtonColumn As DataGridViewButtonColumn


        Dim wacmTextBoxColumn1 As DataGridViewTextBoxColumn
        Dim wacmTextBoxColumn2 As DataGridViewTextBoxColumn
        Dim wacmComboBoxColumn As DataGridViewComboBoxColumn
        Dim wacmComboBoxColumn2 As DataGridViewComboBoxColumn
        Dim wacmTextBoxColumn As DataGridViewTextBoxColumn


        ' Priority and CertStep become grid columns 1 and 2, following the order of the
        ' Columns.Add calls below rather than the order they are built here.
        wacmTextBoxColumn = New DataGridViewTextBoxColumn
        With wacmTextBoxColumn
            .DataPropertyName = "Priority"
            .HeaderText = "Priority"
            .Width = 50
        End With 'wacmTextBoxColumn

        wacmTextBoxColumn1 = New DataGridViewTextBoxColumn
        With wacmTextBoxColumn1
            .DataPropertyName = "CertStep"
            .Width = 120
            .HeaderText = "Certification Step"
        End With

        ' Grid column 3; each EventsCol value in the table below, Applicant or Approved Checks, is
        ' one of these items, which a combo box cell needs in order to accept its value.
        wacmComboBoxColumn = New DataGridViewComboBoxColumn
        With wacmComboBoxColumn
            .DataPropertyName = "EventsCol"
            .HeaderText = "Events"
            .Selected = False
            .Width = 175
            .Items.Add("Annual Training Scheduled")
            .Items.Add("Applicant")
            .Items.Add("Approved Checks")
            .Items.Add("Approved Checks Adjusted Pay Amount")
            .Items.Add("Complaint")
            .Items.Add("Compliance Buy")
            .Items.Add("Hearing")
            .Items.Add("Custom")

        End With 'wacmComboBoxColumn


        ' Grid column 4; every row of the table below leaves this value empty, so no item starts
        ' selected.
        wacmComboBoxColumn2 = New DataGridViewComboBoxColumn
        With wacmComboBoxColumn2
            .Width = 150
            .Selected = False
            .DataPropertyName = "FollowUp"
            .HeaderText = "Follow-up"
            .Items.Add("Annual Training Attended")
            .Items.Add("Appeal")
            .Items.Add("Application Wizard")
            .Items.Add("Complaint Resolved")
            .Items.Add("Compliance Buy")
            .Items.Add("Compliance Buy Returned")
            .Items.Add("Disqualification")
            .Items.Add("Final Disposition")
        End With

        ' Grid column 5; UseColumnTextForButtonValue makes every button show the column Text,
        ' Delete, because no table column feeds it.
        myDataGridButtonColumn = New DataGridViewButtonColumn
        myDataGridButtonColumn.HeaderText = "Delete"
        myDataGridButtonColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        myDataGridButtonColumn.UseColumnTextForButtonValue = True
        myDataGridButtonColumn.Width = 60
        myDataGridButtonColumn.Text = "Delete"
       
        myDataGridButtonColumn.FlatStyle = FlatStyle.System

        dgActivities.ColumnHeadersVisible = True
        ' These Add calls fix the column indexes 0 to 5 that the Cells numbers below rely on.
        dgActivities.Columns.Add(myDataGridCheckBoxColumn)
        dgActivities.Columns.Add(wacmTextBoxColumn)
        dgActivities.Columns.Add(wacmTextBoxColumn1)
        dgActivities.Columns.Add(wacmComboBoxColumn)
        dgActivities.Columns.Add(wacmComboBoxColumn2)

        dgActivities.Columns.Add(myDataGridButtonColumn)


        ' The columns are added without a type, so the DataTable stores every value as a String,
        ' including the True, False and numeric values passed below.
        Dim dtSample As New DataTable()
        dtSample.Columns.Add("Active")
        dtSample.Columns.Add("Priority")
        dtSample.Columns.Add("CertStep")
        dtSample.Columns.Add("EventsCol")
        dtSample.Columns.Add("Followup")
        ' Rows 0 to 7 are active steps with priorities 1 to 8; the shading at the end greys one
        ' combo cell on each of them without locking it.
        dtSample.Rows.Add(True, 1, "Application", "Applicant", "")
        dtSample.Rows.Add(True, 2, "Signed Agreement", "Approved Checks", "")
        dtSample.Rows.Add(True, 3, "Monitoring Visit", "Approved Checks", "")
        dtSample.Rows.Add(True, 4, "Schedule Training", "Approved Checks", "")
        dtSample.Rows.Add(True, 5, "Training", "Approved Checks", "")
        dtSample.Rows.Add(True, 6, "Price Survey", "Approved Checks", "")
        dtSample.Rows.Add(True, 7, "Issue Stamp", "Approved Checks", "")
        dtSample.Rows.Add(True, 8, "Authorization Packet", "Approved Checks", "")
        ' Rows 8 to 18 are inactive with priority 0, and the blocks below lock most of their cells
        ' by these positions.
        dtSample.Rows.Add(False, 0, "Verify SNAP #", "Applicant", "")
        dtSample.Rows.Add(False, 0, "Issue Vendor Manual", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Update WIC Banker", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Annual Sales Documentation", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Mail Agreement", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Grocery License", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Certificate of Workman's Compensation", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Certificate of Liability Insurance", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Store Sanitation Inspection", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Verify Ownership", "Approved Checks", "")
        dtSample.Rows.Add(False, 0, "Wholesales Information Complete", "Approved Checks", "")


        ' Set before DataSource so that the grid does not generate a second column for each table
        ' column next to the ones added above.
        Me.dgActivities.AutoGenerateColumns = False
        ' Binding creates one grid row per table row, and the indexes below refer to those rows,
        ' so this assignment must come first.
        Me.dgActivities.DataSource = dtSample
        Dim idx As Integer
        ' Rows 8 to 11, Verify SNAP # through Annual Sales Documentation, lock and grey every cell
        ' except Active; cell 3 also gets grey text, so its Events value blends into the
        ' background.
        For idx = 8 To 11
            dgActivities.Rows(idx).Cells(1).ReadOnly = True
            dgActivities.Rows(idx).Cells(2).ReadOnly = True
            dgActivities.Rows(idx).Cells(3).ReadOnly = True
            dgActivities.Rows(idx).Cells(4).ReadOnly = True
            dgActivities.Rows(idx).Cells(5).ReadOnly = True
            dgActivities.Rows(idx).Cells(1).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(2).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(3).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(3).Style.ForeColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(4).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(5).Style.BackColor = Color.Gainsboro
        Next

        ' Mail Agreement (row 12) and Certificate of Workman's Compensation (row 14) lock only the
        ' Follow-up cell, leaving priority, step and event editable.
        dgActivities.Rows(12).Cells(4).ReadOnly = True
        dgActivities.Rows(12).Cells(4).Style.BackColor = Color.Gainsboro

        dgActivities.Rows(14).Cells(4).ReadOnly = True
        dgActivities.Rows(14).Cells(4).Style.BackColor = Color.Gainsboro

        ' Grocery License (row 13) sits between the two partly locked rows, so it is locked in
        ' full here instead of in a loop.
        dgActivities.Rows(13).Cells(1).ReadOnly = True
        dgActivities.Rows(13).Cells(2).ReadOnly = True
        dgActivities.Rows(13).Cells(3).ReadOnly = True
        dgActivities.Rows(13).Cells(4).ReadOnly = True
        dgActivities.Rows(13).Cells(5).ReadOnly = True
        dgActivities.Rows(13).Cells(1).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(13).Cells(2).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(13).Cells(3).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(13).Cells(3).Style.ForeColor = Color.Gainsboro
        dgActivities.Rows(13).Cells(4).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(13).Cells(5).Style.BackColor = Color.Gainsboro

        ' Rows 15 to 18, Certificate of Liability Insurance through Wholesales Information
        ' Complete, get the same full lock as rows 8 to 11; index 18 is the last row, so the table
        ' must keep at least 19 rows or this loop throws.
        For idx = 15 To 18
            dgActivities.Rows(idx).Cells(1).ReadOnly = True
            dgActivities.Rows(idx).Cells(2).ReadOnly = True
            dgActivities.Rows(idx).Cells(3).ReadOnly = True
            dgActivities.Rows(idx).Cells(4).ReadOnly = True
            dgActivities.Rows(idx).Cells(5).ReadOnly = True
            dgActivities.Rows(idx).Cells(1).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(2).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(3).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(3).Style.ForeColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(4).Style.BackColor = Color.Gainsboro
            dgActivities.Rows(idx).Cells(5).Style.BackColor = Color.Gainsboro
        Next

        ' Active rows get colour only, not ReadOnly: rows 0, 2, 5 and 7 grey Follow-up (cell 4),
        ' and rows 1, 3, 4 and 6 grey Events (cell 3), so those cells still accept edits.
        dgActivities.Rows(0).Cells(4).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(1).Cells(3).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(2).Cells(4).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(3).Cells(3).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(4).Cells(3).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(5).Cells(4).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(6).Cells(3).Style.BackColor = Color.Gainsboro
        dgActivities.Rows(7).Cells(4).Style.BackColor = Color.Gainsboro


    End Sub

End Class
