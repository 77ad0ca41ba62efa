#Region " Imports "

Imports LANLATOBusinessObjects = Wic.Participant
Imports WIC.Participant
Imports WIC.Security
Imports CSEBusinessObjects = DRALENIA.BPDS
Imports Wic.Windows.Common

#End Region

Partial Public Class frmIncomeCalculator
    Inherits CSEBusinessObjects.Windows.Forms.Form

End Class
