' Builds a benefit-number selection grid and checks that at least one row is selected. On load,
' the grid gets a checkbox column and a benefit-number column, bound to a DataTable of four fixed
' rows with the first one checked. Verify scans the rows for a checked box and collects any
' problem as a rule, throwing them together as a FormVerificationException.
Imports WIC.Common

Partial Public Class ctlComplianceBuyCheckReturndMain : Inherits AppWizUserControlBase

    Private Sub frmComplianceBuyReturnedMockup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try

            LoadBenefitNumbers(mVendorInfo)

        Catch ex As Exception
            ' The host must be a DRALENIA.BPDS.Windows.Forms.Form, or this cast throws.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Restoring the cursor in Finally means it is reset even when loading fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadBenefitNumbers(ByVal VendorInfo As WIC.Vendor.VendorInfo)
        ' With auto-generation off, only the two columns added below appear, each filled through
        ' its DataPropertyName.
        dgvbenefits.AutoGenerateColumns = False
        dgvbenefits.RowHeadersVisible = False
        dgvbenefits.ColumnHeadersVisible = True
        dgvbenefits.AllowUserToAddRows = False
        dgvbenefits.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvbenefits.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        dgvbenefits.SelectionMode = DataGridViewSelectionMode.FullRowSelect


        Dim ColenderDueDate As New DataGridViewCheckBoxColumn
        ColenderDueDate.DataPropertyName = "BenefitNumberChecked"
        ColenderDueDate.HeaderText = "Select"
        ColenderDueDate.Name = "ColBenefitNumberChecked"
        ColenderDueDate.Width = 20

        dgvbenefits.Columns.Add(ColenderDueDate)

        Dim ColPersonId As New DataGridViewTextBoxColumn
        ColPersonId.DataPropertyName = "BenefitNumber"
        ColPersonId.HeaderText = "Benefit Number"
        ColPersonId.Name = "ColBenefitNumber"
        ColPersonId.Width = 170

        dgvbenefits.Columns.Add(ColPersonId)


        Dim mbenefitdata As New DataTable
        ' These columns are added without a type, so they hold String values.
        mbenefitdata.Columns.Add("BenefitNumberChecked")
        mbenefitdata.Columns.Add("BenefitNumber")

        mbenefitdata.Rows.Add((True), "0001001")
        mbenefitdata.Rows.Add((False), "0001002")
        mbenefitdata.Rows.Add((False), "0001003")
        mbenefitdata.Rows.Add((False), "0001004")
        dgvbenefits.DataSource = mbenefitdata

    End Sub
    Overrides Sub Verify()

        Dim rules As New DRALENIA.BPDS.Rules
        Dim rm As New ResourceManager
        Dim ischecked As Boolean = False
        Try
            For Each cntrl As DataGridViewRow In Me.dgvbenefits.Rows
                ' Cells(0) is the Select checkbox column because it was added to the grid first.
                If cntrl.Cells(0).Value = True Then
                    ischecked = True
                    ' One checked row is enough to pass, so the scan stops there.
                    Exit For
                End If
            Next
            If ischecked = False Then
                ' The resource text's {Control Label} placeholder is filled with "Select Benefit",
                ' and the rule names dgvbenefits as its control.
                rules.Add(0, rm.GetString(CDec(10041)).Replace("{Control Label}", "Select Benefit"), "", "dgvbenefits")
            End If


        Catch ex As Exception
            ' A failure during the scan is reported as a rule, the same way as a missing
            ' selection.
            rules.Add(0, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Throwing from Finally sends every collected rule out as one exception. With no
            ' rules, Verify returns normally.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try
    End Sub

End Class
