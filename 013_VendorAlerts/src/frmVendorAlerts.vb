' Shows one vendor's alerts in a grid and lets a user with the right permission add, edit or
' delete them through an editor dialog or a confirmation prompt. The constructor stores the vendor
' ID, and the caller sets TradeName, StampNumber and CorporateParentID before the form loads,
' because Load copies them into labels and each editor receives CorporateParentID. Every add, edit
' or delete ends with RefreshList, which reloads the table, records each description as loaded and
' then recomputes the button state. mBlockingEntry is raised while the grid is being rebound, so
' SelectionChanged ignores the events that rebinding fires.
Imports DRALENIA.BPDS.DataAccess

Imports WIC.Shared.Security.ApplicationManager
Imports WIC.Security
Imports WIC.Common.ResourceManager
Imports WIC.Shared

Friend Class frmVendorAlerts
    Inherits Form

    ''' <summary>
    ''' True while the constructor, Load or RefreshList is changing the grid; SelectionChanged does
    ''' nothing while it is set, so the button state is worked out only once binding is done.
    ''' </summary>
    Private mBlockingEntry As Boolean = False
    Private mVendorID As String
    Private mTradeName As String
    Private mStampNumber As String
    Private mCorporateParentID As Integer = 0
    ''' <summary>
    ''' Set in EnableControls: delete needs at least one selected row, edit exactly one; the click
    ''' handlers test these before checking permissions.
    ''' </summary>
    Private mCanDelete As Boolean
    Private mCanEdit As Boolean
    ''' <summary>
    ''' True when the first selected row has alert type 3; EnableControls then disables the Edit
    ''' button.
    ''' </summary>
    Private mIsViolationAlert As Boolean = False

    ''' <summary>
    ''' Maps each row's first column to its description as loaded, before RefreshList rewrites it
    ''' for display, so the editor receives the stored text rather than the text shown in the grid.
    ''' </summary>
    Private mAlertOriginalvalues As New Dictionary(Of Integer, String)

    Friend HelpProvider1 As New HelpProvider

    Public Sub New(ByVal vendorID As String)
        MyBase.New()

        mBlockingEntry = True

        'This call is required by the Windows Form Designer.

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mVendorID = vendorID

        mBlockingEntry = False
    End Sub

    Public Property TradeName() As String
        Get
            TradeName = mTradeName
        End Get

        Set(ByVal value As String)
            mTradeName = value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            StampNumber = mStampNumber
        End Get

        Set(ByVal value As String)
            mStampNumber = value
        End Set
    End Property

    Public Property CorporateParentID() As Integer
        Get
            Return mCorporateParentID
        End Get

        Set(ByVal value As Integer)
            mCorporateParentID = value
        End Set
    End Property

    Private Sub frmVendorAlerts_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Icon = WIC.Common.ResourceManager.Icons(IconResourceLocatorTypeEnum.Vendor)

        'Help
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\" & "Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "24100")


        ' RefreshList clears this flag itself, so resetting it afterwards only confirms that
        ' state.
        mBlockingEntry = True

        Alert.RefreshCorporateAlerts()

        Me.RefreshList()

        mBlockingEntry = False

        ' Reads the mIsViolationAlert field, which RefreshList has just set from the first
        ' selected row.
        Me.EnableControls(mIsViolationAlert)

        Me.lblVendorIDVal.Text = mVendorID
        Me.lblVendorNameValue.Text = mTradeName
        Me.lblStampNumVal.Text = mStampNumber

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.vendor) Then
            ' This constructor takes only the vendor ID, so the editor opens for a new alert;
            ' ShowDialog blocks until it closes, and the list is reloaded whatever the dialog's
            ' result.
            Dim frmEditor As New VendorAlerts.frmVendorAlertsEditor(mVendorID)
            frmEditor.Text = "Add Alert"
            frmEditor.CorporateParentID = Me.mCorporateParentID
            frmEditor.ShowDialog()
            frmEditor.Dispose()

            Me.RefreshList()
        Else
            MsgBox("You do not have sufficient permission to add Alerts. Please contact your supervisor.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If mCanDelete Then
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.vendor) Then
                ' Alert type 2 marks a corporate alert, so the prompt warns that deleting it
                ' removes the alert from every vendor.
                Dim msg As String = String.Empty
                ' mCanDelete guarantees at least one selected row; when several are selected, only
                ' the first is removed.
                Dim row As DataGridViewRow = dgvAlerts.SelectedRows(0)
                'TMO-96
                If row.Cells("AlertType").Value = 2 Then
                    msg = "Deleting a Corporate alert will remove the alert from all vendors. Are you sure you want to delete the selected Corporate alert?"
                Else
                    msg = "Are you sure you want to delete the selected Vendor Only alert?"
                End If

                If Alert.ConfirmDeletion(msg) = Windows.Forms.DialogResult.Yes Then
                    ' The grid is bound to a DataView in RefreshList, so each bound item is a
                    ' DataRowView, which ConvertData turns into Alert.Data for Remove.
                    Dim data As DataRowView = CType(row.DataBoundItem, DataRowView)
                    Alert.Remove(Me.ConvertData(data))

                    Me.RefreshList()
                End If
            Else
                MsgBox("You do not have sufficient permission to delete Alerts. Please contact your supervisor.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
            End If
        Else
            Alert.DisplayEditUnavailableMessage()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If mCanEdit Then
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Delete, FeatureTypeEnum.vendor) Then
                'TMO-96
                Dim row As DataGridViewRow = dgvAlerts.SelectedRows(0)
                Dim data As DataRowView = CType(row.DataBoundItem, DataRowView)
                Dim frmEditor As New VendorAlerts.frmVendorAlertsEditor(Me.ConvertData(data))
                frmEditor.CorporateParentID = Me.mCorporateParentID
                ' The key is present because RefreshList filled the dictionary from the same view,
                ' so the editor gets the description before the literal \n sequences were
                ' replaced.
                frmEditor.Description = mAlertOriginalvalues(data.Item(0))
                frmEditor.ShowDialog()
                frmEditor.Dispose()

                Me.RefreshList()
            Else
                MsgBox("You do not have sufficient permission to edit Alerts. Please contact your supervisor.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
            End If
        Else
            Alert.DisplayEditUnavailableMessage()
        End If
    End Sub

    Private Sub dgvAlerts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAlerts.KeyDown
        ' Marking Tab as handled keeps the grid from acting on the key.
        If e.KeyData = (Keys.Tab) Then
            e.Handled = True
        End If
    End Sub

    Private Sub dgvAlerts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAlerts.SelectionChanged
        Dim violationAlert As Boolean = False
        If Not mBlockingEntry Then
            If dgvAlerts.SelectedRows.Count > 0 Then

                ' The cell value is compared as text, so a type of 3 stored as any numeric type
                ' matches.
                If dgvAlerts.SelectedRows(0).Cells("ALERTTYPE").Value.ToString = "3" Then

                    mIsViolationAlert = True
                Else
                    mIsViolationAlert = False
                End If
            Else
                mIsViolationAlert = False
            End If

            EnableControls(mIsViolationAlert)
        End If
    End Sub

    ''' <summary>
    ''' Builds an Alert.Data from a bound row. A DBNull CorporateParentID becomes Nothing, and a
    ''' null user ID becomes an empty string through ToString. Any timestamp that IsDate rejects
    ''' becomes New Date; for example, a DBNull CreateDttm is passed as the default date. ActiveDate
    ''' is turned into a string using the current culture.
    ''' </summary>
    Private Function ConvertData(ByVal data As DataRowView) As Alert.Data
        Dim corpParentID As Integer? = Nothing
        If data("CorporateParentID") IsNot DBNull.Value Then
            corpParentID = CType(data("CorporateParentID"), Integer)
        End If

        Return Alert.Build( _
            CType(data("VendorAlertID"), Integer), _
            CType(CType(data("ActiveDate"), Date), String), _
            CType(data("AlertType"), Integer), _
            CType(data("IsHidden"), String), _
            CType(data("Description"), String), _
            CType(data("VendorID"), String), _
            corpParentID, _
            CType(data("CreateUserID").ToString(), String), _
            CType(IIf(Not (IsDate(data("CreateDttm"))), New Date, data("CreateDttm")), Date), _
            CType(data("ModifyUserID").ToString(), String), _
            CType(IIf(Not (IsDate(data("ModifyDttm"))), New Date, data("ModifyDttm")), Date))
    End Function


    ''' <summary>
    ''' Sets both the permission flags and the button state. For example, if rows exist but none is
    ''' selected, both buttons stay enabled, but mCanDelete is False, so a click shows the
    ''' unavailable message instead of acting.
    ''' </summary>
    Private Sub EnableControls(Optional ByRef violationAlert As Boolean = False)
        With dgvAlerts
            mCanDelete = (.SelectedRows.Count > 0)
            mCanEdit = (.SelectedRows.Count = 1)
        End With

        ' With no rows, both buttons are disabled regardless of selection.
        If dgvAlerts.Rows.Count <= 0 Then
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            'disable edit button for vendors and violations
            If Not mIsViolationAlert Then
                btnEdit.Enabled = True
            Else
                btnEdit.Enabled = False
            End If
            btnDelete.Enabled = True

        End If
    End Sub

    Private Sub RefreshList()
        ' Selection events raised while the view is rebuilt and rebound are ignored until the
        ' state is recomputed at the end.
        mBlockingEntry = True

        Dim data As DataTable = Alert.GetAlertData(mVendorID)
        Dim view As New DataView(data)

        'replace \n DRALENIA-73
        Dim row As DataRow
        mAlertOriginalvalues.Clear()
        For Each rowView As DataRowView In view
            row = rowView.Row
            ' Columns 0 and 5 are read by position. If two rows share a column 0 value, Add
            ' throws, because dictionary keys must be unique.
            mAlertOriginalvalues.Add(row(0), row(5))
            ' VB strings have no escape sequences, so this replaces the two characters backslash
            ' and n. For example, "  Late\nPay " is trimmed to "Late\nPay" and becomes "Late Pay".
            ' The edited text stays in the table, so ConvertData later reads the display form.
            row(5) = row(5).ToString.Trim.Replace("\n", " ")
        Next

        With dgvAlerts
            .DataSource = view

            ' Every column named below must exist in the table that GetAlertData returns, or the
            ' lookup fails.
            If .DataSource IsNot Nothing Then

                .Columns("VendorAlertID").Visible = False
                .Columns("AlertType").Visible = False
                .Columns("Type").HeaderText = "Type"
                .Columns("IsHidden").Visible = False
                .Columns("VendorID").Visible = False
                .Columns("CorporateParentID").Visible = False
                .Columns("CreateUserID").Visible = False
                .Columns("CreateDttm").Visible = False
                .Columns("ModifyUserID").Visible = False
                .Columns("ModifyDttm").Visible = False

                .Columns("Description").HeaderText = "Alert Text"

                .Columns("ActiveDate").HeaderText = "Active Date"
                'DRALENIA-37
                .Columns("ActiveDate").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

                .Columns("Type").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            End If
        End With

        ' SelectionChanged skipped the binding events, so the violation flag and the buttons are
        ' worked out here directly from the first selected row.
        mBlockingEntry = False

        If dgvAlerts.SelectedRows.Count > 0 Then

            If dgvAlerts.SelectedRows(0).Cells("ALERTTYPE").Value.ToString = "3" Then
                mIsViolationAlert = True
            Else
                mIsViolationAlert = False
            End If
        Else
            mIsViolationAlert = False
        End If

        EnableControls(mIsViolationAlert)
    End Sub
End Class
