' Typed collection of child risk-factor rows built on BusinessObjectCollection.
Imports System

Public Class RiskFactorAtCertChildListItems
   Inherits DRALENIA.BPDS.BusinessObjectCollection 

#Region " Public Properties "
#End Region

#Region "Constructor "
#End Region

#Region " Public Methods "

   ''' <summary>
   ''' Shadows the base indexer to cast each entry; an entry of another type throws
   ''' InvalidCastException.
   ''' </summary>
   Default Public Shadows ReadOnly Property Item(index As Integer) As RiskFactorAtCertChildListItem
      Get 
         Return CType (MyBase.Item(index), RiskFactorAtCertChildListItem)
      End Get 
   End Property

#End Region

End Class
