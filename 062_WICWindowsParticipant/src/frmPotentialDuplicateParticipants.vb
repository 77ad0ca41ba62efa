' Searches for potential duplicate participants in one of two ways, from a typed list of state WIC
' IDs or from the configured duplicate criteria limited to one agency and a maximum row count, and
' shows the matches in a grid that can be compared pairwise or exported to an .xlsx file. The
' constructor loads the criteria configuration once, and after every search SetColVisibility uses
' it to show criteria columns and to fill mTests, which UpdateRowsForComparison then reads to
' reformat those columns. When opened outside the state office, the agency is fixed to the current
' staff member's agency.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.[Shared].Security

Public Class frmPotentialDuplicateParticipants

    ''' <summary>
    ''' Loads the duplicate criteria configuration up front, because every search later depends on
    ''' it. It also points F1 help at the state office or business suite help file, depending on
    ''' fromState.
    ''' </summary>
    Public Sub New(ByVal icn As Icon, ByVal fromState As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mFromStateOffice = fromState
        'Add any initialization after the InitializeComponent() call if necessary
        Me.Icon = icn
        mdsCrit = ServiceAgents.Instance.ParticipantServicesAgent().GetDuplicatePartCriteria
        Dim hlpprv As New System.Windows.Forms.HelpProvider()
        If mFromStateOffice Then
            hlpprv.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICStateOffice, HelpIntegration.MainExecutableModeEnum.Normal)
        Else
            hlpprv.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICBusinessSuite, HelpIntegration.MainExecutableModeEnum.Normal)
        End If
        hlpprv.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        hlpprv.SetHelpKeyword(Me, "97800")
    End Sub

    ''' <summary>
    ''' Starts as True but the constructor always overwrites it with fromState. It decides whether
    ''' the agency box can ever be enabled.
    ''' </summary>
    Private mFromStateOffice As Boolean = True
    Private mdsCrit As dsDuplicateParticipantConfiguration
    ''' <summary>
    ''' Grid columns 0 through 5 are fixed; each criteria column sits at FirstDynamicColumn - 1 +
    ''' FieldCriteriaID, so FieldCriteriaID 1 lands at column 6.
    ''' </summary>
    Private Const FirstDynamicColumn As Integer = 6
    ''' <summary>
    ''' Maps a grid column index to the configuration row of a criterion shown in that column. It is
    ''' cleared and rebuilt on every search.
    ''' </summary>
    Private mTests As New Dictionary(Of Integer, dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationRow)
    Private Sub frmPotentialDuplicateParticipants_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Criteria columns stay hidden until a search runs SetColVisibility.
            For i As Integer = FirstDynamicColumn To dgv.Columns.Count - 1
                dgv.Columns.Item(i).Visible = False
            Next
            For Each dgvc As DataGridViewColumn In dgv.Columns
                dgvc.HeaderCell.Style.Alignment = dgvc.DefaultCellStyle.Alignment
            Next
            LoadAgencies()
            ' Outside the state office the agency is preset to the staff member's own and locked,
            ' so criteria searches cannot reach other agencies.
            If Not mFromStateOffice Then
                cboAgency.Enabled = False
                lblAgency.Enabled = False
                Dim recvId As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
                cboAgency.SelectedValue = recvId
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadAgencies()
        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim agencies As Utilities.Agencies
        Dim localReferenceData As LocalCache.LocalReferenceData
        Try
            Try
                filters = New DRALENIA.BPDS.DataAccess.Filters
                agencies = New Utilities.Agencies
                localReferenceData = New LocalCache.LocalReferenceData

                ' Only agencies whose HIDDENAGENCY flag is "N" are offered.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HIDDENAGENCY", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "N"), DRALENIA.BPDS.DataAccess.ComparerType.EqualTo)

                ' Retrieve the agencies from the web service.
                localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.Agency, _
                    Utilities.Mapping.AgencyMapping.GetMappings, agencies, filters, False)

                With cboAgency
                    .BindingContext = New System.Windows.Forms.BindingContext
                    ' sets the value that will be submited when a control is submited
                    .ValueMember = "AgencyId"
                    ' display field user would see in list to select
                    .DisplayMember = "Name"
                    ' Database DROP DOWN field/collection to create list from
                    .DataSource = agencies
                End With
                ' A lone agency is preselected; otherwise nothing is selected and the user must
                ' pick one.
                If agencies.Count = 1 Then
                    cboAgency.SelectedIndex = 0
                Else
                    cboAgency.SelectedIndex = -1
                    cboAgency.SelectedIndex = -1
                End If
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            End Try
        Finally
            ' The Finally block runs even if loading failed, so the cursor is always reset.
            filters = Nothing
            agencies = Nothing
            localReferenceData = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            If Not txtInclude.Text.Trim = "" Then
                Dim vals(0) As String
                ' Entries are zero-padded to eight characters, so "123" becomes "00000123".
                vals(0) = txtInclude.Text.Trim.PadLeft(8, "0"c)
                Dim index As Integer = dgvStateWicID.Rows.Add(vals)
                txtInclude.Text = ""
                dgvStateWicID.CurrentCell = dgvStateWicID.Rows(index).Cells(0)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Selected rows are copied to a list first, because removing rows while enumerating
            ' SelectedRows would change the collection being iterated.
            Dim lstDgvr As New List(Of DataGridViewRow)
            For Each dgvr As DataGridViewRow In dgvStateWicID.SelectedRows
                lstDgvr.Add(dgvr)
            Next
            For Each dgvr As DataGridViewRow In lstDgvr
                dgvStateWicID.Rows.Remove(dgvr)
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If rbStateWicID.Checked Then
                SearchStateWicID()
            Else
                SearchStateCrit()
            End If
            ' Runs after either search so that column visibility and the comparison formatting
            ' match the mode that was used. Compare and export stay disabled when the search
            ' returned no rows.
            SetColVisibility()
            btnCompare.Enabled = dgv.Rows.Count > 0
            btnExportToExcel.Enabled = dgv.Rows.Count > 0
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SearchStateWicID()
        Try
            Dim vals As String = ""
            For Each dgvr As DataGridViewRow In dgvStateWicID.Rows
                ' IDs are joined with a trailing comma, so rows "00000123" and "00000456" give
                ' "00000123,00000456,". With no rows the service is never called and the grid
                ' keeps its previous data.
                vals += dgvr.Cells(0).Value.ToString & ","
            Next
            If Not vals = "" Then
                Dim dt As DuplicateParticipants = ServiceAgents.Instance.ParticipantServicesAgent.GetPotentialDuplicateParticipantsByStateWicIDs(vals)
                dgv.AutoGenerateColumns = False
                dgv.DataSource = dt
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub SearchStateCrit()
        Try
            ' A missing agency selection is sent as an empty string rather than Nothing.
            Dim agencyId As String = If(cboAgency.SelectedValue, "").ToString()
            Dim dt As dsuspGetPotentialDupliateParticipants = ServiceAgents.Instance.ParticipantServicesAgent.GetPotentialDuplicateParticipants(agencyId, Convert.ToInt32(nudShowTop.Value))
            dgv.AutoGenerateColumns = False
            dgv.DataSource = dt.uspGetPotentialDupliateParticipants
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so each toggle enables only the inputs for the active search
    ''' mode. The agency box stays disabled outside the state office whatever the mode.
    ''' </summary>
    Private Sub rbStateWicID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbStateWicID.CheckedChanged, rbStateDefined.CheckedChanged
        Try
            txtInclude.Enabled = rbStateWicID.Checked
            btnAdd.Enabled = rbStateWicID.Checked
            nudShowTop.Enabled = rbStateDefined.Checked
            btnViewCriteria.Enabled = rbStateDefined.Checked
            cboAgency.Enabled = rbStateDefined.Checked And mFromStateOffice
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnViewCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCriteria.Click
        Try
            Dim icn As Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Home)
            ' Opens the criteria configuration dialog with the same state office flag, and waits
            ' until it is closed.
            Using frm As New frmConfDupePartCriteria(icn, "", True, mFromStateOffice)
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            nudShowTop.Value = 100
            ' Checking the WIC ID option raises CheckedChanged, which sets the input controls back
            ' to WIC ID mode.
            rbStateWicID.Checked = True
            dgvStateWicID.Rows.Clear()
            txtInclude.Text = ""
            dgv.DataSource = Nothing
            btnCompare.Enabled = False
            btnExportToExcel.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompare.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Only the first selected row is used. The values in columns 2 and 4 are passed as the
            ' two participants to compare, and with no selection nothing happens.
            If dgv.SelectedRows.Count > 0 Then
                Dim state1 As String = dgv.SelectedRows(0).Cells(2).Value.ToString()
                Dim state2 As String = dgv.SelectedRows(0).Cells(4).Value.ToString()
                Using frm As New frmComparePotentialDuplicateParticipants(state1, state2, Me.Icon, mFromStateOffice)
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgv_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        Try
            ' Moves the current cell to the one double-clicked, then runs the compare handler just
            ' as the button would.
            dgv.CurrentCell = dgv(e.ColumnIndex, e.RowIndex)
            btnCompare.PerformClick()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Using SaveExcelFileDialog As New SaveFileDialog
            SaveExcelFileDialog.Filter = "Excel files (*.xlsx)|*.xlsx"
            If SaveExcelFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim filename As String = SaveExcelFileDialog.FileName
                Dim colIndexes As Integer() = {}
                Dim colNames As String() = {}
                Dim ep As New Windows.Common.DatasetExcelConversion()
                ' Writes the grid as currently displayed to the .xlsx path the user chose.
                ' Cancelling the dialog writes nothing.
                ep.ConvertDgvToFile(dgv, colNames, colIndexes, filename, False, False)
            End If
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SetColVisibility()
        Dim dgvIndex As Integer = 0
        ' Visible fixed columns get consecutive display positions, so any hidden ones leave no
        ' gap.
        For i As Integer = 0 To 5
            If dgv.Columns(i).Visible Then
                dgv.Columns(i).DisplayIndex = dgvIndex
                dgvIndex += 1
            End If
        Next
        mTests.Clear()
        Dim idx As Integer
        ' Each criteria column gets the next display position in configuration row order, whether
        ' or not it is shown.
        For Each dr As dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationRow In mdsCrit.dtDuplicateParticipantConfiguration.Rows
            idx = FirstDynamicColumn - 1 + dr.FieldCriteriaID
            ' Criteria columns appear only for criteria searches with IncludeInCompare set to "Y".
            ' A WIC ID search therefore leaves mTests empty and shows no criteria columns. A
            ' repeated FieldCriteriaID makes mTests.Add throw, and the search handler reports the
            ' error.
            If dr.IncludeInCompare = "Y" And rbStateDefined.Checked = True Then
                dgv.Columns(idx).Visible = True
                mTests.Add(idx, dr)
            Else
                dgv.Columns(idx).Visible = False
            End If
            dgv.Columns(idx).DisplayIndex = dgvIndex
            dgvIndex += 1
            idx += 1
        Next
        UpdateRowsForComparison()
    End Sub

    ''' <summary>
    ''' Uses mTests from SetColVisibility, so it must run after that method. Each criterion becomes
    ''' a Test, and only String and DateTime criteria change the grid.
    ''' </summary>
    Private Sub UpdateRowsForComparison()
        Dim nbr As Integer
        Dim test As dsDuplicateParticipantConfiguration.Test
        Dim dgvr As DataGridViewRow
        Dim dftVal As String
        Dim comparisonVal As String
        For Each nbr In mTests.Keys()
            test = New dsDuplicateParticipantConfiguration.Test(mTests(nbr))
            Select Case test.Datatype.Name
                Case GetType(System.String).Name
                    For Each dgvr In dgv.Rows
                        ' Empty and DBNull cells are skipped.
                        If dgvr.Cells(nbr).Value Is Nothing OrElse IsDBNull(dgvr.Cells(nbr).Value) Then Continue For
                        dftVal = dgvr.Cells(nbr).Value.ToString()
                        comparisonVal = test.GetComparisonString(dftVal)
                        ' Overwrites the displayed value with the Test's comparison form of the
                        ' string, so the grid shows values as they are compared.
                        dgvr.Cells(nbr).Value = comparisonVal
                    Next
                Case GetType(System.DateTime).Name
                    ' Date criteria keep their values and are only displayed as month/day/year.
                    dgv.Columns(nbr).DefaultCellStyle.Format = "MM/dd/yyyy"
            End Select
        Next

    End Sub

    Private Sub GroupBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.DoubleClick

    End Sub

    Private Sub dgv_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgv.DataError

    End Sub

    Private Sub dgv_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub
End Class
