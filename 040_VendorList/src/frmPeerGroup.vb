' Dialog that creates a new peer group or edits an existing one, depending on whether the caller
' set PeerGroup before the form loads. On load, a null peer group selects add mode and hides the
' ID labels; otherwise the fields are filled from the object. OK runs Verify, copies the text
' boxes into the object (creating one if needed), sends it as XML to the vendor save service, and
' loads the returned XML back into the same object before setting DialogResult. Key-press handlers
' limit what can be typed into the three text boxes.
Option Explicit On
Option Strict On

Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Shared
Imports WIC.LocalCache
Imports WIC.Windows.Common

Public Class frmPeerGroup
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'this form adds new peergroups or edits the description 

#Region " Windows Form Designer generated code "

    Private Const AddTitle As String = "Add Peer Group"
    Private Const EditTitle As String = "Edit Peer Group"
    ''' <summary>
    ''' Nothing means add mode; after a successful OK it holds the object as returned by the save
    ''' service.
    ''' </summary>
    Private mPeerGroup As PeerGroup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property PeerGroup() As PeerGroup
        Get
            Return Me.mPeerGroup
        End Get
        Set(ByVal Value As PeerGroup)
            Me.mPeerGroup = Value
        End Set
    End Property

#End Region

#Region " Private Procedures "

	''' <summary>
	''' Collects one error rule per blank field and throws a single FormVerificationException in
	''' Finally, so all problems are reported together; an unexpected exception during the checks
	''' becomes one more rule. For example, a blank Description and Billing Percent give one
	''' exception with two rules.
	''' </summary>
	Private Sub Verify()
		'object used to accumulate rule violations
		Dim rules As New DRALENIA.BPDS.Rules

		' object to reference resource messages
		Dim mgr As New WIC.Common.ResourceManager()

		Try

        ClearHalo()

			If txtDescription.Text.Trim.Equals(String.Empty) Then
				' Resource message 10032 carries a {Control Label} placeholder that is replaced
				' with the field's label; the last argument names the field the rule refers to.
				rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.err, mgr.GetString(10032D).Replace("{Control Label}", "Description"), "", "Description")
			End If

			If txtPercentOver.Text.Trim.Equals(String.Empty) Then
				rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.err, mgr.GetString(10032D).Replace("{Control Label}", "Percent Over"), "", "PercentOver")
			End If

			If txtBillingPercent.Text.Trim.Equals(String.Empty) Then
				rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.err, mgr.GetString(10032D).Replace("{Control Label}", "Billing Percent"), "", "BillingPercent")
			End If

		Catch ex As Exception

			rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.err, ex.Message, "", "")

		Finally

			mgr = Nothing

			If rules.Count > 0 Then
				Throw New DRALENIA.BPDS.FormVerificationException(rules)
			End If

		End Try

	End Sub

    Private Sub frmPeerGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'load help
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + _
             "..\help\Vendor.chm"

        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "19400")

        Cursor = Cursors.WaitCursor
        Dim businessRule As New WIC.LocalCache.BusinessRules()
        ' Set before the Try so the checkbox visibility applies in both add and edit mode.
        Dim showCostContain As Boolean = WIC.LocalCache.BusinessRules.GetUseCostContainmentOfOver50Vendors()

        ckOver50.Visible = showCostContain

        Try

            If mPeerGroup Is Nothing Then
                Me.Text = AddTitle
                lblPeerGroupIDText.Visible = False
                lblPeerGroupIDValue.Visible = False
				' Leaving here still runs the Finally, so the wait cursor is reset in add mode
				' too.
				Exit Sub
			Else
				Me.Text = EditTitle
            End If

            lblPeerGroupIDValue.Text = CType(mPeerGroup.PeerGroupCode, String)
            txtDescription.Text = mPeerGroup.Description
            txtBillingPercent.Text = mPeerGroup.BillingPercent.ToString
            txtPercentOver.Text = mPeerGroup.PercentOver
            ckOver50.Checked = mPeerGroup.IsOver50

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor

        Try
            Dim theXML As String

            ' Verify throws before the peer group is touched, so invalid input leaves the object
            ' unchanged and DialogResult stays unset.
            Verify()

            If mPeerGroup Is Nothing Then
                mPeerGroup = New PeerGroup()
            End If

            With mPeerGroup
                .Description = txtDescription.Text.Trim
                ' Converting through CInt normalises the text, so "007" is stored as "7"; text
                ' that is not an integer throws and is handled below.
                .PercentOver = CStr(CInt(txtPercentOver.Text.Trim))
                .BillingPercent = CInt(txtBillingPercent.Text.Trim)
                .IsOver50 = ckOver50.Checked
            End With

            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            theXML = String.Empty
            translator.toXML(mPeerGroup, theXML)

            ' The reply XML is read back into the same object, so the caller sees the values the
            ' service saved.
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.SavePeerGroup(theXML), CType(mPeerGroup, DRALENIA.BPDS.BusinessObject))
            translator = Nothing

            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress

		Dim charValue As Integer

		charValue = Asc(e.KeyChar)
		' Allowed keys are backspace, space, ampersand, apostrophe, letters, and the range 44 to
		' 57, which covers comma, hyphen, period, slash and the digits; setting Handled to True
		' swallows any other key.
		Select Case charValue
			Case 8 ' Back Space
				e.Handled = False
			Case 32 ' space
				e.Handled = False
			Case 38 '&
				e.Handled = False
			Case 39 ' ' single quote
				e.Handled = False
			Case 44 To 57 ' , - . / 0-9
				e.Handled = False
			Case 65 To 90 ' A-Z
				e.Handled = False
			Case 97 To 122 ' a-z
				e.Handled = False
			Case Else
				e.Handled = True
		End Select

	End Sub

	Private Sub txtPercentOver_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentOver.KeyPress

		' A key is blocked whenever IsNumericCharacter rejects its character code.
		e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))

	End Sub

	Private Sub txtBillingPercent_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBillingPercent.KeyPress

		e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))

	End Sub

#End Region

End Class
