Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

    Public WithEvents lblAnuualTobaccoPercent As System.Windows.Forms.Label
    Friend WithEvents umeTobacco As WIC.Windows.Common.UltraNumericEditorControl
    Public WithEvents lblTobacco As System.Windows.Forms.Label
    Public WithEvents lblAnuualOtherNonPercent As System.Windows.Forms.Label
    Friend WithEvents umeOtherNon As WIC.Windows.Common.UltraNumericEditorControl
    Public WithEvents lblOtherNon As System.Windows.Forms.Label
    Public WithEvents lblAnnualNonWicPercent As System.Windows.Forms.Label
    Public WithEvents lblAnnualSnapPercent As System.Windows.Forms.Label
    Friend WithEvents umeTotalNonFood As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblTotalNonFood As System.Windows.Forms.Label
    Friend WithEvents umeTotalFood As WIC.Windows.Common.UltraNumericEditorControl
    Friend WithEvents lblTotalFood As System.Windows.Forms.Label
    Friend WithEvents txtFederalIDNumber As WIC.Windows.Common.UltraMaskedEditControl

End Class
