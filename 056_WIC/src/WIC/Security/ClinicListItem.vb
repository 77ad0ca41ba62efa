' Holds one clinic entry for a list as a BPDS business object: an agency id, a clinic id and name,
' and an integer location id. ClinicListItems gives typed access to these by index. InitObject
' attaches the ClinicListItemMapping field mappings, loads FieldValues from them, and blanks the
' four members.
Imports System
Imports DRALENIA.BPDS

Namespace WIC.Security
	Public Class ClinicListItem
		Inherits DRALENIA.BPDS.BusinessObject

		Private mAgencyId As String
		Private mClinicId As String
		Private mClinicName As String
		Private mLocationId As Integer

		Public Property AgencyId() As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal value As String)
				mAgencyId = value
			End Set
		End Property

		Public Property ClinicName() As String
			Get
				Return mClinicId
			End Get
			Set(ByVal value As String)
				mClinicId = value
			End Set
		End Property

		Public Property ClinicId() As String
			Get
				Return mClinicName
			End Get
			Set(ByVal value As String)
				mClinicName = value
			End Set
		End Property
		Public Property LocationId() As Integer
			Get
				Return mLocationId
			End Get
			Set(ByVal value As Integer)
				mLocationId = value
			End Set
		End Property
		Protected Overrides Sub InitObject()
			Me.FieldMappings = Mapping.ClinicListItemMapping.GetMappings()
			' The load uses the mappings set on the line above, so those two lines must stay in
			' this order.
			Me.FieldValues.Load(Me.FieldMappings)

			mAgencyId = ""
			mClinicId = ""
			mClinicName = ""
			mLocationId = 0
		End Sub

		Public Overrides Sub Verify()

		End Sub
	End Class

	Public Class ClinicListItems
		Inherits DRALENIA.BPDS.BusinessObjectCollection

		Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Security.ClinicListItem
			Get
				' The cast throws InvalidCastException if the element at that index is not a
				' ClinicListItem.
				Return CType(MyBase.Item(index), Security.ClinicListItem)
			End Get
		End Property

	End Class
End Namespace
