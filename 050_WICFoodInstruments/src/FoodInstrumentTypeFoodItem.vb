' Holds a food instrument type's link to a distribution item, with quantity, description and WIC
' status, mapped through FoodInstrumentTypeFoodItemMapping. Unlike FoodInstrumentType, its
' constructor does not call InitObject. Until something runs InitObject, the mappings are not
' loaded, the strings are Nothing and the Decimals are 0.
Imports WIC.FoodInstruments.Mapping

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.FoodInstruments.Constants

Public Class FoodInstrumentTypeFoodItem
    Inherits BusinessObject

#Region " Private Data Members "
    Private mFoodinstrumenType As String
Private mDistributionItemId As Decimal
Private mQuantity As Decimal
Private mDescription As String
Private mWICStatus As String

#End Region

#Region " Public Properties "
    Public Property FoodinstrumenType() As String
        Get
            Return mFoodinstrumenType
        End Get
        Set(ByVal Value As String)
            mFoodinstrumenType = Value
        End Set
    End Property
    Public Property DistributionItemId() As Decimal
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal Value As Decimal)
            mDistributionItemId = Value
        End Set
    End Property
    Public Property Quantity() As Decimal
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Decimal)
            mQuantity = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
Public Property WICStatus() As String
Get
Return mWICStatus
End Get
Set(ByVal Value As String)
mWICStatus = Value
End Set
End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' The empty body sets no defaults and loads no mappings, so those depend entirely on a later
    ''' InitObject call.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region " Private Methods "
#End Region

#Region " Protected Methods "
    Protected Overrides Sub InitObject()
FieldMappings = FoodInstrumentTypeFoodItemMapping.GetMappings()
FieldValues.Load(FieldMappings)
mFoodinstrumenType = ""
' Nothing assigned to a Decimal stores 0, so an unset id and an unset quantity both read as zero.
mDistributionItemId = Nothing
mQuantity = Nothing
mDescription = ""
mWICStatus = ""
    End Sub
#End Region
#Region " Public Methods "
    Public Overrides Sub Verify()

    End Sub
#End Region
#Region " Reflection Seed "
#End Region
  End Class
