' Keeps the medical homes in a local collection that is loaded once from the participant service
' and then changed in place. On add, the dialog's saved record is appended; on edit, it overwrites
' the edited slot. On a confirmed delete, the item is removed only after the service reply passes
' its error check. Every change ends in RebindGrid, which re-sorts the collection by name before
' binding, so the collection order and the grid's row numbers agree. Handlers show the wait
' cursor, pass failures to HandleException and reset the cursor in Finally.
#Region "Imports"

Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

#End Region

''' <summary>
''' Lists the medical homes by name and lets staff add, edit and delete them. Add and edit go
''' through frmUpdateMedicalHome, which saves the record itself.
''' </summary>
Public Class frmMedicalHomes
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Bound to the grid; the grid's row number indexes it, so it is kept in the grid's order.
    ''' </summary>
    Private mMedicalHomes As New WIC.Participant.MedicalHomes
    Private mResourceManager As New ResourceManager

    Private Const FormTitle As String = "Medical Home"
    Private Const NameColumnHeading As String = "Name"
    ''' <summary>
    ''' This serves both as the grid column's mapping and as RebindGrid's sort key, which ties the
    ''' two to the same property.
    ''' </summary>
    Private Const NameMappingName As String = "Name"
    Private Const NameColumnWidth As Integer = 360

#End Region

#Region "Form Event Procedures"

    Private Sub frmMedicalHomes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            ' The grid gets its own BindingContext, so its current row is tracked apart from the
            ' form's other bindings.
            dgMedicalHomes.BindingContext = New BindingContext()
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            SetDataGridTableStyle()
            ' The table style set just above must exist before this first bind.
            DisplayData()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor
        Try
            Using dialog As New frmUpdateMedicalHome
                dialog.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The dialog's record is appended without another service read. RebindGrid
                    ' then sorts it into place by name, while the selection goes to row 0.
                    mMedicalHomes.Add(dialog.SelectedMedicalHome)
                    RebindGrid(0)
                End If
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor
        Try
            If dgMedicalHomes.VisibleRowCount > 0 Then
                ' This is captured before the dialog opens; it is the slot that gets overwritten
                ' after OK.
                Dim rowNumber As Integer = dgMedicalHomes.CurrentCell.RowNumber
                Using dialog As New frmUpdateMedicalHome
                    dialog.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
                    dialog.SelectedMedicalHome = mMedicalHomes(rowNumber)
                    If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        ' The ArrayList indexer replaces the item at that position with the
                        ' dialog's record. If the name changed, the re-sort that follows can move
                        ' the item, while the selection stays at the old row number.
                        CType(mMedicalHomes, ArrayList)(rowNumber) = dialog.SelectedMedicalHome
                        RebindGrid(rowNumber)
                    End If
                End Using
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            If dgMedicalHomes.VisibleRowCount > 0 Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(10379D), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    ' This is read before the service call, so the same position is both
                    ' serialized and, on success, removed.
                    Dim rowNumber As Integer = dgMedicalHomes.CurrentCell.RowNumber
                    Dim translator As New Translator
                    Dim xml As String = String.Empty
                    translator.toXML(mMedicalHomes(rowNumber), xml)
                    xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteMedicalHome(xml)
                    ' A reply carrying an error is raised here, and the list is left as it was.
                    If xml.Length > 0 Then
                        Dim dsTranslator As New DataSetTranslator
                        dsTranslator.CheckForException(xml)
                    End If
                    ' Removal happens only after the reply passes the error check, so a rejected
                    ' delete keeps the item listed.
                    mMedicalHomes.RemoveAt(rowNumber)
                    RebindGrid(0)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgMedicalHomes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMedicalHomes.DoubleClick
        ' Only a double click on a row opens the editor, through the Edit button's handler.
        If dgMedicalHomes.RowWasClicked Then btnEdit.PerformClick()
    End Sub

#End Region

#Region "Private Methods"

    Private Sub SetDataGridTableStyle()
        Dim aGridTableStyle As New System.Windows.Forms.DataGridTableStyle()

        ' The mapping name must match the bound collection's type name, or the grid ignores
        ' this style and shows its default columns.
        aGridTableStyle.MappingName = "MedicalHomes"
        aGridTableStyle.RowHeadersVisible = False
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, NameMappingName, NameColumnHeading, NameColumnWidth, "", HorizontalAlignment.Left, False)
        ' Grid sorting is off and the grid is read-only, so row numbers match positions in
        ' mMedicalHomes and changes go only through the dialog and the service.
        aGridTableStyle.AllowSorting = False
        aGridTableStyle.ReadOnly = True

        dgMedicalHomes.TableStyles.Add(aGridTableStyle)
        dgMedicalHomes.AllowNavigation = False
    End Sub

    Private Sub DisplayData()
        ' A service failure propagates to the caller before the collection is replaced, so the
        ' current list stays bound.
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetMedicalHomeListItems()
        Dim translator As New Translator()
        ' A new collection is filled, so no earlier items remain.
        mMedicalHomes = New WIC.Participant.MedicalHomes
        translator.fromXML(xml, CType(mMedicalHomes, DRALENIA.BPDS.BusinessObjectCollection))
        RebindGrid(0)
    End Sub

    ''' <summary>
    ''' Sorts the list by name, binds it again and selects the given row when there is one.
    ''' </summary>
    Private Sub RebindGrid(ByVal rowNumber As Integer)
        If mMedicalHomes.Count > 0 Then
            ' The collection itself is sorted, not just the view, which keeps grid row N equal to
            ' item N. An empty list skips the sort.
            mMedicalHomes.Sort(NameMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        End If
        ' The same collection object is bound again, so DataSource is cleared first to force a
        ' fresh bind of the re-sorted list.
        dgMedicalHomes.DataSource = Nothing
        dgMedicalHomes.DataSource = mMedicalHomes
        dgMedicalHomes.Refresh()
        If mMedicalHomes.Count > 0 Then
            ' Math.Min clamps the row: with 3 homes, a request for row 5 selects row 2.
            dgMedicalHomes.Select(Math.Min(rowNumber, mMedicalHomes.Count - 1))
        End If
        ' Edit and Delete are enabled only while at least one home is listed.
        btnEdit.Enabled = mMedicalHomes.Count > 0
        btnDelete.Enabled = mMedicalHomes.Count > 0
    End Sub

#End Region

End Class
