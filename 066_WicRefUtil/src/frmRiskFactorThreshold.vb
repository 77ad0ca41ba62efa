' Shows the threshold rows of one risk factor in a read-only grid and opens an editor dialog for
' the chosen row. The caller sets RiskFactorThresholds, RiskFactorId and RiskFactorReference
' before showing the form. On load, Initialize builds the grid's column style from the first
' threshold and then binds the collection. The Edit button, the Enter key and a grid double-click
' all lead to EditThreshold, which passes the selected row to frmUpdateThresholdFormula and
' rebinds the grid when that dialog returns OK. The anemia-cutoff methods, which filter cached
' cutoffs by WicStatusCode, are not reached from Initialize.
Option Strict On

Imports WIC.Common
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms
Imports WIC.Participant
Imports WIC.Participant.Mapping
Imports WIC.LocalCache.LocalReferenceData

Public Class frmRiskFactorThreshold
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Rule list that Verify empties and then inspects before it decides whether to throw.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules()
    Private mUtil As WIC.Common.Utilities
    ''' <summary>
    ''' Grid data source; EditThreshold indexes it directly by the grid's current row number.
    ''' </summary>
    Private mRiskFactorThresholds As RiskFactorThresholds
    ''' <summary>
    ''' Threshold last handed to the editor dialog.
    ''' </summary>
    Private mSelectedRiskFactorThreshold As RiskFactorThreshold
    Private mIsAnemiaCutoffEdit As Boolean = False
    ''' <summary>
    ''' Value that DisplayAnemiaCutoffData matches against each cutoff's WicStatusCode.
    ''' </summary>
    Private mWicStatusCode As String = ""
    Private mAgeCategoryId As String = ""
    Private mRiskFactorId As Integer
    Private mRiskFactorReference As WIC.Participant.RiskFactorReference

#Region " Public Properties "
    Public Property RiskFactorId() As Integer
        Get
            Return mRiskFactorId
        End Get
        Set(ByVal Value As Integer)
            mRiskFactorId = Value
        End Set
    End Property
    Public Property RiskFactorThresholds() As RiskFactorThresholds
        Get
            Return mRiskFactorThresholds
        End Get
        Set(ByVal Value As RiskFactorThresholds)
            mRiskFactorThresholds = Value
        End Set
    End Property
    Public Property IsAnemiaCutoffEdit() As Boolean
        Get
            Return mIsAnemiaCutoffEdit
        End Get
        Set(ByVal Value As Boolean)
            mIsAnemiaCutoffEdit = Value
        End Set
    End Property
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property
    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As String)
            mAgeCategoryId = Value
        End Set
    End Property
    Public Property RiskFactorReference() As WIC.Participant.RiskFactorReference
        Get
            Return mRiskFactorReference
        End Get
        Set(ByVal Value As WIC.Participant.RiskFactorReference)
            mRiskFactorReference = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Wired to btnClose; setting DialogResult on a modal form closes it and returns OK to the
    ''' ShowDialog caller.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Drops the resource manager reference when the form closes.
    ''' </summary>
    Private Sub frmRiskFactorThreshold_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            mResourceManager = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub frmRiskFactorThreshold_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is resolved one folder above the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            Icon = mResourceManager.GetIcon(4127D)
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            EditThreshold()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub dgThresholdFormulas_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgThresholdFormulas.MouseDoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A double-click on a column header is skipped, so sorting by header does not open the
            ' editor; clicks anywhere else on the grid do.
            If dgThresholdFormulas.HitTest(e.X, e.Y).Type <> System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                EditThreshold()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub dgThresholdFormulas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgThresholdFormulas.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled, so the grid does not act on the key as well as opening the
            ' editor.
            e.Handled = True
            Me.Cursor = Cursors.WaitCursor
            Try
                EditThreshold()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub
    Private Sub DisplayAnemiaCutoffData()
        Try
            Dim lrd As New WIC.LocalCache.LocalReferenceData
            Dim anemiaCutoffs As New AnemiaCutoffs
            ' Fills anemiaCutoffs with every cached AnemiaCutoff row, using the mapping set from
            ' AnemiaCutoffMapping.
            lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AnemiaCutoff, WIC.Participant.Mapping.AnemiaCutoffMapping.GetMappings, anemiaCutoffs, Nothing, False)
            Dim filters As New Filters

            ' Keeps only the cutoffs whose WicStatusCode equals the code the caller set.
            filters.Add(New Filter("WicStatusCode", OperatorType.Equal, mWicStatusCode), ComparerType.And_)

            ' The search result is cast to AnemiaCutoffs, and the cast throws if Search returns
            ' another collection type.
            Dim filteredAnemiaCutoffs As AnemiaCutoffs = CType(anemiaCutoffs.Search(filters), AnemiaCutoffs)

            If filteredAnemiaCutoffs IsNot Nothing Then
                dgThresholdFormulas.DataSource = filteredAnemiaCutoffs
                dgThresholdFormulas.Refresh()
                ' Highlights the first row once the data is bound.
                dgThresholdFormulas.Select(0)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub SetAnemiaCutoffDataGridTableStyle()
        Dim tableStyle As New DataGridTableStyle
        tableStyle.MappingName = "AnemiaCutoff"
        tableStyle.RowHeadersVisible = True
        tableStyle.ReadOnly = True
        ' This later assignment overrides the True set above, so row headers are hidden.
        tableStyle.RowHeadersVisible = False

        ' Each column binds to a property by name, with a header caption and a width in pixels.
        GuiUtils.AddColumnToTableStyle(tableStyle, "AgecategoryId", "Anemia Age Category", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "SmokingAmountId", "Smoking Amount", 60, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "HematocritThresholdValue", "Hematocrit Threshold", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "HemoglobinThresholdValue", "Hemoglobin Threshold", 100, "", HorizontalAlignment.Left, False)

        tableStyle.AllowSorting = True
        tableStyle.ReadOnly = True

        dgThresholdFormulas.TableStyles.Add(tableStyle)
        dgThresholdFormulas.AllowNavigation = False
    End Sub

    Private Sub DisplayFormulaData()
        dgThresholdFormulas.DataSource = mRiskFactorThresholds
        dgThresholdFormulas.Refresh()
        dgThresholdFormulas.Select(0)
    End Sub

    Private Sub SetFormulaDataGridTableStyle()
        Dim tableStyle As New DataGridTableStyle
        ' The grid applies this style only to a bound list whose name matches MappingName.
        tableStyle.MappingName = "RiskFactorThresholds"
        tableStyle.RowHeadersVisible = True
        tableStyle.ReadOnly = True
        tableStyle.RowHeadersVisible = False

        GuiUtils.AddColumnToTableStyle(tableStyle, "FieldName", "Field Name", 100, "", HorizontalAlignment.Left, False)
        GuiUtils.AddColumnToTableStyle(tableStyle, "Operator", "Operator", 60, "", HorizontalAlignment.Left, False)
        ' The choice is made once from the first threshold and holds for every row. If that row's
        ' WHOFieldValue is null or empty, the grid shows FieldValue; otherwise it shows
        ' WHOFieldValue. The collection needs at least one item, or this index fails.
        If (String.IsNullOrEmpty(mRiskFactorThresholds(0).WHOFieldValue)) Then
            GuiUtils.AddColumnToTableStyle(tableStyle, "FieldValue", "Field Value", 100, "", HorizontalAlignment.Left, False)
        Else
            GuiUtils.AddColumnToTableStyle(tableStyle, "WHOFieldValue", "Field Value", 100, "", HorizontalAlignment.Left, False)
        End If
        GuiUtils.AddColumnToTableStyle(tableStyle, "FieldUnits", "Field Units", 100, "", HorizontalAlignment.Left, False)

        tableStyle.AllowSorting = True
        tableStyle.ReadOnly = True

        dgThresholdFormulas.TableStyles.Add(tableStyle)
        dgThresholdFormulas.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' The style is added before the data is bound, so the grid shows these columns from the first
    ''' time it renders.
    ''' </summary>
    Private Sub Initialize()
        Icon = mResourceManager.GetIcon(4127D)
        Text = "Edit High Risk Threshold"

        SetFormulaDataGridTableStyle()
        DisplayFormulaData()
    End Sub
    ''' <summary>
    ''' Empties the rule list and clears field highlights, then throws FormVerificationException
    ''' carrying the rules if any are still recorded.
    ''' </summary>
    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            ClearHalo()
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub EditThreshold()
        ' Does nothing when the grid shows no rows, so CurrentCell is never read on an empty grid.
        If dgThresholdFormulas.VisibleRowCount > 0 Then
            ' Assumes grid row N is collection item N. For example, current row 2 opens
            ' mRiskFactorThresholds(2).
            mSelectedRiskFactorThreshold = mRiskFactorThresholds(dgThresholdFormulas.CurrentCell.RowNumber)
            Dim curRow As Integer = dgThresholdFormulas.CurrentCell.RowNumber
            ' The editor receives the selected threshold together with the risk factor id and
            ' reference it needs.
            Dim objForm As New frmUpdateThresholdFormula
            objForm.SelectedRiskFactorThreshold = mSelectedRiskFactorThreshold
            objForm.RiskFactorId = mRiskFactorId
            objForm.RiskFactorReference = mRiskFactorReference
            If (objForm.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                objForm.Dispose()
                ' Setting the data source to Nothing and back to the same collection makes the
                ' grid rebind and reread the edited values. Assigning the same reference alone
                ' would not force that.
                dgThresholdFormulas.DataSource = Nothing
                dgThresholdFormulas.DataSource = mRiskFactorThresholds
                dgThresholdFormulas.Refresh()
                ' Returns the selection to the row that was just edited.
                dgThresholdFormulas.Select(curRow)
            Else
                ' The dialog is disposed on Cancel as well, so either outcome releases it.
                objForm.Dispose()
            End If
        End If
    End Sub
End Class
