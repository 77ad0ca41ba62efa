' A typed collection of MonitoringVisit objects. Its indexer casts each base item, so reading an
' item of any other type throws InvalidCastException.
Imports System

 
Public Class MonitoringVisits
    Inherits DRALENIA.BPDS.BusinessObjectCollection
 
#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    Default Public Shadows Property Item(ByVal index As Integer) As MonitoringVisit
        Get
            Return CType(MyBase.Item(index), MonitoringVisit)
        End Get
        Set(ByVal value As MonitoringVisit)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

End Class
