' Provides a dialog for creating or editing one vendor alert held in an Alert.Data object, which
' is given to the constructor or built from a vendor ID. Load copies the alert's date, type and
' description into the controls while mBlockingEntry suppresses change handling, then calls
' EnableControls to compute mCanSave and lock fields for existing alerts. OK runs Verify, writes
' the control values back into the alert and saves it through Alert.Add or Alert.Edit. FormClosing
' cancels every close until OK or Cancel sets mCloseForm.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms

Imports WIC.Common
#Region "Namespace Imports"

#End Region


#Region " Form Code "

Public Class frmVendorAlertsEditor
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Properties "

#Region " Private "
    ''' <summary>
    ''' While True, the change handlers skip EnableControls, so values set in code during
    ''' construction and Load do not trigger a recalculation.
    ''' </summary>
    Dim mBlockingEntry As Boolean = False

    Dim mAlert As Alert.Data
    Dim mCanSave As Boolean
    Dim mIsEditing As Boolean
    ''' <summary>
    ''' Alert type 1 maps to the vendor-only radio button and type 2 to the corporate one, both on
    ''' load and on save.
    ''' </summary>
    Const UserVendorAlertType As Integer = 1

#End Region

#Region " Public "
    Private mCorporateParentID As Integer = 0
    Public Property CorporateParentID() As Integer
        Get
            Return mCorporateParentID
        End Get
        Set(ByVal value As Integer)
            mCorporateParentID = value
        End Set
    End Property

    ''' <summary>
    ''' Set only by the OK and Cancel handlers; FormClosing cancels any close that happens while
    ''' this is False.
    ''' </summary>
    Private mCloseForm As Boolean = False
    Private mDescription As String = String.Empty
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property
    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider

#End Region

#End Region

#Region " Methods "

#Region " Public "

    Public Sub New(ByVal vendorID As String)
        MyClass.New(New Alert.Data(vendorID))
    End Sub

    Public Sub New(ByVal alertData As Alert.Data)
        mBlockingEntry = True

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        mAlert = alertData

        ' An AlertID above zero marks an existing alert, which EnableControls then treats as
        ' read-only for type and date.
        mIsEditing = mAlert.AlertID > 0

        mBlockingEntry = False

    End Sub

#End Region

#Region " Private "

#End Region

#End Region

