#Region " Imports "

Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.CertGuidedScript.Constants
Imports Wic.CertGuidedScript.frmDBEwic
Imports Wic.Common.TWicApplications
Imports Wic.Security.clsSecurity

#End Region

Partial Public Class frmCertificationGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
