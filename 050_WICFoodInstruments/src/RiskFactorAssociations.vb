''' <summary>
''' Typed collection of RiskFactorAssociation objects. Its default Item property casts the base
''' collection's entry at a position to that type.
''' </summary>
Public Class RiskFactorAssociations
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Instance Constructors "
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region " Public Instance Properties "

    Default Public ReadOnly Property Item(ByVal index As Integer) As RiskFactorAssociation
        Get
            Return CType(MyBase.Item(index), RiskFactorAssociation)
        End Get
    End Property
#End Region

End Class
