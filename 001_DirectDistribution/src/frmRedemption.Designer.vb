Partial Class frmRedemption
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' Overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRedemption))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgParticipants = New WIC.Windows.Common.DataGrid()
        Me.btnViewHistory = New System.Windows.Forms.Button()
        Me.btnCheckOut = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.dgFoodItems = New WIC.Windows.Common.DataGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUpcPlu = New System.Windows.Forms.TextBox()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnUPCPLUSearch = New System.Windows.Forms.Button()
        Me.umeQty = New WIC.Windows.Common.UltraMaskedEditControl()
        Me.grpFoodPackage2 = New WIC.Windows.Common.GroupBox(Me.components)
        Me.btnPrintFoodList = New System.Windows.Forms.Button()
        Me.dgFoodPackage = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.btnHoldReciept = New System.Windows.Forms.Button()
        Me.btnGetReciept = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.mActiveScanner = New AxSCANNERLib.AxScanner()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgParticipants, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgFoodItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpFoodPackage2.SuspendLayout()
        CType(Me.dgFoodPackage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mActiveScanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgParticipants)
        Me.GroupBox1.Controls.Add(Me.btnViewHistory)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(904, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Participants"
        '
        'dgParticipants
        '
        Me.dgParticipants.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgParticipants.CaptionVisible = False
        Me.dgParticipants.DataMember = ""
        Me.dgParticipants.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgParticipants.Location = New System.Drawing.Point(8, 16)
        Me.dgParticipants.Mode = WIC.Windows.Common.SelectionMode.ReadOnly
        Me.dgParticipants.Name = "dgParticipants"
        Me.dgParticipants.ReadOnly = True
        Me.dgParticipants.Size = New System.Drawing.Size(888, 96)
        Me.dgParticipants.TabIndex = 1
        '
        'btnViewHistory
        '
        Me.btnViewHistory.Location = New System.Drawing.Point(792, 128)
        Me.btnViewHistory.Name = "btnViewHistory"
        Me.btnViewHistory.Size = New System.Drawing.Size(96, 24)
        Me.btnViewHistory.TabIndex = 2
        Me.btnViewHistory.Text = "&View History"
        '
        'btnCheckOut
        '
        Me.btnCheckOut.Location = New System.Drawing.Point(520, 607)
        Me.btnCheckOut.Name = "btnCheckOut"
        Me.btnCheckOut.Size = New System.Drawing.Size(85, 24)
        Me.btnCheckOut.TabIndex = 13
        Me.btnCheckOut.Text = "&Check Out"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(840, 607)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(286, 59)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(90, 23)
        Me.btnAdd.TabIndex = 10
        Me.btnAdd.Text = "&Add"
        '
        'dgFoodItems
        '
        Me.dgFoodItems.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgFoodItems.CaptionVisible = False
        Me.dgFoodItems.DataMember = ""
        Me.dgFoodItems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgFoodItems.Location = New System.Drawing.Point(16, 89)
        Me.dgFoodItems.Mode = WIC.Windows.Common.SelectionMode.ReadOnly
        Me.dgFoodItems.Name = "dgFoodItems"
        Me.dgFoodItems.ReadOnly = True
        Me.dgFoodItems.Size = New System.Drawing.Size(360, 265)
        Me.dgFoodItems.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Qty"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "UPC/PLU"
        '
        'txtUpcPlu
        '
        Me.txtUpcPlu.Location = New System.Drawing.Point(72, 24)
        Me.txtUpcPlu.Name = "txtUpcPlu"
        Me.txtUpcPlu.Size = New System.Drawing.Size(160, 20)
        Me.txtUpcPlu.TabIndex = 7
        Me.txtUpcPlu.Tag = "UPC_PLU"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(16, 360)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 24)
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.Text = "&Remove"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnUPCPLUSearch)
        Me.GroupBox2.Controls.Add(Me.btnAdd)
        Me.GroupBox2.Controls.Add(Me.dgFoodItems)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtUpcPlu)
        Me.GroupBox2.Controls.Add(Me.btnRemove)
        Me.GroupBox2.Controls.Add(Me.umeQty)
        Me.GroupBox2.Location = New System.Drawing.Point(520, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 392)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Redeemed Food Items"
        '
        'btnUPCPLUSearch
        '
        Me.btnUPCPLUSearch.Location = New System.Drawing.Point(16, 59)
        Me.btnUPCPLUSearch.Name = "btnUPCPLUSearch"
        Me.btnUPCPLUSearch.Size = New System.Drawing.Size(142, 24)
        Me.btnUPCPLUSearch.TabIndex = 9
        Me.btnUPCPLUSearch.Text = "UPC/PLU &Search"
        '
        'umeQty
        '
        Me.umeQty.EditAs = CType(7, Infragistics.Win.UltraWinMaskedEdit.EditAsType)
        Me.umeQty.InputMask = "9999"
        Me.umeQty.Location = New System.Drawing.Point(272, 24)
        Me.umeQty.Name = "umeQty"
        Me.umeQty.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.umeQty.Size = New System.Drawing.Size(40, 20)
        Me.umeQty.TabIndex = 8
        Me.umeQty.Tag = "Quantity"
        '
        'grpFoodPackage2
        '
        Me.grpFoodPackage2.Controls.Add(Me.btnPrintFoodList)
        Me.grpFoodPackage2.Controls.Add(Me.dgFoodPackage)
        Me.grpFoodPackage2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFoodPackage2.Location = New System.Drawing.Point(8, 192)
        Me.grpFoodPackage2.Name = "grpFoodPackage2"
        Me.grpFoodPackage2.Size = New System.Drawing.Size(488, 440)
        Me.grpFoodPackage2.TabIndex = 3
        Me.grpFoodPackage2.TabStop = False
        Me.grpFoodPackage2.Text = "Food List"
        '
        'btnPrintFoodList
        '
        Me.btnPrintFoodList.Location = New System.Drawing.Point(24, 400)
        Me.btnPrintFoodList.Name = "btnPrintFoodList"
        Me.btnPrintFoodList.Size = New System.Drawing.Size(96, 24)
        Me.btnPrintFoodList.TabIndex = 5
        Me.btnPrintFoodList.Text = "&Print Food List"
        '
        'dgFoodPackage
        '
        Me.dgFoodPackage.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.Color.White
        Me.dgFoodPackage.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.GroupHeadersVisible = False
        UltraGridBand1.Indentation = 0
        UltraGridBand1.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.dgFoodPackage.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.dgFoodPackage.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.dgFoodPackage.DisplayLayout.MaxColScrollRegions = 1
        Me.dgFoodPackage.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.dgFoodPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgFoodPackage.Location = New System.Drawing.Point(16, 24)
        Me.dgFoodPackage.Name = "dgFoodPackage"
        Me.dgFoodPackage.Size = New System.Drawing.Size(456, 368)
        Me.dgFoodPackage.TabIndex = 4
        Me.dgFoodPackage.Tag = "Ultra"
        Me.dgFoodPackage.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        Me.dgFoodPackage.UseFlatMode = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnHoldReciept
        '
        Me.btnHoldReciept.Location = New System.Drawing.Point(626, 608)
        Me.btnHoldReciept.Name = "btnHoldReciept"
        Me.btnHoldReciept.Size = New System.Drawing.Size(95, 24)
        Me.btnHoldReciept.TabIndex = 14
        Me.btnHoldReciept.Text = "&Hold Receipt"
        '
        'btnGetReciept
        '
        Me.btnGetReciept.Location = New System.Drawing.Point(727, 607)
        Me.btnGetReciept.Name = "btnGetReciept"
        Me.btnGetReciept.Size = New System.Drawing.Size(95, 24)
        Me.btnGetReciept.TabIndex = 15
        Me.btnGetReciept.Text = "&Get Receipt"
        '
        'mActiveScanner
        '
        Me.mActiveScanner.Enabled = True
        Me.mActiveScanner.Location = New System.Drawing.Point(696, 624)
        Me.mActiveScanner.Name = "mActiveScanner"
        Me.mActiveScanner.OcxState = CType(resources.GetObject("mActiveScanner.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mActiveScanner.Size = New System.Drawing.Size(100, 50)
        Me.mActiveScanner.TabIndex = 16
        '
        'frmRedemption
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(920, 645)
        Me.Controls.Add(Me.btnGetReciept)
        Me.Controls.Add(Me.mActiveScanner)
        Me.Controls.Add(Me.btnHoldReciept)
        Me.Controls.Add(Me.grpFoodPackage2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCheckOut)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.Red
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRedemption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Direct Distribution Redemption"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgParticipants, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgFoodItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpFoodPackage2.ResumeLayout(False)
        CType(Me.dgFoodPackage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mActiveScanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents dgParticipants As WIC.Windows.Common.DataGrid
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dgFoodItems As WIC.Windows.Common.DataGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUpcPlu As System.Windows.Forms.TextBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents mActiveScanner As AxSCANNERLib.AxScanner
    Friend WithEvents btnCheckOut As System.Windows.Forms.Button
    Friend WithEvents btnViewHistory As System.Windows.Forms.Button
    Friend WithEvents grpFoodPackage2 As WIC.Windows.Common.GroupBox
    Friend WithEvents dgFoodPackage As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnPrintFoodList As System.Windows.Forms.Button
    Friend WithEvents btnUPCPLUSearch As System.Windows.Forms.Button
    Friend WithEvents btnHoldReciept As System.Windows.Forms.Button
    Friend WithEvents btnGetReciept As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents umeQty As WIC.Windows.Common.UltraMaskedEditControl

End Class
