Option Strict On
Option Explicit On 

Imports WIC.NonWicApp
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms

Public Class frmNonWicInfant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#Region "Constants"

	' Frame Title
	Private Const WindowTitleForAddMode As String = "Add Infant Information"
	Private Const WindowTitleForEditMode As String = "Edit Infant Information"

#End Region

#Region "Fields"

	Private mResourceManager As New Wic.Common.ResourceManager
	Private mNonWicInfant As New NonWicInfant
    Private mFormMode As Wic.Windows.Common.FormModeTypeEnum = Wic.Windows.Common.FormModeTypeEnum.Add

#End Region

#Region "Properties"

    Public Property NonWicInfant() As NonWicInfant
        Get
            Return mNonWicInfant
        End Get
        Set(ByVal Value As NonWicInfant)
            mNonWicInfant = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because the Load handler reads it to choose the title.
    ''' </summary>
    Public WriteOnly Property FormMode() As Wic.Windows.Common.FormModeTypeEnum
        Set(ByVal Value As Wic.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

#End Region

#Region "Methods"

    '********************************************************************                        
    ' Purpose:  Capitalize all alphabetic characters, allow periods, commas,
    '           single quotes, dashes and spaces, do not allow anything else.
    '********************************************************************                        
    Private Sub ControlKeyStokesForNameAndCity(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtLastName.KeyPress
        ' Case is forced by the text boxes' CharacterCasing setting; this handler only filters
        ' keys. Backspace must stay allowed or typed text cannot be edited.
        Select Case e.KeyChar
            Case "A"c To "Z"c
                ' ... Allow uppercase letters
            Case "a"c To "z"c
                ' ... Allow lowercase letters
            Case "'"c, "."c, ","c, "-"c
                ' ... Allow single quote, period, comma, hyphen
            Case Chr(8), Chr(32)
                ' ... Allow backspace, space
            Case Else
                ' ... Ignore all other characters
                e.Handled = True
        End Select

    End Sub

    '********************************************************************                        
    ' Purpose:  Capitalize all alphabetic characters, do not allow anything else.
    '********************************************************************                        
    Private Sub ControlKeyStrokeForMiddleInitial(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMiddleInitial.KeyPress
        ' The text box's MaxLength of 1 limits this field to a single letter.
        Select Case e.KeyChar
            Case "A"c To "Z"c
                ' ... Allow uppercase letters
            Case "a"c To "z"c
                ' ... Allow lowercase letters
            Case Chr(8)
                ' ... Allow backspace
            Case Else
                ' ... Ignore all other characters
                e.Handled = True
        End Select
    End Sub

    Private Sub uccInfantDOB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccInfantDOB.KeyDown
        'Event to generate the click event for butOK button when Enter key is pressed.
        If e.KeyCode = Keys.Enter Then
            ' Enter in the date box runs the same verify-and-save path as the OK button.
            butOK_Click(sender, e)
        End If
    End Sub

	Private Sub butOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOK.Click

		' Show wait cursor
		Me.Cursor = Cursors.WaitCursor

		' If verification or copying fails, DialogResult stays unset, so the dialog remains open
		' for correction.
		Try

			Verify()

			' Set Values on control to Local Data:
			GetControlValues()

			' Set only after the values have been copied into the infant object; setting it closes
			' the modal dialog.
			Me.DialogResult = DialogResult.OK

		Catch ex As Exception

			HandleException(ex, Me.Text)

		Finally

			' Restore cursor
			Me.Cursor = Cursors.Default

		End Try
	End Sub

	Private Sub frmInfant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the Help File name 
        hpInfant.HelpNamespace = HelpConstants.HelpFile
        'Set Help File index to open on Form load
        hpInfant.SetHelpKeyword(Me, "OtherBPI\Infant_Information_SCREEN.htm")

		' Any other mode keeps the designer title.
		Select Case mFormMode

			Case Wic.Windows.Common.FormModeTypeEnum.Add
				Me.Text = WindowTitleForAddMode
			Case Wic.Windows.Common.FormModeTypeEnum.Edit
				Me.Text = WindowTitleForEditMode

		End Select

		' Set the controls from the infant data.
		SetControlValues()

		' Last name comes first in the tab order.
		txtLastName.Focus()

	End Sub

	Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub Verify()

		Dim brs As New Rules
		Dim oInfantDOB As Date

        'Always clear the halo before verifying
        ClearHalo()

        If txtFirstName.Text.Trim().Length = 0 Then
            brs.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblFirstName.Text), String.Empty, CStr(txtFirstName.Tag)))
        End If

        If txtLastName.Text.Trim().Length = 0 Then
            brs.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblLastName.Text), String.Empty, CStr(txtLastName.Tag)))
        End If


        ' An empty or null date value becomes an empty string here, so both count as missing.
        If Convert.ToString(uccInfantDOB.Value).Trim.Length = 0 Then
            brs.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10024D).Replace("{Control Label}", lblDateOfBirth.Text), String.Empty, CStr(uccInfantDOB.Tag)))
        Else
            oInfantDOB = Convert.ToDateTime(uccInfantDOB.Value)
            ' Make sure that infant date of birth is not in the future
            If oInfantDOB > Date.Now() Then
                brs.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10572D).Replace("{Control Label}", lblDateOfBirth.Text), String.Empty, CStr(uccInfantDOB.Tag)))
            End If
        End If
        ' All checks run before throwing, so every failing field is reported together.
        If brs.Count > 0 Then
            Throw New FormVerificationException(brs)
        End If

    End Sub

	Private Sub SetControlValues()

		If mNonWicInfant IsNot Nothing Then

			txtFirstName.Text = mNonWicInfant.FirstName
			txtLastName.Text = mNonWicInfant.LastName
			txtMiddleInitial.Text = mNonWicInfant.MiddleInitial
            uccInfantDOB.Value = mNonWicInfant.DateOfBirth

		End If

	End Sub

	Private Sub GetControlValues()

		' Recreated if the caller set the property to Nothing; SetControlValues skips filling the
		' controls in that case.
		If mNonWicInfant Is Nothing Then
			mNonWicInfant = New NonWicInfant
		End If

		mNonWicInfant.FirstName = txtFirstName.Text
		mNonWicInfant.LastName = txtLastName.Text
		mNonWicInfant.MiddleInitial = txtMiddleInitial.Text
        ' Runs only after Verify has confirmed the date is filled in.
        mNonWicInfant.DateOfBirth = Convert.ToDateTime(uccInfantDOB.Value)

	End Sub

#End Region

End Class
