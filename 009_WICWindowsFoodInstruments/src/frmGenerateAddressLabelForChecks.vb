Namespace Global.WIC.Windows.Common

''' <summary>
''' Asks for the label stock of the household or member address labels printed with the benefits
''' (CheckProcess.GenerateAddressLabels reads CtlAddressLabels.LabelType after OK). OK closes with
''' DialogResult.OK; Cancel or Escape with DialogResult.Cancel.
''' </summary>
Public Class frmGenerateAddressLabelForChecks
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        CtlAddressLabels.chkGenerateLabelsFirst.Checked = True
    End Sub

End Class

End Namespace
