' Records that a vendor claim was rescinded, taking a date, a staff member and an amount. On load
' the staff combo is filled from the security service. In create/append mode the claim's
' violations are shown in a grid; in read-only mode the inputs are locked and OK is hidden.
' Clicking OK or pressing Enter runs Verify, which fetches the claim by the parent event's ID,
' collects broken rules and throws them together as one FormVerificationException. The dialog
' returns OK only when nothing is thrown.
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments.SearchHelper
Imports WIC.Windows.Reporting
Imports WIC.Common
Imports WIC.Windows.Common.Helpers
Imports WIC.Security
Imports WIC.ServiceAgents

Public Class frmClaimRescinded
    Inherits frmDialogBase

#Region "Declarations"

    ''' <summary>
    ''' Set by the constructor; its EventID is used as the claim ID for both the claim lookup and
    ''' the violations query.
    ''' </summary>
    Private mParentEvent As VendorEvent
    Private mTranslator As New Translator
    Private BrokenRules As New Rules
    Private mClaimID As Integer
    Private Const mFormTitle As String = "Claim Rescinded"
    ''' <summary>
    ''' Character code 13 is carriage return; kept as a string and converted implicitly when
    ''' compared with the Integer from Asc.
    ''' </summary>
    Private Const EnterKey = "13"

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Passes only when a parent event was supplied and its type is VendorClaim.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        If mParentEvent IsNot Nothing Then
            If mParentEvent.Type = OccurenceTypeEnum.VendorClaim Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub Initialize()

        Try
            LoadUserProfiles(cboStaffMember)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub Verify()

        Dim rm As New ResourceManager

        Me.Cursor = Cursors.WaitCursor

        BrokenRules.Clear()
        ClearHalo()

        Try
            Dim vendorClaim As New VendorClaim
            Dim trans As Translator
            Dim response As String = String.Empty

            trans = New Translator
            ' The claim is fetched so its ClaimDate can bound the entered date. Example: claim
            ' date March 1 and today March 10 lets March 5 pass, while February 28 or March 11 is
            ' rejected.
            response = ServiceInstance.VendorServices.GetVendorClaimByID(mParentEvent.EventID)
            trans.FromXML(response, vendorClaim)

            If uccDate.Value Is System.DBNull.Value Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, rm.GetString(10032).Replace("{Control Label}", lblDate.Text), "", CStr(uccDate.Tag))
            ElseIf uccDate.Value > DateTime.Today Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, "Date entered must be less than or equal to today’s date", "", CStr(uccDate.Tag))
            ElseIf uccDate.Value < vendorClaim.ClaimDate Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, "Date entered must be less than Claim Date", "", CStr(uccDate.Tag))
            End If

            ' LoadUserProfiles leaves nothing selected, so the user must pick a staff member
            ' explicitly.
            If cboStaffMember.SelectedIndex = -1 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, rm.GetString(10041).Replace("{Control Label}", lblStaffMember.Text), "", CStr(cboStaffMember.Tag))
            End If

            If lblTotalDueAmount.Text = String.Empty Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, "There is no Amount to Rescind", "", CStr(umeAmount.Tag))
                ' Leaves before the amount checks, which convert the total text with CDec. The
                ' Finally block still throws the rule.
                Exit Sub
            End If

            ' The amount must be above zero and no more than the total due. Example: with a total
            ' of 50.00, 50.00 passes, while 0 and 50.01 are each rejected.
            If (Not umeAmount.Value > 0) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, rm.GetString(10032).Replace("{Control Label}", lblAmountAssessed.Text), "", CStr(umeAmount.Tag))
            ElseIf umeAmount.Value > CDec(lblTotalDueAmount.Text) Then
                BrokenRules.Add(Rule.LevelTypeEnum.Halt, "Amount entered must be less than the Total Due", "", CStr(umeAmount.Tag))
            End If

        Catch ex As Exception
            ' Any failure, including a service call, becomes a Halt rule with its message, so it
            ' reaches the user through the same verification exception.
            BrokenRules.Add(Rule.LevelTypeEnum.Halt, ex.Message, "", "")
        Finally
            rm = Nothing
            ' The thrown exception propagates to btnOK_Click, which reports it and leaves
            ' DialogResult unset, so the dialog stays open.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(BrokenRules)
            End If
            BrokenRules = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Profiles are sorted by StaffMember, shown by that name and valued by UserId. A fresh
    ''' BindingContext keeps this combo's position independent of other controls bound to the same
    ''' list. An empty result leaves the combo unbound, and errors are reported here rather than
    ''' rethrown.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)

        Dim dsCollection As UserProfiles = New UserProfiles
        Dim trans As Translator = New Translator
        Dim response As String

        Try
            response = ServiceInstance.SecurityServices.GetUserProfiles
            trans.FromXML(response, dsCollection)
            If dsCollection.Count > 0 Then
                dsCollection.Sort("StaffMember", SortDirection.Ascending)
                With cboBox
                    .BindingContext = New System.Windows.Forms.BindingContext()
                    .DataSource = dsCollection
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboBox.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dsCollection = Nothing
        End Try

    End Sub

#End Region

#Region "Form Event Handlers"

    ' This event handler is necessary to pick up the Enter Key press
    Private Sub frmClaimRescinded_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub frmClaimRescinded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        Try
            Initialize()

            Dim vendorViolations As New VendorClaimItems
            If Mode = Common.FormModeTypeEnum.AllowCreateAppend Then

                Dim ds As New DataSet
                ' Only the first returned table is used; its ViolationID column is hidden, and an
                ' empty result leaves the grid with no source.
                ds = ServiceInstance.VendorServices.GetViolationsByClaimID(mParentEvent.EventID)
                dgvSummary.DataSource = Nothing
                If ds.Tables(0).Rows.Count > 0 Then
                    dgvSummary.DataSource = ds.Tables(0)
                    dgvSummary.Columns().Item("ViolationID").Visible = False
                End If
                ' Defaulting to today satisfies the rule that the date may not be in the future.
                uccDate.Value = DateTime.Today
                btnCancel.Text = "Cancel"
                btnOK.Visible = True
            ElseIf Mode = Common.FormModeTypeEnum.ReadOnly Then
                uccDate.ReadOnly = True
                cboStaffMember.Enabled = False
                umeAmount.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = "Close"
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Dim trans As New Translator

        Try
            Verify()
            ' Reached only when Verify returns without throwing; setting DialogResult closes a
            ' modally shown dialog.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Stores the event without checking it; CheckPreConditionsOK tests whether it is a vendor
    ''' claim.
    ''' </summary>
    Public Sub New(ByVal parentEvent As VendorEvent)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mParentEvent = parentEvent

    End Sub


#End Region

End Class
