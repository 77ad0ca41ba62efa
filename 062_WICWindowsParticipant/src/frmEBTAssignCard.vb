' A dialog for assigning a card to a member. The caller sets MemberName before showing it and
' reads PAN after it closes with OK. Save and pressing Enter in the card box both run Verify.
' Verify trims the entry, prepends the agency BIN when the entry is exactly short by the BIN's
' length, and checks that the result is 16 characters with a valid check digit. Cancel returns
' without validating.
#Region " Imports "

Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.LocalCache

#End Region

Public Class frmEBTAssignCard

#Region " Private Members "

    Private mBrokenRules As Rules = New Rules
    Private mPAN As String
    Private mMemberName As String
    ''' <summary>
    ''' Read when the form is constructed and read again in Load. Verify uses it to expand short
    ''' card numbers.
    ''' </summary>
    Private mAgencyBin As String = BusinessRules.GetEBTAgencyBIN()
    ''' <summary>
    ''' This is the full card length. Both the BIN-prefix rule and the final length check are
    ''' measured against it.
    ''' </summary>
    Private Const mPanLength As Integer = 16

#End Region

#Region " Public Interface "

    Public Property MemberName() As String
        Get
            Return mMemberName
        End Get
        Set(ByVal Value As String)
            mMemberName = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the normalized number from the last Verify run, including any BIN prefix. Only read it
    ''' after the dialog returns OK.
    ''' </summary>
    Public ReadOnly Property PAN() As String
        Get
            Return mPAN
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Each failed check goes to RaiseBusinessException at Halt level. btnSave only sets OK if this
    ''' method returns without an exception.
    ''' </summary>
    Private Sub Verify()
        Try

            ClearHalo()

            ' Card Number exists.
            mPAN = CType(umePAN.Text.Trim(), String)
            If mPAN = "" Then
                Dim Message As String = String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Required), "card number")
                RaiseBusinessException(Rule.LevelTypeEnum.Halt, Message, "", umePAN.Tag.ToString())
            End If

            ' Prepend agency BIN to card number if necessary.
            If mPAN.Length = mPanLength - mAgencyBin.Length Then
                mPAN = mAgencyBin + mPAN
            End If

            If mPAN.Length <> mPanLength Then
                RaiseBusinessException(Rule.LevelTypeEnum.Halt, "The card number is invalid.", "", umePAN.Tag.ToString())
            End If

            ' Verify PAN has correct check digit.
            If Not WIC.Common.Utilities.IsValidCardNumber(mPAN) Then
                RaiseBusinessException(Rule.LevelTypeEnum.Halt, "The card number is invalid.", "", umePAN.Tag.ToString())
            End If

        Catch ex As SystemException
            ' Add to Business Rules engine
            RaiseBusinessException(Rule.LevelTypeEnum.Halt, ex.Message, "", "")
        Finally
            ' Writes the normalized value back to the box, even when a check fails, so the user
            ' sees any BIN that was added.
            umePAN.Text = mPAN
        End Try

    End Sub

    Private Sub frmEBTAssignCard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor

        Try

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub umePAN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles umePAN.KeyPress
        ' Enter only validates and shows the normalized number. It does not set a DialogResult or
        ' close the form.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Me.Cursor = Cursors.WaitCursor

            Try
                Verify()
            Catch exp As Exception
                HandleException(exp, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub frmEBTAssignCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor

        'Help
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "34300")

        Try
            With Me
                .Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WIC16x16)
                .Text = "Assign Card"
                ' Focus is set before the box is cleared, so the user can start typing at once.
                .umePAN.Focus()
                .umePAN.Select(0, 0)
                .umePAN.Text = ""
                .lblCardMember.Text = mMemberName
            End With

            ' Get EBT agency BIN.
            mAgencyBin = BusinessRules.GetEBTAgencyBIN()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Setting DialogResult on a modally shown form closes it. PAN is not refreshed on this
            ' path.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole non-blank contents lets the user's typing replace an existing number.
    ''' </summary>
    Private Sub umePAN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePAN.Enter
        ' Always set the selection start to position 0.
        umePAN.SelectionStart = 0

        ' If the contents is blank, set the length to 0.
        If umePAN.Text.Trim() = "" Then
            umePAN.SelectionLength = 0
        Else
            ' Otherwise, set the length to the number of characters in the contents.
            umePAN.SelectionLength = umePAN.Text.Length
        End If
    End Sub

    Private Sub umePAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umePAN.Click
        Dim start As Integer = umePAN.SelectionStart

        ' If they clicked on the control somewhere other than in the contents,
        ' then set the start to the number of characters in the contents.
        If start > umePAN.Text.Length Then start = umePAN.Text.Length
        umePAN.SelectionStart = start
    End Sub

#End Region

End Class
