' Typed collection of ComplianceBuyFI; Item shadows the base indexer and casts each element with
' DirectCast.
Option Explicit On 

Public Class ComplianceBuyFIS
	Inherits DRALENIA.BPDS.BusinessObjectCollection

       Public Shadows ReadOnly Property Item(ByVal index As Int32) As ComplianceBuyFI
           Get
               Return DirectCast(MyBase.Item(index), ComplianceBuyFI)
           End Get
       End Property

End Class
