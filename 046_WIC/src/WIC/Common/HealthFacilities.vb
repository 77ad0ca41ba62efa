' Gives the base business object collection an indexer typed as HealthFacility, so callers need no
' casts.
Namespace WIC.Common

''' <summary>
''' Typed collection of HealthFacility.
''' </summary>
<Serializable()>
Public Class HealthFacilities
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	Default Public Overloads Property Item(ByVal index As Integer) As HealthFacility
		Get
			' CType throws InvalidCastException when the stored element is not a HealthFacility.
			Return CType(MyBase.Item(index), HealthFacility)
		End Get
		Set(ByVal Value As HealthFacility)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class

End Namespace
