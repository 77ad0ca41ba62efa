Option Strict Off
Option Explicit On

Imports DRALENIA.BPDS.DataAccess.Translator
Imports Ralrivel.BatchProcess

Partial Public Class frmFileManagement
	Inherits DRALENIA.BPDS.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Const FormTitle As String = "File Management"

	''' <summary>
	''' Errors are rethrown to the CheckedChanged handler, which reports them.
	''' </summary>
	Private Sub LoadCurrentlyExecuting()
        Dim oCurrentlyExecutingItems As CurrentlyExecutingItems = New CurrentlyExecutingItems
		Dim oTranslator As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator()
		Dim sCurrentlyExecuting As String

		Try
            sCurrentlyExecuting = ServicesInstance.BatchProcessService.GetCurrentlyExecuting()

            oTranslator.fromXML(sCurrentlyExecuting, CType(oCurrentlyExecutingItems, Object))
			' With no running entries, the DataSource is cleared, so SelectedIndex stays -1 and
			' Apply skips the removal.
			If CType(oCurrentlyExecutingItems, System.Collections.ArrayList).Count = 0 Then
				With cboProcessID
					.DataSource = Nothing
					.BindingContext = New BindingContext()
					.ValueMember = "None Available"
					.DisplayMember = "(None Available)"
				End With
			Else
				With cboProcessID
					' A fresh BindingContext gives this combo its own current position over the
					' list.
					.BindingContext = New BindingContext()
					.DataSource = oCurrentlyExecutingItems
					.ValueMember = "ProcessId"
					.DisplayMember = "ProcessId"
					' Nothing is preselected, so the user must pick a process before Apply removes
					' anything.
					.SelectedIndex = -1
				End With
			End If
		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oCurrentlyExecutingItems = Nothing
		End Try
	End Sub

	Private Sub frmFileManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Set the wait cursor
		Cursor = Cursors.WaitCursor

		' Setup the Help File
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\JobAdmn.chm"

		Dim oResourceManager As New WIC.Common.ResourceManager()

		Try
			'get icon and assign to the form
            Icon = oResourceManager.GetIcon(4030D)
			Text = FormTitle

			'disable the processid combobox
			With cboProcessID
				' Stays disabled until the remove option is checked.
				.Enabled = False
			End With


		Catch ex As Exception
            HandleException(ex, Text)

		Finally
			'Release resources
			oResourceManager = Nothing

			'Return the cursor to the default for all screens
			Cursor = Cursors.Default
		End Try

	End Sub

	Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
		' Set the wait cursor
		Cursor = Cursors.WaitCursor

		Try
			' The two actions are independent; either, both or neither may run on one click.
			If chkRemoveCurrentlyExe.Checked And cboProcessID.SelectedIndex <> -1 Then

                ServicesInstance.BatchProcessService.DeleteCurrentlyExecutingInfo(CType(cboProcessID.SelectedValue, String))

			End If

			If chkPurgeJobStatus.Checked = True Then

                ' No arguments are passed, so nothing on this screen limits what is purged.
                ServicesInstance.BatchProcessService.DeleteScheduledJobStatus()

			End If
		Catch ex As Exception
            HandleException(ex, Text)

		Finally
			'Return the cursor to the default for all screens
			Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub chkRemoveCurrentlyExe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveCurrentlyExe.CheckedChanged
		' Set the wait cursor
		Cursor = Cursors.WaitCursor
		Try
			If chkRemoveCurrentlyExe.Checked Then
				cboProcessID.Enabled = True
				' Reloaded on every check so the list reflects entries running now.
				LoadCurrentlyExecuting()
			Else
				cboProcessID.SelectedIndex = -1
				cboProcessID.Enabled = False
			End If

		Catch ex As Exception
            HandleException(ex, Text)

		Finally
			'Return the cursor to the default for all screens
			Cursor = Cursors.Default
		End Try

	End Sub
End Class
