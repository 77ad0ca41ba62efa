Partial Public Class frmUpdateReferenceDictionary
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtValue As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblSortOrder As System.Windows.Forms.Label
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkReqNotes As System.Windows.Forms.CheckBox
    Friend WithEvents lblReqNotes As System.Windows.Forms.Label
    Friend WithEvents umeSortOrder As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdateReferenceDictionary))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtValue = New WIC.Windows.Common.MaskableTextBox
        Me.lblValue = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblSortOrder = New System.Windows.Forms.Label
        Me.lblActive = New System.Windows.Forms.Label
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.umeSortOrder = New WIC.Windows.Common.MaskableTextBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.chkReqNotes = New System.Windows.Forms.CheckBox
        Me.lblReqNotes = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(465, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(381, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(97, 40)
        Me.txtDescription.MaxLength = 60
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(464, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Tag = "Description"
        '
        'txtValue
        '
        Me.txtValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(97, 16)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Pattern = Nothing
        Me.txtValue.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValue.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtValue.Size = New System.Drawing.Size(80, 20)
        Me.txtValue.TabIndex = 1
        Me.txtValue.Tag = "Value"
        Me.txtValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblValue
        '
        Me.lblValue.Location = New System.Drawing.Point(12, 16)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(79, 20)
        Me.lblValue.TabIndex = 0
        Me.lblValue.Text = "Value"
        Me.lblValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 40)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(79, 20)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Description"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSortOrder
        '
        Me.lblSortOrder.Location = New System.Drawing.Point(12, 65)
        Me.lblSortOrder.Name = "lblSortOrder"
        Me.lblSortOrder.Size = New System.Drawing.Size(79, 20)
        Me.lblSortOrder.TabIndex = 0
        Me.lblSortOrder.Text = "Sort Order"
        Me.lblSortOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblActive
        '
        Me.lblActive.Location = New System.Drawing.Point(12, 92)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(79, 20)
        Me.lblActive.TabIndex = 0
        Me.lblActive.Text = "Active"
        Me.lblActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(97, 97)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(12, 12)
        Me.chkActive.TabIndex = 4
        Me.chkActive.Tag = "chkActive"
        Me.chkActive.Text = "Active"
        '
        'umeSortOrder
        '
        Me.umeSortOrder.BackColor = System.Drawing.SystemColors.Window
        Me.umeSortOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.umeSortOrder.Location = New System.Drawing.Point(97, 66)
        Me.umeSortOrder.Name = "umeSortOrder"
        Me.umeSortOrder.Pattern = Nothing
        Me.umeSortOrder.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.umeSortOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.umeSortOrder.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.umeSortOrder.Size = New System.Drawing.Size(28, 20)
        Me.umeSortOrder.TabIndex = 3
        Me.umeSortOrder.Tag = "Sort Order"
        Me.umeSortOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'chkReqNotes
        '
        Me.chkReqNotes.Location = New System.Drawing.Point(97, 127)
        Me.chkReqNotes.Name = "chkReqNotes"
        Me.chkReqNotes.Size = New System.Drawing.Size(12, 12)
        Me.chkReqNotes.TabIndex = 7
        Me.chkReqNotes.UseVisualStyleBackColor = True
        '
        'lblReqNotes
        '
        Me.lblReqNotes.Location = New System.Drawing.Point(12, 122)
        Me.lblReqNotes.Name = "lblReqNotes"
        Me.lblReqNotes.Size = New System.Drawing.Size(79, 20)
        Me.lblReqNotes.TabIndex = 0
        Me.lblReqNotes.Text = "Require Notes"
        Me.lblReqNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUpdateReferenceDictionary
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(571, 150)
        Me.Controls.Add(Me.lblReqNotes)
        Me.Controls.Add(Me.chkReqNotes)
        Me.Controls.Add(Me.umeSortOrder)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.lblActive)
        Me.Controls.Add(Me.lblSortOrder)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "RefUtil\Reference_Dictionary_Entry_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateReferenceDictionary"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = WINDOW_TITLE_FOR_ADD
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
