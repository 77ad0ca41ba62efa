<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHHGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHHGuidedScript))
        Me.grpCertGuidedScript = New System.Windows.Forms.GroupBox
        Me.picReviewNewHH = New System.Windows.Forms.PictureBox
        Me.lnkReviewNewHH = New System.Windows.Forms.LinkLabel
        Me.picRemoveCurrentBenefits = New System.Windows.Forms.PictureBox
        Me.lnkRemoveCurrentBenefits = New System.Windows.Forms.LinkLabel
        Me.picAddBenefitsToNewHH = New System.Windows.Forms.PictureBox
        Me.picRemoveAuthRepCards = New System.Windows.Forms.PictureBox
        Me.picDetermineNewHH = New System.Windows.Forms.PictureBox
        Me.lnkAddBenefitsNewHH = New System.Windows.Forms.LinkLabel
        Me.lnkRemoveAuthRepCards = New System.Windows.Forms.LinkLabel
        Me.lnkDetermineNewHH = New System.Windows.Forms.LinkLabel
        Me.mnuCertGuidedScript = New System.Windows.Forms.MainMenu(Me.components)
        Me.miFile = New System.Windows.Forms.MenuItem
        Me.miExit = New System.Windows.Forms.MenuItem
        Me.miGuidedScript = New System.Windows.Forms.MenuItem
        Me.miDetermineNewHH = New System.Windows.Forms.MenuItem
        Me.miRemoveCurrentBenefits = New System.Windows.Forms.MenuItem
        Me.miRemoveAuthRepCards = New System.Windows.Forms.MenuItem
        Me.miReviewNewHH = New System.Windows.Forms.MenuItem
        Me.miAddBenefitsNewHH = New System.Windows.Forms.MenuItem
        Me.btnCancel = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpCertGuidedScript.SuspendLayout()
        CType(Me.picReviewNewHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveCurrentBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddBenefitsToNewHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoveAuthRepCards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDetermineNewHH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpCertGuidedScript
        '
        Me.grpCertGuidedScript.Controls.Add(Me.picReviewNewHH)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkReviewNewHH)
        Me.grpCertGuidedScript.Controls.Add(Me.picRemoveCurrentBenefits)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkRemoveCurrentBenefits)
        Me.grpCertGuidedScript.Controls.Add(Me.picAddBenefitsToNewHH)
        Me.grpCertGuidedScript.Controls.Add(Me.picRemoveAuthRepCards)
        Me.grpCertGuidedScript.Controls.Add(Me.picDetermineNewHH)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkAddBenefitsNewHH)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkRemoveAuthRepCards)
        Me.grpCertGuidedScript.Controls.Add(Me.lnkDetermineNewHH)
        Me.grpCertGuidedScript.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCertGuidedScript.Location = New System.Drawing.Point(16, 11)
        Me.grpCertGuidedScript.Name = "grpCertGuidedScript"
        Me.grpCertGuidedScript.Size = New System.Drawing.Size(494, 217)
        Me.grpCertGuidedScript.TabIndex = 5
        Me.grpCertGuidedScript.TabStop = False
        Me.grpCertGuidedScript.Text = "EBT Household Change Guided Script"
        '
        'picReviewNewHH
        '
        Me.picReviewNewHH.Location = New System.Drawing.Point(38, 133)
        Me.picReviewNewHH.Name = "picReviewNewHH"
        Me.picReviewNewHH.Size = New System.Drawing.Size(28, 28)
        Me.picReviewNewHH.TabIndex = 51
        Me.picReviewNewHH.TabStop = False
        '
        'lnkReviewNewHH
        '
        Me.lnkReviewNewHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReviewNewHH.Location = New System.Drawing.Point(76, 139)
        Me.lnkReviewNewHH.Name = "lnkReviewNewHH"
        Me.lnkReviewNewHH.Size = New System.Drawing.Size(412, 17)
        Me.lnkReviewNewHH.TabIndex = 3
        Me.lnkReviewNewHH.TabStop = True
        Me.lnkReviewNewHH.Text = "Review New EBT Household Demographics"
        '
        'picRemoveCurrentBenefits
        '
        Me.picRemoveCurrentBenefits.Location = New System.Drawing.Point(38, 57)
        Me.picRemoveCurrentBenefits.Name = "picRemoveCurrentBenefits"
        Me.picRemoveCurrentBenefits.Size = New System.Drawing.Size(28, 28)
        Me.picRemoveCurrentBenefits.TabIndex = 49
        Me.picRemoveCurrentBenefits.TabStop = False
        '
        'lnkRemoveCurrentBenefits
        '
        Me.lnkRemoveCurrentBenefits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRemoveCurrentBenefits.Location = New System.Drawing.Point(76, 63)
        Me.lnkRemoveCurrentBenefits.Name = "lnkRemoveCurrentBenefits"
        Me.lnkRemoveCurrentBenefits.Size = New System.Drawing.Size(412, 17)
        Me.lnkRemoveCurrentBenefits.TabIndex = 1
        Me.lnkRemoveCurrentBenefits.TabStop = True
        Me.lnkRemoveCurrentBenefits.Text = "Remove Current Benefits"
        '
        'picAddBenefitsToNewHH
        '
        Me.picAddBenefitsToNewHH.Location = New System.Drawing.Point(38, 171)
        Me.picAddBenefitsToNewHH.Name = "picAddBenefitsToNewHH"
        Me.picAddBenefitsToNewHH.Size = New System.Drawing.Size(28, 28)
        Me.picAddBenefitsToNewHH.TabIndex = 41
        Me.picAddBenefitsToNewHH.TabStop = False
        '
        'picRemoveAuthRepCards
        '
        Me.picRemoveAuthRepCards.Location = New System.Drawing.Point(38, 95)
        Me.picRemoveAuthRepCards.Name = "picRemoveAuthRepCards"
        Me.picRemoveAuthRepCards.Size = New System.Drawing.Size(28, 28)
        Me.picRemoveAuthRepCards.TabIndex = 37
        Me.picRemoveAuthRepCards.TabStop = False
        '
        'picDetermineNewHH
        '
        Me.picDetermineNewHH.Location = New System.Drawing.Point(38, 18)
        Me.picDetermineNewHH.Name = "picDetermineNewHH"
        Me.picDetermineNewHH.Size = New System.Drawing.Size(28, 28)
        Me.picDetermineNewHH.TabIndex = 36
        Me.picDetermineNewHH.TabStop = False
        '
        'lnkAddBenefitsNewHH
        '
        Me.lnkAddBenefitsNewHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAddBenefitsNewHH.Location = New System.Drawing.Point(76, 177)
        Me.lnkAddBenefitsNewHH.Name = "lnkAddBenefitsNewHH"
        Me.lnkAddBenefitsNewHH.Size = New System.Drawing.Size(412, 17)
        Me.lnkAddBenefitsNewHH.TabIndex = 4
        Me.lnkAddBenefitsNewHH.TabStop = True
        Me.lnkAddBenefitsNewHH.Text = "Add Benefits to New Household"
        '
        'lnkRemoveAuthRepCards
        '
        Me.lnkRemoveAuthRepCards.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkRemoveAuthRepCards.Location = New System.Drawing.Point(76, 101)
        Me.lnkRemoveAuthRepCards.Name = "lnkRemoveAuthRepCards"
        Me.lnkRemoveAuthRepCards.Size = New System.Drawing.Size(412, 17)
        Me.lnkRemoveAuthRepCards.TabIndex = 2
        Me.lnkRemoveAuthRepCards.TabStop = True
        Me.lnkRemoveAuthRepCards.Text = "Remove Cards"
        '
        'lnkDetermineNewHH
        '
        Me.lnkDetermineNewHH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDetermineNewHH.Location = New System.Drawing.Point(76, 24)
        Me.lnkDetermineNewHH.Name = "lnkDetermineNewHH"
        Me.lnkDetermineNewHH.Size = New System.Drawing.Size(412, 17)
        Me.lnkDetermineNewHH.TabIndex = 0
        Me.lnkDetermineNewHH.TabStop = True
        Me.lnkDetermineNewHH.Text = "Determine New Household"
        '
        'mnuCertGuidedScript
        '
        Me.mnuCertGuidedScript.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miFile, Me.miGuidedScript})
        '
        'miFile
        '
        Me.miFile.Index = 0
        Me.miFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miExit})
        Me.miFile.Text = "&File"
        '
        'miExit
        '
        Me.miExit.Index = 0
        Me.miExit.Text = "&Exit"
        '
        'miGuidedScript
        '
        Me.miGuidedScript.Index = 1
        Me.miGuidedScript.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.miDetermineNewHH, Me.miRemoveCurrentBenefits, Me.miRemoveAuthRepCards, Me.miReviewNewHH, Me.miAddBenefitsNewHH})
        Me.miGuidedScript.Text = "&Guided Script"
        '
        'miDetermineNewHH
        '
        Me.miDetermineNewHH.Index = 0
        Me.miDetermineNewHH.Text = "&Determine New Household"
        '
        'miRemoveCurrentBenefits
        '
        Me.miRemoveCurrentBenefits.Index = 1
        Me.miRemoveCurrentBenefits.Text = "Remove Current &Benefits"
        '
        'miRemoveAuthRepCards
        '
        Me.miRemoveAuthRepCards.Index = 2
        Me.miRemoveAuthRepCards.Text = "&Remove Cards"
        '
        'miReviewNewHH
        '
        Me.miReviewNewHH.Index = 3
        Me.miReviewNewHH.Text = "Review &New EBT Household Demographics"
        '
        'miAddBenefitsNewHH
        '
        Me.miAddBenefitsNewHH.Index = 4
        Me.miAddBenefitsNewHH.Text = "&Add Benefits to New Household"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(417, 241)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmHHGuidedScript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(539, 281)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpCertGuidedScript)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuCertGuidedScript
        Me.Name = "frmHHGuidedScript"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EBT Household Change Guided Script"
        Me.grpCertGuidedScript.ResumeLayout(False)
        CType(Me.picReviewNewHH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveCurrentBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddBenefitsToNewHH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveAuthRepCards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDetermineNewHH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCertGuidedScript As System.Windows.Forms.GroupBox
    Friend WithEvents picRemoveCurrentBenefits As System.Windows.Forms.PictureBox
    Friend WithEvents lnkRemoveCurrentBenefits As System.Windows.Forms.LinkLabel
    Friend WithEvents picAddBenefitsToNewHH As System.Windows.Forms.PictureBox
    Friend WithEvents picDetermineNewHH As System.Windows.Forms.PictureBox
    Friend WithEvents lnkAddBenefitsNewHH As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDetermineNewHH As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuCertGuidedScript As System.Windows.Forms.MainMenu
    Friend WithEvents miFile As System.Windows.Forms.MenuItem
    Friend WithEvents miExit As System.Windows.Forms.MenuItem
    Friend WithEvents miGuidedScript As System.Windows.Forms.MenuItem
    Friend WithEvents miDetermineNewHH As System.Windows.Forms.MenuItem
    Friend WithEvents miRemoveCurrentBenefits As System.Windows.Forms.MenuItem
    Friend WithEvents miRemoveAuthRepCards As System.Windows.Forms.MenuItem
    Friend WithEvents miAddBenefitsNewHH As System.Windows.Forms.MenuItem
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    Friend WithEvents picRemoveAuthRepCards As System.Windows.Forms.PictureBox
    Friend WithEvents lnkRemoveAuthRepCards As System.Windows.Forms.LinkLabel
    Friend WithEvents picReviewNewHH As System.Windows.Forms.PictureBox
    Friend WithEvents lnkReviewNewHH As System.Windows.Forms.LinkLabel
    Friend WithEvents miReviewNewHH As System.Windows.Forms.MenuItem
End Class
