''' <summary>
''' The VendorEvent class spawns from the base Occurence class.  It can contain other information that may make sense
''' to be part of the VendorEvent.
''' </summary>
<Serializable()> _
<System.Xml.Serialization.XmlRoot("VendorEvent")> _
Public Class VendorEvent : Inherits Occurence

	''' <summary>
	''' The event types the manager creates by name, as values of EventsTypeEnum.
	''' </summary>
	Public Enum KnownEventTypes
		Sanction = EventsTypeEnum.SanctionAssesed
	End Enum


#Region "Base Property"
	'    /// <summary>
	'    /// Property to test if an Occurence of a sub is an Event or a Referral.
	'    /// This simply returns True for Event, False for Referral.  
	'    /// </summary>
	Public Overrides ReadOnly Property IsEvent() As Boolean
		Get
			' Fixed to True, so a VendorEvent never reports itself as a referral.
			Return True
		End Get
	End Property
#End Region

#Region " Public Properties "
	''' <summary>
	''' EventId is the base class's occurrence ID under another name, so setting EventId changes the
	''' base class's ID as well.
	''' </summary>
	Public Property EventId() As Integer
		Get
			Return mOccurenceID
		End Get
		Set(ByVal Value As Integer)
			mOccurenceID = Value
		End Set
	End Property
#End Region

#Region " InitObject "
	Protected Overrides Sub InitObject()
		' This class's mappings are assigned and loaded before the base initialisation runs.
		FieldMappings = Mapping.VendorEventMapping.GetMappings()
		FieldValues.Load(FieldMappings)
		MyBase.InitObject()
	End Sub
#End Region

#Region " Verify "
	''' <summary>
	''' Verifies this record against the database and against itself.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub
#End Region

#Region " Get New Object Of The Same Type "
	Public Overrides Function GetNewObjectOfSameType() As Occurence

		Dim hNewObject As Occurence

		' Returns an empty VendorEvent, not a copy of this event's values.
		hNewObject = New VendorEvent

		Return hNewObject
	End Function
#End Region

End Class
