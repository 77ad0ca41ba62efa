' A reference-data screen for fixed nighttime locations. The participant service returns the
' locations as XML, which is translated into mFixedLocationListItems, sorted by description and
' shown in a single-column, read-only grid. Add and Edit open frmUpdateFixedLocation. Delete sends
' the chosen item to the service as XML and drops it locally only if the service returns an empty
' string. Every change rebinds the grid to mFixedLocationListItems and re-runs
' EnableDisableButtons. Load must run first, since it builds the grid's table style and fills the
' list.
#Region "Imports"

Imports WIC.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess

#End Region

Partial Public Class frmFixedLocations
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Set only by the delete path, and compared by reference in RemoveFixedLocation to pick which
    ''' item to drop.
    ''' </summary>
    Private mSelectedFixedLocation As WIC.Participant.FixedLocationListItem
    ''' <summary>
    ''' The grid's data source, also passed to the edit dialog. A delete replaces it with a new
    ''' collection rather than changing it in place.
    ''' </summary>
    Private mFixedLocationListItems As New WIC.Participant.FixedLocationListItems

    Private mResourceManager As New ResourceManager

    Private Const FormTitle As String = "Fixed Nighttime Location"
    Private Const FixedLocationColumnHeading As String = "Name"
    ''' <summary>
    ''' Used both as the column's bound property and as the sort key in DisplayData, so the grid
    ''' column and the sort order follow the same property.
    ''' </summary>
    Private Const FixedLocationMappingName As String = "Description"
    Private Const FixedLocationColumnWidth As Integer = 370

#End Region

