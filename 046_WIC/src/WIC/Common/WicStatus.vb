' Holds a WIC status, made of a code and a description, as a business object. InitObject takes its
' field mappings from WicStatusMapping and loads FieldValues from them before blanking both
' properties.
Namespace WIC.Common

Public Class WicStatus
	Inherits DRALENIA.BPDS.BusinessObject
#Region "Properties"

	Private mWicStatusCode As String
	Private mDescription As String

	Public Property Description() As String
		Get
			Return mDescription
		End Get
		Set(ByVal value As String)
			mDescription = value
		End Set
	End Property

	Public Property WicStatusCode() As String
		Get
			Return mWicStatusCode
		End Get
		Set(ByVal value As String)
			mWicStatusCode = value

		End Set
	End Property

#End Region

#Region "Constructors"

	Public Sub New()
		MyBase.New()

	End Sub
#End Region

#Region "OverRides"
	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.WicStatusMapping.GetMappings
		FieldValues.Load(FieldMappings)

		' Both fields start as empty strings, so the getters return "" rather than Nothing until a
		' value is set.
		mWicStatusCode = ""
		mDescription = ""
	End Sub

	Public Overrides Sub Verify()

	End Sub
#End Region '"Overrides"
End Class

End Namespace
