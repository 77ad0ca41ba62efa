' Extends the infant risk-factor row with two child counts. Its InitObject override is what the
' base constructor reaches. It loads the child mapping set in place of the infant one and zeroes
' only the two child counts, leaving the inherited fields unreset.
Imports WIC.CaseloadMgmt.Mapping

Public Class RiskFactorAtCertChildListItem
   Inherits RiskFactorAtCertInfantListItem

   Private mChild13Cnt As Integer
   Private mChild35Cnt As Integer

#Region " Public Properties " 

   Public Property Child13Cnt() As Integer
      Get
         Return mChild13Cnt
      End Get
      Set(ByVal value As Integer)
         mChild13Cnt = value
      End Set
   End Property

   Public Property Child35Cnt() As Integer
      Get
         Return mChild35Cnt
      End Get
      Set(ByVal value As Integer)
         mChild35Cnt = value
      End Set
   End Property
#End Region


#Region "Constructor "
#End Region

#Region " Public Methods "

   ''' <summary>
   ''' Runs in place of the base InitObject, since the base constructor dispatches to it.
   ''' </summary>
   Protected Overrides Sub InitObject()

      FieldMappings = RiskFactorAtCertChildListItemMapping.GetMappings()

      FieldValues.Load(FieldMappings)
      mChild13Cnt = 0
      mChild35Cnt = 0

   End Sub

   Public Overrides Sub Verify()
   End Sub

#End Region

End Class
