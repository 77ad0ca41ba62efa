Imports Infragistics.Win.UltraWinGrid
Imports DRALENIA.BPDS.Windows.Forms
Imports Infragistics.Win.UltraWinEditors
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Security
Imports Wic.Participants
Imports Wic.LocalCache
Imports Wic.Validation


Partial Public Class frmPrescreenApplicant
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Form Controls"
#End Region

End Class
