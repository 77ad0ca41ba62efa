' Holds one row of vendor redemption data, with a month held as text, a creation date and a
' decimal total redeemed. The constructor runs InitObject, which takes the field mappings from
' VendorProfileRedemptionListItemMapping, loads them into FieldValues and then resets the private
' fields to empty values.
Imports System.Xml.Serialization
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class VendorProfileRedemptionListItem
    Inherits BusinessObject

#Region " Property Declarations "

    Private mVendorId As String
    Private mMonthOfRedemption As String
    Private mCreateDate As Date
    Private mTotalAmountRedeemed As Decimal

#End Region

#Region " Property Accessors "

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property MonthOfRedemption() As String
        Get
            Return mMonthOfRedemption
        End Get
        Set(ByVal Value As String)
            mMonthOfRedemption = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property TotalAmountRedeemed() As Decimal
        Get
            Return mTotalAmountRedeemed
        End Get
        Set(ByVal Value As Decimal)
            mTotalAmountRedeemed = Value
        End Set
    End Property

#End Region

#Region " Constructor "

    Sub New()

        ' InitObject must run here so FieldMappings and FieldValues are set up before the object
        ' is used.
        InitObject()

    End Sub

#End Region

#Region " Business Object Implementation "
    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because the next line passes them to FieldValues.Load.
        Me.FieldMappings = VendorProfileRedemptionListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mVendorId = ""
        mMonthOfRedemption = ""
        ' Date is a value type and cannot be Nothing, so Date.MinValue marks a date that has not
        ' been set.
        mCreateDate = Date.MinValue
        mTotalAmountRedeemed = 0

    End Sub

    ''' <summary>
    ''' Verify is empty, so this object adds no checks of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
