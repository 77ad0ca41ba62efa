' Adds to the compliance-buy form a help provider, a check that reports when the mThreads
' collection is empty, and a public property backed by mReturnedComplianceBuyFIId.
Imports DRALENIA.BPDS.SRV.DB.DataAccess.BLL
Imports Wic.Participant
Imports Wic.Participant.UI
Imports Wic.Vendor
Imports Wic.Vendor.UI
Imports Wic.Windows.Common
Imports Wic.FoodInstruments
Imports Wic.Windows.FoodInstruments

Partial Public Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region "Thread Code"

    ''' <summary>
    ''' Completion is judged only by mThreads being empty, so this is also True before any thread
    ''' has been added.
    ''' </summary>
    Private ReadOnly Property AllThreadsFinished() As Boolean
        Get
            Return mThreads.Count = 0
        End Get
    End Property

#End Region

#Region "Public Properties"

#Region "ReturnedComplianceBuyFiId"

    ''' <summary>
    ''' Reads and writes mReturnedComplianceBuyFIId directly, accepting any Integer without checks.
    ''' </summary>
    Public Property ReturnedComplianceBuyFIId() As Integer
        Get
            Return mReturnedComplianceBuyFIId
        End Get
        Set(ByVal value As Integer)
            mReturnedComplianceBuyFIId = value
        End Set
    End Property

#End Region

#End Region

End Class
