' Shows a dialog to add or edit one other WIC program. Load fills the boxes from
' SelectedOtherWicProgram unless it is in add mode. OK checks the input, copies the boxes onto a
' program object, saves it through the vendor service as XML, and keeps the copy the service
' returns. The caller sets FormMode and SelectedOtherWicProgram before showing the form and reads
' SelectedOtherWicProgram after an OK result. Any exception in Load or OK goes to HandleException,
' and the dialog stays open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one other WIC program. FormMode and, for an edit, SelectedOtherWicProgram are set
''' before it is shown; after OK SelectedOtherWicProgram holds the program as saved.
''' </summary>
Public Class frmUpdateOtherWicPrograms
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Read only in Load, where Add mode, or a program of Nothing, chooses the add title and blank
    ''' boxes.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    Private mSelectedOtherWicProgram As OtherWicProgram
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Holds the failed checks of one Verify call; it is cleared at the start of each call and
    ''' handed whole to the exception.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add Other WIC Program"
    Private Const FormTitleEditMode As String = "Edit Other WIC Program"

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedOtherWicProgram() As OtherWicProgram
        Get
            Return mSelectedOtherWicProgram
        End Get
        Set(ByVal Value As OtherWicProgram)
            mSelectedOtherWicProgram = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' The name is the only required box; text made only of spaces counts as empty.
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblName.Text), "", CStr(txtName.Tag))
        End If
        Dim zip As String = txtZipCode.Text.Trim
        ' The zip code may be left empty, else it must have 5 or 9 characters: "12345" and
        ' "123456789" pass, while "1234" and "123456" fail.
        If zip.Length > 0 AndAlso Not (zip.Length = 5 OrElse zip.Length = 9) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblZipCode.Text), "", CStr(txtZipCode.Tag))
        End If
        ' The email address is checked only when something is entered, so an empty address is
        ' allowed.
        If txtEmailAddress.Text.Trim.Length > 0 AndAlso Not WIC.Common.Utilities.IsEmailAddressValid(txtEmailAddress.Text.Trim) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10507D), "", CStr(txtEmailAddress.Tag))
        End If

        ' Throwing once after all checks lets one exception carry every broken rule; the Catch in
        ' btnOK_Click passes it to HandleException.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateOtherWicPrograms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' Edit mode with no program set falls back to add mode, and a new program starts as
            ' active.
            If mFormMode = FormModeTypeEnum.Add OrElse mSelectedOtherWicProgram Is Nothing Then
                Me.Text = FormTitleAddMode
                chkActive.Checked = True
            Else
                Me.Text = FormTitleEditMode
                With mSelectedOtherWicProgram
                    txtName.Text = .Name
                    txtAddress1.Text = .Address1
                    txtAddress2.Text = .Address2
                    txtCity.Text = .City
                    txtState.Text = .StateCode
                    txtZipCode.Text = .ZipCode
                    txtTelephone1.Text = .Telephone1
                    txtTelephone2.Text = .Telephone2
                    txtEmailAddress.Text = .EmailAddress
                    txtContactName.Text = .ContactName
                    ' SortValue is shown as text here and is turned back into a number with Val in
                    ' btnOK_Click.
                    txtSortValue.Text = CStr(.SortValue)
                    chkActive.Checked = .IsActive
                End With
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            ' Verify throws before any field is copied, so input that fails a check leaves the
            ' program object and the saved data untouched.
            Verify()

            ' In edit mode the boxes are written onto the caller's own object, so that object
            ' already holds the new values if the save below throws.
            Dim program As OtherWicProgram = mSelectedOtherWicProgram
            If program Is Nothing Then
                program = New OtherWicProgram
            End If
            With program
                .Name = txtName.Text.Trim
                .Address1 = txtAddress1.Text.Trim
                .Address2 = txtAddress2.Text.Trim
                .City = txtCity.Text.Trim
                .StateCode = txtState.Text.Trim.ToUpper
                .ZipCode = txtZipCode.Text.Trim
                .Telephone1 = txtTelephone1.Text.Trim
                .Telephone2 = txtTelephone2.Text.Trim
                .EmailAddress = txtEmailAddress.Text.Trim
                .ContactName = txtContactName.Text.Trim
                ' Val reads the leading digits and gives 0 for an empty box, so "" saves 0 and
                ' "42" saves 42; a value beyond the Integer range makes CInt throw, and the Catch
                ' reports it.
                .SortValue = CInt(Val(txtSortValue.Text))
                .IsActive = chkActive.Checked
            End With

            translator.toXML(program, xml)
            ' The program goes to the vendor service as XML from the translator, and the XML the
            ' service returns replaces the XML that was sent.
            xml = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveOtherWicProgram(xml)

            ' SelectedOtherWicProgram now holds a new object read from the returned XML, not the
            ' object the caller passed in.
            mSelectedOtherWicProgram = New OtherWicProgram
            translator.fromXML(xml, mSelectedOtherWicProgram)

            ' Setting DialogResult closes a form shown with ShowDialog; any exception above skips
            ' this line, so the dialog stays open for corrections.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One handler serves the four numeric boxes; marking a key Handled drops it, so typing enters
    ''' only digits and control keys such as Backspace.
    ''' </summary>
    Private Sub txtDigits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZipCode.KeyPress, txtTelephone1.KeyPress, txtTelephone2.KeyPress, txtSortValue.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

End Class
