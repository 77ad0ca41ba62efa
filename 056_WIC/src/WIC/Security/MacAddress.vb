' Holds one stored MAC address record, an integer id and the address text, mapped through
' MacAddressMapping, and a typed collection whose indexer casts base items to MacAddress.
Option Strict On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Security
    Public Class MacAddress : Inherits BusinessObject


#Region "Instance Variables"
        Private mMacAddressID As Integer
        Private mAddress As String

#End Region

#Region "Properties"
        Public Property MacAddressId() As Integer
            Get
                Return mMacAddressID
            End Get
            Set(ByVal value As Integer)
                mMacAddressID = value
            End Set
        End Property
        Public Property Address() As String
            Get
                Return mAddress
            End Get
            Set(ByVal value As String)
                mAddress = value
            End Set
        End Property

#End Region


#Region "Overrides"

        ''' <summary>
        ''' Sets no defaults of its own, so Address stays Nothing until it is assigned or loaded.
        ''' </summary>
        Public Sub New()
        End Sub
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.MacAddressMapping.GetMappings
            FieldValues.Load(FieldMappings)

        End Sub

        Public Overrides Sub Verify()
        End Sub
#End Region

    End Class



    Public Class MacAddresses : Inherits BusinessObjectCollection
        Public Default Overloads ReadOnly Property item(ByVal index As Integer) As MacAddress
            Get
                Return CType(MyBase.Item(index), MacAddress)
            End Get
        End Property


    End Class
End Namespace
