' A two-step dialog for maintaining vendor geographic areas. Step one shows the area mode and a
' grid of custom areas, both loaded from the vendor services agent. Step two, reached only in
' by-vendor-areas mode, assigns vendors to the area selected in the step-one grid. The setup
' methods keep one step control on the form at a time by removing and nulling the other, and
' mStepNumber records which one is showing, so the save and navigation code checks both. Next
' validates and saves the current step before advancing or closing, Back rebuilds step one, and
' closing the form offers to save pending changes.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Windows.Forms
Imports WICAFP.Windows
Imports WIC.Common.Utilities
Imports WIC.Windows.Vendor
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Common.HelpIntegration
Imports WIC.Vendor
Imports WIC.ServiceAgents

Public Class frmGeographicAreaWizard

    ''' <summary>
    ''' Holds validation failures found by VerifyStep1. It is cleared at the start of each
    ''' verification, and a nonzero count blocks both Next and a save on close.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mStep1Control As ctlGeographicAreaWizardStep1
    Private mStep2Control As ctlGeographicAreaWizardStep2
    ''' <summary>
    ''' Holds "1" or "2" and is set by the step setup methods. UpdateVendorGeographicAreas and
    ''' btnNext_Click compare it to decide which step's data to save and whether to advance.
    ''' </summary>
    Private mStepNumber As String = ""
    ''' <summary>
    ''' The step number is appended to build the window title, e.g. "Geographic Areas Wizard, Step
    ''' 2".
    ''' </summary>
    Const mDialogText As String = "Geographic Areas Wizard, Step "

    ''' <summary>
    ''' A Nothing icon leaves the designer's icon in place.
    ''' </summary>
    Public Sub New(ByVal icon As System.Drawing.Icon)
        InitializeComponent()
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If
    End Sub

    ''' <summary>
    ''' Called once from the Load handler. Errors are reported under the form title rather than
    ''' propagated.
    ''' </summary>
    Private Sub Initialize()
        Try
            SetStep1Controls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new step-one control every time. Returning via Back therefore reloads the mode and
    ''' areas from the service instead of reusing the earlier control.
    ''' </summary>
    Private Sub SetStep1Controls()

        Try

            ' Step two is removed first so that only one step control occupies the form.
            If Not Me.mStep2Control Is Nothing Then
                Me.Controls.Remove(Me.mStep2Control)
                Me.mStep2Control = Nothing
            End If

            mStep1Control = New ctlGeographicAreaWizardStep1
            Me.HelpProvider1.SetHelpKeyword(Me, "24400")
            mStep1Control.GeographicAreaMode = Instance.VendorServicesAgent().GetVendorGeographicAreaMode
            mStep1Control.DSVendorGeographicalAreas = Instance.VendorServicesAgent().GetVendorGeographicalAreas
            Me.Controls.Add(mStep1Control)
            Me.btnBack.Visible = False
            Me.mStepNumber = "1"
            Me.Text = mDialogText & Me.mStepNumber

            ' Custom-areas mode has no second step, so Next is labelled Finish and btnNext_Click
            ' closes the form instead of calling SetStep2Controls.
            If mStep1Control.GeographicAreaMode = Utilities.VendorGeographicAreaMode.ByCustomAreas Then
                Me.btnNext.Text = "&Finish"
            Else
                btnNext.Text = "&Next >"
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Builds step two for the row currently selected in the step-one grid. If that row is the
    ''' grid's trailing new-entry row or is not active ("Y"), nothing changes and step one stays on
    ''' screen.
    ''' </summary>
    Private Sub SetStep2Controls()

        Try
            Dim CustomActiveColumnName, CustomAreaIdColumnName, CustomNameColumnName As String
            Dim SelectedRow As DataGridViewRow = mStep1Control.dgvGeographicAreas.CurrentRow

            ' The column names come from the typed dataset, so grid cells are looked up by the
            ' same names the table uses.
            CustomActiveColumnName = Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.ACTIVEColumn.ColumnName
            CustomAreaIdColumnName = Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.AREAIDColumn.ColumnName
            CustomNameColumnName = Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.NAMEColumn.ColumnName
            Me.HelpProvider1.SetHelpKeyword(Me, "24500")

            'Do not show the second panel for a New row
            If SelectedRow.Index < Me.mStep1Control.dgvGeographicAreas.RowCount - 1 AndAlso
                  SelectedRow.Cells(CustomActiveColumnName).Value = "Y" Then
                Me.mStep2Control = New ctlGeographicAreaWizardStep2

                Me.mStep2Control.SelectedAreaRow = Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.FindByAREAID(CInt(SelectedRow.Cells(CustomAreaIdColumnName).Value))

                ' If the ID lookup finds no row, a second lookup matches by area name.
                ' FindAreaIDbyAreaNameInControlDataSet returns 0 when no name matches, so the
                ' second lookup then searches for ID 0.
                If IsNothing(Me.mStep2Control.SelectedAreaRow) Then
                    Dim AreaID As Integer = Me.FindAreaIDbyAreaNameInControlDataSet(CStr(SelectedRow.Cells(CustomNameColumnName).Value))
                    Me.mStep2Control.SelectedAreaRow = Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.FindByAREAID(AreaID)
                End If

                mStep2Control.lblSelectedArea.Text = CStr(SelectedRow.Cells(CustomNameColumnName).Value)
                ' Both vendor lists are loaded with the grid row's area ID, not the ID of the row
                ' resolved above.
                Me.mStep2Control.DSAllVendors = Instance.VendorServicesAgent().GetAllVendorsWithAreas(CInt(SelectedRow.Cells(CustomAreaIdColumnName).Value))
                Me.mStep2Control.DSSelectedVendors = Instance.VendorServicesAgent().GetSelectedVendorWithArea(CInt(SelectedRow.Cells(CustomAreaIdColumnName).Value))
                Me.Controls.Add(mStep2Control)
                Me.btnNext.Text = "&Finish"
                Me.mStepNumber = "2"
                Me.Text = mDialogText & Me.mStepNumber
                Me.btnBack.Visible = True
                Me.btnBack.Enabled = True

                ' Step one is flagged BeingRemoved before removal and then released. After this,
                ' mStep1Control is Nothing, so btnNext_Click skips step-one validation.
                If Not IsNothing(Me.mStep1Control) Then
                    Me.mStep1Control.BeingRemoved = True
                    Me.Controls.Remove(Me.mStep1Control)
                    mStep1Control = Nothing
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Scans a copy of the custom areas table for rows whose name equals areaName and returns the
    ''' ID of the last match, or 0 if none match. For example, with two rows named "North" holding
    ''' IDs 4 and 9, the result is 9.
    ''' </summary>
    Private Function FindAreaIDbyAreaNameInControlDataSet(ByVal areaName As String) As Integer


        Try

            Dim AreaID As Integer = 0

            Dim acctrows = From dt In Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.Copy()
                   Where dt.Field(Of String)(Me.mStep1Control.DSVendorGeographicalAreas.CustomAreas.NAMEColumn.ColumnName) = areaName

            For Each acctRow As DataRow In acctrows
                If Not IsNothing(acctRow) Then
                    Dim drow As dsVendorGeographicalAreas.CustomAreasRow = acctRow
                    AreaID = drow.AREAID
                End If
            Next

            Return AreaID

        Catch ex As Exception
            ' Passed back to SetStep2Controls, whose handler reports it.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Saves whichever step is showing: the mode and the area dataset on step one, or both vendor
    ''' datasets on step two. Each save replaces the control's data with what the service returns,
    ''' and the HasChanges flag is reset even when nothing needed saving.
    ''' </summary>
    Private Sub UpdateVendorGeographicAreas()

        Try

            If Not Me.mStep1Control Is Nothing AndAlso Me.mStepNumber = "1" Then

                If Me.mStep1Control.HasChanges Then
                    ' The mode is saved before the areas dataset.
                    Me.mStep1Control.GeographicAreaMode = Instance.VendorServicesAgent.SaveVendorGeographicAreaMode(Me.mStep1Control.GeographicAreaMode)

                    Me.mStep1Control.DSVendorGeographicalAreas = Instance.VendorServicesAgent.SaveVendorGeographicalAreas(Me.mStep1Control.DSVendorGeographicalAreas)
                    ' BeingRefreshed is set while RefreshData runs and cleared afterwards. This
                    ' lets the control distinguish refresh-driven changes from user edits.
                    Me.mStep1Control.BeingRefreshed = True
                    Me.mStep1Control.RefreshData()
                End If

                Me.mStep1Control.BeingRefreshed = False
                Me.mStep1Control.HasChanges = False

            End If

            If Not Me.mStep2Control Is Nothing AndAlso Me.mStepNumber = "2" Then

                If Me.mStep2Control.HasChanges Then
                    Me.mStep2Control.DSAllVendors = Instance.VendorServicesAgent.SaveVendorsWithAreas(Me.mStep2Control.DSAllVendors)
                    Me.mStep2Control.DSSelectedVendors = Instance.VendorServicesAgent.SaveVendorsWithAreas(Me.mStep2Control.DSSelectedVendors)
                End If

                Me.mStep2Control.HasChanges = False

            End If

        Catch ex As Exception
            ' Rethrown so the caller's handler reports the failure and, in btnNext_Click, the
            ' wizard stays on the current step.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Checks every visible, non-new row of the step-one grid for an empty name or description.
    ''' Each kind of failure is added to mBrokenRules at most once, however many rows fail, but
    ''' every failing cell gets its own error text. Example: three rows with blank names give one
    ''' broken rule and three marked cells.
    ''' </summary>
    Private Sub VerifyStep1()

        Try
            Dim NameAreasErrorText, DescriptionErrorText As String
            Dim TranslateString As New WIC.Common.ResourceManager
            ' Empty typed dataset used only for its column names.
            Dim dsVendorAreas As New dsVendorGeographicalAreas

            ' The resource string's "{Control Label}" placeholder is filled with the field label.
            ' The resulting text also serves as the key for the duplicate checks below.
            NameAreasErrorText = TranslateString.GetString(10032) _
            .Replace("{Control Label}", "Area Name")

            DescriptionErrorText = TranslateString.GetString(10032) _
            .Replace("{Control Label}", "Description")

            'Clear all rules that may exist.
            Me.mBrokenRules.Clear()

            'Make sure that the grid is there, otherwise can't validate.
            If Me.mStep1Control IsNot Nothing AndAlso Me.mStep1Control.dgvGeographicAreas IsNot Nothing Then
                Dim neferr As Boolean = False
                Dim derr As Boolean = False
                Dim k, j As Int16

                For Each row As DataGridViewRow In Me.mStep1Control.dgvGeographicAreas.Rows

                    ' Every existing row is checked, whether or not it is on screen; rows hidden
                    ' as deleted are skipped.
                    If row.Visible = True And row.IsNewRow = False Then


                        'Check for required values.
                        If CStr(row.Cells(dsVendorAreas.CustomAreas.NAMEColumn.ColumnName).EditedFormattedValue.ToString) = "" Then
                            ' The broken-rule list is searched by message text so the same failure
                            ' is recorded only once.
                            neferr = False
                            For k = 0 To Me.mBrokenRules.Count - 1
                                If Me.mBrokenRules(k).Message = NameAreasErrorText Then
                                    neferr = True
                                End If
                            Next k
                            If Not neferr Then
                                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, NameAreasErrorText, "", CStr(Me.mStep1Control.dgvGeographicAreas.Tag))
                            End If
                            row.Cells(dsVendorAreas.CustomAreas.NAMEColumn.ColumnName).ErrorText = NameAreasErrorText
                        End If


                        If CStr(row.Cells(dsVendorAreas.CustomAreas.DESCRIPTIONColumn.ColumnName).EditedFormattedValue.ToString) = "" Then
                            derr = False
                            For j = 0 To Me.mBrokenRules.Count - 1
                                If Me.mBrokenRules(j).Message = DescriptionErrorText Then
                                    derr = True
                                End If
                            Next j
                            If Not derr Then
                                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Failure, DescriptionErrorText, "", CStr(Me.mStep1Control.dgvGeographicAreas.Tag))
                            End If
                            row.Cells(dsVendorAreas.CustomAreas.DESCRIPTIONColumn.ColumnName).ErrorText = DescriptionErrorText
                        End If

                    End If

                Next

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' On close, offers to save whichever step control exists and reports changes; answering No
    ''' closes without saving. On step one, a failed verification cancels the close and throws, and
    ''' the handler below reports the broken rules.
    ''' </summary>
    Private Sub frmGeographicAreaWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            If Not Me.mStep1Control Is Nothing AndAlso Me.mStep1Control.HasChanges Then

                If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    'verify that there are no required fields that need data
                    Me.VerifyStep1()
                    If Me.mBrokenRules.Count > 0 Then
                        e.Cancel = True
                        Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
                    End If

                    ' Commits any pending cell edit and the binding's current edit so the dataset
                    ' holds what is on screen before saving.
                    If Me.mStep1Control.dgvGeographicAreas.CurrentCell IsNot Nothing _
                    AndAlso Me.mStep1Control.dgvGeographicAreas.IsCurrentRowDirty Then
                        Me.mStep1Control.dgvGeographicAreas.EndEdit()
                        Me.mStep1Control.dgvGeographicAreas.BindingContext(Me.mStep1Control.dgvGeographicAreas.DataSource).EndCurrentEdit()
                    End If
                    Me.UpdateVendorGeographicAreas()
                    ' DialogResult OK tells the caller that data was saved.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If

            If Not Me.mStep2Control Is Nothing AndAlso Me.mStep2Control.HasChanges Then

                If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    Me.UpdateVendorGeographicAreas()
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The help file path is built from the application directory. The keyword set here is replaced
    ''' per step by the setup methods.
    ''' </summary>
    Private Sub frmGeographicAreaWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorList,
                        HelpIntegration.MainExecutableModeEnum.Normal)

        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "24400")

        Try
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' On step one, validates and commits the grid, then saves the current step. In by-vendor-areas
    ''' mode it moves to step two. Otherwise (custom-areas mode, or Finish on step two) it checks
    ''' assignment coverage, shows any warning and closes with OK.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If Not Me.mStep1Control Is Nothing Then 'step 1 is shown
                'verify that there are no required fields that need data
                Me.VerifyStep1()
                If Me.mBrokenRules.Count = 0 Then
                    Me.mStep1Control.dgvGeographicAreas.EndEdit()
                    Me.mStep1Control.dgvGeographicAreas.BindingContext(Me.mStep1Control.dgvGeographicAreas.DataSource).EndCurrentEdit()
                    Me.mStep1Control.dgvGeographicAreas.Refresh()
                    Me.mStep1Control.dgvGeographicAreas.ResumePaint()
                Else
                    ' Thrown so the handler reports the broken rules, leaving the wizard on step
                    ' one with nothing saved.
                    Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
                End If
            End If

            ' Saving happens before advancing, so step two loads areas that are already stored.
            Me.UpdateVendorGeographicAreas()

            If Me.mStepNumber = "1" AndAlso Me.mStep1Control.GeographicAreaMode = Utilities.VendorGeographicAreaMode.ByVendorAreas Then
                Me.SetStep2Controls()
            Else

                'This If statement loops through all the rows in the AllVendors datagrid and checks the area column to determine
                'if a vendor has been assigned to an area. If the vendor was not assigned to an area they will appear in the "all vendors" datagrid.
                Dim msg As String = ""
                ' OK is set before the checks, and the warnings below only inform the user; they
                ' do not stop the close.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                If Not Me.mStep2Control Is Nothing Then
                    For Each row As DataGridViewRow In Me.mStep2Control.dgvAllVendors.Rows
                        ' Warns if any all-vendors row has a DBNull or empty value in cell 6. The
                        ' loop stops at the first such row.
                        If (row.Cells(6).Value Is DBNull.Value) OrElse (Not (row.Cells(6).Value Is DBNull.Value) AndAlso row.Cells(6).Value = "") Then
                            msg = "At least one vendor is not assigned to a geographic area. All vendors should have an area assigned."
                            Exit For
                        End If
                    Next
                End If

                If Not Me.mStep2Control Is Nothing Then

                    'Add labels to collection of labels.
                    Dim alabels As New ArrayList()
                    'If there is a row in the second panel of the wizard, then a vendor has been assigned to that area
                    If Me.mStep2Control.dgvSelectedVendors.RowCount > 0 Then
                        alabels.Add(Me.mStep2Control.lblSelectedArea)
                    End If
                    'This FOR loop adds the values of the second datagrid to the labels ARRAYLIST.
                    For Each row As DataGridViewRow In Me.mStep2Control.dgvAllVendors.Rows
                        If alabels.IndexOf(row.Cells(6)) = -1 Then
                            alabels.Add(row.Cells(6))
                        End If
                    Next

                    'Verify that each area has at least one vendor assigned.
                    Dim ads As dsVendorGeographicalAreas
                    ' Areas are reloaded from the service, so coverage is checked against saved
                    ' data.
                    ads = Instance.VendorServicesAgent.GetVendorGeographicalAreas
                    For Each acctRow As dsVendorGeographicalAreas.CustomAreasRow In ads.CustomAreas.Rows
                        If acctRow.ACTIVE = "Y" Then
                            Dim searchString As String
                            Dim found As Boolean = False
                            ' An active area counts as covered in either of two cases. Either it
                            ' is the area shown in step two and the selected-vendors grid has more
                            ' than one row, or some all-vendors row has an "AreaID" cell whose
                            ' text equals the area's name.
                            If Me.mStep2Control.dgvSelectedVendors.RowCount > 1 AndAlso acctRow.NAME = Me.mStep2Control.lblSelectedArea.Text Then
                                found = True
                            End If
                            Dim idx As Integer
                            For idx = 0 To Me.mStep2Control.dgvAllVendors.RowCount - 1
                                ' The "AreaID" cell text is compared with the area's NAME, not its
                                ' numeric ID.
                                searchString = Me.mStep2Control.dgvAllVendors.Rows(idx).Cells("AreaID").Value.ToString
                                If searchString = acctRow.NAME Then
                                    found = True
                                    Exit For
                                End If
                            Next
                            'This code block will add message text to the variable 'msg'. 'msg' will be displayed to the user
                            'if at least 1 area is not assigned to a vendor.
                            If Not found Then
                                ' If the unassigned-vendor message is already set, the two
                                ' warnings are joined with a line break.
                                If msg <> "" Then
                                    msg &= vbCrLf
                                End If
                                msg &= "At least one geographic area does not have a vendor assigned to it. All areas should have a vendor assigned."
                                ' Only one area-coverage warning is added, because the loop stops
                                ' at the first uncovered active area.
                                Exit For
                            End If
                        End If
                    Next

                End If

                'if there is a message assigned to variable 'msg' this block will generate a message box.
                If msg <> "" Then
                    MsgBox(msg, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, Me.Text)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If


                ' Closing raises FormClosing, which prompts only if a step control still reports
                ' changes. UpdateVendorGeographicAreas has already cleared HasChanges for the step
                ' just saved.
                Me.Close()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Back is visible only on step two. It offers to save step-two changes; answering No discards
    ''' them, because SetStep1Controls replaces step two with a freshly loaded step one.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            If Not Me.mStep2Control Is Nothing AndAlso Me.mStep2Control.HasChanges Then
                If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    Me.UpdateVendorGeographicAreas()
                End If
            End If

            Me.SetStep1Controls()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
