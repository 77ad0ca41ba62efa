Partial Public Class ctlDemographics
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    Friend WithEvents ucboEducationLevel As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboMaritalStatus As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboGender As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboResidencyProof As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboIDProof As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboReasonNotPresent As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboMedicalProvider As System.Windows.Forms.ComboBox
    Friend WithEvents ulblMedicalProvider As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboMedicalClinic As System.Windows.Forms.ComboBox
    Friend WithEvents UlblMedicalClinic As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnAddressHistory As System.Windows.Forms.Button
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ucboRelationshipRepresentative As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboRelationshipAltRepresentative1 As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents ucboRelationshipAltRepresentative2 As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents btnRepresentativeHistory As System.Windows.Forms.Button
    Friend WithEvents btnInitialContact As System.Windows.Forms.Button
    Friend WithEvents uccDateOfBirth As WIC.Windows.Common.CalendarControl
    Friend WithEvents uccDateVerify As WIC.Windows.Common.CalendarControl
    Friend WithEvents ucboRegisterToVote As WIC.Windows.Common.HaloSafe.UltraCombo
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgDupes As System.Windows.Forms.DataGridView
    Friend WithEvents btnViewDupe As System.Windows.Forms.Button
    Friend WithEvents cStateWicID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cUser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDateModified As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkBatchIssuance As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
