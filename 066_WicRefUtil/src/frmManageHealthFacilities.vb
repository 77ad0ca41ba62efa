' Lists health facilities in a read-only grid and lets a staff member with modify rights on
' health-facility administration add, edit or delete them. On load the form builds the grid's
' column style, fetches the facilities as XML from the participant service, fills the shared
' mHealthFacilities collection from it, and binds the grid to that collection. Add and edit open
' frmUpdateHealthFacility as a modal dialog and, on OK, put its result into the same collection.
' Delete sends the chosen facility as XML to the service and then removes it locally. After each
' change the grid is unbound and rebound so that it re-reads the collection.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports HealthFacilities = WIC.Common.HealthFacilities

Public Class frmManageHealthFacilities
	Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

	Private mSelectedHealthFacility As HealthFacility
	''' <summary>
	''' One list is shared by the grid, the update dialog and the delete path, and grid row numbers
	''' are used directly as indexes into it.
	''' </summary>
	Private mHealthFacilities As New HealthFacilities
	Private mResourceManager As New ResourceManager
	Private Const FormTitle As String = "Facilities"
	''' <summary>
	''' This must match the name the DataGrid uses for the bound list, which for a collection is its
	''' type name, here HealthFacilities. Otherwise the style below is not applied.
	''' </summary>
	Private Const TableName As String = "HealthFacilities"
	Private Const HealthFacilityIDColumnHeading As String = "Health Facility Id"
	''' <summary>
	''' Each MappingName must equal a public property of the items in the bound list. The six column
	''' widths total 670 pixels (80+100+200+150+50+90).
	''' </summary>
	Private Const HealthFacilityIDMappingName As String = "HealthFacilityId"
    Private Const HealthFacilityIDColumnWidth As Int32 = 80
    Private Const NameColumnHeading As String = "Name"
    Private Const NameMappingName As String = "Name"
    Private Const NameColumnWidth As Int32 = 100
    Private Const AddressColumnHeading As String = "Address"
    Private Const AddressMappingName As String = "Address"
    Private Const AddressColumnWidth As Int32 = 200
    Private Const CityColumnHeading As String = "City"
    Private Const CityMappingName As String = "City"
    Private Const CityColumnWidth As Int32 = 150
    Private Const StateColumnHeading As String = "State"
    Private Const StateMappingName As String = "StateCode"
    Private Const StateColumnWidth As Int32 = 50
    Private Const ZipColumnHeading As String = "ZIP"
    Private Const ZipMappingName As String = "ZipCode"
    Private Const ZipColumnWidth As Int32 = 90

    ''' <summary>
    ''' The service reply is an XML string that the translator parses into mHealthFacilities, which
    ''' the grid then shows with its first row selected. Errors go back to the caller, which in Load
    ''' reports them through HandleException.
    ''' </summary>
    Private Sub DisplayData()
        Dim reply As String
        Dim translator As New Translator


        Try
            reply = ServiceInstance.ParticipantServices.GetHealthFacilities()
            translator.fromXML(reply, mHealthFacilities)

            dgHealthFacilities.DataSource = mHealthFacilities
            dgHealthFacilities.Refresh()
            dgHealthFacilities.Select(0)
        Catch exc As Exception
            Throw exc
        End Try
    End Sub

    ''' <summary>
    ''' Runs once, from Load: the title and icon are set first, then the column style, then the
    ''' data.
    ''' </summary>
    Private Sub Initialize()
        Me.Text = FormTitle
		Me.Icon = mResourceManager.GetIcon(4127D)
        SetDataGridTableStyle()
        DisplayData()

    End Sub

    ''' <summary>
    ''' Builds a read-only, sortable style with six left-aligned columns and no row headers.
    ''' Navigation is turned off so that the grid stays a flat list.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        Dim tableStyle As New DataGridTableStyle

        tableStyle.MappingName = TableName
        tableStyle.RowHeadersVisible = True
        tableStyle.ReadOnly = True
        tableStyle.RowHeadersVisible = False

        Call GuiUtils.AddColumnToTableStyle(tableStyle, HealthFacilityIDMappingName, _
                             HealthFacilityIDColumnHeading, HealthFacilityIDColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        Call GuiUtils.AddColumnToTableStyle(tableStyle, NameMappingName, _
                             NameColumnHeading, NameColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        Call GuiUtils.AddColumnToTableStyle(tableStyle, AddressMappingName, _
                             AddressColumnHeading, AddressColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        Call GuiUtils.AddColumnToTableStyle(tableStyle, CityMappingName, _
                             CityColumnHeading, CityColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        Call GuiUtils.AddColumnToTableStyle(tableStyle, StateMappingName, _
                             StateColumnHeading, StateColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        Call GuiUtils.AddColumnToTableStyle(tableStyle, ZipMappingName, _
                             ZipColumnHeading, ZipColumnWidth, _
                             "", _
                             HorizontalAlignment.Left, False)

        tableStyle.AllowSorting = True
        tableStyle.ReadOnly = True

        dgHealthFacilities.TableStyles.Add(tableStyle)
        dgHealthFacilities.AllowNavigation = False

    End Sub

	Private Sub frmManageHealthFacilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = Cursors.WaitCursor
		' The help file path is relative to the application's base folder, one level up.
		Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\RefUtil.chm"

		Try
			' Gives the grid its own binding context, separate from the form's, so that its
			' current position is tracked on its own.
			Me.dgHealthFacilities.BindingContext = New BindingContext()
			Me.Initialize()
		Catch exc As Exception
			' Any failure during setup, including the service call in DisplayData, is reported
			' here.
			Me.HandleException(exc, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub


    Private Sub btnAddHealthFacility_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddHealthFacility.Click

		Me.Cursor = Cursors.WaitCursor
		Try
			' Add, edit and delete all require MODIFY access to the health-facility administration
			' feature. Without it, a message from resource 5109 is shown, filled with the action
			' word and "Health Facility".
			If ( _
				ApplicationManager.CurrentStaffMember.HasPermission( _
					            AccessLevelTypeEnum.MODIFY, _
					            FeatureTypeEnum.ADMINSTER_HEALTH_FACILITY _
					        ) _
			) Then
				Using frmUpdHealthFacility As New frmUpdateHealthFacility

				frmUpdHealthFacility.FormMode = FormModeTypeEnum.Add
				' The dialog is handed the shared collection as well as the mode.
				frmUpdHealthFacility.HealthFacilities = mHealthFacilities

				If frmUpdHealthFacility.ShowDialog() = Windows.Forms.DialogResult.OK Then

					'---------------------------------------------------------------------------
					' Add the clinic
					'---------------------------------------------------------------------------
					mHealthFacilities.Add(frmUpdHealthFacility.HealthFacility)
					' Unbinding and then rebinding makes the grid re-read the collection so that
					' the new item appears. Selection then returns to the first row.
					dgHealthFacilities.DataSource = Nothing
					dgHealthFacilities.DataSource = mHealthFacilities
					dgHealthFacilities.Refresh()
					dgHealthFacilities.Select(0)

				End If
				End Using
			Else
				MsgBox(ResourceManager.GetString(5109D, "add", "Health Facility"), _
					    MsgBoxStyle.Exclamation, Me.Text)
			End If
		Catch exc As Exception
			Me.HandleException(exc, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

    End Sub

    Private Sub btnEditHealthfacility_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditHealthfacility.Click
        Dim healthFacility As HealthFacility
        Dim rowNumber As Integer

		Me.Cursor = Cursors.WaitCursor
		Try
			If ( _
					ApplicationManager.CurrentStaffMember.HasPermission( _
					    AccessLevelTypeEnum.MODIFY, _
					    FeatureTypeEnum.ADMINSTER_HEALTH_FACILITY _
					) _
			) Then
				' VisibleRowCount guards against an empty grid, where there is no current row to
				' edit.
				If dgHealthFacilities.VisibleRowCount > 0 Then
					healthFacility = mHealthFacilities.Item(dgHealthFacilities.CurrentCell.RowNumber)
					' The row is saved before the dialog opens so that the same row can be
					' reselected after rebinding. For example, editing row 3 replaces item 3 and
					' then reselects row 3.
					rowNumber = dgHealthFacilities.CurrentCell.RowNumber

					Using frmUpdateHealthFacility As New frmUpdateHealthFacility
					frmUpdateHealthFacility.FormMode = FormModeTypeEnum.Update
					frmUpdateHealthFacility.HealthFacility = healthFacility
					frmUpdateHealthFacility.HealthFacilities = mHealthFacilities

					If frmUpdateHealthFacility.ShowDialog() = Windows.Forms.DialogResult.OK Then
						'---------------------------------------------------------------------------
						' Replace the edited health facility
						'---------------------------------------------------------------------------
						mHealthFacilities.Item(dgHealthFacilities.CurrentCell.RowNumber) = frmUpdateHealthFacility.HealthFacility
						frmUpdateHealthFacility.Dispose()
						' The rebind pattern is the same as for Add, but selection returns to the
						' edited row instead of the first.
						dgHealthFacilities.DataSource = Nothing
						dgHealthFacilities.DataSource = mHealthFacilities
						dgHealthFacilities.Refresh()
						dgHealthFacilities.Select(rowNumber)

					End If
					End Using
				End If
			Else
				MsgBox( _
					    ResourceManager.GetString(5109D, "edit", "Health Facility"), _
					    MsgBoxStyle.Exclamation, Me.Text _
					)
			End If
        Catch exc As Exception
			Me.HandleException(exc, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

    End Sub

    Private Sub btnDeleteHealthfacility_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteHealthfacility.Click
        Dim translator As Translator
        Dim data As String

		Me.Cursor = Cursors.WaitCursor
		Try
			If ( _
				ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.MODIFY, FeatureTypeEnum.ADMINSTER_HEALTH_FACILITY) _
			) Then
				If dgHealthFacilities.VisibleRowCount > 0 Then
					translator = New Translator

					'------------------------------------------------------------------
					' Remove Health Facility from business collection
					'------------------------------------------------------------------
					data = String.Empty
					' The confirmation defaults to No (DefaultButton2), so pressing Enter alone
					' does not delete.
					If MsgBox(mResourceManager.GetString(10379D), _
								MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
								Me.Text _
							) = MsgBoxResult.Yes Then
						' The facility at the current grid row is serialized to XML, and that XML
						' is what the service receives.
						translator.toXML(mHealthFacilities.Item(dgHealthFacilities.CurrentCell.RowNumber), data)
						' The row leaves the local list only after the service call. If
						' DeleteHealthFacility throws, the handler below reports it, and the grid
						' still shows the row.


						'---------------------------------------------------------------------------
						' Delete the health facility
						'---------------------------------------------------------------------------
						data = ServiceInstance.ParticipantServices.DeleteHealthFacility(data)
						' The row number is read again here. Nothing between the service call and
						' this line moves the grid's position, so it still points at the facility
						' that was sent.
						mHealthFacilities.RemoveAt(dgHealthFacilities.CurrentCell.RowNumber)


						'-----------------------------------------------------------------------
						' Update the UI screen
						'-----------------------------------------------------------------------
						dgHealthFacilities.DataSource = Nothing
						' A fresh BindingContext discards the grid's old position, which could
						' point past the end of the shortened list after the last row is deleted.
						' The first row is then selected.
						dgHealthFacilities.BindingContext = New BindingContext()
						dgHealthFacilities.DataSource = mHealthFacilities
						dgHealthFacilities.Select(0)
					End If
				End If
			Else
				MsgBox( _
					    ResourceManager.GetString(5109D, "delete", "Health Facility"), _
					    MsgBoxStyle.Exclamation, Me.Text _
					)
			End If
		Catch exc As Exception
			Me.HandleException(exc, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

    End Sub

End Class
