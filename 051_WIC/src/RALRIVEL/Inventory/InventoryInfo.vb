Option Strict On
Option Explicit On


Namespace WIC.Inventory

    ''' <summary>
    ''' Holds two lists together. InitObject loads no field mappings, so this object has no database
    ''' fields of its own.
    ''' </summary>
    Public Class InventoryInfo
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryReportListItems As InventoryReportListItems
        Private mInventoryReceivedItems As InventoryReceivedItems

#End Region

#Region "  Properties  "

        ''' <summary>
        ''' Neither list is created here. Both properties stay Nothing until a caller assigns them.
        ''' </summary>
        Public Property InventoryReportListItems() As InventoryReportListItems
            Get
                Return mInventoryReportListItems
            End Get
            Set(ByVal Value As InventoryReportListItems)
                mInventoryReportListItems = Value
            End Set
        End Property

        Public Property InventoryReceivedItems() As InventoryReceivedItems
            Get
                Return mInventoryReceivedItems
            End Get
            Set(ByVal Value As InventoryReceivedItems)
                mInventoryReceivedItems = Value
            End Set
        End Property

#End Region

#Region "  Public Methods  "

        Protected Overrides Sub InitObject()
            ' This sub initializes the object.


        End Sub

        ''' <summary>
        ''' This object adds no broken rules.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
