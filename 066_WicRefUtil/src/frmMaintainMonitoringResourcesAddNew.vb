' A dialog that captures one monitoring resource of three kinds: a staff member picked from a
' bound list, a free-text individual, or a free-text group. The caller reads the result back
' through MonitorResource once the dialog returns OK. The constructor binds the staff table and
' then sets FormMode, whose setter puts the inputs in their starting state. Each option's Click
' handler enables its own input and clears and disables the other two. OK copies the active input
' into the MonitorResource and runs its checks, and any exception goes to HandleException without
' the result being set to OK.
Option Explicit On
Option Strict On
Imports WIC.Windows.Common
Imports WIC.Common
Imports WIC.Shared
Imports System.Windows.Forms

Public Class frmMaintainMonitoringResourcesAddNew
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    Protected mFormMode As FormModeTypeEnum

    ''' <summary>
    ''' Column names the staff DataTable passed to the constructor must contain: UserId supplies the
    ''' combo's value and FullName its displayed text.
    ''' </summary>
    Private Class dgvCols
        Public Const UserID As String = "UserId"
        Public Const UserFullName As String = "FullName"
    End Class

    Public Sub New(ByVal Icon As Icon, ByVal sTitle As String, ByVal FormMode As FormModeTypeEnum, ByVal dsStaff As DataTable)
        MyBase.New()

        InitializeComponent()

        ' The form keeps its own clone of the caller's icon rather than sharing the instance.
        Me.Icon = CType(Icon.Clone(), Icon)
        Me.Text = sTitle

        cboStaff.DisplayMember = dgvCols.UserFullName
        cboStaff.ValueMember = dgvCols.UserID
        cboStaff.DataSource = dsStaff

        ' Set last because the setter changes controls created by InitializeComponent; any mode
        ' other than Add makes the constructor throw.
        Me.FormMode = FormMode
    End Sub

    Private Sub frmMaintainMonitoringResourcesAddNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The help file is resolved one folder above the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "400400") ' Maintain Monitoring Resources

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub rdoIndividual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIndividual.Click
        Try
            ' Clicking the option that is already selected does nothing, so its typed text is not
            ' wiped; only a real switch resets all three inputs.
            If Not txtIndividual.Enabled Then
                ClearHalo()
                cboStaff.Enabled = False
                cboStaff.SelectedIndex = -1
                txtIndividual.Enabled = True
                txtIndividual.Text = String.Empty
                txtGroup.Enabled = False
                txtGroup.Text = String.Empty
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoStaff.Click
        Try
            ' Same pattern as the individual option, keyed on the combo's enabled state.
            If Not cboStaff.Enabled Then
                ClearHalo()
                cboStaff.Enabled = True
                cboStaff.SelectedIndex = -1
                txtIndividual.Enabled = False
                txtIndividual.Text = String.Empty
                txtGroup.Enabled = False
                txtGroup.Text = String.Empty
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoGroup.Click
        Try
            ' Same pattern, keyed on the group text box's enabled state.
            If Not txtGroup.Enabled Then
                ClearHalo()
                cboStaff.Enabled = False
                cboStaff.SelectedIndex = -1
                txtIndividual.Enabled = False
                txtIndividual.Text = String.Empty
                txtGroup.Enabled = True
                txtGroup.Text = String.Empty
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            ClearHalo()
            ' A resource set by the caller is reused; otherwise a new one is created, and
            ' assigning it through the property runs the setter so its MappingText is filled too.
            MonitorResource = If(MonitorResource Is Nothing, New MonitorResource(), MonitorResource)
            MonitorResource.IsActive = chkIsActive.Checked
            If rdoStaff.Checked Then
                ' UserId is only assigned for the staff option; the individual and group branches
                ' carry only a name.
                MonitorResource.UserId = CStr(cboStaff.SelectedValue)
                MonitorResource.ResourceName = cboStaff.Text.ToUpper
                ' Each type id is read from the Tag of its option button, and names and
                ' descriptions are stored upper-cased.
                MonitorResource.ResourceTypeId = CStr(rdoStaff.Tag)
                MonitorResource.ResourceTypeDescription = rdoStaff.Text.ToUpper
            ElseIf rdoIndividual.Checked Then
                MonitorResource.ResourceName = txtIndividual.Text.ToUpper
                MonitorResource.ResourceTypeId = CStr(rdoIndividual.Tag)
                MonitorResource.ResourceTypeDescription = rdoIndividual.Text.ToUpper
            ElseIf rdoGroup.Checked Then
                MonitorResource.ResourceName = txtGroup.Text.ToUpper
                MonitorResource.ResourceTypeId = CStr(rdoGroup.Tag)
                MonitorResource.ResourceTypeDescription = rdoGroup.Text.ToUpper
            End If
            ' If CheckData or Verify throws, the catch reports it, and DialogResult stays unset
            ' and Close is never reached, so the user can correct the input.
            MonitorResource.CheckData()
            MonitorResource.Verify()
            DialogResult = Windows.Forms.DialogResult.OK
            Close()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private mMonitorResource As MonitorResource = Nothing
    '''' <summary>
    '''' Gets or sets the Monitoring Resource
    '''' </summary>
    Public Property MonitorResource() As MonitorResource
        Get
            Return mMonitorResource
        End Get
        Set(ByVal Value As MonitorResource)
            ' Maps each input's Tag key to the label shown for it. Clearing first lets the same
            ' object be assigned again without earlier entries remaining; a Nothing value skips
            ' this and just clears the field.
            If Value IsNot Nothing Then
                With Value.MappingText
                    .Clear()
                    .Add(CStr(pnlResource.Tag), grpResources.Text)
                    .Add(CStr(cboStaff.Tag), rdoStaff.Text)
                    .Add(CStr(txtIndividual.Tag), rdoIndividual.Text)
                    .Add(CStr(txtGroup.Tag), rdoGroup.Text)
                    .Add(CStr(chkIsActive.Tag), chkIsActive.Text)
                End With
            End If
            mMonitorResource = Value
        End Set
    End Property

#Region "Form Mode Support"
    ''' <summary>
    ''' Gets or sets the FormMode
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return Me.mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            Me.mFormMode = Value

            ' Add is the only mode handled: it checks the staff option and the active box,
            ' matching the enabled combo.
            Select Case Me.FormMode
                Case FormModeTypeEnum.Add
                    ' The staff input starts enabled because its option is checked here; the
                    ' others start disabled. Each option's Click handler enables its own input.
                    cboStaff.Enabled = True
                    txtIndividual.Enabled = False
                    txtGroup.Enabled = False
                    rdoStaff.Checked = True
                    chkIsActive.Checked = True
                Case Else
                    ' Any other mode is rejected here, and the rejection surfaces from the
                    ' constructor because the constructor assigns FormMode.
                    Throw New ArgumentException("This operation is not supported.")
            End Select
        End Set
    End Property

#End Region
End Class
