' Shows a vendor's overdue alerts in a grid and lets a staff member with permission hide or delete
' the selected ones. The caller passes the vendor ID and an optional alert type to the
' constructor, and sets TradeName and StampNumber before the form loads, because Load copies them
' into labels. RefreshList fetches the rows through Alert, stores each raw description in a
' dictionary keyed by alert ID, flattens the grid copy to one line and binds it. GetDescription
' then reads the raw text back for the selected row. The mBlockingEntry flag stops selection
' events from acting while the grid is being built or rebound.
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared.Security

Friend Class frmVendorAlertsDisplay
    ''' <summary>
    ''' True while the grid is being built or rebound, so dgvAlerts_SelectionChanged skips reading a
    ''' row that may not yet have an entry in the dictionary.
    ''' </summary>
    Private mBlockingEntry As Boolean = False
    Private mVendorID As String
    ''' <summary>
    ''' Trade Name, used to display in the dialog
    ''' </summary>
    Private mTradeName As String
    ''' <summary>
    ''' Vendor's trade name
    ''' </summary>
    Public Property TradeName() As String
        Get
            Return mTradeName
        End Get
        Set(ByVal value As String)
            mTradeName = value
        End Set
    End Property
    ''' <summary>
    ''' Vendor's stamp number
    ''' </summary>
    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal value As String)
            mStampNumber = value
        End Set
    End Property
    ''' <summary>
    ''' CorporateParent AKA ChainParent of the Vendor
    ''' </summary>
    Public Property CorporateParentID() As Integer
        Get
            Return mCorporateParentID
        End Get
        Set(ByVal value As Integer)
            mCorporateParentID = value
        End Set
    End Property
    Private mStampNumber As String
    Private mCorporateParentID As Integer
    ''' <summary>
    ''' Optional alert type filter, passed unchanged to Alert.GetOverdueAlertData; Nothing is passed
    ''' through as is.
    ''' </summary>
    Private mAlertType As Integer?
    ''' <summary>
    ''' True when at least one row is selected. EnableControls sets it, and it is passed to
    ''' Alert.ConfirmDeletion.
    ''' </summary>
    Private mCanDelete As Boolean
    ''' <summary>
    ''' Holds the raw description for each alert ID. RefreshList rebuilds it before reformatting the
    ''' grid copy, so the detail box can show the text with its line breaks.
    ''' </summary>
    Private mAlertOriginalvalues As New Dictionary(Of Integer, String)

    '//Defect: 9621, Help Provider
    Friend HelpProvider1 As New HelpProvider

    ''' <summary>
    ''' Create a new instance of the alerts display screen
    ''' </summary>
    Public Sub New(ByVal vendorID As String, ByVal alertType As Integer?)

        ' This call is required by the Windows Form Designer.
        mBlockingEntry = True
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mVendorID = vendorID
        mAlertType = alertType
        ' InitializeComponent can raise grid events, so the flag is cleared only after the vendor
        ' ID and type are stored.
        mBlockingEntry = False
    End Sub

    Private Sub frmVendorAlertsDisplay_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.GenericInformation)

        '//Defect: 9621, Help Provider
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "24300")

        mBlockingEntry = True
        ' Runs before RefreshList, so the vendor's list is read only after Alert's corporate alert
        ' refresh has returned.
        Alert.RefreshCorporateAlerts()
        RefreshList()
        mBlockingEntry = False

        EnableControls()
        lblVendorIDVal.Text = mVendorID
        lblVendorNameValue.Text = mTradeName
        lblStampNumVal.Text = mStampNumber
        ' The delete button starts hidden and disabled. EnableControls drives only Hide.
        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    Private Sub dgvAlerts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvAlerts.KeyDown
        'Stop tabs from reaching into the grid and taking the user to a combobox
        If e.KeyData = Keys.Tab Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Permission is checked once for the whole action, then each selected row is checked with
        ' Alert.IsAuthorized. An unauthorized row shows a message while the other rows are still
        ' removed.
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullWrite, FeatureTypeEnum.AlertsBeingDisplayed) Then
            If Alert.ConfirmDeletion(mCanDelete) = Windows.Forms.DialogResult.Yes Then
                For Each row As DataGridViewRow In dgvAlerts.SelectedRows
                    Dim data As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
                    If Alert.IsAuthorized(data) Then
                        Alert.Remove(ConvertData(data))
                    Else
                        Alert.DisplayUnauthorizedMessage()
                    End If
                Next
                ' Reloads the data so removed alerts drop out of both the grid and the dictionary.
                RefreshList()
            End If
        Else
            MsgBox("You do not have sufficient permission to delete Alerts. Please contact your supervisor.", _
                    MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub dgvAlerts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAlerts.SelectionChanged
        If Not mBlockingEntry Then
            txtAlertText.Text = GetDescription()
            EnableControls()
        End If
    End Sub

    ''' <summary>
    ''' Builds an Alert.Data from a bound row. A DBNull CorporateParentID becomes Nothing. A
    ''' CreateDttm or ModifyDttm that IsDate rejects becomes the default Date value instead of
    ''' raising an error. The other fields are cast directly and throw if they hold DBNull.
    ''' </summary>
    Private Function ConvertData(ByVal data As DataRowView) As Alert.Data
        Dim corporateParentID As Nullable(Of Integer)
        corporateParentID = Nothing
        If data("CorporateParentID") IsNot DBNull.Value Then
            corporateParentID = CInt(data("CorporateParentID"))
        End If
        'Key field
        Dim alertID As Integer = CInt(data("VendorAlertID"))
        ' ActiveDate is read as a date and then kept in its string form for Alert.Build.
        Dim activeDate As String = CDate(data("ActiveDate"))
        Dim alertType As Integer = CInt(data("AlertType"))
        Dim isHidden As String = CStr(data("IsHidden"))
        Dim description As String = CStr(data("Description"))
        Dim vendorID As String = CStr(data("VendorID"))
        Dim vCorporateParentID As Nullable(Of Integer)
        vCorporateParentID = corporateParentID

        Dim createUserID As String = data("CreateUserID").ToString
        Dim createDttm As Date
        If IsDate(data("CreateDttm")) Then
            createDttm = CDate(data("CreateDttm"))
        Else
            createDttm = Nothing
        End If

        Dim modifyUserID As String = data("ModifyUserID").ToString
        Dim modifyDttm As Date
        If IsDate(data("ModifyDttm")) Then
            modifyDttm = CDate(data("ModifyDttm"))
        Else
            modifyDttm = Nothing
        End If

        Return Alert.Build(alertID, activeDate, alertType, isHidden, description, _
                            vendorID, vCorporateParentID, createUserID, createDttm, _
                            modifyUserID, modifyDttm)
    End Function

    Private Sub EnableControls()
        ' Hide is enabled exactly when any row is selected, and the same test feeds the deletion
        ' confirmation.
        mCanDelete = (dgvAlerts.SelectedRows.Count > 0)
        If mCanDelete Then
            btnHide.Enabled = True
        Else
            btnHide.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the raw description of the first selected row, with each literal backslash-n pair
    ''' turned into a real line break. It returns an empty string when nothing is selected. The
    ''' lookup throws if the row's alert ID was not stored by the last RefreshList.
    ''' </summary>
    Private Function GetDescription() As String
        Dim returnValue As String = String.Empty
        If dgvAlerts.SelectedRows.Count > 0 Then
            Dim row As DataGridViewRow = dgvAlerts.SelectedRows(0)
            Dim data As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
            Dim alertData As Alert.Data = ConvertData(data)

            returnValue = mAlertOriginalvalues(alertData.AlertID)
            returnValue = returnValue.Replace("\n", Environment.NewLine)
        End If
        Return returnValue
    End Function
    ''' <summary>
    ''' Reloads the grid, sorted by ActiveDate. For each row, the column 5 text is stored under the
    ''' column 0 value. The bound copy is then trimmed and each literal backslash-n is replaced by a
    ''' space. For example, stored text "Late\nPay " shows as "Late Pay" in the grid, while the
    ''' detail box shows two lines.
    ''' </summary>
    Private Sub RefreshList()
        mBlockingEntry = True
        ' Get a list of the vendor's overdue alerts
        Dim list As DataTable = Alert.GetOverdueAlertData(mVendorID, mAlertType)
        Dim view As DataView = New DataView(list)
        view.Sort = "ActiveDate"
        mAlertOriginalvalues.Clear()
        'Continue to use the security wall until the last possible time.
        For Each data As DataRowView In view
            'Work around "Disconnected DataView Issue"
            Dim row As DataRow = data.Row
            ' Dictionary.Add throws if two rows share the same first-column value.
            mAlertOriginalvalues.Add(CInt(row(0)), CStr(row(5)))
            Dim tempValue As String = row.Item(5).ToString
            tempValue = tempValue.Trim.Replace("\n", " ")
            row(5) = tempValue
        Next

        With dgvAlerts
            .DataSource = view

            If .DataSource IsNot Nothing Then
                'Configure the Data Grid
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
                .Columns("ActiveDate").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                .Columns("Type").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        End With
        ' Rows whose hidden AlertType cell equals 3 are recolored when SetViolationAlertColor.ini
        ' exists in the current working directory. The first tab-separated field of the file's
        ' first line is read as an ARGB integer and used as the row background.
        For i As Integer = 0 To dgvAlerts.Rows.Count - 1

            Dim lines As String() = Nothing
            Dim fileString As String = ".\SetViolationAlertColor.ini"
            If System.IO.File.Exists(fileString) Then
                lines = System.IO.File.ReadAllLines(fileString)
            End If

            If lines IsNot Nothing AndAlso dgvAlerts.Rows(i).Cells("AlertType").Value = 3 Then
                Dim splitLine2 As String() = Split(lines(0), vbTab)
                If lines IsNot Nothing Then
                    dgvAlerts.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CInt(splitLine2(0)))
                End If
            End If
        Next

        ' The flag is cleared before the detail box and buttons are refreshed, because the
        ' selection events raised during rebinding were skipped.
        mBlockingEntry = False
        txtAlertText.Text = GetDescription()
        EnableControls()
    End Sub

    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHide.Click
        If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.FullWrite, FeatureTypeEnum.AlertsBeingDisplayed) Then
            For Each row As DataGridViewRow In dgvAlerts.SelectedRows
                Dim data As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
                ' Sets IsHidden to Y on the bound row, sends the converted row to Alert.Edit, and
                ' the refresh afterwards reloads the list from Alert.
                data("IsHidden") = "Y"
                Alert.Edit(ConvertData(data), True)
            Next
            RefreshList()
        Else
            MsgBox("You do not have sufficient permission to delete Alerts. Please contact your supervisor.", _
                   MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
