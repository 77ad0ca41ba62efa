Imports System.Data.SqlClient
Imports Wic.Reporting
Imports Wic.Vendor
Imports Wic.LocalCache
Imports Wic.Windows.Common
Imports DRALENIA.BPDS.DataAccess

Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Menu Items Code"

#Region "Menu Process"

#End Region

#Region "Storage Facility"
#End Region

#Region "ft Vendor"
#End Region

#Region "Col Applicants/Participants"
#End Region

#Region "Menu Activities"
#End Region

#Region "Miscellaneous"
#End Region

#End Region

End Class
