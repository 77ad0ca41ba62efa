' A dialog for adding or renaming a medical home. The caller sets FormMode and, when editing,
' SelectedMedicalHome before showing it. On load the title and name box follow the mode. OK runs
' Verify, copies the trimmed name into the medical home, serializes it to XML and saves it through
' the participant service. The XML the service returns is read into a new MedicalHome, which the
' caller can read from SelectedMedicalHome once DialogResult is OK.
#Region " Imports Directives "

Imports WIC.Common
Imports WIC.Breastfeeding
Imports WIC.PrineTix
Imports WIC.Security
Imports WIC.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.ComponentModel
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Windows.Common


#End Region

#Region " Namespace "

#End Region

Public Class frmUpdateMedicalHome
	Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Code for Add or Edit/View Medical Home screen. "


	Private mResourceManager        As WIC.Common.ResourceManager
	Private mSelectedMedicalHome   As WIC.Participant.MedicalHome
	Private mFormMode               As WIC.Windows.Common.FormModeTypeEnum
	''' <summary>
	''' Filled by Verify and cleared at the start of each call, so errors from an earlier OK click
	''' do not carry over.
	''' </summary>
	Private mBrokenRules            As New DRALENIA.BPDS.Rules
	Private mUtil                   As Utilities

	Private Const AddWindowTitle As String = "Add Medical Home"
	Private Const EditWindowTitle As String = "Edit Medical Home"

#Region " Constructor for Add or Edit/View Medical Home screen "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call.

	End Sub

#End Region

#Region " Property for Add or Edit/View Medical Home screen "

	Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
		Get
			Return Me.mFormMode
		End Get

		Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
			Me.mFormMode = Value
		End Set
	End Property

	Public Property SelectedMedicalHome() As WIC.Participant.MedicalHome
		Get
			Return Me.mSelectedMedicalHome
		End Get

		Set(ByVal Value As WIC.Participant.MedicalHome)
			Me.mSelectedMedicalHome = Value
		End Set
	End Property

#End Region

