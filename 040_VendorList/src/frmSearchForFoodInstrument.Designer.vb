Partial Class frmSearchForFoodInstrument
    Inherits DRALENIA.BPDS.Windows.Forms.Form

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

    Friend WithEvents lblFoodInstrumentType As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtFoodInstrumentType As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFoodInstrumentType = New System.Windows.Forms.Label()
        Me.txtFoodInstrumentType = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'lblFoodInstrumentType
        '
        Me.lblFoodInstrumentType.Location = New System.Drawing.Point(24, 12)
        Me.lblFoodInstrumentType.Name = "lblFoodInstrumentType"
        Me.lblFoodInstrumentType.Size = New System.Drawing.Size(116, 23)
        Me.lblFoodInstrumentType.TabIndex = 0
        Me.lblFoodInstrumentType.Text = "Food Instrument Type"
        Me.lblFoodInstrumentType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFoodInstrumentType
        '
        Me.txtFoodInstrumentType.Location = New System.Drawing.Point(144, 12)
        Me.txtFoodInstrumentType.MaxLength = 5
        Me.txtFoodInstrumentType.Name = "txtFoodInstrumentType"
        Me.txtFoodInstrumentType.Size = New System.Drawing.Size(68, 20)
        Me.txtFoodInstrumentType.TabIndex = 1
        Me.txtFoodInstrumentType.Tag = "txtFoodInstrumentType"
        Me.txtFoodInstrumentType.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(168, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(88, 44)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'frmSearchForFoodInstrument
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(252, 73)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtFoodInstrumentType)
        Me.Controls.Add(Me.lblFoodInstrumentType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HaloColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpProvider1.SetHelpKeyword(Me, "Vendor\Search_for_Food_Instrument_Type_SCREEN.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchForFoodInstrument"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "SearchFoodInstrumentTypes"
        Me.Text = "Food Instrument Type Search"
        Me.ResumeLayout(False)

    End Sub

End Class
