Imports WIC.Windows.Common
Partial Class frmHouseholdViewChangeHistory
    Inherits DRALENIA.BPDS.Windows.Forms.Form
    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose( ByVal disposing As Boolean )
        If disposing Then
            If Not ( components Is Nothing ) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose( disposing )
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button

    Friend WithEvents grpHouseholdIdChangeHis As WIC.Windows.Common.GroupBox
    Friend WithEvents dgHouseholdIdChangeHis As WIC.Windows.Common.DataGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = new System.Resources.ResourceManager(GetType(frmHouseholdViewChangeHistory))
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpHouseholdIdChangeHis = New WIC.Windows.Common.GroupBox( components )
        Me.dgHouseholdIdChangeHis = New WIC.Windows.Common.DataGrid
        Me.grpHouseholdIdChangeHis.SuspendLayout()
        CType( Me.dgHouseholdIdChangeHis, System.ComponentModel.ISupportInitialize ).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point( 472, 240 )
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size( 80, 23 )
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'grpHouseholdIdChangeHis
        '
        Me.grpHouseholdIdChangeHis.Controls.Add( Me.dgHouseholdIdChangeHis )
        Me.grpHouseholdIdChangeHis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHouseholdIdChangeHis.Location = New System.Drawing.Point( 8, 8 )
        Me.grpHouseholdIdChangeHis.Name = "grpHouseholdIdChangeHis"
        Me.grpHouseholdIdChangeHis.Size = New System.Drawing.Size( 544, 216 )
        Me.grpHouseholdIdChangeHis.TabIndex = 0
        Me.grpHouseholdIdChangeHis.TabStop = False
        '
        'dgHouseholdIdChangeHis
        '
        Me.dgHouseholdIdChangeHis.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgHouseholdIdChangeHis.CaptionVisible = False
        Me.dgHouseholdIdChangeHis.DataMember = ""
        Me.dgHouseholdIdChangeHis.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgHouseholdIdChangeHis.Location = New System.Drawing.Point( 8, 16 )
        Me.dgHouseholdIdChangeHis.Name = "dgHouseholdIdChangeHis"
        Me.dgHouseholdIdChangeHis.ReadOnly = True
        Me.dgHouseholdIdChangeHis.Size = New System.Drawing.Size( 528, 192 )
        Me.dgHouseholdIdChangeHis.TabIndex = 0
        '
        'frmViewHouseholdIDChangeHis
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size( 5, 13 )
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size( 560, 273 )
        Me.Controls.Add( Me.grpHouseholdIdChangeHis )
        Me.Controls.Add( Me.btnClose )
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType( resources.GetObject( "$this.Icon" ), System.Drawing.Icon )
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmViewHouseholdIDChangeHis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = FormTitle
        Me.grpHouseholdIdChangeHis.ResumeLayout( False )
        CType( Me.dgHouseholdIdChangeHis, System.ComponentModel.ISupportInitialize ).EndInit()
        Me.ResumeLayout( False )

    End Sub

End Class
