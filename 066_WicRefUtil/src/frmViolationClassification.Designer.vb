<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViolationClassification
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblViolationClassification = New System.Windows.Forms.Label
        Me.txtViolationClassification = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.grp1stoccurrence = New System.Windows.Forms.GroupBox
        Me.txtSubsequentPeriod = New System.Windows.Forms.TextBox
        Me.txt1stOccurrenceDisqlength = New WIC.Windows.Common.UltraNumericEditorControl
        Me.ucc1stOccurrenceFineAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lblSubSequentPeriod = New System.Windows.Forms.Label
        Me.lbl1stoccurrenceInMonths = New System.Windows.Forms.Label
        Me.lbl1stoccurrenceIndays = New System.Windows.Forms.Label
        Me.rb1stOccurrenceDisqLength = New System.Windows.Forms.RadioButton
        Me.rb1stOccurrenceFineAmount = New System.Windows.Forms.RadioButton
        Me.lblFirstOccurrence = New System.Windows.Forms.Label
        Me.grp2ndoccurrence = New System.Windows.Forms.GroupBox
        Me.txt2ndOccurrenceDisqlength = New WIC.Windows.Common.UltraNumericEditorControl
        Me.ucc2ndOccurrenceFineAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lbl2ndoccurrenceIndays = New System.Windows.Forms.Label
        Me.rb2ndOccurrenceDisqLength = New System.Windows.Forms.RadioButton
        Me.rb2ndOccurrenceFineAmount = New System.Windows.Forms.RadioButton
        Me.lblSecondOccurrence = New System.Windows.Forms.Label
        Me.grp3rdoccurrence = New System.Windows.Forms.GroupBox
        Me.txt3rdOccurrenceDisqlength = New WIC.Windows.Common.UltraNumericEditorControl
        Me.ucc3rdOccurrenceFineAmount = New WIC.Windows.Common.UltraNumericEditorControl
        Me.lbl3rdoccurrenceIndays = New System.Windows.Forms.Label
        Me.rb3rdOccurrenceDisqLength = New System.Windows.Forms.RadioButton
        Me.rb3rdOccurrenceFineAmount = New System.Windows.Forms.RadioButton
        Me.lblThirdOccurrence = New System.Windows.Forms.Label
        Me.grp1stoccurrence.SuspendLayout()
        CType(Me.ucc1stOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp2ndoccurrence.SuspendLayout()
        CType(Me.ucc2ndOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp3rdoccurrence.SuspendLayout()
        CType(Me.ucc3rdOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(385, 252)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(466, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'lblViolationClassification
        '
        Me.lblViolationClassification.Location = New System.Drawing.Point(54, 30)
        Me.lblViolationClassification.Name = "lblViolationClassification"
        Me.lblViolationClassification.Size = New System.Drawing.Size(136, 13)
        Me.lblViolationClassification.TabIndex = 0
        Me.lblViolationClassification.Tag = "Violation Classification"
        Me.lblViolationClassification.Text = "Violation Classification"
        Me.lblViolationClassification.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtViolationClassification
        '
        Me.txtViolationClassification.Location = New System.Drawing.Point(196, 27)
        Me.txtViolationClassification.MaxLength = 1
        Me.txtViolationClassification.Name = "txtViolationClassification"
        Me.txtViolationClassification.Size = New System.Drawing.Size(63, 20)
        Me.txtViolationClassification.TabIndex = 1
        Me.txtViolationClassification.Tag = ""
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(343, 27)
        Me.txtDescription.MaxLength = 25
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(188, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = ""
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(277, 30)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Tag = "Violation Classification Description"
        Me.lblDescription.Text = "Description"
        '
        'grp1stoccurrence
        '
        Me.grp1stoccurrence.Controls.Add(Me.txtSubsequentPeriod)
        Me.grp1stoccurrence.Controls.Add(Me.txt1stOccurrenceDisqlength)
        Me.grp1stoccurrence.Controls.Add(Me.ucc1stOccurrenceFineAmount)
        Me.grp1stoccurrence.Controls.Add(Me.lblSubSequentPeriod)
        Me.grp1stoccurrence.Controls.Add(Me.lbl1stoccurrenceInMonths)
        Me.grp1stoccurrence.Controls.Add(Me.lbl1stoccurrenceIndays)
        Me.grp1stoccurrence.Controls.Add(Me.rb1stOccurrenceDisqLength)
        Me.grp1stoccurrence.Controls.Add(Me.rb1stOccurrenceFineAmount)
        Me.grp1stoccurrence.Controls.Add(Me.lblFirstOccurrence)
        Me.grp1stoccurrence.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grp1stoccurrence.Location = New System.Drawing.Point(12, 53)
        Me.grp1stoccurrence.Name = "grp1stoccurrence"
        Me.grp1stoccurrence.Size = New System.Drawing.Size(529, 74)
        Me.grp1stoccurrence.TabIndex = 4
        Me.grp1stoccurrence.TabStop = False
        '
        'txtSubsequentPeriod
        '
        Me.txtSubsequentPeriod.Location = New System.Drawing.Point(184, 42)
        Me.txtSubsequentPeriod.MaxLength = 2
        Me.txtSubsequentPeriod.Name = "txtSubsequentPeriod"
        Me.txtSubsequentPeriod.Size = New System.Drawing.Size(63, 20)
        Me.txtSubsequentPeriod.TabIndex = 7
        Me.txtSubsequentPeriod.Tag = ""
        '
        'txt1stOccurrenceDisqlength
        '
        Me.txt1stOccurrenceDisqlength.Location = New System.Drawing.Point(413, 15)
        Me.txt1stOccurrenceDisqlength.Size = New System.Drawing.Size(57, 20)
        Me.txt1stOccurrenceDisqlength.CausesValidation = False
        Me.txt1stOccurrenceDisqlength.MaskInput = "nnn"
        Me.txt1stOccurrenceDisqlength.MaxValue = 999
        Me.txt1stOccurrenceDisqlength.MinValue = 0
        Me.txt1stOccurrenceDisqlength.Nullable = True
        Me.txt1stOccurrenceDisqlength.NullText = String.Empty
        Me.txt1stOccurrenceDisqlength.Value = Nothing
        Me.txt1stOccurrenceDisqlength.Name = "txt1stOccurrenceDisqlength"
        Me.txt1stOccurrenceDisqlength.PromptChar = " "c
        Me.txt1stOccurrenceDisqlength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt1stOccurrenceDisqlength.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txt1stOccurrenceDisqlength.TabIndex = 4
        Me.txt1stOccurrenceDisqlength.Tag = ""
        '
        'ucc1stOccurrenceFineAmount
        '
        Me.ucc1stOccurrenceFineAmount.CausesValidation = False
        Me.ucc1stOccurrenceFineAmount.Location = New System.Drawing.Point(184, 15)
        Me.ucc1stOccurrenceFineAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.ucc1stOccurrenceFineAmount.MaskInput = "$n,nnn.nn"
        Me.ucc1stOccurrenceFineAmount.MaxValue = 9999.99
        Me.ucc1stOccurrenceFineAmount.MinValue = 0
        Me.ucc1stOccurrenceFineAmount.Name = "ucc1stOccurrenceFineAmount"
        Me.ucc1stOccurrenceFineAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ucc1stOccurrenceFineAmount.PromptChar = " "c
        Me.ucc1stOccurrenceFineAmount.Size = New System.Drawing.Size(63, 21)
        Me.ucc1stOccurrenceFineAmount.TabIndex = 3
        Me.ucc1stOccurrenceFineAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.ucc1stOccurrenceFineAmount.Tag = ""
        '
        'lblSubSequentPeriod
        '
        Me.lblSubSequentPeriod.Location = New System.Drawing.Point(71, 46)
        Me.lblSubSequentPeriod.Name = "lblSubSequentPeriod"
        Me.lblSubSequentPeriod.Size = New System.Drawing.Size(107, 13)
        Me.lblSubSequentPeriod.TabIndex = 6
        Me.lblSubSequentPeriod.Tag = "Subsequent Period in Months"
        Me.lblSubSequentPeriod.Text = "Subsequent Period"
        Me.lblSubSequentPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl1stoccurrenceInMonths
        '
        Me.lbl1stoccurrenceInMonths.AutoSize = True
        Me.lbl1stoccurrenceInMonths.Location = New System.Drawing.Point(256, 46)
        Me.lbl1stoccurrenceInMonths.Name = "lbl1stoccurrenceInMonths"
        Me.lbl1stoccurrenceInMonths.Size = New System.Drawing.Size(54, 13)
        Me.lbl1stoccurrenceInMonths.TabIndex = 8
        Me.lbl1stoccurrenceInMonths.Text = "In Months"
        '
        'lbl1stoccurrenceIndays
        '
        Me.lbl1stoccurrenceIndays.AutoSize = True
        Me.lbl1stoccurrenceIndays.Location = New System.Drawing.Point(476, 18)
        Me.lbl1stoccurrenceIndays.Name = "lbl1stoccurrenceIndays"
        Me.lbl1stoccurrenceIndays.Size = New System.Drawing.Size(43, 13)
        Me.lbl1stoccurrenceIndays.TabIndex = 5
        Me.lbl1stoccurrenceIndays.Text = "In Days"
        '
        'rb1stOccurrenceDisqLength
        '
        Me.rb1stOccurrenceDisqLength.AutoSize = True
        Me.rb1stOccurrenceDisqLength.Location = New System.Drawing.Point(275, 17)
        Me.rb1stOccurrenceDisqLength.Name = "rb1stOccurrenceDisqLength"
        Me.rb1stOccurrenceDisqLength.Size = New System.Drawing.Size(132, 17)
        Me.rb1stOccurrenceDisqLength.TabIndex = 2
        Me.rb1stOccurrenceDisqLength.TabStop = True
        Me.rb1stOccurrenceDisqLength.Tag = "1st occurrence Disqualification Length"
        Me.rb1stOccurrenceDisqLength.Text = "Disqualification Length"
        Me.rb1stOccurrenceDisqLength.UseVisualStyleBackColor = True
        '
        'rb1stOccurrenceFineAmount
        '
        Me.rb1stOccurrenceFineAmount.Location = New System.Drawing.Point(94, 17)
        Me.rb1stOccurrenceFineAmount.Name = "rb1stOccurrenceFineAmount"
        Me.rb1stOccurrenceFineAmount.Size = New System.Drawing.Size(93, 17)
        Me.rb1stOccurrenceFineAmount.TabIndex = 1
        Me.rb1stOccurrenceFineAmount.TabStop = True
        Me.rb1stOccurrenceFineAmount.Tag = "1st occurrence Fine Amount"
        Me.rb1stOccurrenceFineAmount.Text = "Fine Amount"
        Me.rb1stOccurrenceFineAmount.UseVisualStyleBackColor = True
        '
        'lblFirstOccurrence
        '
        Me.lblFirstOccurrence.AutoSize = True
        Me.lblFirstOccurrence.Location = New System.Drawing.Point(10, 19)
        Me.lblFirstOccurrence.Name = "lblFirstOccurrence"
        Me.lblFirstOccurrence.Size = New System.Drawing.Size(80, 13)
        Me.lblFirstOccurrence.TabIndex = 0
        Me.lblFirstOccurrence.Text = "1st Occurrence"
        '
        'grp2ndoccurrence
        '
        Me.grp2ndoccurrence.Controls.Add(Me.txt2ndOccurrenceDisqlength)
        Me.grp2ndoccurrence.Controls.Add(Me.ucc2ndOccurrenceFineAmount)
        Me.grp2ndoccurrence.Controls.Add(Me.lbl2ndoccurrenceIndays)
        Me.grp2ndoccurrence.Controls.Add(Me.rb2ndOccurrenceDisqLength)
        Me.grp2ndoccurrence.Controls.Add(Me.rb2ndOccurrenceFineAmount)
        Me.grp2ndoccurrence.Controls.Add(Me.lblSecondOccurrence)
        Me.grp2ndoccurrence.Location = New System.Drawing.Point(12, 133)
        Me.grp2ndoccurrence.Name = "grp2ndoccurrence"
        Me.grp2ndoccurrence.Size = New System.Drawing.Size(529, 50)
        Me.grp2ndoccurrence.TabIndex = 5
        Me.grp2ndoccurrence.TabStop = False
        '
        'txt2ndOccurrenceDisqlength
        '
        Me.txt2ndOccurrenceDisqlength.Location = New System.Drawing.Point(413, 19)
        Me.txt2ndOccurrenceDisqlength.Size = New System.Drawing.Size(57, 20)
        Me.txt2ndOccurrenceDisqlength.CausesValidation = False
        Me.txt2ndOccurrenceDisqlength.MaskInput = "nnn"
        Me.txt2ndOccurrenceDisqlength.MaxValue = 999
        Me.txt2ndOccurrenceDisqlength.MinValue = 0
        Me.txt2ndOccurrenceDisqlength.Nullable = True
        Me.txt2ndOccurrenceDisqlength.Value = Nothing
        Me.txt2ndOccurrenceDisqlength.Name = "txt2ndOccurrenceDisqlength"
        Me.txt2ndOccurrenceDisqlength.PromptChar = " "c
        Me.txt2ndOccurrenceDisqlength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt2ndOccurrenceDisqlength.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txt2ndOccurrenceDisqlength.TabIndex = 4
        Me.txt2ndOccurrenceDisqlength.Tag = ""
        '
        'ucc2ndOccurrenceFineAmount
        '
        Me.ucc2ndOccurrenceFineAmount.CausesValidation = False
        Me.ucc2ndOccurrenceFineAmount.Location = New System.Drawing.Point(184, 19)
        Me.ucc2ndOccurrenceFineAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.ucc2ndOccurrenceFineAmount.MaskInput = "$n,nnn.nn"
        Me.ucc2ndOccurrenceFineAmount.MaxValue = 9999.99
        Me.ucc2ndOccurrenceFineAmount.MinValue = 0
        Me.ucc2ndOccurrenceFineAmount.Name = "ucc2ndOccurrenceFineAmount"
        Me.ucc2ndOccurrenceFineAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ucc2ndOccurrenceFineAmount.PromptChar = " "c
        Me.ucc2ndOccurrenceFineAmount.Size = New System.Drawing.Size(63, 21)
        Me.ucc2ndOccurrenceFineAmount.TabIndex = 3
        Me.ucc2ndOccurrenceFineAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.ucc2ndOccurrenceFineAmount.Tag = ""
        '
        'lbl2ndoccurrenceIndays
        '
        Me.lbl2ndoccurrenceIndays.AutoSize = True
        Me.lbl2ndoccurrenceIndays.Location = New System.Drawing.Point(476, 23)
        Me.lbl2ndoccurrenceIndays.Name = "lbl2ndoccurrenceIndays"
        Me.lbl2ndoccurrenceIndays.Size = New System.Drawing.Size(43, 13)
        Me.lbl2ndoccurrenceIndays.TabIndex = 5
        Me.lbl2ndoccurrenceIndays.Text = "In Days"
        '
        'rb2ndOccurrenceDisqLength
        '
        Me.rb2ndOccurrenceDisqLength.AutoSize = True
        Me.rb2ndOccurrenceDisqLength.Location = New System.Drawing.Point(275, 21)
        Me.rb2ndOccurrenceDisqLength.Name = "rb2ndOccurrenceDisqLength"
        Me.rb2ndOccurrenceDisqLength.Size = New System.Drawing.Size(132, 17)
        Me.rb2ndOccurrenceDisqLength.TabIndex = 2
        Me.rb2ndOccurrenceDisqLength.TabStop = True
        Me.rb2ndOccurrenceDisqLength.Tag = "2nd occurrence Disqualification Length"
        Me.rb2ndOccurrenceDisqLength.Text = "Disqualification Length"
        Me.rb2ndOccurrenceDisqLength.UseVisualStyleBackColor = True
        '
        'rb2ndOccurrenceFineAmount
        '
        Me.rb2ndOccurrenceFineAmount.Location = New System.Drawing.Point(94, 21)
        Me.rb2ndOccurrenceFineAmount.Name = "rb2ndOccurrenceFineAmount"
        Me.rb2ndOccurrenceFineAmount.Size = New System.Drawing.Size(93, 17)
        Me.rb2ndOccurrenceFineAmount.TabIndex = 1
        Me.rb2ndOccurrenceFineAmount.TabStop = True
        Me.rb2ndOccurrenceFineAmount.Tag = "2nd occurrence Fine Amount"
        Me.rb2ndOccurrenceFineAmount.Text = "Fine Amount"
        Me.rb2ndOccurrenceFineAmount.UseVisualStyleBackColor = True
        '
        'lblSecondOccurrence
        '
        Me.lblSecondOccurrence.AutoSize = True
        Me.lblSecondOccurrence.Location = New System.Drawing.Point(10, 23)
        Me.lblSecondOccurrence.Name = "lblSecondOccurrence"
        Me.lblSecondOccurrence.Size = New System.Drawing.Size(84, 13)
        Me.lblSecondOccurrence.TabIndex = 0
        Me.lblSecondOccurrence.Text = "2nd Occurrence"
        '
        'grp3rdoccurrence
        '
        Me.grp3rdoccurrence.Controls.Add(Me.txt3rdOccurrenceDisqlength)
        Me.grp3rdoccurrence.Controls.Add(Me.ucc3rdOccurrenceFineAmount)
        Me.grp3rdoccurrence.Controls.Add(Me.lbl3rdoccurrenceIndays)
        Me.grp3rdoccurrence.Controls.Add(Me.rb3rdOccurrenceDisqLength)
        Me.grp3rdoccurrence.Controls.Add(Me.rb3rdOccurrenceFineAmount)
        Me.grp3rdoccurrence.Controls.Add(Me.lblThirdOccurrence)
        Me.grp3rdoccurrence.Location = New System.Drawing.Point(12, 189)
        Me.grp3rdoccurrence.Name = "grp3rdoccurrence"
        Me.grp3rdoccurrence.Size = New System.Drawing.Size(529, 50)
        Me.grp3rdoccurrence.TabIndex = 6
        Me.grp3rdoccurrence.TabStop = False
        '
        'txt3rdOccurrenceDisqlength
        '
        Me.txt3rdOccurrenceDisqlength.Location = New System.Drawing.Point(413, 19)
        Me.txt3rdOccurrenceDisqlength.Size = New System.Drawing.Size(57, 20)
        Me.txt3rdOccurrenceDisqlength.CausesValidation = False
        Me.txt3rdOccurrenceDisqlength.MaskInput = "nnn"
        Me.txt3rdOccurrenceDisqlength.MaxValue = 999
        Me.txt3rdOccurrenceDisqlength.MinValue = 0
        Me.txt3rdOccurrenceDisqlength.Nullable = True
        Me.txt3rdOccurrenceDisqlength.Value = Nothing
        Me.txt3rdOccurrenceDisqlength.Name = "txt3rdOccurrenceDisqlength"
        Me.txt3rdOccurrenceDisqlength.PromptChar = " "c
        Me.txt3rdOccurrenceDisqlength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt3rdOccurrenceDisqlength.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.txt3rdOccurrenceDisqlength.TabIndex = 4
        Me.txt3rdOccurrenceDisqlength.Tag = ""
        '
        'ucc3rdOccurrenceFineAmount
        '
        Me.ucc3rdOccurrenceFineAmount.CausesValidation = False
        Me.ucc3rdOccurrenceFineAmount.Location = New System.Drawing.Point(184, 19)
        Me.ucc3rdOccurrenceFineAmount.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludePromptChars
        Me.ucc3rdOccurrenceFineAmount.MaskInput = "$n,nnn.nn"
        Me.ucc3rdOccurrenceFineAmount.MaxValue = 9999.99
        Me.ucc3rdOccurrenceFineAmount.MinValue = 0
        Me.ucc3rdOccurrenceFineAmount.Name = "ucc3rdOccurrenceFineAmount"
        Me.ucc3rdOccurrenceFineAmount.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ucc3rdOccurrenceFineAmount.PromptChar = " "c
        Me.ucc3rdOccurrenceFineAmount.Size = New System.Drawing.Size(63, 21)
        Me.ucc3rdOccurrenceFineAmount.TabIndex = 3
        Me.ucc3rdOccurrenceFineAmount.TabNavigation = Infragistics.Win.UltraWinMaskedEdit.MaskedEditTabNavigation.NextControl
        Me.ucc3rdOccurrenceFineAmount.Tag = ""
        '
        'lbl3rdoccurrenceIndays
        '
        Me.lbl3rdoccurrenceIndays.AutoSize = True
        Me.lbl3rdoccurrenceIndays.Location = New System.Drawing.Point(476, 23)
        Me.lbl3rdoccurrenceIndays.Name = "lbl3rdoccurrenceIndays"
        Me.lbl3rdoccurrenceIndays.Size = New System.Drawing.Size(43, 13)
        Me.lbl3rdoccurrenceIndays.TabIndex = 5
        Me.lbl3rdoccurrenceIndays.Text = "In Days"
        '
        'rb3rdOccurrenceDisqLength
        '
        Me.rb3rdOccurrenceDisqLength.AutoSize = True
        Me.rb3rdOccurrenceDisqLength.Location = New System.Drawing.Point(275, 21)
        Me.rb3rdOccurrenceDisqLength.Name = "rb3rdOccurrenceDisqLength"
        Me.rb3rdOccurrenceDisqLength.Size = New System.Drawing.Size(132, 17)
        Me.rb3rdOccurrenceDisqLength.TabIndex = 2
        Me.rb3rdOccurrenceDisqLength.TabStop = True
        Me.rb3rdOccurrenceDisqLength.Tag = "3rd occurrence Disqualification Length"
        Me.rb3rdOccurrenceDisqLength.Text = "Disqualification Length"
        Me.rb3rdOccurrenceDisqLength.UseVisualStyleBackColor = True
        '
        'rb3rdOccurrenceFineAmount
        '
        Me.rb3rdOccurrenceFineAmount.Location = New System.Drawing.Point(94, 21)
        Me.rb3rdOccurrenceFineAmount.Name = "rb3rdOccurrenceFineAmount"
        Me.rb3rdOccurrenceFineAmount.Size = New System.Drawing.Size(93, 17)
        Me.rb3rdOccurrenceFineAmount.TabIndex = 1
        Me.rb3rdOccurrenceFineAmount.TabStop = True
        Me.rb3rdOccurrenceFineAmount.Tag = "3rd occurrence Fine Amount"
        Me.rb3rdOccurrenceFineAmount.Text = "Fine Amount"
        Me.rb3rdOccurrenceFineAmount.UseVisualStyleBackColor = True
        '
        'lblThirdOccurrence
        '
        Me.lblThirdOccurrence.AutoSize = True
        Me.lblThirdOccurrence.Location = New System.Drawing.Point(10, 23)
        Me.lblThirdOccurrence.Name = "lblThirdOccurrence"
        Me.lblThirdOccurrence.Size = New System.Drawing.Size(81, 13)
        Me.lblThirdOccurrence.TabIndex = 0
        Me.lblThirdOccurrence.Text = "3rd Occurrence"
        '
        'frmViolationClassification
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(553, 287)
        Me.Controls.Add(Me.grp3rdoccurrence)
        Me.Controls.Add(Me.grp2ndoccurrence)
        Me.Controls.Add(Me.grp1stoccurrence)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtViolationClassification)
        Me.Controls.Add(Me.lblViolationClassification)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViolationClassification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Violation Classification Detail"
        Me.grp1stoccurrence.ResumeLayout(False)
        Me.grp1stoccurrence.PerformLayout()
        CType(Me.ucc1stOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp2ndoccurrence.ResumeLayout(False)
        Me.grp2ndoccurrence.PerformLayout()
        CType(Me.ucc2ndOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp3rdoccurrence.ResumeLayout(False)
        Me.grp3rdoccurrence.PerformLayout()
        CType(Me.ucc3rdOccurrenceFineAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblViolationClassification As System.Windows.Forms.Label
    Friend WithEvents txtViolationClassification As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents grp1stoccurrence As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubSequentPeriod As System.Windows.Forms.Label
    Friend WithEvents lbl1stoccurrenceInMonths As System.Windows.Forms.Label
    Friend WithEvents lbl1stoccurrenceIndays As System.Windows.Forms.Label
    Friend WithEvents rb1stOccurrenceDisqLength As System.Windows.Forms.RadioButton
    Friend WithEvents rb1stOccurrenceFineAmount As System.Windows.Forms.RadioButton
    Friend WithEvents lblFirstOccurrence As System.Windows.Forms.Label
    Friend WithEvents grp2ndoccurrence As System.Windows.Forms.GroupBox
    Friend WithEvents lbl2ndoccurrenceIndays As System.Windows.Forms.Label
    Friend WithEvents rb2ndOccurrenceDisqLength As System.Windows.Forms.RadioButton
    Friend WithEvents rb2ndOccurrenceFineAmount As System.Windows.Forms.RadioButton
    Friend WithEvents lblSecondOccurrence As System.Windows.Forms.Label
    Friend WithEvents grp3rdoccurrence As System.Windows.Forms.GroupBox
    Friend WithEvents lbl3rdoccurrenceIndays As System.Windows.Forms.Label
    Friend WithEvents rb3rdOccurrenceDisqLength As System.Windows.Forms.RadioButton
    Friend WithEvents rb3rdOccurrenceFineAmount As System.Windows.Forms.RadioButton
    Friend WithEvents lblThirdOccurrence As System.Windows.Forms.Label
    Friend WithEvents ucc1stOccurrenceFineAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents ucc2ndOccurrenceFineAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents ucc3rdOccurrenceFineAmount As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents txt1stOccurrenceDisqlength As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents txtSubsequentPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txt2ndOccurrenceDisqlength As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents txt3rdOccurrenceDisqlength As WIC.Windows.Common.UltraNumericEditorControl
End Class