#Region " Method for Add or Edit/View Medical Home screen "

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Try

			Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

		Catch ex As Exception

			Me.HandleException(ex, Me.Text)
		End Try

	End Sub

	Private Sub frmUpdateMedicalHome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = Cursors.WaitCursor
		Me.txtName.Focus()

		'Set the namespace path for the application's help file.
		Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"

		Try
			Me.mResourceManager = New WIC.Common.ResourceManager

			Me.Icon = Me.mResourceManager.GetIcon(4127D)

			' Every mode other than Add is handled as edit/view.
			If Me.mFormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then

				' Change the title of the window to Add
				Me.Text = AddWindowTitle

			Else 'If it is Edit/View

				'change the title of the window to edit/view
				Me.Text = EditWindowTitle

				' Populate the fields with selected MedicalHome details
				If Not Me.SelectedMedicalHome Is Nothing Then

					Me.txtName.Text = Me.mSelectedMedicalHome.Name
					' Puts the caret at the start with no text selected after the name is filled
					' in.
					Me.txtName.Select(0, 0)

				End If

			End If

		Catch ex As Exception
			Me.HandleException(ex, Me.Text)

		Finally

			Me.Cursor = Cursors.Default

		End Try

	End Sub

	Private Sub txtName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Try

			Me.txtName.SelectAll()

		Catch ex As Exception
			Me.HandleException(ex, Me.Text)

		End Try

	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Dim strXML As String = ""
		Dim objXMLtoObjectXlator As Translator

		Me.Cursor = Cursors.WaitCursor
		Try
			' Validate the Data
			objXMLtoObjectXlator = New Translator

			' Verify throws FormVerificationException when any rule is broken. The Catch below
			' passes it to HandleException, so nothing is saved and the dialog stays open.
			Me.Verify()

			' In Add mode no medical home was passed in, so a new one is made. In edit mode the
			' existing object keeps its other fields and only Name changes.
			If Me.mSelectedMedicalHome Is Nothing Then
				Me.mSelectedMedicalHome = New WIC.Participant.MedicalHome
			End If

			Me.mSelectedMedicalHome.Name = Me.txtName.Text.Trim
			objXMLtoObjectXlator.toXML(Me.mSelectedMedicalHome, strXML)
			'' Save the MedicalHome to the database
			strXML = ServiceInstance.ParticipantServices.SaveMedicalHome(strXML)

			' The service reports a duplicate name with a reply containing this marker instead of
			' medical home XML. The dialog then stays open without a DialogResult.
			If strXML.IndexOf("NameAlreadyExists") > 0 Then
				MsgBox("Name already exists.", MsgBoxStyle.Information, Me.Text)
				Exit Sub
			End If

			' A new object receives the saved XML, so every value the service returned replaces
			' the local copy.
			Me.mSelectedMedicalHome = New WIC.Participant.MedicalHome
			objXMLtoObjectXlator.fromXML(strXML, Me.mSelectedMedicalHome)

			Me.DialogResult = System.Windows.Forms.DialogResult.OK

		Catch ex As Exception
			Me.HandleException(ex, Me.Text)

		Finally
			Me.Cursor = Cursors.Default

		End Try

	End Sub

	''' <summary>
	''' Setting e.Handled to True discards the keystroke, so only characters accepted by one of the
	''' two Utilities checks reach the box.
	''' </summary>
	Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
		Try

			'--  Only characters which are numeric or alphabets or space or comma or special charatcers are accepted. 
			e.Handled = Not (Utilities.IsAlphaCharacter(Microsoft.VisualBasic.AscW(e.KeyChar)) Or Utilities.IsSpecialCharacters(Microsoft.VisualBasic.AscW(e.KeyChar)))

		Catch ex As Exception
			Me.HandleException(ex, Me.Text)

		End Try

	End Sub

	Private Sub frmUpdateMedicalHome_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		' Release the memory of resource manager
		Me.mResourceManager = Nothing

	End Sub

	Private Sub Verify()

		Dim objXMLtoObjectXlator As Translator
		Dim objMedicalHomes As WIC.Participant.MedicalHomes
		Dim objMedicalHome As WIC.Participant.MedicalHome
		Dim strXML As String

		Try
			Me.mBrokenRules.Clear()

			Me.ClearHalo()
			objMedicalHomes = New WIC.Participant.MedicalHomes
			objXMLtoObjectXlator = New Translator
			' Verify creates its own resource manager and sets the field back to Nothing in
			' Finally.
			Me.mResourceManager = New WIC.Common.ResourceManager

			'Name
			If Me.txtName.Text.Trim.Length = 0 Then
				' The message template has its "{Control Label}" placeholder replaced with the
				' label's text.
				Me.mBrokenRules.Add(Rule.LevelTypeEnum.Business, Me.mResourceManager.GetString(10032D).Replace("{Control Label}", Me.lblName.Text), "", CStr(Me.txtName.Tag))
			End If
			strXML = ServiceInstance.ParticipantServices.GetMedicalHomeListItems

			objXMLtoObjectXlator.fromXML(strXML, objMedicalHomes)


			' Duplicates are checked only when adding, so an edit can keep its current name. The
			' comparison uses the trimmed text and stops at the first match, so at most one rule
			' is added.
			If FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
				For Each objMedicalHome In objMedicalHomes
					If objMedicalHome.Name = Me.txtName.Text.Trim Then
						Me.mBrokenRules.Add(Rule.LevelTypeEnum.Business, "Name already exists.", "", "")
						Exit For
					End If
				Next
			End If


			strXML = Nothing
		Catch ex As Exception
			' Failures from the service call or XML parsing become a broken rule, so they surface
			' through the same exception as the validation errors.
			Me.mBrokenRules.Add(Rule.LevelTypeEnum.Business, ex.Message, "", "")

		Finally
			Me.mResourceManager = Nothing
			' The throw sits in Finally, after Catch, so caught errors are reported together with
			' the validation errors.
			If Me.mBrokenRules.Count > 0 Then
				Throw New FormVerificationException(mBrokenRules)
			End If
		End Try

	End Sub

#End Region

#End Region

End Class