#Region "Form Event Procedures"

    Private Sub frmFixedLocations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' The help file path is resolved from the application's base directory, one folder up, so
        ' it does not depend on the current working directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"

        Try
            ' Gives the grid a binding context of its own instead of the form's.
            dgFixedNighttimeLocation.BindingContext = New BindingContext()
            Initialize()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Control Event Procedures "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Disposing the form also closes it.
            Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor

        Try

            'Check to see if staff has permission
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember. _
                    HasPermission(WIC.Security.AccessLevelTypeEnum.Execute, WIC.Security.FeatureTypeEnum.ReferenceUtility_FixedNighttimeLocations_SCREEN) Then

                ' Without this check there would be no current row, and CurrentCell.RowNumber
                ' would not point at a real item.
                If dgFixedNighttimeLocation.VisibleRowCount > 0 Then
                    Dim tr As New Translator
                    Dim xml As String = String.Empty

                    tr.toXML(mFixedLocationListItems(dgFixedNighttimeLocation.CurrentCell.RowNumber), xml)

                    ' DefaultButton2 makes No the default answer, so pressing Enter does not
                    ' delete.
                    If MsgBox(mResourceManager.GetString(10388D), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        xml = ""
                        mSelectedFixedLocation = mFixedLocationListItems(dgFixedNighttimeLocation.CurrentCell.RowNumber)
                        tr.toXML(mSelectedFixedLocation, xml)
                        ' The service result replaces xml. The local list and grid change only
                        ' when that string comes back empty; any other reply leaves the screen as
                        ' it was.
                        xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteFixedLocationListItem(xml)
                        If xml = "" Then
                            RemoveFixedLocation()

                            ' Clearing and then reassigning DataSource makes the grid rebuild its
                            ' rows. This is needed here because RemoveFixedLocation has swapped in
                            ' a new collection.
                            dgFixedNighttimeLocation.DataSource = Nothing
                            dgFixedNighttimeLocation.DataSource = mFixedLocationListItems
                            If dgFixedNighttimeLocation.VisibleRowCount > 0 Then
                                dgFixedNighttimeLocation.Select(0)
                            End If

                            Call EnableDisableButtons()
                        End If
                    End If
                End If
            Else
                ' The resource string is filled with the attempted action and the screen title;
                ' the add and edit handlers reuse it with their own verbs.
                MsgBox(ResourceManager.GetString(5109D, "delete", FormTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor = Cursors.WaitCursor

        Try

            'Check to see if staff has permission
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember. _
                    HasPermission(WIC.Security.AccessLevelTypeEnum.Execute, WIC.Security.FeatureTypeEnum.ReferenceUtility_FixedNighttimeLocations_SCREEN) Then

                Dim dlgFixedNighttimeLocation As New frmUpdateFixedLocation
                dlgFixedNighttimeLocation.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
                ' The dialog receives the same collection object this form binds to.
                dlgFixedNighttimeLocation.FixedLocationListItems = mFixedLocationListItems
                If dlgFixedNighttimeLocation.ShowDialog = DialogResult.OK Then

                    ' The new item is added at the end and the list is not re-sorted, so it shows
                    ' last until the next load. Row 0 is selected afterwards, not the new row.
                    mFixedLocationListItems.Add(dlgFixedNighttimeLocation.SelectedFixedLocation)

                    dgFixedNighttimeLocation.DataSource = Nothing
                    dgFixedNighttimeLocation.DataSource = mFixedLocationListItems
                    dgFixedNighttimeLocation.Refresh()

                    Call EnableDisableButtons()

                    dgFixedNighttimeLocation.Select(0)
                End If
                ' The dialog is disposed whether it returned OK or was cancelled.
                dlgFixedNighttimeLocation.Dispose()
            Else
                MsgBox(ResourceManager.GetString(5109D, "add", FormTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Cursor = Cursors.WaitCursor

        Try

            'Check to see if staff has permission
            If WIC.[Shared].Security.ApplicationManager.CurrentStaffMember. _
                    HasPermission(WIC.Security.AccessLevelTypeEnum.Execute, WIC.Security.FeatureTypeEnum.ReferenceUtility_FixedNighttimeLocations_SCREEN) Then

                If dgFixedNighttimeLocation.VisibleRowCount > 0 Then
                    Dim selectedFixedLocation As WIC.Participant.FixedLocationListItem = mFixedLocationListItems(dgFixedNighttimeLocation.CurrentCell.RowNumber)
                    ' The row index is saved before rebinding, because rebinding resets the
                    ' current cell; it is used to reselect the same row afterwards.
                    Dim selectedRow As Integer = dgFixedNighttimeLocation.CurrentCell.RowNumber

                    Dim dlgFixedNighttimeLocation As New frmUpdateFixedLocation
                    dlgFixedNighttimeLocation.FormMode = WIC.Windows.Common.FormModeTypeEnum.Update
                    dlgFixedNighttimeLocation.SelectedFixedLocation = selectedFixedLocation
                    dlgFixedNighttimeLocation.FixedLocationListItems = mFixedLocationListItems
                    If dlgFixedNighttimeLocation.ShowDialog = DialogResult.OK Then
                        ' The edited item replaces the original at the same index, so the row
                        ' keeps its place in the list.
                        mFixedLocationListItems(dgFixedNighttimeLocation.CurrentCell.RowNumber) = dlgFixedNighttimeLocation.SelectedFixedLocation

                        dgFixedNighttimeLocation.DataSource = Nothing
                        dgFixedNighttimeLocation.DataSource = mFixedLocationListItems
                        dgFixedNighttimeLocation.Refresh()

                        dgFixedNighttimeLocation.Select(selectedRow)
                    End If
                    dlgFixedNighttimeLocation.Dispose()
                End If
            Else
                MsgBox(ResourceManager.GetString(5109D, "edit", FormTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Private Methods"

    Private Sub Initialize()
        Text = FormTitle
        Me.Icon = mResourceManager.GetIcon(4127D)

        ' The table style is added before DisplayData binds the list, so the grid uses the custom
        ' column from its first display.
        Call SetDataGridTableStyle()
        Call DisplayData()
    End Sub

    Private Sub SetDataGridTableStyle()
        Dim aGridTableStyle As New System.Windows.Forms.DataGridTableStyle()

        ' The grid uses a table style only when its MappingName matches the name of the bound
        ' list, so this must match the collection's name.
        aGridTableStyle.MappingName = "FixedLocationListItems"
        aGridTableStyle.RowHeadersVisible = False

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, FixedLocationMappingName, FixedLocationColumnHeading, FixedLocationColumnWidth, "", HorizontalAlignment.Left, False)

        aGridTableStyle.AllowSorting = True
        ' The grid is read-only, so all editing goes through the Add and Edit dialogs.
        aGridTableStyle.ReadOnly = True

        Me.dgFixedNighttimeLocation.TableStyles.Add(aGridTableStyle)
        ' Stops the grid from showing navigation links to related child data.
        Me.dgFixedNighttimeLocation.AllowNavigation = False
    End Sub

    Private Sub DisplayData()
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetFixedLocationListItems()
        Dim tr As New Translator()

        ' The cast to the base collection type lets the translator fill the existing field in
        ' place.
        tr.fromXML(xml, CType(mFixedLocationListItems, DRALENIA.BPDS.BusinessObjectCollection))

        mFixedLocationListItems.Sort(FixedLocationMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        dgFixedNighttimeLocation.DataSource = mFixedLocationListItems
        dgFixedNighttimeLocation.Refresh()

        Call EnableDisableButtons()

        dgFixedNighttimeLocation.Select(0)
    End Sub

    ''' <summary>
    ''' Builds a new collection holding every item except the one instance stored in
    ''' mSelectedFixedLocation. Because IsNot compares references, other items with the same values
    ''' are kept, and the surviving items stay in their existing order.
    ''' </summary>
    Private Sub RemoveFixedLocation()
        Dim refreshedFixedLocations As New WIC.Participant.FixedLocationListItems
        For Each aFixedLocation As WIC.Participant.FixedLocationListItem In Me.mFixedLocationListItems
            If aFixedLocation IsNot Me.mSelectedFixedLocation Then
                refreshedFixedLocations.Add(aFixedLocation)
            End If
        Next

        Me.mFixedLocationListItems = Nothing

        ' The field now points at the new collection, so the grid shows the removal only after it
        ' is rebound.
        Me.mFixedLocationListItems = refreshedFixedLocations
    End Sub

    Private Sub EnableDisableButtons()
        ' Edit and Delete both need a current row, so they are enabled only while the grid shows
        ' at least one row.
        If dgFixedNighttimeLocation.VisibleRowCount > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

#End Region

End Class
