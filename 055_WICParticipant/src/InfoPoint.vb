' Defines one row of a tally of ineligible members, grouped by agency, clinic, reason and WIC
' category, with a Count and a date. IneligibleMemberListItems is a typed collection of such rows.
' Each row also carries a SQL text string. Unlike IncomeItem and InitialContact, InitObject here
' assigns no FieldMappings and only resets fields.
Imports DRALENIA
Imports DRALENIA.BPDS

#Region " IneligibleMemberListItem "
''' <summary>
''' Count is an ordinary stored Integer for the row's tally, not the size of any collection.
''' </summary>
Public Class IneligibleMemberListItem
    Inherits BPDS.BusinessObject

#Region " Properties "

    Private mAgencyId As String


    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Private mClinicId As String
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Private mClinicName As String


    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Private mIneligibilityReason As String
    Public Property IneligibilityReason() As String
        Get
            Return mIneligibilityReason
        End Get
        Set(ByVal Value As String)
            mIneligibilityReason = Value
        End Set
    End Property

    Private mWicCategory As String
    Public Property WicCategory() As String
        Get
            Return mWicCategory
        End Get
        Set(ByVal Value As String)
            mWicCategory = Value
        End Set
    End Property

    Private mCount As Integer


    Public Property Count() As Integer
        Get
            Return mCount
        End Get
        Set(ByVal Value As Integer)
            mCount = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds SQL as a plain string. Nothing in this class builds, checks or runs it.
    ''' </summary>
    Private mSqlText As String

    Public Property SQLTEXT() As String
        Get
            Return mSqlText
        End Get
        Set(ByVal Value As String)
            mSqlText = Value
        End Set
    End Property
    Private mIneligibilityDate As Date

    Public Property IneligibilityDate() As Date
        Get
            Return mIneligibilityDate
        End Get
        Set(ByVal Value As Date)
            mIneligibilityDate = Value
        End Set
    End Property

    Private mAgencyName As String
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' No FieldMappings are assigned and FieldValues.Load is not called. mIneligibilityDate is not
    ''' reset here and keeps the Date default.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Begin properties
        mAgencyId = ""
        mClinicId = ""
        mClinicName = ""
        mIneligibilityReason = ""
        mWicCategory = ""
        mCount = 0
        mSqlText = String.Empty
        mAgencyName = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region

#Region " IneligibleMemberListItems "
Public Class IneligibleMemberListItems
    Inherits BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As IneligibleMemberListItem
        Get
            ' DirectCast throws InvalidCastException for an element of another type.
            Return DirectCast(MyBase.Item(index), IneligibleMemberListItem)
        End Get
        Set(ByVal Value As IneligibleMemberListItem)
            MyBase.Item(index) = Value
        End Set
    End Property


End Class
#End Region
