' Provides a lighter row for listing order requests: the request id, the vendor id and name, the
' order date and the status code. Construction runs the base constructor and then InitObject.
' InitObject loads this type's mappings into FieldValues and resets all five fields.
' OrderRequestListItems returns its elements cast to this row type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class OrderRequestListItem
        Inherits BusinessObject

#Region "Class Variables"
        Private mOrderRequestId As Integer
        Private mExternalVendorId As Integer
        Private mOrderDate As Date
        ''' <summary>
        ''' The vendor name is stored as its own string next to ExternalVendorId, and nothing here
        ''' checks that the two describe the same vendor.
        ''' </summary>
        Private mExternalVendorName As String
        Private mStatusCode As String
#End Region

#Region "Public Properties"

        Public Property OrderRequestId() As Integer
            Get
                Return mOrderRequestId
            End Get
            Set(ByVal Value As Integer)
                mOrderRequestId = Value
            End Set
        End Property

        Public Property ExternalVendorId() As Integer
            Get
                Return mExternalVendorId
            End Get
            Set(ByVal Value As Integer)
                mExternalVendorId = Value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Return mOrderDate
            End Get
            Set(ByVal Value As Date)
                mOrderDate = Value
            End Set
        End Property

        Public Property ExternalVendorName() As String
            Get
                Return mExternalVendorName
            End Get
            Set(ByVal Value As String)
                mExternalVendorName = Value
            End Set
        End Property

        Public Property StatusCode() As String
            Get
                Return mStatusCode
            End Get
            Set(ByVal Value As String)
                mStatusCode = Value
            End Set
        End Property
#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub

#End Region

#Region "Methods"
        Protected Overrides Sub InitObject()
            FieldMappings = OrderRequestListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mOrderRequestId = 0
            mExternalVendorId = 0
            ' A fresh row has an OrderDate equal to Date.MinValue until the date is loaded or set.
            mOrderDate = Date.MinValue
            mExternalVendorName = ""
            mStatusCode = ""
        End Sub

        ''' <summary>
        ''' No validation of the row's values takes place here.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class OrderRequestListItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As OrderRequestListItem
            Get

                ' CType raises InvalidCastException when the element is of another type.
                Return CType(MyBase.Item(index), OrderRequestListItem)

            End Get
        End Property

    End Class

End Namespace