#Region " Event Handlers "
    Private Sub frmVendorAlertsEditor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A close without mCloseForm set, such as from the title bar, is cancelled and leaves the
        ' dialog open.
        If Not mCloseForm Then
            If e IsNot Nothing Then
                e.Cancel = True

                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmVendorAlertsEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.FALLBACK)

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "24200")

        mBlockingEntry = True

        With mAlert
            ' A stored ActiveDate is shown only if it lies between these two bounds; a date
            ' outside them, or no date at all, shows today instead.
            Dim lowDate As Date = New Date(1753, 1, 1, 0, 0, 0)
            Dim temp_date As Date = New Date(9998, 12, 31, 23, 59, 59)
            If Not .ActiveDate Is Nothing Then
                If CDate(.ActiveDate) >= lowDate AndAlso CDate(.ActiveDate) <= CDate(temp_date) Then
                    Me.uccActiveDate.Value = .ActiveDate
                Else
                    Me.uccActiveDate.Value = Today.Date
                End If
            Else
                Me.uccActiveDate.Value = Today.Date
            End If
            Me.rbVendorOnly.Checked = .AlertType = UserVendorAlertType
            Me.rbCorporate.Checked = .AlertType = 2
        End With

        ' Without a corporate parent the corporate option is cleared and disabled: an alert of
        ' type 2 opened with CorporateParentID 0 shows neither option checked.
        If CorporateParentID <= 0 Then
            Me.rbCorporate.Checked = False
            Me.rbCorporate.Enabled = False
        End If

        ' On the "Add Alert" dialog, if neither option ended up checked (for example after the
        ' corporate option was cleared above), vendor-only becomes the default.
        If Me.Text = "Add Alert" AndAlso Not Me.rbVendorOnly.Checked And Not Me.rbCorporate.Checked Then
            Me.rbVendorOnly.Checked = True
        End If

        ' The description is stored with the two-character sequence \n in place of line breaks; it
        ' is expanded here for editing and turned back on save.
        Me.txtAlertText.Text = Description.Replace("\n", vbNewLine)

        mBlockingEntry = False

        EnableControls()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Verify throws FormVerificationException when any rule fails, so execution jumps to
            ' the handler below and mCloseForm stays False.
            Verify()

            mCloseForm = True

            If mCanSave Then

                With mAlert

                    .ActiveDate = CStr(uccActiveDate.Value)

                    If rbCorporate.Checked Then
                        .AlertType = 2
                    Else
                        .AlertType = UserVendorAlertType
                    End If

                    .Description = Me.txtAlertText.Text.Trim.Replace(vbNewLine, "\n")
                    .CorporateParentID = mCorporateParentID

                End With

                If mAlert.IsHidden Is Nothing Then
                    mAlert.IsHidden = "N"
                End If

                ' An AlertID of 0 means a new alert, which is added; any other ID is passed to
                ' Edit.
                If mAlert.AlertID = 0 Then
                    Alert.Add(mAlert)
                Else
                    Alert.Edit(mAlert, False)
                End If

                Me.Close()
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboCorporateParent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    Private Sub cboVendor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    Private Sub dtpActiveDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    ''' <summary>
    ''' The change handlers recompute mCanSave through EnableControls once loading has finished.
    ''' </summary>
    Private Sub rbCorporate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCorporate.CheckedChanged
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    Private Sub rbVendorOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVendorOnly.CheckedChanged
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

    Private Sub txtAlertText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlertText.TextChanged
        If Not mBlockingEntry Then
            EnableControls()
        End If
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Existing alerts can always be saved. A new alert can be saved only when a date is set and is
    ''' not earlier than today; a new alert dated yesterday sets mCanSave to False, so OK saves
    ''' nothing.
    ''' </summary>
    Private Sub EnableControls()

        Dim canSaveInternal As Boolean = True

        If Not mIsEditing Then
            If Me.uccActiveDate.Value IsNot DBNull.Value Then
                If Me.uccActiveDate.Value < Today Then
                    canSaveInternal = False
                End If
            Else
                canSaveInternal = False
            End If
        End If

        mCanSave = canSaveInternal

        Me.gbAlertType.Enabled = Not mIsEditing 'TT#801 - User shouldn't be allowed to change the type of an existing alert
        Me.uccActiveDate.Enabled = Not mIsEditing 'TT#801 - User shouldn't be allowed to edit the active date.
    End Sub

    Private Sub Verify()
        Dim businessruleswrapper As New DRALENIA.BPDS.Rules
        Dim resourceMgr As New ResourceManager
        Try
            ClearHalo()

            If Me.Text = "Add Alert" Then
                ' Concatenating with "" turns Nothing or DBNull into an empty string, so a blank
                ' date is caught here before the date comparison runs.
                If String.IsNullOrEmpty("" & Me.uccActiveDate.Value) Then
                    businessruleswrapper.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CAN_CONTINUE, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblActiveDate.Text), "", Me.uccActiveDate.Tag)

                ElseIf Me.uccActiveDate.Value < Today Then 'TT #394

                    businessruleswrapper.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CAN_CONTINUE, "The date entered must be equal to or greater than today's date.", "", Me.uccActiveDate.Tag)
                End If
            End If

            ' The text check applies to both new and existing alerts, while the date checks above
            ' apply only when the caption is "Add Alert".
            If Me.txtAlertText.Text.Trim = "" Then
                businessruleswrapper.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.CAN_CONTINUE, resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblAlertText.Text), "", Me.txtAlertText.Tag)
            End If

            ' Every failed check is collected before any exception is raised, so all problems are
            ' reported at once.
            If businessruleswrapper.Count > 0 Then
                Throw New FormVerificationException(businessruleswrapper)
            End If

        Finally
            businessruleswrapper = Nothing
        End Try
    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mCloseForm = True
        Me.Close()
    End Sub

End Class
#End Region
