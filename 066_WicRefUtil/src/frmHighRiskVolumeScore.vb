' Lists high-risk volume score records in a read-only grid and lets the user add, edit and delete
' them. On load, the grid's column style is built first, then DisplayGridData fetches every score
' as XML from the system service, translates it into the shared collection and binds that
' collection to the grid. Add and edit open the update dialog with the same collection and reload
' the grid after an OK result, while delete serializes the selected record and sends it to the
' service. Each of the three actions first checks the current staff member's update permission for
' this feature.
Imports WIC.Common.ResourceManager
Imports WIC.Windows.Common.GuiUtils

Public Class frmHighRiskVolumeScore

#Region "Constants"

    ''' <summary>
    ''' The table style applies only when this matches the name the grid uses for the bound list,
    ''' which for a collection is its type name, HighRiskVolumeScores.
    ''' </summary>
    Private Const TableMappingName As String = "HighRiskVolumeScores"

    ''' <summary>
    ''' These mapping names must match property names on each bound score item, for example
    ''' EffectiveDate, which edit also reads.
    ''' </summary>
    Private Const EffDateMappingColumn As String = "EffectiveDate"
    Private Const LowAmountMappingColumn As String = "LowAmount"
    Private Const HighAmountMappingColumn As String = "HighAmount"
    Private Const VolumeScoreMappingColumn As String = "VolumeScore"

    Private Const EffDateHeaderText As String = "Effective Date"
    Private Const LowAmountHeaderText As String = "Low Amount"
    Private Const HighAmountHeaderText As String = "High Amount"
    Private Const VolumeScoreHeaderText As String = "Volume Score"

#End Region

#Region "Member Variables"
    ''' <summary>
    ''' The same instance is handed to the update dialog, and it is emptied and refilled on every
    ''' reload.
    ''' </summary>
    Private mHighRiskVolumeScores As New WIC.Utilities.HighRiskVolumeScores

    ''' <summary>
    ''' Delete acts on this record. Each reload sets it to the first row or Nothing, and a grid
    ''' selection change sets it to the current row.
    ''' </summary>
    Private mSelectedHighRiskVolumeScore As WIC.Utilities.HighRiskVolumeScore
    Private mResourceManager As New WIC.Common.ResourceManager
#End Region

#Region "Form Control Event Handlers"

#Region "form Events"

    Private Sub LoadGridLayout()

        Dim outerTableStyle As New DataGridTableStyle

        Try
            ' Set the Table Style to be displayed for this Grid.
            outerTableStyle.RowHeadersVisible = False
            outerTableStyle.MappingName = TableMappingName
            outerTableStyle.ReadOnly = True
            ' Each column gets a quarter of the grid width. A 400-pixel grid gives columns of 100,
            ' 95, 100 and 100 pixels. Columns appear in the order added: date, score, low, high.
            AddColumnToTableStyle(outerTableStyle, EffDateMappingColumn, EffDateHeaderText, CInt(dgHighRiskVolumeScore.Width / 4), "MM/dd/yyyy", HorizontalAlignment.Left, False)
            AddColumnToTableStyle(outerTableStyle, VolumeScoreMappingColumn, VolumeScoreHeaderText, CInt(dgHighRiskVolumeScore.Width / 4 - 5), , HorizontalAlignment.Left, False)
            AddColumnToTableStyle(outerTableStyle, LowAmountMappingColumn, LowAmountHeaderText, CInt(dgHighRiskVolumeScore.Width / 4), , HorizontalAlignment.Left, False)
            AddColumnToTableStyle(outerTableStyle, HighAmountMappingColumn, HighAmountHeaderText, CInt(dgHighRiskVolumeScore.Width / 4), , HorizontalAlignment.Left, False)
            outerTableStyle.AllowSorting = False

            ' Now add this custom Table Style to the GridStyles collection.
            dgHighRiskVolumeScore.TableStyles.Add(outerTableStyle)

        Catch ex As Exception
            ' The exception is passed up to the Load handler, which reports it.
            Throw ex
        Finally
            outerTableStyle = Nothing
        End Try

    End Sub

    Private Sub DisplayGridData()

        Dim txXML As DRALENIA.BPDS.DataAccess.Translator

        Try
            txXML = New DRALENIA.BPDS.DataAccess.Translator
            ' The collection is emptied first so that it holds only the records returned by this
            ' call.
            mHighRiskVolumeScores.Clear()
            txXML.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetAllHighRiskVolumeScores, mHighRiskVolumeScores)

            ' Unbinding and assigning a new BindingContext drops the old position tracking, so the
            ' grid rebinds to the refilled collection from scratch.
            dgHighRiskVolumeScore.DataSource = Nothing
            dgHighRiskVolumeScore.BindingContext = New BindingContext
            dgHighRiskVolumeScore.DataSource = mHighRiskVolumeScores
            dgHighRiskVolumeScore.Select(0)
            ' Edit and delete are enabled only when at least one row exists, and the selection
            ' matches the row 0 that the grid has just selected.
            If mHighRiskVolumeScores.Count > 0 Then
                mSelectedHighRiskVolumeScore = mHighRiskVolumeScores(0)
                btnEdit.Enabled = True
                btnDelete.Enabled = True

            Else
                mSelectedHighRiskVolumeScore = Nothing
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ' Form Load 
    Private Sub frmHighRiskVolumeScore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.Icon = mResourceManager.GetIcon(4127)

        ' Initialize the help file
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

        Try
            ' The table style is added before any data is bound so that the grid uses these
            ' columns from the first display.
            LoadGridLayout()
            DisplayGridData()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region

