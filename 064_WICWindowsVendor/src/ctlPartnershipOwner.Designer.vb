<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPartnershipOwner
#Region "Component Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents grpPartnerInformation As System.Windows.Forms.GroupBox
    Friend WithEvents lvwPartnerInformation As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCity As System.Windows.Forms.ColumnHeader
    Friend WithEvents colZIP As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTelephone As System.Windows.Forms.ColumnHeader
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpPartnerInformation = New System.Windows.Forms.GroupBox
        Me.lvwPartnerInformation = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colAddress = New System.Windows.Forms.ColumnHeader
        Me.colCity = New System.Windows.Forms.ColumnHeader
        Me.colZIP = New System.Windows.Forms.ColumnHeader
        Me.colTelephone = New System.Windows.Forms.ColumnHeader
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.grpPartnerInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPartnerInformation
        '
        Me.grpPartnerInformation.Controls.Add(Me.lvwPartnerInformation)
        Me.grpPartnerInformation.Controls.Add(Me.btnAdd)
        Me.grpPartnerInformation.Controls.Add(Me.btnEdit)
        Me.grpPartnerInformation.Controls.Add(Me.btnDelete)
        Me.grpPartnerInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPartnerInformation.Location = New System.Drawing.Point(59, 8)
        Me.grpPartnerInformation.Name = "grpPartnerInformation"
        Me.grpPartnerInformation.Size = New System.Drawing.Size(608, 387)
        Me.grpPartnerInformation.TabIndex = 1
        Me.grpPartnerInformation.TabStop = False
        Me.grpPartnerInformation.Text = "Partner Information"
        '
        'lvwPartnerInformation
        '
        Me.lvwPartnerInformation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colAddress, Me.colCity, Me.colZIP, Me.colTelephone})
        Me.lvwPartnerInformation.Location = New System.Drawing.Point(8, 16)
        Me.lvwPartnerInformation.MultiSelect = False
        Me.lvwPartnerInformation.Name = "lvwPartnerInformation"
        Me.lvwPartnerInformation.Size = New System.Drawing.Size(592, 338)
        Me.lvwPartnerInformation.TabIndex = 2
        Me.lvwPartnerInformation.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 168
        '
        'colAddress
        '
        Me.colAddress.Text = "Address"
        Me.colAddress.Width = 166
        '
        'colCity
        '
        Me.colCity.Text = "City"
        Me.colCity.Width = 100
        '
        'colZIP
        '
        Me.colZIP.Text = "ZIP"
        Me.colZIP.Width = 70
        '
        'colTelephone
        '
        Me.colTelephone.Text = "Telephone"
        Me.colTelephone.Width = 84
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(365, 360)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "&Add..."
        '
        'btnEdit
        '
        Me.btnEdit.Enabled = False
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEdit.Location = New System.Drawing.Point(445, 360)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "&Edit..."
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(527, 360)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete..."
        '
        'ctlPartnershipOwner
        '
        Me.Controls.Add(Me.grpPartnerInformation)
        Me.Name = "ctlPartnershipOwner"
        Me.Size = New System.Drawing.Size(736, 416)
        Me.grpPartnerInformation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
