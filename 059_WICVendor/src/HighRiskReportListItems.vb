' Typed collection of HighRiskReportListItem objects whose indexer reads and writes the base
' collection, casting each element on read, so a stored object of another type makes the getter
' throw.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Summary description for HighRiskReportListItems.
''' </summary>
Public Class HighRiskReportListItems
    Inherits BusinessObjectCollection

#Region " Class Member Declarations "
    Default Public Overloads Property Item(ByVal index As Integer) As HighRiskReportListItem
        Get
            Return CType(MyBase.Item(index), HighRiskReportListItem)
        End Get
        Set(ByVal Value As HighRiskReportListItem)
            MyBase.Item(index) = Value
        End Set
    End Property


#End Region
End Class
