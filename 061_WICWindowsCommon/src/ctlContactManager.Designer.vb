<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlContactManager
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tblMain = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.PnlTelephone = New System.Windows.Forms.Panel
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.mtbTelephone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.PnlCellPhone = New System.Windows.Forms.Panel
        Me.mtbCellPhone = New WIC.Windows.Common.UltraMaskedEditControl
        Me.lblCellPhone = New System.Windows.Forms.Label
        Me.PnlFax = New System.Windows.Forms.Panel
        Me.lblFaxLine = New System.Windows.Forms.Label
        Me.mtbFaxLine = New WIC.Windows.Common.UltraMaskedEditControl
        Me.PnlExt = New System.Windows.Forms.Panel
        Me.lblExt = New System.Windows.Forms.Label
        Me.txtExtension = New System.Windows.Forms.TextBox
        Me.PnlContactType = New System.Windows.Forms.Panel
        Me.lblContactTypeVal = New System.Windows.Forms.Label
        Me.lblContactType = New System.Windows.Forms.Label
        Me.pnlEmailAddress2 = New System.Windows.Forms.Panel
        Me.lblEMailAddress2 = New System.Windows.Forms.Label
        Me.pnlEmailAddress1 = New System.Windows.Forms.Panel
        Me.lblEMailAddress1 = New System.Windows.Forms.Label
        Me.tblNameParts = New System.Windows.Forms.TableLayoutPanel
        Me.pnlTitle = New System.Windows.Forms.Panel
        Me.lblContactTitle = New System.Windows.Forms.Label
        Me.cboTitle = New System.Windows.Forms.ComboBox
        Me.pnlSalutation = New System.Windows.Forms.Panel
        Me.lblSalutation = New System.Windows.Forms.Label
        Me.cboSalutation = New System.Windows.Forms.ComboBox
        Me.pnlFirstName = New System.Windows.Forms.Panel
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.pnlMiddleName = New System.Windows.Forms.Panel
        Me.lblMiddleName = New System.Windows.Forms.Label
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.pnlLastName = New System.Windows.Forms.Panel
        Me.lblLastName = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.pnlSuffix = New System.Windows.Forms.Panel
        Me.lblSuffix = New System.Windows.Forms.Label
        Me.cboSuffix = New System.Windows.Forms.ComboBox
        Me.pnlDOB = New System.Windows.Forms.Panel
        Me.lblDateOfBirth = New System.Windows.Forms.Label
        Me.uccDateOfBirth = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.pnlSSN = New System.Windows.Forms.Panel
        Me.lblSSN = New System.Windows.Forms.Label
        Me.mtbSSN = New System.Windows.Forms.MaskedTextBox
        Me.grpWICStores = New System.Windows.Forms.GroupBox
        Me.txtNumberNonWICStores = New System.Windows.Forms.TextBox
        Me.lblNumberNonWICStores = New System.Windows.Forms.Label
        Me.txtNumberWICStores = New System.Windows.Forms.TextBox
        Me.lblNumberWICStores = New System.Windows.Forms.Label
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnLookup = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.txtEMailAddress2 = New WIC.Windows.Common.MaskableTextBox
        Me.txtEMailAddress1 = New WIC.Windows.Common.MaskableTextBox
        Me.tblMain.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PnlTelephone.SuspendLayout()
        Me.PnlCellPhone.SuspendLayout()
        Me.PnlFax.SuspendLayout()
        Me.PnlExt.SuspendLayout()
        Me.PnlContactType.SuspendLayout()
        Me.pnlEmailAddress2.SuspendLayout()
        Me.pnlEmailAddress1.SuspendLayout()
        Me.tblNameParts.SuspendLayout()
        Me.pnlTitle.SuspendLayout()
        Me.pnlSalutation.SuspendLayout()
        Me.pnlFirstName.SuspendLayout()
        Me.pnlMiddleName.SuspendLayout()
        Me.pnlLastName.SuspendLayout()
        Me.pnlSuffix.SuspendLayout()
        Me.pnlDOB.SuspendLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSSN.SuspendLayout()
        Me.grpWICStores.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(139, 3)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(219, 3)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'tblMain
        '
        Me.tblMain.AutoSize = True
        Me.tblMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblMain.ColumnCount = 1
        Me.tblMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMain.Controls.Add(Me.TableLayoutPanel3, 0, 4)
        Me.tblMain.Controls.Add(Me.PnlContactType, 0, 1)
        Me.tblMain.Controls.Add(Me.pnlEmailAddress2, 0, 5)
        Me.tblMain.Controls.Add(Me.pnlEmailAddress1, 0, 4)
        Me.tblMain.Controls.Add(Me.tblNameParts, 0, 3)
        Me.tblMain.Controls.Add(Me.grpWICStores, 0, 5)
        Me.tblMain.Controls.Add(Me.pnlButtons, 0, 0)
        Me.tblMain.Location = New System.Drawing.Point(8, 8)
        Me.tblMain.Name = "tblMain"
        Me.tblMain.RowCount = 1
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblMain.Size = New System.Drawing.Size(325, 526)
        Me.tblMain.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.Controls.Add(Me.PnlTelephone, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.PnlCellPhone, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.PnlFax, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.PnlExt, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 311)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(319, 93)
        Me.TableLayoutPanel3.TabIndex = 11
        '
        'PnlTelephone
        '
        Me.PnlTelephone.AutoSize = True
        Me.PnlTelephone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlTelephone.Controls.Add(Me.lblTelephone)
        Me.PnlTelephone.Controls.Add(Me.mtbTelephone)
        Me.PnlTelephone.Location = New System.Drawing.Point(3, 3)
        Me.PnlTelephone.Name = "PnlTelephone"
        Me.PnlTelephone.Size = New System.Drawing.Size(175, 24)
        Me.PnlTelephone.TabIndex = 7
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(17, -2)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(62, 23)
        Me.lblTelephone.TabIndex = 1
        Me.lblTelephone.Text = "Telephone"
        Me.lblTelephone.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'mtbTelephone
        '
        Me.mtbTelephone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mtbTelephone.InputMask = "999-999-9999"
        Me.mtbTelephone.Location = New System.Drawing.Point(86, 1)
        Me.mtbTelephone.Name = "mtbTelephone"
        Me.mtbTelephone.Size = New System.Drawing.Size(86, 20)
        Me.mtbTelephone.TabIndex = 0
        Me.mtbTelephone.Tag = "Telephone"
        Me.mtbTelephone.Text = "--"
        '
        'PnlCellPhone
        '
        Me.PnlCellPhone.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlCellPhone.Controls.Add(Me.mtbCellPhone)
        Me.PnlCellPhone.Controls.Add(Me.lblCellPhone)
        Me.PnlCellPhone.Location = New System.Drawing.Point(3, 33)
        Me.PnlCellPhone.Name = "PnlCellPhone"
        Me.PnlCellPhone.Size = New System.Drawing.Size(175, 23)
        Me.PnlCellPhone.TabIndex = 8
        '
        'mtbCellPhone
        '
        Me.mtbCellPhone.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mtbCellPhone.InputMask = "999-999-9999"
        Me.mtbCellPhone.Location = New System.Drawing.Point(86, 1)
        Me.mtbCellPhone.Name = "mtbCellPhone"
        Me.mtbCellPhone.Size = New System.Drawing.Size(86, 20)
        Me.mtbCellPhone.TabIndex = 0
        Me.mtbCellPhone.Tag = "Cell Phone"
        Me.mtbCellPhone.Text = "--"
        '
        'lblCellPhone
        '
        Me.lblCellPhone.Location = New System.Drawing.Point(17, -2)
        Me.lblCellPhone.Name = "lblCellPhone"
        Me.lblCellPhone.Size = New System.Drawing.Size(62, 23)
        Me.lblCellPhone.TabIndex = 1
        Me.lblCellPhone.Text = "Cell Phone"
        Me.lblCellPhone.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PnlFax
        '
        Me.PnlFax.AutoSize = True
        Me.PnlFax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlFax.Controls.Add(Me.lblFaxLine)
        Me.PnlFax.Controls.Add(Me.mtbFaxLine)
        Me.PnlFax.Location = New System.Drawing.Point(3, 62)
        Me.PnlFax.Name = "PnlFax"
        Me.PnlFax.Size = New System.Drawing.Size(175, 28)
        Me.PnlFax.TabIndex = 9
        '
        'lblFaxLine
        '
        Me.lblFaxLine.Location = New System.Drawing.Point(17, 2)
        Me.lblFaxLine.Name = "lblFaxLine"
        Me.lblFaxLine.Size = New System.Drawing.Size(62, 23)
        Me.lblFaxLine.TabIndex = 1
        Me.lblFaxLine.Text = "Fax"
        Me.lblFaxLine.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'mtbFaxLine
        '
        Me.mtbFaxLine.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Text
        Me.mtbFaxLine.InputMask = "999-999-9999"
        Me.mtbFaxLine.Location = New System.Drawing.Point(86, 5)
        Me.mtbFaxLine.Name = "mtbFaxLine"
        Me.mtbFaxLine.Size = New System.Drawing.Size(86, 20)
        Me.mtbFaxLine.TabIndex = 0
        Me.mtbFaxLine.Tag = "Fax"
        Me.mtbFaxLine.Text = "--"
        '
        'PnlExt
        '
        Me.PnlExt.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlExt.Controls.Add(Me.lblExt)
        Me.PnlExt.Controls.Add(Me.txtExtension)
        Me.PnlExt.Location = New System.Drawing.Point(184, 3)
        Me.PnlExt.Name = "PnlExt"
        Me.PnlExt.Size = New System.Drawing.Size(100, 23)
        Me.PnlExt.TabIndex = 1
        '
        'lblExt
        '
        Me.lblExt.AutoSize = True
        Me.lblExt.Location = New System.Drawing.Point(9, 6)
        Me.lblExt.Name = "lblExt"
        Me.lblExt.Size = New System.Drawing.Size(22, 13)
        Me.lblExt.TabIndex = 2
        Me.lblExt.Text = "Ext"
        Me.lblExt.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtExtension
        '
        Me.txtExtension.Location = New System.Drawing.Point(36, 0)
        Me.txtExtension.MaxLength = 8
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(60, 20)
        Me.txtExtension.TabIndex = 0
        Me.txtExtension.Tag = "Extension"
        '
        'PnlContactType
        '
        Me.PnlContactType.Controls.Add(Me.lblContactTypeVal)
        Me.PnlContactType.Controls.Add(Me.lblContactType)
        Me.PnlContactType.Location = New System.Drawing.Point(3, 29)
        Me.PnlContactType.Name = "PnlContactType"
        Me.PnlContactType.Size = New System.Drawing.Size(319, 23)
        Me.PnlContactType.TabIndex = 10
        '
        'lblContactTypeVal
        '
        Me.lblContactTypeVal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblContactTypeVal.Location = New System.Drawing.Point(90, 4)
        Me.lblContactTypeVal.Name = "lblContactTypeVal"
        Me.lblContactTypeVal.Size = New System.Drawing.Size(216, 16)
        Me.lblContactTypeVal.TabIndex = 0
        Me.lblContactTypeVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactType
        '
        Me.lblContactType.Location = New System.Drawing.Point(6, -3)
        Me.lblContactType.Name = "lblContactType"
        Me.lblContactType.Size = New System.Drawing.Size(76, 23)
        Me.lblContactType.TabIndex = 1
        Me.lblContactType.Text = "Contact Type"
        Me.lblContactType.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pnlEmailAddress2
        '
        Me.pnlEmailAddress2.AutoSize = True
        Me.pnlEmailAddress2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlEmailAddress2.Controls.Add(Me.lblEMailAddress2)
        Me.pnlEmailAddress2.Controls.Add(Me.txtEMailAddress2)
        Me.pnlEmailAddress2.Location = New System.Drawing.Point(3, 439)
        Me.pnlEmailAddress2.Name = "pnlEmailAddress2"
        Me.pnlEmailAddress2.Size = New System.Drawing.Size(313, 19)
        Me.pnlEmailAddress2.TabIndex = 12
        '
        'lblEMailAddress2
        '
        Me.lblEMailAddress2.Location = New System.Drawing.Point(3, 0)
        Me.lblEMailAddress2.Name = "lblEMailAddress2"
        Me.lblEMailAddress2.Size = New System.Drawing.Size(83, 16)
        Me.lblEMailAddress2.TabIndex = 2
        Me.lblEMailAddress2.Text = "Email Address 2"
        Me.lblEMailAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlEmailAddress1
        '
        Me.pnlEmailAddress1.AutoSize = True
        Me.pnlEmailAddress1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlEmailAddress1.Controls.Add(Me.lblEMailAddress1)
        Me.pnlEmailAddress1.Controls.Add(Me.txtEMailAddress1)
        Me.pnlEmailAddress1.Location = New System.Drawing.Point(3, 410)
        Me.pnlEmailAddress1.Name = "pnlEmailAddress1"
        Me.pnlEmailAddress1.Size = New System.Drawing.Size(313, 23)
        Me.pnlEmailAddress1.TabIndex = 11
        '
        'lblEMailAddress1
        '
        Me.lblEMailAddress1.Location = New System.Drawing.Point(1, -3)
        Me.lblEMailAddress1.Name = "lblEMailAddress1"
        Me.lblEMailAddress1.Size = New System.Drawing.Size(85, 23)
        Me.lblEMailAddress1.TabIndex = 1
        Me.lblEMailAddress1.Text = "E-mail"
        Me.lblEMailAddress1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'tblNameParts
        '
        Me.tblNameParts.AutoSize = True
        Me.tblNameParts.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblNameParts.ColumnCount = 1
        Me.tblNameParts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblNameParts.Controls.Add(Me.pnlTitle, 0, 0)
        Me.tblNameParts.Controls.Add(Me.pnlSalutation, 0, 1)
        Me.tblNameParts.Controls.Add(Me.pnlFirstName, 0, 2)
        Me.tblNameParts.Controls.Add(Me.pnlMiddleName, 0, 3)
        Me.tblNameParts.Controls.Add(Me.pnlLastName, 0, 4)
        Me.tblNameParts.Controls.Add(Me.pnlSuffix, 0, 5)
        Me.tblNameParts.Controls.Add(Me.pnlDOB, 0, 6)
        Me.tblNameParts.Controls.Add(Me.pnlSSN, 0, 7)
        Me.tblNameParts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblNameParts.Location = New System.Drawing.Point(0, 55)
        Me.tblNameParts.Margin = New System.Windows.Forms.Padding(0)
        Me.tblNameParts.Name = "tblNameParts"
        Me.tblNameParts.RowCount = 8
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tblNameParts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblNameParts.Size = New System.Drawing.Size(325, 253)
        Me.tblNameParts.TabIndex = 6
        '
        'pnlTitle
        '
        Me.pnlTitle.AutoSize = True
        Me.pnlTitle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTitle.Controls.Add(Me.lblContactTitle)
        Me.pnlTitle.Controls.Add(Me.cboTitle)
        Me.pnlTitle.Location = New System.Drawing.Point(3, 3)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(275, 30)
        Me.pnlTitle.TabIndex = 0
        '
        'lblContactTitle
        '
        Me.lblContactTitle.Location = New System.Drawing.Point(6, 4)
        Me.lblContactTitle.Name = "lblContactTitle"
        Me.lblContactTitle.Size = New System.Drawing.Size(76, 23)
        Me.lblContactTitle.TabIndex = 1
        Me.lblContactTitle.Text = "Title"
        Me.lblContactTitle.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboTitle
        '
        Me.cboTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTitle.FormattingEnabled = True
        Me.cboTitle.Location = New System.Drawing.Point(90, 6)
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.Size = New System.Drawing.Size(182, 21)
        Me.cboTitle.TabIndex = 0
        Me.cboTitle.Tag = "Title"
        '
        'pnlSalutation
        '
        Me.pnlSalutation.AutoSize = True
        Me.pnlSalutation.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlSalutation.Controls.Add(Me.lblSalutation)
        Me.pnlSalutation.Controls.Add(Me.cboSalutation)
        Me.pnlSalutation.Location = New System.Drawing.Point(3, 39)
        Me.pnlSalutation.Name = "pnlSalutation"
        Me.pnlSalutation.Size = New System.Drawing.Size(154, 26)
        Me.pnlSalutation.TabIndex = 1
        '
        'lblSalutation
        '
        Me.lblSalutation.Location = New System.Drawing.Point(10, 0)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(76, 23)
        Me.lblSalutation.TabIndex = 1
        Me.lblSalutation.Text = "Salutation"
        Me.lblSalutation.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboSalutation
        '
        Me.cboSalutation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSalutation.FormattingEnabled = True
        Me.cboSalutation.Location = New System.Drawing.Point(90, 2)
        Me.cboSalutation.Name = "cboSalutation"
        Me.cboSalutation.Size = New System.Drawing.Size(61, 21)
        Me.cboSalutation.TabIndex = 0
        Me.cboSalutation.Tag = "Salutation"
        '
        'pnlFirstName
        '
        Me.pnlFirstName.AutoSize = True
        Me.pnlFirstName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlFirstName.Controls.Add(Me.lblFirstName)
        Me.pnlFirstName.Controls.Add(Me.txtFirstName)
        Me.pnlFirstName.Location = New System.Drawing.Point(3, 71)
        Me.pnlFirstName.Name = "pnlFirstName"
        Me.pnlFirstName.Size = New System.Drawing.Size(277, 26)
        Me.pnlFirstName.TabIndex = 2
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(10, 0)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(76, 23)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(90, 3)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(184, 20)
        Me.txtFirstName.TabIndex = 0
        Me.txtFirstName.Tag = "FirstName"
        '
        'pnlMiddleName
        '
        Me.pnlMiddleName.AutoSize = True
        Me.pnlMiddleName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMiddleName.Controls.Add(Me.lblMiddleName)
        Me.pnlMiddleName.Controls.Add(Me.txtMiddleName)
        Me.pnlMiddleName.Location = New System.Drawing.Point(3, 103)
        Me.pnlMiddleName.Name = "pnlMiddleName"
        Me.pnlMiddleName.Size = New System.Drawing.Size(118, 26)
        Me.pnlMiddleName.TabIndex = 3
        '
        'lblMiddleName
        '
        Me.lblMiddleName.Location = New System.Drawing.Point(10, 0)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(76, 23)
        Me.lblMiddleName.TabIndex = 1
        Me.lblMiddleName.Text = "MI"
        Me.lblMiddleName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(90, 3)
        Me.txtMiddleName.MaxLength = 1
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(25, 20)
        Me.txtMiddleName.TabIndex = 0
        Me.txtMiddleName.Tag = "MI"
        '
        'pnlLastName
        '
        Me.pnlLastName.AutoSize = True
        Me.pnlLastName.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlLastName.Controls.Add(Me.lblLastName)
        Me.pnlLastName.Controls.Add(Me.txtLastName)
        Me.pnlLastName.Location = New System.Drawing.Point(3, 135)
        Me.pnlLastName.Name = "pnlLastName"
        Me.pnlLastName.Size = New System.Drawing.Size(277, 26)
        Me.pnlLastName.TabIndex = 4
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(10, 0)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(76, 23)
        Me.lblLastName.TabIndex = 1
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(90, 3)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(184, 20)
        Me.txtLastName.TabIndex = 0
        Me.txtLastName.Tag = "LastName"
        '
        'pnlSuffix
        '
        Me.pnlSuffix.AutoSize = True
        Me.pnlSuffix.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlSuffix.Controls.Add(Me.lblSuffix)
        Me.pnlSuffix.Controls.Add(Me.cboSuffix)
        Me.pnlSuffix.Location = New System.Drawing.Point(3, 167)
        Me.pnlSuffix.Name = "pnlSuffix"
        Me.pnlSuffix.Size = New System.Drawing.Size(154, 26)
        Me.pnlSuffix.TabIndex = 0
        '
        'lblSuffix
        '
        Me.lblSuffix.Location = New System.Drawing.Point(10, 0)
        Me.lblSuffix.Name = "lblSuffix"
        Me.lblSuffix.Size = New System.Drawing.Size(76, 23)
        Me.lblSuffix.TabIndex = 1
        Me.lblSuffix.Text = "Suffix"
        Me.lblSuffix.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'cboSuffix
        '
        Me.cboSuffix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSuffix.FormattingEnabled = True
        Me.cboSuffix.Location = New System.Drawing.Point(90, 2)
        Me.cboSuffix.Name = "cboSuffix"
        Me.cboSuffix.Size = New System.Drawing.Size(61, 21)
        Me.cboSuffix.TabIndex = 0
        Me.cboSuffix.Tag = "Salutation"
        '
        'pnlDOB
        '
        Me.pnlDOB.AutoSize = True
        Me.pnlDOB.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlDOB.Controls.Add(Me.lblDateOfBirth)
        Me.pnlDOB.Controls.Add(Me.uccDateOfBirth)
        Me.pnlDOB.Location = New System.Drawing.Point(3, 199)
        Me.pnlDOB.Name = "pnlDOB"
        Me.pnlDOB.Size = New System.Drawing.Size(179, 26)
        Me.pnlDOB.TabIndex = 6
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Location = New System.Drawing.Point(10, 0)
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.Size = New System.Drawing.Size(76, 23)
        Me.lblDateOfBirth.TabIndex = 1
        Me.lblDateOfBirth.Text = "Date of Birth"
        Me.lblDateOfBirth.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'uccDateOfBirth
        '
        Me.uccDateOfBirth.BackColor = System.Drawing.SystemColors.Window
        Me.uccDateOfBirth.DateButtons.Add(DateButton1)
        Me.uccDateOfBirth.Format = "MM/dd/yyyy"
        Me.uccDateOfBirth.Location = New System.Drawing.Point(90, 2)
        Me.uccDateOfBirth.Name = "uccDateOfBirth"
        Me.uccDateOfBirth.NonAutoSizeHeight = 24
        Me.uccDateOfBirth.NullDateLabel = ""
        Me.uccDateOfBirth.Size = New System.Drawing.Size(86, 21)
        Me.uccDateOfBirth.TabIndex = 0
        Me.uccDateOfBirth.Tag = "DateOfBirth"
        Me.uccDateOfBirth.Value = ""
        '
        'pnlSSN
        '
        Me.pnlSSN.AutoSize = True
        Me.pnlSSN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlSSN.Controls.Add(Me.lblSSN)
        Me.pnlSSN.Controls.Add(Me.mtbSSN)
        Me.pnlSSN.Location = New System.Drawing.Point(3, 231)
        Me.pnlSSN.Name = "pnlSSN"
        Me.pnlSSN.Size = New System.Drawing.Size(163, 19)
        Me.pnlSSN.TabIndex = 7
        '
        'lblSSN
        '
        Me.lblSSN.Location = New System.Drawing.Point(10, -7)
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Size = New System.Drawing.Size(76, 23)
        Me.lblSSN.TabIndex = 1
        Me.lblSSN.Text = "SSN"
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'mtbSSN
        '
        Me.mtbSSN.Location = New System.Drawing.Point(90, -4)
        Me.mtbSSN.Mask = "000-00-0000"
        Me.mtbSSN.Name = "mtbSSN"
        Me.mtbSSN.Size = New System.Drawing.Size(70, 20)
        Me.mtbSSN.TabIndex = 0
        Me.mtbSSN.Tag = "SSN"
        '
        'grpWICStores
        '
        Me.grpWICStores.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.grpWICStores.Controls.Add(Me.txtNumberNonWICStores)
        Me.grpWICStores.Controls.Add(Me.lblNumberNonWICStores)
        Me.grpWICStores.Controls.Add(Me.txtNumberWICStores)
        Me.grpWICStores.Controls.Add(Me.lblNumberWICStores)
        Me.grpWICStores.Location = New System.Drawing.Point(0, 461)
        Me.grpWICStores.Margin = New System.Windows.Forms.Padding(0)
        Me.grpWICStores.MinimumSize = New System.Drawing.Size(300, 0)
        Me.grpWICStores.Name = "grpWICStores"
        Me.grpWICStores.Padding = New System.Windows.Forms.Padding(0)
        Me.grpWICStores.Size = New System.Drawing.Size(300, 65)
        Me.grpWICStores.TabIndex = 4
        Me.grpWICStores.TabStop = False
        Me.grpWICStores.Text = "Other Info"
        Me.grpWICStores.Visible = False
        '
        'txtNumberNonWICStores
        '
        Me.txtNumberNonWICStores.Location = New System.Drawing.Point(113, 40)
        Me.txtNumberNonWICStores.MaxLength = 4
        Me.txtNumberNonWICStores.Name = "txtNumberNonWICStores"
        Me.txtNumberNonWICStores.Size = New System.Drawing.Size(49, 20)
        Me.txtNumberNonWICStores.TabIndex = 1
        '
        'lblNumberNonWICStores
        '
        Me.lblNumberNonWICStores.Location = New System.Drawing.Point(7, 41)
        Me.lblNumberNonWICStores.Name = "lblNumberNonWICStores"
        Me.lblNumberNonWICStores.Size = New System.Drawing.Size(100, 16)
        Me.lblNumberNonWICStores.TabIndex = 2
        Me.lblNumberNonWICStores.Text = "# Non-WIC Stores"
        Me.lblNumberNonWICStores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumberWICStores
        '
        Me.txtNumberWICStores.Location = New System.Drawing.Point(113, 16)
        Me.txtNumberWICStores.MaxLength = 4
        Me.txtNumberWICStores.Name = "txtNumberWICStores"
        Me.txtNumberWICStores.Size = New System.Drawing.Size(49, 20)
        Me.txtNumberWICStores.TabIndex = 0
        '
        'lblNumberWICStores
        '
        Me.lblNumberWICStores.Location = New System.Drawing.Point(7, 16)
        Me.lblNumberWICStores.Name = "lblNumberWICStores"
        Me.lblNumberWICStores.Size = New System.Drawing.Size(100, 16)
        Me.lblNumberWICStores.TabIndex = 0
        Me.lblNumberWICStores.Text = "# WIC Stores"
        Me.lblNumberWICStores.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlButtons
        '
        Me.pnlButtons.AutoSize = True
        Me.pnlButtons.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnLookup)
        Me.pnlButtons.Location = New System.Drawing.Point(0, 0)
        Me.pnlButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(294, 26)
        Me.pnlButtons.TabIndex = 5
        '
        'btnLookup
        '
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(3, 3)
        Me.btnLookup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnLookup.TabIndex = 1
        Me.btnLookup.Text = "&Lookup"
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.MaskedTextBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(174, 19)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Telephone"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(85, -4)
        Me.MaskedTextBox1.Mask = "999-000-0000"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(86, 20)
        Me.MaskedTextBox1.TabIndex = 1
        Me.MaskedTextBox1.Tag = "Telephone"
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Location = New System.Drawing.Point(183, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(94, 16)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ext"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(31, -7)
        Me.TextBox1.MaxLength = 8
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(60, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Tag = "Extension"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.AutoSize = True
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.MaskedTextBox2)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(175, 19)
        Me.Panel3.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Telephone"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Location = New System.Drawing.Point(86, -4)
        Me.MaskedTextBox2.Mask = "999-000-0000"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(86, 20)
        Me.MaskedTextBox2.TabIndex = 1
        Me.MaskedTextBox2.Tag = "Telephone"
        '
        'Panel4
        '
        Me.Panel4.AutoSize = True
        Me.Panel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.TextBox2)
        Me.Panel4.Location = New System.Drawing.Point(184, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(90, 16)
        Me.Panel4.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-1, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ext"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(27, -7)
        Me.TextBox2.MaxLength = 8
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(60, 20)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Tag = "Extension"
        '
        'txtEMailAddress2
        '
        Me.txtEMailAddress2.BackColor = System.Drawing.SystemColors.Control
        Me.txtEMailAddress2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtEMailAddress2.Location = New System.Drawing.Point(90, -4)
        Me.txtEMailAddress2.MaxLength = 100
        Me.txtEMailAddress2.Name = "txtEMailAddress2"
        Me.txtEMailAddress2.Pattern = Nothing
        Me.txtEMailAddress2.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEMailAddress2.ReadOnly = True
        Me.txtEMailAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMailAddress2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEMailAddress2.Size = New System.Drawing.Size(220, 20)
        Me.txtEMailAddress2.TabIndex = 0
        Me.txtEMailAddress2.Tag = "E-mail 2"
        Me.txtEMailAddress2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'txtEMailAddress1
        '
        Me.txtEMailAddress1.BackColor = System.Drawing.SystemColors.Control
        Me.txtEMailAddress1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtEMailAddress1.Location = New System.Drawing.Point(90, 0)
        Me.txtEMailAddress1.MaxLength = 100
        Me.txtEMailAddress1.Name = "txtEMailAddress1"
        Me.txtEMailAddress1.Pattern = Nothing
        Me.txtEMailAddress1.PatternOptions = System.Text.RegularExpressions.RegexOptions.None
        Me.txtEMailAddress1.ReadOnly = True
        Me.txtEMailAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMailAddress1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtEMailAddress1.Size = New System.Drawing.Size(220, 20)
        Me.txtEMailAddress1.TabIndex = 0
        Me.txtEMailAddress1.Tag = "E-mail"
        Me.txtEMailAddress1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'ctlContactManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.tblMain)
        Me.Name = "ctlContactManager"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(341, 542)
        Me.tblMain.ResumeLayout(False)
        Me.tblMain.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.PnlTelephone.ResumeLayout(False)
        Me.PnlTelephone.PerformLayout()
        Me.PnlCellPhone.ResumeLayout(False)
        Me.PnlCellPhone.PerformLayout()
        Me.PnlFax.ResumeLayout(False)
        Me.PnlFax.PerformLayout()
        Me.PnlExt.ResumeLayout(False)
        Me.PnlExt.PerformLayout()
        Me.PnlContactType.ResumeLayout(False)
        Me.pnlEmailAddress2.ResumeLayout(False)
        Me.pnlEmailAddress2.PerformLayout()
        Me.pnlEmailAddress1.ResumeLayout(False)
        Me.pnlEmailAddress1.PerformLayout()
        Me.tblNameParts.ResumeLayout(False)
        Me.tblNameParts.PerformLayout()
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlSalutation.ResumeLayout(False)
        Me.pnlFirstName.ResumeLayout(False)
        Me.pnlFirstName.PerformLayout()
        Me.pnlMiddleName.ResumeLayout(False)
        Me.pnlMiddleName.PerformLayout()
        Me.pnlLastName.ResumeLayout(False)
        Me.pnlLastName.PerformLayout()
        Me.pnlSuffix.ResumeLayout(False)
        Me.pnlDOB.ResumeLayout(False)
        Me.pnlDOB.PerformLayout()
        CType(Me.uccDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSSN.ResumeLayout(False)
        Me.pnlSSN.PerformLayout()
        Me.grpWICStores.ResumeLayout(False)
        Me.grpWICStores.PerformLayout()
        Me.pnlButtons.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tblMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents tblNameParts As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents lblContactTitle As System.Windows.Forms.Label
    Friend WithEvents cboTitle As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSalutation As System.Windows.Forms.Panel
    Friend WithEvents lblSalutation As System.Windows.Forms.Label
    Friend WithEvents cboSalutation As System.Windows.Forms.ComboBox
    Friend WithEvents pnlFirstName As System.Windows.Forms.Panel
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents pnlMiddleName As System.Windows.Forms.Panel
    Friend WithEvents lblMiddleName As System.Windows.Forms.Label
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents pnlLastName As System.Windows.Forms.Panel
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents pnlSuffix As System.Windows.Forms.Panel
    Friend WithEvents lblSuffix As System.Windows.Forms.Label
    Friend WithEvents cboSuffix As System.Windows.Forms.ComboBox
    Friend WithEvents pnlDOB As System.Windows.Forms.Panel
    Friend WithEvents lblDateOfBirth As System.Windows.Forms.Label
    Friend WithEvents uccDateOfBirth As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents pnlSSN As System.Windows.Forms.Panel
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents mtbSSN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlEmailAddress1 As System.Windows.Forms.Panel
    Friend WithEvents lblEMailAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtEMailAddress1 As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents PnlContactType As System.Windows.Forms.Panel
    Friend WithEvents lblContactType As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PnlTelephone As System.Windows.Forms.Panel
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents mtbTelephone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents PnlExt As System.Windows.Forms.Panel
    Friend WithEvents lblExt As System.Windows.Forms.Label
    Friend WithEvents txtExtension As System.Windows.Forms.TextBox
    Friend WithEvents PnlCellPhone As System.Windows.Forms.Panel
    Friend WithEvents mtbCellPhone As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents lblCellPhone As System.Windows.Forms.Label
    Friend WithEvents PnlFax As System.Windows.Forms.Panel
    Friend WithEvents lblFaxLine As System.Windows.Forms.Label
    Friend WithEvents mtbFaxLine As WIC.Windows.Common.UltraMaskedEditControl
    Friend WithEvents pnlEmailAddress2 As System.Windows.Forms.Panel
    Friend WithEvents lblEMailAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtEMailAddress2 As WIC.Windows.Common.MaskableTextBox
    Friend WithEvents grpWICStores As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumberNonWICStores As System.Windows.Forms.TextBox
    Friend WithEvents lblNumberNonWICStores As System.Windows.Forms.Label
    Friend WithEvents txtNumberWICStores As System.Windows.Forms.TextBox
    Friend WithEvents lblNumberWICStores As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lblContactTypeVal As System.Windows.Forms.Label

End Class
