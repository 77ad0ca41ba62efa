' Declares four public WithEvents Label fields inside the designer region of this partial user
' control, so other code can reach them directly and attach handlers with Handles clauses.
Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win.UltraWinEditors

Imports CaseloadMgmt = WIC.CaseloadMgmt.CaseloadMgmt

Imports WIC.WinFoodInstruments
Imports WIC.Vendor
Imports WIC.Security
Imports System.Data.SqlClient
Imports WIC.LocalCache
Imports WIC.LocalCache.Cache
Imports WIC.Utilities
Imports WIC.FoodInstruments.FoodInstrument
Imports WIC.FoodInstruments.FoodInstrumentList
Imports WIC.MailMerge
Imports WIC.Windows.Common
Imports WIC.Shared.Utilities
Imports WIC.Shared.Strings
Imports WIC.Shared.Constants
Imports WIC.WinVendorConstants


Partial Public Class ctlStoreInfo
	Inherits AppWizUserControlBase

#Region " Windows Form Designer generated code "

       ''' <summary>
       ''' Each field is Nothing until a Label instance is assigned to it, so code that reads or
       ''' sets a label's text must run only after that assignment.
       ''' </summary>
       Public WithEvents lblAnnualWICPercent As System.Windows.Forms.Label
       Public WithEvents Label12 As System.Windows.Forms.Label

       Public WithEvents lblAnuualAlcoholPercent As System.Windows.Forms.Label
       Public WithEvents lblAlcohol As System.Windows.Forms.Label
#End Region

End Class
