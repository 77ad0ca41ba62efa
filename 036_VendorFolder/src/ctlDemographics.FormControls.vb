Imports Wic.Windows.Shared
Imports DRALENIA.BPDS.SharedObjects
Imports DRALENIA.BPDS.DataAccess.LocalCache
Imports Support = DRALENIA.BPDS.DataAccess.Support
Imports WIC.Windows.Vendor.ctlTabBase.Messaging

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region " Windows Form Designer generated form controls "

#End Region

End Class
