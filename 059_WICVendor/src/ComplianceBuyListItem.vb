''' <summary>
''' Represents one entry of a compliance buy list. It ties a buy id, a food instrument id and a
''' vendor id together with an educational-buy string, audit fields and a nested
''' ComplianceBuyListChecks collection. InitObject loads ComplianceBuyListItemMapping into
''' FieldValues and resets the scalar members, while the Checks collection holds only what a caller
''' assigns through its property. ComplianceBuyListItems is the typed collection of these entries.
''' </summary>
Public Class ComplianceBuyListItem
       Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

       Private mComplianceBuyListId As Integer
       ''' <summary>
       ''' A second id beside ComplianceBuyListId; the class keeps no relation between the two, and
       ''' both start at 0.
       ''' </summary>
       Private mComplianceBuyId As Integer
       Private mFoodInstrumentId As Integer
       Private mVendorId As String
       Private mUpdateRecordCode As String
       Private mCreateUserId As String
       Private mCreateDate As DateTime
       Private mModifyUserId As String
       Private mModifyDate As DateTime
       ''' <summary>
       ''' Neither the constructor nor InitObject creates this collection, so Checks reads Nothing
       ''' until a caller assigns one, and callers must assign it before iterating.
       ''' </summary>
       Private mChecks As ComplianceBuyListChecks
	''' <summary>
	''' Held as a String rather than a Boolean; InitObject sets it empty.
	''' </summary>
	Private mEducationalBuy As String



#End Region

#Region "Public properties"

       Public Property ComplianceBuyListId() As Integer
           Get
               Return mComplianceBuyListId
           End Get

           Set(ByVal Value As Integer)
               mComplianceBuyListId = Value
           End Set
       End Property
       Public Property ComplianceBuyId() As Integer

           Get

               Return mComplianceBuyId

           End Get

           Set(ByVal Value As Integer)

               mComplianceBuyId = Value

           End Set

       End Property

	Public Property FoodInstrumentId() As Integer

		Get

			Return mFoodInstrumentId

		End Get

		Set(ByVal Value As Integer)

			mFoodInstrumentId = Value

		End Set

	End Property

	Public Property VendorId() As String
		Get
			Return mVendorId
		End Get
		Set(ByVal Value As String)
			mVendorId = Value
		End Set
	End Property

       Public Property UpdateRecordCode() As String

           Get

               Return mUpdateRecordCode

           End Get

           Set(ByVal Value As String)

               mUpdateRecordCode = Value

           End Set

       End Property
       Public Property EducationalBuy() As String
           Get

               Return mEducationalBuy

           End Get

           Set(ByVal Value As String)

               mEducationalBuy = Value

           End Set
       End Property

       Public Property CreateUserId() As String

           Get

               Return mCreateUserId

           End Get

           Set(ByVal Value As String)

               mCreateUserId = Value

           End Set

       End Property
       Public Property CreateDate() As DateTime

           Get

               Return mCreateDate

           End Get

           Set(ByVal Value As DateTime)

               mCreateDate = Value

           End Set

       End Property

	Public Property ModifyUserId() As String

		Get

			Return mModifyUserId

		End Get

		Set(ByVal Value As String)

			mModifyUserId = Value

		End Set

	End Property

	Public Property ModifyDate() As DateTime

		Get

			Return mModifyDate

		End Get

		Set(ByVal Value As DateTime)

			mModifyDate = Value

		End Set

	End Property

       ''' <summary>
       ''' Returns the stored reference itself, so changes made through it affect the collection
       ''' this item holds.
       ''' </summary>
       Public Property Checks() As ComplianceBuyListChecks
           Get
               Return mChecks
           End Get
           Set(ByVal value As ComplianceBuyListChecks)
               mChecks = value
           End Set
       End Property

#End Region

#Region "Constructors"

       Sub New()

       End Sub
#End Region

#Region "Overrides Subs"

	Protected Overrides Sub InitObject()
           ' Set before FieldValues.Load, which reads them from the base class.
           MyBase.FieldMappings = Mapping.ComplianceBuyListItemMapping.GetMappings()
           FieldValues.Load(MyBase.FieldMappings)

           mComplianceBuyListId = 0
           mComplianceBuyId = 0
           mFoodInstrumentId = 0
           mVendorId = ""
           mUpdateRecordCode = ""
           mCreateUserId = ""
           mCreateDate = DateTime.MinValue
           mModifyUserId = ""
           mModifyDate = DateTime.MinValue
           ' mChecks is the one member not reset here, so an item reinitialised through InitObject
           ' keeps its Checks collection.
           mEducationalBuy = ""
	End Sub

	Public Overrides Sub Verify()

	End Sub

#End Region

End Class

Public Class ComplianceBuyListItems
	Inherits DRALENIA.BPDS.BusinessObjectCollection

	''' <summary>
	''' Default Shadows indexer, so items(i) returns a ComplianceBuyListItem and assignment writes
	''' through to the base collection.
	''' </summary>
	Default Shadows Property Item(ByVal index As Integer) As ComplianceBuyListItem
		Get
			Return MyBase.Item(index)
		End Get
		Set(ByVal value As ComplianceBuyListItem)
			MyBase.Item(index) = value
		End Set
	End Property
End Class
