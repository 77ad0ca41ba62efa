<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents dgvCheck1 As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents lblFDTU As System.Windows.Forms.Label
    Friend WithEvents cboInvestigator As System.Windows.Forms.ComboBox
    Friend WithEvents btnInvestigator As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grpIssuanceFrequency As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents rb3Month As System.Windows.Forms.RadioButton
    Friend WithEvents rb1Month As System.Windows.Forms.RadioButton
    Friend WithEvents rb2Month As System.Windows.Forms.RadioButton
    Friend WithEvents lblLDTU As System.Windows.Forms.Label
    Friend WithEvents pnlLoading As System.Windows.Forms.Panel
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents grpBenefitPeriod As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents uccFDTU As WIC.Windows.Common.CalendarControl
    Friend WithEvents dgvCheck2 As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents dgvCheck3 As WIC.Windows.Common.EditableDataGridView
    Friend WithEvents btnPackage As System.Windows.Forms.Button
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
    Friend WithEvents grpParticipant As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents cboParticipant As System.Windows.Forms.ComboBox
    Friend WithEvents btnParticipant As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStateWICID As System.Windows.Forms.Label
    Friend WithEvents grpInvestigator As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpPackage As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpFoodInstruments As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpBenefit1 As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpBenefit2 As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents grpBenefit3 As WIC.Windows.Common.GroupBoxControl
    Friend WithEvents tlpBenefitSet As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents colCheck1Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck1Items As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colCheck1Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCheck2Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck2Items As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colCheck2Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colCheck3Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheck3Items As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colCheck3Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnVoid As System.Windows.Forms.Button
    Friend WithEvents lblBenefitNumber1 As System.Windows.Forms.Label
    Friend WithEvents lblBenefitNumber2 As System.Windows.Forms.Label
    Friend WithEvents lblBenefitNumber3 As System.Windows.Forms.Label
End Class
