' A dialog for entering an administrative fine against a vendor event: it fills a staff combo box
' from user profiles supplied by the security service, checks the entered date, staff member and
' amount, and closes with an OK result once those checks pass. The constructor keeps the parent
' event, and CheckPreConditionsOK accepts the dialog only for an event of the administrative fine
' type. On load, the form's Mode decides whether it is editable, read-only or refused. A grid of
' violations with a checkbox column can be counted for checked rows.
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS
Imports System.Security.Principal
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security
Imports infra = Infragistics.Win.UltraWinSchedule
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Security.BusinessObjects
Imports WIC.Windows.FoodInstruments
Imports WIC.FoodInstruments
Imports wicFoodInstruments = WIC.FoodInstruments
Imports WIC.CaseloadMgmt

Public Class frmAdministrativeFine
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region "Declarations"
    Private mTranslator As New Translator
    ''' <summary>
    ''' Collects validation failures during Verify, which passes them to the
    ''' FormVerificationException it raises.
    ''' </summary>
    Private BrokenRules As New Rules
    Private mClaimID As Integer
    Dim dsDisqualifications As New DataSet
    ''' <summary>
    ''' Set by the constructor and read only by CheckPreConditionsOK.
    ''' </summary>
    Dim mParentEvent As WIC.Vendor.VendorEvent
#End Region

#Region "Properties"
    Public Property ClaimID() As Integer
        Get
            Return mClaimID
        End Get
        Set(ByVal Value As Integer)
            mClaimID = Value
        End Set
    End Property

#End Region

#Region "Routines"

    ''' <summary>
    ''' Compared with Asc of the pressed key in the KeyPress handler; 13 is the carriage return
    ''' produced by Enter.
    ''' </summary>
    Private Const EnterKey As String = "13"

    Private Sub Initialize()
        Try
            LoadUserProfiles(cboStaffMember)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try

    End Sub

    ''' <summary>
    ''' Clears earlier rules and highlighting, then requires a date that is present and not later
    ''' than today, a selected staff member and a nonzero amount; for example, tomorrow's date with
    ''' no staff chosen yields two errors in one exception.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor
        BrokenRules.Clear()
        ClearHalo()

        Try
            ' A DBNull value means the date was left empty, so the future-date test runs only on a
            ' real value.
            If uccDate.Value Is DBNull.Value Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032D).Replace("{Control Label}", lblDate.Text), "", CType(uccDate.Tag, String))
            ElseIf uccDate.Value > Date.Today Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, "Date entered must be less than or equal to today’s date", "", "ClaimDate")

            End If

            If cboStaffMember.SelectedIndex = -1 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10041D).Replace("{Control Label}", lblStaffMember.Text), "", CType(cboStaffMember.Tag, String))
            End If
            If umeAmountAssessed.Value = 0 Then
                BrokenRules.Add(Rule.LevelTypeEnum.Error, rm.GetString(10032D).Replace("{Control Label}", lblAmountAssessed.Text), "", CType(umeAmountAssessed.Tag, String))

            End If

        Catch ex As Exception
            ' An unexpected error is added as a rule so it reaches the caller through the same
            ' verification exception.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Raising from Finally lets every collected rule, including a caught exception, reach
            ' btnOK_Click, which then leaves the dialog open.
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New FormVerificationException(BrokenRules)
            End If
            BrokenRules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gets profile XML from the security service, deserializes it into UserProfiles and binds it,
    ''' showing StaffMember and holding UserId as the value; an empty result leaves the box unbound.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)
        Dim businessObjs As New UserProfiles
        Dim translator As New Translator
        Try
            Dim xmlStr As String = WIC.ServiceAgents.ServiceInstance.SecurityServices().GetUserProfiles
            translator.fromXML(xmlStr, businessObjs)
            If businessObjs.Count > 0 Then

                With cboBox
                    ' A fresh BindingContext keeps this combo's current position apart from other
                    ' controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = businessObjs
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With

                ' Starts with no staff member chosen, so Verify makes the user pick one.
                cboBox.SelectedIndex = -1
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            businessObjs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Counts grid rows whose chkSelectViolations cell is checked; five rows with two ticked return
    ''' 2, and an empty grid returns 0.
    ''' </summary>
    Function CheckCheckboxes() As Integer
        Dim counter As Integer
        Dim intcount As Integer = 0
        Dim flag As Boolean = False
        counter = dgvViolationsfound.RowCount
        ' The upper bound is read once at loop start, before counter is reused as the row index.
        For counter = 0 To counter - 1
            If dgvViolationsfound.Rows(counter).Cells("chkSelectViolations").Value = True Then
                intcount = intcount + 1
            End If

        Next
        Return intcount

    End Function

    Private Sub frmAdministrativeFine_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter submits only while OK is visible, so view-only mode ignores it.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region "Events"

    Private Sub frmAdministrativeFine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim currentVendorClaim As WIC.Vendor.VendorClaimItems
        Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        Try

            Initialize()
            currentVendorClaim = New WIC.Vendor.VendorClaimItems

            ' AddNew defaults the date to today; ViewOnly locks the date and hides OK; Update
            ' raises an error that HandleException reports.
            Select Case Mode

                Case FormModeTypeEnum.AddNew
                    uccDate.Value = Date.Today
                    btnCancel.Text = "Cancel"
                    btnOK.Visible = True

                Case FormModeTypeEnum.ViewOnly
                    uccDate.ReadOnly = True
                    btnOK.Visible = False
                    btnCancel.Text = "Close"
                Case FormModeTypeEnum.Update
                    Throw New Exception("EDIT NOT SUPPORTED")
            End Select

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As Translator

        Me.Cursor = Cursors.WaitCursor

        translator = New Translator

        Try
            Verify()
            ' Reached only when Verify raised nothing; setting DialogResult closes the modal
            ' dialog.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Close()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgvViolationsfound_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvViolationsfound.CellContentClick

        ' Commits the pending checkbox edit so CheckCheckboxes reads the new checked state.
        dgvViolationsfound.EndEdit()
        Dim SubTotalClass As Object = "11000"
        Dim counter As Integer
        Dim DescriptionClass As Object = "44000"

        counter = CheckCheckboxes()

        If dgvViolationsfound.RowCount > 0 Then

        End If
    End Sub

#End Region

    ''' <summary>
    ''' True only when a parent event was supplied and its type is AdministrativeFine.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean

        If (Not mParentEvent Is Nothing) AndAlso mParentEvent.Type = OccurenceTypeEnum.AdministrativeFine Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub New(ByVal parentEvent As WIC.Vendor.VendorEvent)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mParentEvent = parentEvent


    End Sub

End Class
