' Declares the vendor list grid field in this part of the partial form class, with WithEvents so
' that Handles clauses anywhere in the class can bind to its events.
#Region "Imports statements"

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utility
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Vendor
Imports WIC.Windows.Common.FileMgr
Imports WIC.Windows.Common.Utility
Imports WIC.Windows.FoodInstruments
Imports WIC.Windows.Reporting
Imports WIC.Windows.Vendor

#End Region


Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Controls"

    ''' <summary>
    ''' The field's type is the nested frmVendorList.MyDatagrid, and assigning a new grid to it
    ''' moves any Handles-bound event handlers to that instance.
    ''' </summary>
    Private WithEvents dgVendorList As frmVendorList.MyDatagrid
#End Region

End Class
