Partial Class frmIncomeCalculator
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend WithEvents chkAdjElig23 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof22 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig22 As System.Windows.Forms.CheckBox
    Friend WithEvents cboAdjEligProof21 As System.Windows.Forms.ComboBox
    Friend WithEvents chkAdjElig21 As System.Windows.Forms.CheckBox
    Friend WithEvents lblOriginalscreendate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblOrigScreenDateVal As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkPendingProofOfIncome As System.Windows.Forms.CheckBox
End Class
