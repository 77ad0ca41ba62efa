' A typed collection of MonitoringVisitReason objects. Its shadowing indexer casts each base item,
' so reading an item of any other type throws InvalidCastException.
Imports System

 
Public Class MonitoringVisitReasons
    Inherits DRALENIA.BPDS.BusinessObjectCollection
 
#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    Default Public Shadows Property Item(ByVal index As Integer) As MonitoringVisitReason
        Get
            Return CType(MyBase.Item(index), MonitoringVisitReason)
        End Get
        Set(ByVal value As MonitoringVisitReason)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
