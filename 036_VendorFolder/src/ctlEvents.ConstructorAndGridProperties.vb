' Builds an events panel: an "All" tab holding the event tree, an "Authorization" tab with a plain
' tree, and seven category tabs, each hosting a ctlEventsTab fixed to one activity type, plus a
' contract period dropdown and six action buttons of which only Add Event starts enabled. The grid
' properties read the TYPE, EID and FID cells of mCurrentGridRow, the tree properties read the
' selection of tvEventLog, and the contract properties split the dropdown's value into a start and
' an end date. btnDetails_Click combines them: in grid mode it maps the row to a tree node,
' loading the tree once if needed, then checks Read permission and opens that node in view mode.
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports System.Windows.Forms
Imports WIC.Windows.Reporting
Imports WIC.Windows.Vendor
Imports System.ComponentModel
Imports WIC.ServiceAgents

Partial Public Class ctlEvents
    Inherits WIC.Windows.Vendor.ctlTabBase

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnReassign = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAddEvent = New System.Windows.Forms.Button
        Me.btnAddActivity = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnDetails = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tvEventLog = New WIC.Windows.Vendor.WicTreeView
        Me.cboContractDateRange = New System.Windows.Forms.ComboBox
        Me.lblContractDateRange = New System.Windows.Forms.Label
        Me.tabEventLog = New System.Windows.Forms.TabControl
        Me.tbAll = New System.Windows.Forms.TabPage
        Me.tbApplication = New System.Windows.Forms.TabPage
        Me.tvApplicationLog = New System.Windows.Forms.TreeView
        Me.tbClaims = New System.Windows.Forms.TabPage
        Me.tbCommunications = New System.Windows.Forms.TabPage
        Me.tbComplianceInv = New System.Windows.Forms.TabPage
        Me.tbMonitoring = New System.Windows.Forms.TabPage
        Me.tbSanctions = New System.Windows.Forms.TabPage
        Me.tbTraining = New System.Windows.Forms.TabPage
        Me.tbOtherActivities = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTotalSactionPoints = New System.Windows.Forms.Label
        Me.CtlEventsTabClaims = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabComm = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabCompliance = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabMonitoring = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabSanctions = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabTraining = New VendorFolder.ctlEventsTab
        Me.CtlEventsTabOther = New VendorFolder.ctlEventsTab
        Me.Panel1.SuspendLayout()
        Me.tabEventLog.SuspendLayout()
        Me.tbAll.SuspendLayout()
        Me.tbApplication.SuspendLayout()
        Me.tbClaims.SuspendLayout()
        Me.tbCommunications.SuspendLayout()
        Me.tbComplianceInv.SuspendLayout()
        Me.tbMonitoring.SuspendLayout()
        Me.tbSanctions.SuspendLayout()
        Me.tbTraining.SuspendLayout()
        Me.tbOtherActivities.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.btnReassign)
        Me.Panel1.Controls.Add(Me.btnEdit)
        Me.Panel1.Controls.Add(Me.btnAddEvent)
        Me.Panel1.Controls.Add(Me.btnAddActivity)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnDetails)
        Me.Panel1.Location = New System.Drawing.Point(5, 462)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.Panel1.Size = New System.Drawing.Size(760, 32)
        Me.Panel1.TabIndex = 12
        '
        'btnReassign
        '
        Me.btnReassign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReassign.Enabled = False
        Me.btnReassign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReassign.Location = New System.Drawing.Point(599, 4)
        Me.btnReassign.Name = "btnReassign"
        Me.btnReassign.Size = New System.Drawing.Size(73, 24)
        Me.btnReassign.TabIndex = 15
        Me.btnReassign.Text = "&Reassign"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(439, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(73, 24)
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "Ed&it"
        '
        'btnAddEvent
        '
        Me.btnAddEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddEvent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddEvent.Location = New System.Drawing.Point(279, 4)
        Me.btnAddEvent.Name = "btnAddEvent"
        Me.btnAddEvent.Size = New System.Drawing.Size(73, 24)
        Me.btnAddEvent.TabIndex = 11
        Me.btnAddEvent.Text = "Add &Event"
        '
        'btnAddActivity
        '
        Me.btnAddActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddActivity.Enabled = False
        Me.btnAddActivity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddActivity.Location = New System.Drawing.Point(359, 4)
        Me.btnAddActivity.Name = "btnAddActivity"
        Me.btnAddActivity.Size = New System.Drawing.Size(73, 24)
        Me.btnAddActivity.TabIndex = 12
        Me.btnAddActivity.Text = "Add &Activity"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(519, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(73, 24)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "&Delete"
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.Enabled = False
        Me.btnDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDetails.Location = New System.Drawing.Point(679, 4)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(73, 24)
        Me.btnDetails.TabIndex = 16
        Me.btnDetails.Text = "De&tails"
        '
        'tvEventLog
        '
        Me.tvEventLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvEventLog.HideSelection = False
        Me.tvEventLog.Indent = 19
        Me.tvEventLog.Location = New System.Drawing.Point(3, 3)
        Me.tvEventLog.Name = "tvEventLog"
        Me.tvEventLog.SelectedNode = Nothing
        Me.tvEventLog.Size = New System.Drawing.Size(736, 382)
        Me.tvEventLog.TabIndex = 2
        Me.tvEventLog.VendorEvents = Nothing
        '
        'cboContractDateRange
        '
        Me.cboContractDateRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractDateRange.Location = New System.Drawing.Point(98, 11)
        Me.cboContractDateRange.Name = "cboContractDateRange"
        Me.cboContractDateRange.Size = New System.Drawing.Size(225, 21)
        Me.cboContractDateRange.TabIndex = 0
        '
        'lblContractDateRange
        '
        Me.lblContractDateRange.AutoSize = True
        Me.lblContractDateRange.Location = New System.Drawing.Point(14, 19)
        Me.lblContractDateRange.Name = "lblContractDateRange"
        Me.lblContractDateRange.Size = New System.Drawing.Size(80, 13)
        Me.lblContractDateRange.TabIndex = 15
        Me.lblContractDateRange.Text = "Contract Period"
        '
        'tabEventLog
        '
        Me.tabEventLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabEventLog.Controls.Add(Me.tbAll)
        Me.tabEventLog.Controls.Add(Me.tbApplication)
        Me.tabEventLog.Controls.Add(Me.tbClaims)
        Me.tabEventLog.Controls.Add(Me.tbCommunications)
        Me.tabEventLog.Controls.Add(Me.tbComplianceInv)
        Me.tabEventLog.Controls.Add(Me.tbMonitoring)
        Me.tabEventLog.Controls.Add(Me.tbSanctions)
        Me.tabEventLog.Controls.Add(Me.tbTraining)
        Me.tabEventLog.Controls.Add(Me.tbOtherActivities)
        Me.tabEventLog.Location = New System.Drawing.Point(13, 46)
        Me.tabEventLog.Name = "tabEventLog"
        Me.tabEventLog.SelectedIndex = 0
        Me.tabEventLog.Size = New System.Drawing.Size(750, 414)
        Me.tabEventLog.TabIndex = 1
        '
        'tbAll
        '
        Me.tbAll.Controls.Add(Me.tvEventLog)
        Me.tbAll.Location = New System.Drawing.Point(4, 22)
        Me.tbAll.Name = "tbAll"
        Me.tbAll.Padding = New System.Windows.Forms.Padding(3)
        Me.tbAll.Size = New System.Drawing.Size(742, 388)
        Me.tbAll.TabIndex = 0
        Me.tbAll.Text = "All"
        Me.tbAll.UseVisualStyleBackColor = True
        '
        'tbApplication
        '
        Me.tbApplication.Controls.Add(Me.tvApplicationLog)
        Me.tbApplication.Location = New System.Drawing.Point(4, 22)
        Me.tbApplication.Name = "tbApplication"
        Me.tbApplication.Padding = New System.Windows.Forms.Padding(3)
        Me.tbApplication.Size = New System.Drawing.Size(742, 388)
        Me.tbApplication.TabIndex = 1
        Me.tbApplication.Text = "Authorization"
        Me.tbApplication.UseVisualStyleBackColor = True
        '
        'tvApplicationLog
        '
        Me.tvApplicationLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvApplicationLog.Location = New System.Drawing.Point(3, 3)
        Me.tvApplicationLog.Name = "tvApplicationLog"
        Me.tvApplicationLog.Size = New System.Drawing.Size(736, 382)
        Me.tvApplicationLog.TabIndex = 3
        '
        'tbClaims
        '
        Me.tbClaims.Controls.Add(Me.CtlEventsTabClaims)
        Me.tbClaims.Location = New System.Drawing.Point(4, 22)
        Me.tbClaims.Name = "tbClaims"
        Me.tbClaims.Size = New System.Drawing.Size(742, 388)
        Me.tbClaims.TabIndex = 7
        Me.tbClaims.Text = "Claims"
        Me.tbClaims.UseVisualStyleBackColor = True
        '
        'tbCommunications
        '
        Me.tbCommunications.Controls.Add(Me.CtlEventsTabComm)
        Me.tbCommunications.Location = New System.Drawing.Point(4, 22)
        Me.tbCommunications.Name = "tbCommunications"
        Me.tbCommunications.Size = New System.Drawing.Size(742, 388)
        Me.tbCommunications.TabIndex = 5
        Me.tbCommunications.Text = "Communications"
        Me.tbCommunications.UseVisualStyleBackColor = True
        '
        'tbComplianceInv
        '
        Me.tbComplianceInv.Controls.Add(Me.CtlEventsTabCompliance)
        Me.tbComplianceInv.Location = New System.Drawing.Point(4, 22)
        Me.tbComplianceInv.Name = "tbComplianceInv"
        Me.tbComplianceInv.Size = New System.Drawing.Size(742, 388)
        Me.tbComplianceInv.TabIndex = 6
        Me.tbComplianceInv.Text = "Compliance Investigation"
        Me.tbComplianceInv.UseVisualStyleBackColor = True
        '
        'tbMonitoring
        '
        Me.tbMonitoring.Controls.Add(Me.CtlEventsTabMonitoring)
        Me.tbMonitoring.Location = New System.Drawing.Point(4, 22)
        Me.tbMonitoring.Name = "tbMonitoring"
        Me.tbMonitoring.Size = New System.Drawing.Size(742, 388)
        Me.tbMonitoring.TabIndex = 2
        Me.tbMonitoring.Text = "Monitoring"
        Me.tbMonitoring.UseVisualStyleBackColor = True
        '
        'tbSanctions
        '
        Me.tbSanctions.Controls.Add(Me.CtlEventsTabSanctions)
        Me.tbSanctions.Location = New System.Drawing.Point(4, 22)
        Me.tbSanctions.Name = "tbSanctions"
        Me.tbSanctions.Size = New System.Drawing.Size(742, 388)
        Me.tbSanctions.TabIndex = 4
        Me.tbSanctions.Text = "Sanctions"
        Me.tbSanctions.UseVisualStyleBackColor = True
        '
        'tbTraining
        '
        Me.tbTraining.Controls.Add(Me.CtlEventsTabTraining)
        Me.tbTraining.Location = New System.Drawing.Point(4, 22)
        Me.tbTraining.Name = "tbTraining"
        Me.tbTraining.Size = New System.Drawing.Size(742, 388)
        Me.tbTraining.TabIndex = 3
        Me.tbTraining.Text = "Training"
        Me.tbTraining.UseVisualStyleBackColor = True
        '
        'tbOtherActivities
        '
        Me.tbOtherActivities.Controls.Add(Me.CtlEventsTabOther)
        Me.tbOtherActivities.Location = New System.Drawing.Point(4, 22)
        Me.tbOtherActivities.Name = "tbOtherActivities"
        Me.tbOtherActivities.Size = New System.Drawing.Size(742, 388)
        Me.tbOtherActivities.TabIndex = 8
        Me.tbOtherActivities.Text = "Other Activities"
        Me.tbOtherActivities.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(466, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Total Outstanding Sanction Points"
        '
        'lblTotalSactionPoints
        '
        Me.lblTotalSactionPoints.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalSactionPoints.AutoSize = True
        Me.lblTotalSactionPoints.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblTotalSactionPoints.Location = New System.Drawing.Point(640, 19)
        Me.lblTotalSactionPoints.Name = "lblTotalSactionPoints"
        Me.lblTotalSactionPoints.Size = New System.Drawing.Size(19, 13)
        Me.lblTotalSactionPoints.TabIndex = 19
        Me.lblTotalSactionPoints.Text = "00"
        '
        'CtlEventsTabClaims
        '
        Me.CtlEventsTabClaims.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabClaims.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.Claims
        Me.CtlEventsTabClaims.IList = Nothing
        Me.CtlEventsTabClaims.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabClaims.Name = "CtlEventsTabClaims"
        Me.CtlEventsTabClaims.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabClaims.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabClaims.TabIndex = 4
        '
        'CtlEventsTabComm
        '
        Me.CtlEventsTabComm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabComm.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.Communications
        Me.CtlEventsTabComm.IList = Nothing
        Me.CtlEventsTabComm.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabComm.Name = "CtlEventsTabComm"
        Me.CtlEventsTabComm.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabComm.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabComm.TabIndex = 5
        '
        'CtlEventsTabCompliance
        '
        Me.CtlEventsTabCompliance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabCompliance.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.ComplianceInvestigation
        Me.CtlEventsTabCompliance.IList = Nothing
        Me.CtlEventsTabCompliance.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabCompliance.Name = "CtlEventsTabCompliance"
        Me.CtlEventsTabCompliance.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabCompliance.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabCompliance.TabIndex = 6
        '
        'CtlEventsTabMonitoring
        '
        Me.CtlEventsTabMonitoring.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabMonitoring.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.Monitoring
        Me.CtlEventsTabMonitoring.IList = Nothing
        Me.CtlEventsTabMonitoring.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabMonitoring.Name = "CtlEventsTabMonitoring"
        Me.CtlEventsTabMonitoring.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabMonitoring.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabMonitoring.TabIndex = 7
        '
        'CtlEventsTabSanctions
        '
        Me.CtlEventsTabSanctions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabSanctions.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.Sanctions
        Me.CtlEventsTabSanctions.IList = Nothing
        Me.CtlEventsTabSanctions.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabSanctions.Name = "CtlEventsTabSanctions"
        Me.CtlEventsTabSanctions.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabSanctions.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabSanctions.TabIndex = 8
        '
        'CtlEventsTabTraining
        '
        Me.CtlEventsTabTraining.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabTraining.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.Training
        Me.CtlEventsTabTraining.IList = Nothing
        Me.CtlEventsTabTraining.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabTraining.Name = "CtlEventsTabTraining"
        Me.CtlEventsTabTraining.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabTraining.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabTraining.TabIndex = 9
        '
        'CtlEventsTabOther
        '
        Me.CtlEventsTabOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlEventsTabOther.EventActivity = VendorFolder.ctlEventsTab.EventActivityType.OtherActivities
        Me.CtlEventsTabOther.IList = Nothing
        Me.CtlEventsTabOther.Location = New System.Drawing.Point(0, 0)
        Me.CtlEventsTabOther.Name = "CtlEventsTabOther"
        Me.CtlEventsTabOther.Padding = New System.Windows.Forms.Padding(4)
        Me.CtlEventsTabOther.Size = New System.Drawing.Size(742, 388)
        Me.CtlEventsTabOther.TabIndex = 10
        '
        'ctlEvents
        '
        Me.Controls.Add(Me.lblTotalSactionPoints)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabEventLog)
        Me.Controls.Add(Me.lblContractDateRange)
        Me.Controls.Add(Me.cboContractDateRange)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ctlEvents"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(776, 499)
        Me.Panel1.ResumeLayout(False)
        Me.tabEventLog.ResumeLayout(False)
        Me.tbAll.ResumeLayout(False)
        Me.tbApplication.ResumeLayout(False)
        Me.tbClaims.ResumeLayout(False)
        Me.tbCommunications.ResumeLayout(False)
        Me.tbComplianceInv.ResumeLayout(False)
        Me.tbMonitoring.ResumeLayout(False)
        Me.tbSanctions.ResumeLayout(False)
        Me.tbTraining.ResumeLayout(False)
        Me.tbOtherActivities.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Only the reference is stored; setting it does not reload or redraw anything in this control.
    ''' </summary>
    Public WriteOnly Property VendorInfo() As WIC.Vendor.VendorInfo
        Set(ByVal value As WIC.Vendor.VendorInfo)
            mVendorInfo = value
        End Set
    End Property

#Region "List Grid Properties"

    Private ReadOnly Property CurrentGridType() As Integer
        Get
            ' Return Nothing in an Integer property yields 0, so no row or a DBNull TYPE both read
            ' as 0; btnDetails only resolves a grid row when this is above 0.
            If mCurrentGridRow Is Nothing Then Return Nothing

            ' The DBNull test must come before the cast, because CType of DBNull to Integer throws
            ' instead of giving 0.
            If mCurrentGridRow.Cells("TYPE").Value IsNot DBNull.Value Then
                Return CType(mCurrentGridRow.Cells("TYPE").Value, Integer)

            End If
            Return Nothing

        End Get
    End Property
    ''' <summary>
    ''' A non-null FID overrides EID, so follow-up rows resolve to their follow-up ID; with both
    ''' null this is 0.
    ''' </summary>
    Private ReadOnly Property CurrentGridOccurenceID() As Integer
        Get
            If mCurrentGridRow Is Nothing Then Return Nothing

            ' Assigning Nothing to an Integer gives 0, so a row with both EID and FID null returns
            ' 0.
            Dim loOccurenceID As Integer = Nothing

            ' Example: EID 12 with FID 40 returns 40, and EID 12 with FID null returns 12.
            If mCurrentGridRow.Cells("EID").Value IsNot DBNull.Value Then
                loOccurenceID = CType(mCurrentGridRow.Cells("EID").Value, Integer)

            End If
            If mCurrentGridRow.Cells("FID").Value IsNot DBNull.Value Then
                loOccurenceID = CType(mCurrentGridRow.Cells("FID").Value, Integer)

            End If
            Return loOccurenceID

        End Get
    End Property

    ''' <summary>
    ''' Only a non-null FID above 0 marks a follow-up; 0 or negative counts as an event.
    ''' </summary>
    Private ReadOnly Property CurrentGridisFollowup() As Boolean
        Get
            If mCurrentGridRow Is Nothing Then Return False

            ' Starts at 0, so a null FID and an FID of 0 both fall through to False.
            Dim lnFollowupId As Integer = Nothing
            If mCurrentGridRow.Cells("FID").Value IsNot DBNull.Value Then
                lnFollowupId = CType(mCurrentGridRow.Cells("FID").Value, Integer)
                If lnFollowupId > 0 Then
                    Return True
                End If
            End If

            Return False

        End Get
    End Property
    ''' <summary>
    ''' A plain backing-field property with no checks; it starts as String.Empty.
    ''' </summary>
    Public Property SelectedItemDescription() As String
        Get
            Return mSelectedItemDescription
        End Get
        Set(ByVal value As String)
            mSelectedItemDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the selected Contract Text 
    ''' </summary>
    Public Property SelectedContractText() As String
        Get
            ' Returns the displayed text, which is an empty string when nothing is selected.
            Return cboContractDateRange.Text
        End Get
        Set(ByVal value As String)
            ' Matching is on each item's ToString, and the first equal item wins; with no match
            ' the selection is left unchanged.
            For i As Integer = 0 To cboContractDateRange.Items.Count - 1
                ' On a match, the SelectedIndex assignment raises the combo's selection events
                ' like a user pick would.
                If cboContractDateRange.Items(i).ToString = value Then
                    cboContractDateRange.SelectedIndex = i
                    'so the selected text shows up
                    cboContractDateRange.SelectedIndex = i
                    Exit For
                End If
            Next

        End Set
    End Property

#End Region

#Region "Grid Calculation Properties"
    Private ReadOnly Property mTreeMode() As Boolean
        Get

            ' Only the first tab, "All", holds the tree; every other tab counts as grid mode.
            Return tabEventLog.SelectedIndex = 0

        End Get
    End Property

    Private ReadOnly Property mSelectedOccurence() As WIC.Vendor.Occurence
        Get

            ' Reads the tree's selection even when a grid tab is showing, so this can be Nothing
            ' in grid mode.
            Return tvEventLog.SelectedOccurence

        End Get
    End Property


    Private ReadOnly Property mSelectedParent() As WIC.Vendor.Occurence
        Get
            If tvEventLog.SelectedOccurence Is Nothing Then Return Nothing
            ' A root node has no parent, so it has no parent occurrence.
            If tvEventLog.SelectedNode.Parent Is Nothing Then Return Nothing

            ' The parent is read through SelectedNode, so this assumes SelectedNode and
            ' SelectedOccurence refer to the same node.
            Return tvEventLog.SelectedNode.Parent.NodeInfo.Occurence

        End Get
    End Property
    Private ReadOnly Property mSelectedParentEvent() As WIC.Vendor.VendorEvent
        Get
            Dim loNode As WicTreeNode = tvEventLog.SelectedNode

            If loNode IsNot Nothing Then
                ' Delegates to the node, which finds the event above it in the tree.
                Return loNode.GetParentEvent
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' -1 stands for no selection, so it never clashes with a real type.
    ''' </summary>
    Private ReadOnly Property mSelectedOType() As Integer
        Get
            If tvEventLog.SelectedOccurence Is Nothing Then Return -1


            Return tvEventLog.SelectedOccurence.Type
        End Get
    End Property

    ''' <summary>
    ''' -1 means no node is selected.
    ''' </summary>
    Private ReadOnly Property mSelectedOccurenceID() As Integer
        Get
            If tvEventLog.SelectedOccurence Is Nothing Then Return -1


            Return tvEventLog.SelectedOccurence.OccurenceID
        End Get
    End Property
    ''' <summary>
    ''' Maps each tab page to the ctlEventsTab it hosts, so the grid for the selected tab can be
    ''' found by page reference.
    ''' </summary>
    Dim dicTabPagesCET As New Dictionary(Of TabPage, ctlEventsTab)
    Private ReadOnly Property mCurrentCtlEventsTab() As ctlEventsTab
        Get
            Dim cpTabPage As TabPage = tabEventLog.SelectedTab

            ' A tab page that is not in dicTabPagesCET yields Nothing rather than throwing.
            If dicTabPagesCET.ContainsKey(cpTabPage) Then
                Return dicTabPagesCET(cpTabPage)
            Else
                Return Nothing
            End If

        End Get
    End Property
    Private ReadOnly Property mContract() As String
        Get
            ' Uses SelectedValue, not the display text, so this string can differ from
            ' SelectedContractText.
            Return cboContractDateRange.SelectedValue

        End Get

    End Property
    ''' <summary>
    ''' Only the text before the first "-" is parsed; an unparsable start yields DateTime.MinValue.
    ''' </summary>
    Private ReadOnly Property mContractStart() As DateTime
        Get
            ' contractString gets start contract
            Dim contractString As String() = mContract.Split("-"c)

            ' Example: a value of "A - B" splits into "A " and " B"; TryParse tolerates the
            ' surrounding spaces.
            Dim dFirstDay As DateTime = DateTime.MinValue

            DateTime.TryParse(contractString(0), dFirstDay)
            Return dFirstDay

        End Get
    End Property
    ''' <summary>
    ''' A missing end part leaves DateTime.MaxValue, an open-ended period, but an end part that
    ''' fails to parse makes TryParse overwrite it with DateTime.MinValue.
    ''' </summary>
    Private ReadOnly Property mContractEnd() As DateTime
        Get
            'Gets the End of Contract
            Dim dLastDay As String = DateTime.MinValue
            Dim cArray As String() = mContract.Split("-"c)

            Dim dMaxDay As DateTime = DateTime.MaxValue

            ' Only the part after the first "-" is used; any further parts are ignored.
            If cArray.Length > 1 Then
                DateTime.TryParse(cArray(1), dMaxDay)
            End If
            Return dMaxDay

        End Get
    End Property

    ''' <summary>
    ''' One instance of each dialog form is created per control.
    ''' </summary>
    Private mFrmEvents As New frmEvents
    ''' <summary>
    ''' Like mFrmEvents, created along with the control and reused on each open.
    ''' </summary>
    Private mFrmFollowupActivities As New frmFollowupActivities
    ''' <summary>
    ''' Starts empty so the getter never returns Nothing until a caller sets it.
    ''' </summary>
    Private mSelectedItemDescription As String = String.Empty


    ''' <summary>
    ''' Any exception here goes to HandleException rather than escaping the click handler.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Try
            'Get the current node
            Dim lcTreeNode As WicTreeNode = Nothing
            ' Any tab other than "All" is grid mode, so the row selection must first be turned
            ' into a tree node.
            If mTreeMode = False Then
                'Grid mode
                If CurrentGridType > Nothing Then
                    ' Assigning the lookup result changes the tree's own selection, which the
                    ' following checks then read.
                    tvEventLog.SelectedNode = tvEventLog.GetANodeWithThisID(CurrentGridOccurenceID, True)
                    ' A missing or root match falls back to a search of the whole tree.
                    If tvEventLog.SelectedNode Is Nothing OrElse tvEventLog.SelectedNode.IsRootNode = True Then
                        'Unsorted grid is selected
                        'Search the entire treeview for this item(Only event or Activity will be found)
                        lcTreeNode = tvEventLog.GetANodeWithThisID(CurrentGridOccurenceID, False)
                        ' On a miss, the tree is loaded once and the search retried; if it still
                        ' fails, lcTreeNode stays Nothing.
                        If lcTreeNode Is Nothing Then
                            'The Treeview has not loaded yet
                            mVendorTreeLoader.Load()
                            ' The retry repeats the same whole-tree search after the load has
                            ' filled the tree.
                            lcTreeNode = tvEventLog.GetANodeWithThisID(CurrentGridOccurenceID, False)
                        End If
                    Else
                        ' The first lookup found a non-root node, so that node is used directly.
                        lcTreeNode = tvEventLog.SelectedNode
                    End If

                End If

            Else
                'Tree Mode
                lcTreeNode = tvEventLog.SelectedNode

            End If

            ' No node means no dialog, and no reselection takes place either.
            If lcTreeNode Is Nothing Then Return

            ' The check is built with the "View" action and the parent form's title, together with
            ' the node's type and tree node type.
            Dim loPermCheck As WIC.Windows.Vendor.CheckVendorEventPermissions = _
                New WIC.Windows.Vendor.CheckVendorEventPermissions(lcTreeNode.NodeInfo.TypeId, _
                                                                   WIC.Security.AccessLevelTypeEnum.Read, _
                                                                   lcTreeNode.NodeInfo.TreeNodeType, "View", ParentForm.Text)
            ' Without Read access nothing opens; the check is passed the node's type and tree node
            ' type.
            If loPermCheck.CheckPermission(Nothing) Then
                ' Opens in view mode and passes the node's parent occurrence and parent event, so
                ' the dialog sees where the item sits in the tree.
                OpenDialog(lcTreeNode.NodeInfo.Occurence, FormModeTypeEnum.View, lcTreeNode.GetParentOccurence(), lcTreeNode.GetParentEvent())
            End If


            ' The node is reselected after the dialog closes so it stays shown even when it is the
            ' parent node.
            If mTreeMode Then
                'select the node and show it(in case it is the parent node)
                tvEventLog.Focus()
                ' Focus comes first so the reselected node is highlighted in the focused tree.
                tvEventLog.SelectedNode = lcTreeNode
            End If
        Catch ex As Exception
            ' Every failure, including one from the tree load or the dialog, ends here, so the
            ' click handler never lets an exception through.
            HandleException(ex)
        End Try

    End Sub


#End Region

End Class
