<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlInterviewAgencyTab
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tlpTop As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpRight As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tlpCommandButtons As WIC.Windows.Common.TableLayoutPanelControl
    Friend WithEvents tvVenaContacts As System.Windows.Forms.TreeView
    Friend WithEvents grpSummary As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpRiskFactors As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents rtbQuestionsAndAnswers As System.Windows.Forms.RichTextBox
    Friend WithEvents lstRiskFactors As WIC.Windows.Common.ListBoxControl
    Friend WithEvents btnAddContact As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnEditContact As WIC.Windows.Common.ButtonControl
    Friend WithEvents btnDeleteContact As WIC.Windows.Common.ButtonControl
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpLayout = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tlpTop = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.tvVenaContacts = New System.Windows.Forms.TreeView()
        Me.tlpRight = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.grpSummary = New WIC.Windows.Common.GroupBoxControl()
        Me.rtbQuestionsAndAnswers = New System.Windows.Forms.RichTextBox()
        Me.grpRiskFactors = New WIC.Windows.Common.GroupBoxControl()
        Me.lstRiskFactors = New WIC.Windows.Common.ListBoxControl()
        Me.tlpCommandButtons = New WIC.Windows.Common.TableLayoutPanelControl()
        Me.btnAddContact = New WIC.Windows.Common.ButtonControl()
        Me.btnEditContact = New WIC.Windows.Common.ButtonControl()
        Me.btnDeleteContact = New WIC.Windows.Common.ButtonControl()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.tlpLayout.SuspendLayout()
        Me.tlpTop.SuspendLayout()
        Me.tlpRight.SuspendLayout()
        Me.grpSummary.SuspendLayout()
        Me.grpRiskFactors.SuspendLayout()
        Me.tlpCommandButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpLayout
        '
        Me.tlpLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpLayout.ColumnCount = 1
        Me.tlpLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.Controls.Add(Me.tlpTop, 0, 0)
        Me.tlpLayout.Controls.Add(Me.tlpCommandButtons, 0, 1)
        Me.tlpLayout.Location = New System.Drawing.Point(0, 0)
        Me.tlpLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpLayout.Name = "tlpLayout"
        Me.tlpLayout.RowCount = 2
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLayout.Size = New System.Drawing.Size(739, 416)
        Me.tlpLayout.TabIndex = 0
        '
        'tlpTop
        '
        Me.tlpTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpTop.ColumnCount = 2
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTop.Controls.Add(Me.tvVenaContacts, 0, 0)
        Me.tlpTop.Controls.Add(Me.tlpRight, 1, 0)
        Me.tlpTop.Location = New System.Drawing.Point(0, 0)
        Me.tlpTop.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 1
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTop.Size = New System.Drawing.Size(739, 384)
        Me.tlpTop.TabIndex = 0
        '
        'tvVenaContacts
        '
        Me.tvVenaContacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvVenaContacts.Location = New System.Drawing.Point(3, 8)
        Me.tvVenaContacts.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.tvVenaContacts.Name = "tvVenaContacts"
        Me.tvVenaContacts.Size = New System.Drawing.Size(194, 373)
        Me.tvVenaContacts.TabIndex = 0
        '
        'tlpRight
        '
        Me.tlpRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpRight.ColumnCount = 1
        Me.tlpRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.Controls.Add(Me.grpSummary, 0, 0)
        Me.tlpRight.Controls.Add(Me.grpRiskFactors, 0, 1)
        Me.tlpRight.Location = New System.Drawing.Point(200, 0)
        Me.tlpRight.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpRight.Name = "tlpRight"
        Me.tlpRight.RowCount = 2
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.tlpRight.Size = New System.Drawing.Size(539, 384)
        Me.tlpRight.TabIndex = 1
        '
        'grpSummary
        '
        Me.grpSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpSummary.Controls.Add(Me.rtbQuestionsAndAnswers)
        Me.grpSummary.Location = New System.Drawing.Point(3, 3)
        Me.grpSummary.Name = "grpSummary"
        Me.grpSummary.Size = New System.Drawing.Size(533, 253)
        Me.grpSummary.TabIndex = 0
        Me.grpSummary.TabStop = False
        Me.grpSummary.Text = "Summary of Selected Contact"
        '
        'rtbQuestionsAndAnswers
        '
        Me.rtbQuestionsAndAnswers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbQuestionsAndAnswers.Location = New System.Drawing.Point(6, 19)
        Me.rtbQuestionsAndAnswers.Name = "rtbQuestionsAndAnswers"
        Me.rtbQuestionsAndAnswers.ReadOnly = True
        Me.rtbQuestionsAndAnswers.Size = New System.Drawing.Size(521, 228)
        Me.rtbQuestionsAndAnswers.TabIndex = 0
        Me.rtbQuestionsAndAnswers.Text = ""
        '
        'grpRiskFactors
        '
        Me.grpRiskFactors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpRiskFactors.Controls.Add(Me.lstRiskFactors)
        Me.grpRiskFactors.Location = New System.Drawing.Point(3, 262)
        Me.grpRiskFactors.Name = "grpRiskFactors"
        Me.grpRiskFactors.Size = New System.Drawing.Size(533, 119)
        Me.grpRiskFactors.TabIndex = 1
        Me.grpRiskFactors.TabStop = False
        Me.grpRiskFactors.Text = "Risk Factors Assigned from the Selected Contact"
        '
        'lstRiskFactors
        '
        Me.lstRiskFactors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstRiskFactors.Location = New System.Drawing.Point(6, 19)
        Me.lstRiskFactors.Name = "lstRiskFactors"
        Me.lstRiskFactors.Size = New System.Drawing.Size(521, 95)
        Me.lstRiskFactors.TabIndex = 1
        '
        'tlpCommandButtons
        '
        Me.tlpCommandButtons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tlpCommandButtons.ColumnCount = 5
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tlpCommandButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.00001!))
        Me.tlpCommandButtons.Controls.Add(Me.btnAddContact, 1, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnEditContact, 2, 0)
        Me.tlpCommandButtons.Controls.Add(Me.btnDeleteContact, 3, 0)
        Me.tlpCommandButtons.Location = New System.Drawing.Point(0, 384)
        Me.tlpCommandButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpCommandButtons.Name = "tlpCommandButtons"
        Me.tlpCommandButtons.RowCount = 1
        Me.tlpCommandButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCommandButtons.Size = New System.Drawing.Size(739, 32)
        Me.tlpCommandButtons.TabIndex = 2
        '
        'btnAddContact
        '
        Me.btnAddContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddContact.Location = New System.Drawing.Point(147, 4)
        Me.btnAddContact.Name = "btnAddContact"
        Me.btnAddContact.Size = New System.Drawing.Size(144, 23)
        Me.btnAddContact.TabIndex = 0
        Me.btnAddContact.Text = "&Add Contact"
        '
        'btnEditContact
        '
        Me.btnEditContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditContact.Location = New System.Drawing.Point(297, 4)
        Me.btnEditContact.Name = "btnEditContact"
        Me.btnEditContact.Size = New System.Drawing.Size(144, 23)
        Me.btnEditContact.TabIndex = 1
        Me.btnEditContact.Text = "&Edit Contact"
        '
        'btnDeleteContact
        '
        Me.btnDeleteContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteContact.Location = New System.Drawing.Point(447, 4)
        Me.btnDeleteContact.Name = "btnDeleteContact"
        Me.btnDeleteContact.Size = New System.Drawing.Size(144, 23)
        Me.btnDeleteContact.TabIndex = 2
        Me.btnDeleteContact.Text = "&Delete Contact"
        '
        'ctlInterviewAgencyTab
        '
        Me.Controls.Add(Me.tlpLayout)
        Me.Name = "ctlInterviewAgencyTab"
        Me.Size = New System.Drawing.Size(739, 416)
        Me.tlpLayout.ResumeLayout(False)
        Me.tlpTop.ResumeLayout(False)
        Me.tlpRight.ResumeLayout(False)
        Me.grpSummary.ResumeLayout(False)
        Me.grpRiskFactors.ResumeLayout(False)
        Me.tlpCommandButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpLayout As WIC.Windows.Common.TableLayoutPanelControl

End Class
