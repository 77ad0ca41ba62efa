Partial Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents miReports As System.Windows.Forms.MenuItem
    Friend WithEvents miClearOnsiteList As System.Windows.Forms.MenuItem
    Friend WithEvents miChangePassword As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectClinic As System.Windows.Forms.MenuItem
    Friend WithEvents miSetDefaultPrinters As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSystemOutputs As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSystemTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents dgRiskFactors As WIC.Windows.Common.DataGrid
    Friend WithEvents datagridTextBoxColumn1 As WIC.Windows.Common.DataGridTextColumn
    Friend WithEvents datagridTextBoxColumn2 As WIC.Windows.Common.DataGridTextColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents picEBTHouseholdDemo As System.Windows.Forms.PictureBox
    Friend WithEvents lnkEBTHouseholdDemo As System.Windows.Forms.LinkLabel
    Friend WithEvents tbManage As System.Windows.Forms.ToolBar
    Friend WithEvents tbbManageAlerts As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbManageNotes As System.Windows.Forms.ToolBarButton
    Friend WithEvents lnkVENA As System.Windows.Forms.LinkLabel

#End Region
End Class
