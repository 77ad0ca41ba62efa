' Looks up existing households by household id or by street address, passes any matches to
' frmHouseholdSelect, and returns the chosen household through the Household property. The two
' radio buttons switch which input is enabled, and both inputs are cleared on each switch. OK runs
' Verify first, and the service agent is queried only if the active input is non-empty. StateWicId
' is forwarded unchanged to the selection dialog, and this form's DialogResult becomes OK only
' when a household was actually picked there.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Security
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Windows.Common

Public Class frmHouseholdFind

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Private Members "

    Private mStateWicId As String
    ''' <summary>
    ''' Stays as whatever the caller set, or Nothing, unless btnOK_Click gets a confirmed selection
    ''' from frmHouseholdSelect.
    ''' </summary>
    Private mHousehold As Household

    Private Const FormTitle As String = "Find Existing Household"

#End Region

#Region " Public Interface "

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property Household() As Household
        Get
            Return mHousehold
        End Get
        Set(ByVal Value As Household)
            mHousehold = Value
        End Set
    End Property

#End Region

#Region " Private Functions "
    ''' <summary>
    ''' Flag True selects household-id mode and False selects address mode. Both fields are cleared
    ''' first, so text typed in the other mode can never reach the query. Any exception is rethrown
    ''' to the CheckedChanged handler, which reports it.
    ''' </summary>
    Private Sub SearchCriteria(ByVal Flag As Boolean)
        Try
            umeHouseholdId.Text = ""
            txtAddress.Text = ""

            If Flag = True Then
                umeHouseholdId.Enabled = True
                umeHouseholdId.Focus()
                txtAddress.Enabled = False
            Else
                umeHouseholdId.Enabled = False
                txtAddress.Enabled = True
                txtAddress.Focus()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Collects errors into a Rules list instead of stopping at the first one. An unexpected
    ''' exception is also turned into a rule. If any rule exists, the Finally block throws
    ''' FormVerificationException, which aborts btnOK_Click before it searches.
    ''' </summary>
    Private Sub Verify()

        Dim rm As New ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules
        Try

            ' Clear any rules left over from previous verification
            rules.Clear()

            ' Clear any control halos
            ClearHalo()

            ' Verify Household Id 
            If rdoHouseholdId.Checked = True And umeHouseholdId.Text = String.Empty Then
                ' Message 10139 contains a "{control label}" placeholder that is filled with the
                ' field name.
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10139).Replace("{control label}", "HouseholdId"), "", "HouseholdId")
            End If

            ' Verify Address
            If rdoAddress.Checked = True And txtAddress.Text = String.Empty Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10139).Replace("{control label}", "Address"), "", "Address")
            End If


        Catch ex As Exception
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
            rm = Nothing
            rules = Nothing
        End Try
    End Sub

#End Region

#Region " Events "

    Private Sub frmFindExistingHousehold_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The help file is looked up in a help folder one level above the application's base
        ' directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Dim rm As New ResourceManager
        Try

            Me.Icon = rm.GetIcon(4003)

            Me.Text = FormTitle

            ' Checking this button also raises its CheckedChanged event when the state changes,
            ' which calls SearchCriteria(True) to enable the id field and disable the address
            ' field.
            Me.rdoHouseholdId.Checked = True
            Me.umeHouseholdId.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub rdoHouseholdId_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoHouseholdId.CheckedChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            SearchCriteria(True)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub rdoAddress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoAddress.CheckedChanged
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            SearchCriteria(False)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub txtAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAddress.KeyPress
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Setting Handled to True discards the keystroke, so characters that IsAddressValid
            ' rejects never enter the text box.
            e.Handled = Not (WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar)))

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim rm As New ResourceManager
        Dim oHouseholds As New Households

        Try

            ' If Verify throws, control goes straight to the Catch block and HandleException, and
            ' no search runs.
            Verify()

            If rdoHouseholdId.Checked = True Then
                'Pad left with zeros if necessary
                If umeHouseholdId.Text.Length > 0 And umeHouseholdId.Text.Length < 8 Then
                    umeHouseholdId.Text = umeHouseholdId.Text.PadLeft(8, "0"c)
                End If
                Dim strHouseholdId As String = umeHouseholdId.Text.Trim
                ' Exactly one search argument is filled: an id search passes an empty address, and
                ' an address search passes an empty id.
                oHouseholds = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetExistingHouseholds(strHouseholdId, String.Empty)

            Else

                Dim strStreetAddress As String = txtAddress.Text.Trim

                oHouseholds = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetExistingHouseholds(String.Empty, strStreetAddress)

            End If


            ' With zero matches, message 10169 is shown and this dialog stays open so the user can
            ' search again.
            If oHouseholds.Count > 0 Then

                Dim f As New frmHouseholdSelect
                With f
                    .StateWicId = Me.StateWicId
                    .Households = oHouseholds
                End With
                ' This form is made transparent while the selection dialog is shown. Only an OK from that
                ' dialog sets DialogResult here, which closes this dialog.
                Dim dOpacity As Double = Me.Opacity
                Me.Opacity = 0
                Try
                    ' The Finally block restores the opacity and disposes the selection form even
                    ' if reading the selection throws.
                    If f.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                        ' Return the selected household to the calling form
                        Me.Household = f.Households(f.SelectedIndex)
                        Me.DialogResult = DialogResult.OK
                    End If
                Finally
                    Me.Opacity = dOpacity
                    f.Dispose()
                End Try

            Else
                MsgBox(rm.GetString(10169), , Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
            oHouseholds = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

#End Region

    Private Sub umeHouseholdId_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdId.Click
        'highlights the contents when the control is clicked
        umeHouseholdId.SelectAll()
    End Sub

    ''' <summary>
    ''' Pads short ids when the field loses focus, so "42" is displayed as "00000042". An empty
    ''' field stays empty.
    ''' </summary>
    Private Sub umeHouseholdId_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHouseholdId.LostFocus
        If umeHouseholdId.Text.Length > 0 And umeHouseholdId.Text.Length < 8 Then
            umeHouseholdId.Text = umeHouseholdId.Text.PadLeft(8, "0"c)
        End If
    End Sub

    Private Sub frmHouseholdFind_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout

    End Sub
End Class
