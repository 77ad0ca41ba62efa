<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetLocalServerAndDB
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
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblLocalMIMETOServer = New System.Windows.Forms.Label
        Me.cboLocalMIMETOServer = New System.Windows.Forms.ComboBox
        Me.cboDatabase = New System.Windows.Forms.ComboBox
        Me.lblDatabase = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(477, 30)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "We cannot reach the existing Local MIMETO Server.  Please enter the name of the new " & _
            "local MIMETO server and the database name."
        '
        'lblLocalMIMETOServer
        '
        Me.lblLocalMIMETOServer.Location = New System.Drawing.Point(12, 52)
        Me.lblLocalMIMETOServer.Name = "lblLocalMIMETOServer"
        Me.lblLocalMIMETOServer.Size = New System.Drawing.Size(110, 16)
        Me.lblLocalMIMETOServer.TabIndex = 1
        Me.lblLocalMIMETOServer.Text = "Local MIMETO Server"
        '
        'cboLocalMIMETOServer
        '
        Me.cboLocalMIMETOServer.FormattingEnabled = True
        Me.cboLocalMIMETOServer.Location = New System.Drawing.Point(128, 47)
        Me.cboLocalMIMETOServer.Name = "cboLocalMIMETOServer"
        Me.cboLocalMIMETOServer.Size = New System.Drawing.Size(360, 21)
        Me.cboLocalMIMETOServer.TabIndex = 2
        '
        'cboDatabase
        '
        Me.cboDatabase.FormattingEnabled = True
        Me.cboDatabase.Location = New System.Drawing.Point(128, 74)
        Me.cboDatabase.Name = "cboDatabase"
        Me.cboDatabase.Size = New System.Drawing.Size(361, 21)
        Me.cboDatabase.TabIndex = 4
        '
        'lblDatabase
        '
        Me.lblDatabase.Location = New System.Drawing.Point(13, 79)
        Me.lblDatabase.Name = "lblDatabase"
        Me.lblDatabase.Size = New System.Drawing.Size(109, 16)
        Me.lblDatabase.TabIndex = 3
        Me.lblDatabase.Text = "Database"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(414, 108)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(333, 108)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmGetLocalServerAndDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 143)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboDatabase)
        Me.Controls.Add(Me.lblDatabase)
        Me.Controls.Add(Me.cboLocalMIMETOServer)
        Me.Controls.Add(Me.lblLocalMIMETOServer)
        Me.Controls.Add(Me.lblHeader)
        Me.Name = "frmGetLocalServerAndDB"
        Me.Text = "Local MIMETO Server"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblLocalMIMETOServer As System.Windows.Forms.Label
    Friend WithEvents cboLocalMIMETOServer As System.Windows.Forms.ComboBox
    Friend WithEvents cboDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
