' Typed list of VendorClinicAssociation objects, with a lookup by the three IDs.
Imports WIC.Vendor.Mapping

Public Class VendorClinicAssociations : Inherits DRALENIA.BPDS.BusinessObjectCollection
	Default Public Shadows Property Item(ByVal index As Integer) As VendorClinicAssociation
		Get
			Return DirectCast(MyBase.Item(index), VendorClinicAssociation)
		End Get
		Set(ByVal Value As VendorClinicAssociation)
			MyBase.Item(index) = Value
		End Set
	End Property

	''' <summary>
	''' Linear scan that returns True at the first item whose VendorId, AgencyId and ServiceSiteId
	''' (compared to clinicId) all equal the arguments; an empty list gives False.
	''' </summary>
	Public Function Contains(ByVal vendorId As String, ByVal agencyId As String, ByVal clinicId As String) As Boolean
		For Each vca As VendorClinicAssociation In Me
			If vca.VendorId = vendorId And _
				vca.AgencyId = agencyId And _
				vca.ServiceSiteId = clinicId Then
				Return True
			End If
		Next
		Return False
	End Function
End Class
