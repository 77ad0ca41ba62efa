''' <summary> 
''' Service Site Redemption Items 
''' </summary> 
Public Class ServiceSiteRedemptionItems

    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Instance Constructors "

    ''' <summary>
    ''' Keeps no fields of its own, so the contents live entirely in the base collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Public Instance Properties "

    ''' <summary>
    ''' The CType cast throws InvalidCastException if the entry at index is not a
    ''' ServiceSiteRedemptionItem.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As ServiceSiteRedemptionItem
        Get
            Return (CType(MyBase.Item(index), ServiceSiteRedemptionItem))
        End Get
    End Property

#End Region

End Class
