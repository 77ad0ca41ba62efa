' Typed collection of redeem grocery lists; its indexer casts each stored item to
' RedeemGroceryList.
Imports DRALENIA.BPDS

<Serializable()> Public Class RedeemGroceryLists
	Inherits BusinessObjectCollection

	Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RedeemGroceryList
		Get
			Return CType(MyBase.Item(index), RedeemGroceryList)
		End Get
	End Property

End Class