#Region "Control Events"

    ' Add Button
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim form As frmUpdateHighRiskVolumeScore

        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE, WIC.Security.FeatureTypeEnum.HIGH_RISK_VOLUME_SCORE) Then
                form = New frmUpdateHighRiskVolumeScore
                form.FormMode = WIC.Windows.Common.FormModeTypeEnum.ADDITION_MODE
                ' The dialog receives this form's own collection rather than a copy of its
                ' contents.
                form.HighRiskVolumeScores = mHighRiskVolumeScores
                If form.ShowDialog() = DialogResult.OK Then
                    ' The grid is reloaded only when the dialog both returns OK and reports a
                    ' record.
                    If Not form.SelectedHighRiskVolumeScore Is Nothing Then
                        DisplayGridData()
                    End If
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                form.Dispose()
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109, "add", "High Risk Volume Score"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim form As frmUpdateHighRiskVolumeScore
        Dim rowNumber As Integer
        Dim selCell As DataGridCell
        Dim highRiskVolumeScore As WIC.Utilities.HighRiskVolumeScore

        Me.Cursor = Cursors.WaitCursor
        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE, WIC.Security.FeatureTypeEnum.HIGH_RISK_VOLUME_SCORE) Then
                ' Edit takes its record from the grid's current cell row, not from the tracked
                ' selection field.
                selCell = dgHighRiskVolumeScore.CurrentCell
                rowNumber = selCell.RowNumber
                highRiskVolumeScore = mHighRiskVolumeScores(rowNumber)
                form = New frmUpdateHighRiskVolumeScore

                ' A record dated today or later opens in prospective mode; one dated yesterday or
                ' earlier opens in retroactive mode.
                If highRiskVolumeScore.EffectiveDate >= Today Then
                    form.FormMode = WIC.Windows.Common.FormModeTypeEnum.CHANGE_MODE_PROSPECTIVE
                Else
                    form.FormMode = WIC.Windows.Common.FormModeTypeEnum.CHANGE_MODE_RETROACTIVE
                End If
                form.SelectedHighRiskVolumeScore = highRiskVolumeScore
                form.HighRiskVolumeScores = mHighRiskVolumeScores


                If form.ShowDialog() = DialogResult.OK Then
                    DisplayGridData()
                    ' DisplayGridData moves the selection to row 0, so the previous row index is
                    ' reselected afterwards. The index is restored, not the record itself.
                    dgHighRiskVolumeScore.Select(rowNumber)

                End If
                form.Dispose()
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109, "edit", "High Risk Volume Score"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim txXML As DRALENIA.BPDS.DataAccess.Translator
        Dim xmlString As String
        Dim resMgr As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor
        txXML = New DRALENIA.BPDS.DataAccess.Translator
        xmlString = String.Empty

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.UPDATE, WIC.Security.FeatureTypeEnum.HIGH_RISK_VOLUME_SCORE) Then

                If Not mSelectedHighRiskVolumeScore Is Nothing Then
                    ' DefaultButton2 makes No the default answer. The word "record" in the
                    ' resource text is replaced with the entity name.
                    If MsgBox(resMgr.GetString(10559).Replace("record", "High Risk Volume Score"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ' The selected record is serialized to XML, the form in which the service
                        ' accepts deletions.
                        txXML.toXML(mSelectedHighRiskVolumeScore, xmlString)
                        WIC.ServiceAgents.ServiceInstance.SystemServices.DeleteHighRiskVolumeScore(xmlString)
                        ' The record is removed locally, and then the grid is refetched from the
                        ' service.
                        mHighRiskVolumeScores.Remove(mSelectedHighRiskVolumeScore)
                        DisplayGridData()
                    End If
                End If
            Else
                MsgBox(WIC.Common.ResourceManager.GetString(5109, "delete", "High Risk Volume Score"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            txXML = Nothing
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form closes it.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Grid"

    Private Sub dgHighRiskVolumeScore_SelectionChanged() Handles dgHighRiskVolumeScore.SelectionChanged

        If Not mHighRiskVolumeScores Is Nothing Then
            ' Every selection change points the tracked record at the row under the grid's current
            ' cell.
            mSelectedHighRiskVolumeScore = mHighRiskVolumeScores(dgHighRiskVolumeScore.CurrentCell.RowNumber)
        End If

    End Sub

    Private Sub dgHighRiskVolumeScore_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgHighRiskVolumeScore.DoubleClick

        If Not mSelectedHighRiskVolumeScore Is Nothing Then
            ' The edit handler is reused here; it does not read its sender or event arguments.
            btnEdit_Click(Nothing, Nothing)
        End If

    End Sub

#End Region

#End Region


End Class
