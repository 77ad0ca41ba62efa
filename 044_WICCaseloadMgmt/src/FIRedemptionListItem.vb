' Holds one row of a redemption report. The row covers an agency and service site with their
' descriptions, a WIC status and priority code, one type with its issued and redeemed counts and
' redeemed amount, overall issued and redeemed totals, and a paid date. The constructor runs
' InitObject, which attaches the field mappings, loads the field values from them and then resets
' every field. FIRedemptionListItems stores such rows and hands them back typed by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

Public Class FIRedemptionListItem

    Inherits BusinessObject

#Region " Member Variables "
    Dim mAgencyId As String
    Dim mAgencyDesc As String
    Dim mServiceSiteId As String
    Dim mServiceSiteDesc As String
    Dim mWicStatus As String
    Dim mFIType As String
    ''' <summary>
    ''' The per-type counts sit alongside the totals below. Nothing in this class checks that
    ''' redeemed stays within issued, or that a per-type count stays within its total.
    ''' </summary>
    Dim mFITypeNumIssued As Integer
    Dim mFITypeRedeemed As Integer
    ''' <summary>
    ''' Decimal keeps money amounts exact, with no binary rounding when values are summed.
    ''' </summary>
    Dim mFIAmountRedeemed As Decimal
    Dim mTotalFIIssued As Integer
    Dim mTotalFIRedeemed As Integer
    Dim mPriorityCode As String
    ''' <summary>
    ''' A DateTime cannot be Nothing, so a row with no paid date reads as DateTime.MinValue.
    ''' </summary>
    Dim mPaidDate As DateTime


#End Region

#Region " Public Properties "
    Public Property AgencyId() As String

        Get
            Return mAgencyId
        End Get

        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyDesc() As String
        Get
            Return mAgencyDesc
        End Get

        Set(ByVal Value As String)
            mAgencyDesc = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get

        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteDesc() As String
        Get
            Return mServiceSiteDesc
        End Get

        Set(ByVal Value As String)
            mServiceSiteDesc = Value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get

        Set(ByVal Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property FIType() As String
        Get
            Return mFIType
        End Get

        Set(ByVal Value As String)
            mFIType = Value
        End Set
    End Property

    Public Property PriorityCode() As String
        Get
            Return mPriorityCode
        End Get

        Set(ByVal Value As String)
            mPriorityCode = Value
        End Set
    End Property

    Public Property FIAmountRedeemed() As Decimal
        Get
            Return mFIAmountRedeemed
        End Get

        Set(ByVal Value As Decimal)
            mFIAmountRedeemed = Value
        End Set
    End Property

    Public Property FITypeNumIssued() As Integer
        Get
            Return mFITypeNumIssued
        End Get

        Set(ByVal Value As Integer)
            mFITypeNumIssued = Value
        End Set
    End Property

    Public Property FITypeRedeemed() As Integer
        Get
            Return mFITypeRedeemed
        End Get

        Set(ByVal Value As Integer)
            mFITypeRedeemed = Value
        End Set
    End Property

    Public Property TotalFIIssued() As Integer

        Get
            Return mTotalFIIssued
        End Get

        Set(ByVal Value As Integer)
            mTotalFIIssued = Value
        End Set
    End Property

    Public Property TotalFIRedeemed() As Integer

        Get
            Return mTotalFIRedeemed
        End Get

        Set(ByVal Value As Integer)
            mTotalFIRedeemed = Value
        End Set
    End Property
    Public Property PaidDate() As DateTime
        Get
            Return mPaidDate
        End Get

        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property

#End Region

#Region " Construction / Destruction "

    Public Sub New()
        ' The call dispatches to this class's override, so a new item always has its mappings
        ' attached before any property is used.
        InitObject()
    End Sub

#End Region

#Region " Methods "

    Protected Overloads Overrides Sub InitObject()
        'Set the mapping
        MyBase.FieldMappings = FIRedemptionListItemMapping.GetMappings()
        ' FieldValues is loaded from the mappings assigned on the line above, so that assignment
        ' must stay first.
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mAgencyId = String.Empty
        mAgencyDesc = String.Empty
        mServiceSiteId = String.Empty
        mServiceSiteDesc = String.Empty
        mWicStatus = String.Empty
        mFIType = String.Empty
        mPriorityCode = String.Empty
        ' Nothing assigned to an Integer or a Decimal gives 0, so these counts and the amount
        ' start at zero. For the DateTime below, Nothing gives DateTime.MinValue.
        mFITypeNumIssued = Nothing
        mFITypeRedeemed = Nothing
        mFIAmountRedeemed = Nothing
        mTotalFIIssued = Nothing
        mTotalFIRedeemed = Nothing
        mPaidDate = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so it never rejects a row, whatever its counts or amounts.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class FIRedemptionListItems
    Inherits BusinessObjectCollection

#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "

    Public Shadows ReadOnly Property Item(ByVal index As Integer) As FIRedemptionListItem
        Get
            ' DirectCast throws InvalidCastException if an element of another type was added to
            ' the collection. The property is not Default, so callers must use .Item(i).
            Return DirectCast(MyBase.Item(index), FIRedemptionListItem)
        End Get
    End Property

#End Region

#Region " Methods "

#End Region

End Class
