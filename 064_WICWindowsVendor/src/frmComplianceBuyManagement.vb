' Declares the form's constructor, the quantity range and display format constants, and the
' instance fields that hold its loaded data, lookup tables, status flags and thread bookkeeping.
Imports WIC.Windows.Common
Imports WIC.Windows.FoodInstruments
Imports WIC.Utilities
Imports WIC.Common
Imports WIC.Communication
Imports WIC.BusinessObjects
Imports WIC.Vendor
Imports WIC.Participant
Imports System.Threading

Imports DRALENIA.BPDS.Windows
Imports Wic.CaseloadMgmt

Partial Public Class frmComplianceBuyManagement

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Designer controls are built here, and field initializers have already run by the time this
    ''' body executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region " Class-level Constants "

    Private Const QtyMinValue As Double = 0
    ''' <summary>
    ''' Upper end of the quantity range that starts at QtyMinValue; QtyMinValueString spells that
    ''' lower end out as text.
    ''' </summary>
    Private Const QtyMaxValue As Double = 9999.99
    Private Const QtyMinValueString As String = "zero"
    ''' <summary>
    ''' Gives two decimals with thousands grouping, so 1234.5 shows as 1,234.50 and the maximum as
    ''' 9,999.99.
    ''' </summary>
    Private Const QtyFormat As String = "#,##0.00"
#End Region

#Region " Class-Level Variables "
    Private mServiceSite As ServiceSite
    Private mEbtHouseholdAccount As EBTHouseholdAccount
    ''' <summary>
    ''' These tables are created empty with the form, so they are not Nothing before any data is
    ''' loaded.
    ''' </summary>
    Private mParticipantsDT As New DataTable
    Private mInvestigatorsDT As New DataTable
    Private mServiceSites As New ServiceSites

    Private mLocalRefData As New WIC.LocalCache.LocalReferenceData
    Private mComplianceBuy As New ComplianceBuy
    Private mParticipant As WIC.Participant.Participant
    Private mMember As Member
    Private mReturnedComplianceBuyFIId As Integer
    Private isLoadedFromEvents As Boolean = False
    Private IsLoading As Boolean = False
    Private isUpdatingData As Boolean = False
    Private mEBTSetup As Boolean = False
    Private mHouseHold As Household

    Private mThreads As New List(Of System.Threading.Thread)
    Private mCompletedThreads As Integer = 0
    Private mItems As DataTable
    Private mPackages As New System.Data.DataSet
    Private mPackageID As Integer = -1

#End Region

End Class
