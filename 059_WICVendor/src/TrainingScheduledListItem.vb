' Flat list row for a scheduled training, deriving straight from BusinessObject rather than
' TrainingBase, so it carries only the id, vendor id, vendor name, PhyicalAddress, type, scheduled
' date, status and attended fields it declares. The constructor runs InitObject, which loads this
' type's field mappings into FieldValues and then resets every private field. Every property is a
' plain get and set, and Verify performs no checks.
Imports WIC.Vendor.Mapping


Public Class TrainingScheduledListItem
   Inherits DRALENIA.BPDS.BusinessObject

   ''' <summary>
   ''' Same fields as TrainingScheduledItem exposes, but without the inherited fiscal year,
   ''' description or audit values.
   ''' </summary>
   Private mTrainingId As Integer
   Private mVendorId As String
   Private mVendorName As String
   Private mIsAttended As Boolean
   Private mPhyicalAddress As String
   Private mTrainingType As String
   Private mScheduledDate As Date    'Event  
   Private mStatus As String

   Public Property TrainingId() As Integer
      Get
         TrainingId = mTrainingId
      End Get
      Set(ByVal Value As Integer)
         mTrainingId = Value
      End Set
   End Property
 
   Public Property VendorId() As String
      Get
         VendorId = mVendorId
      End Get
      Set(ByVal Value As String)
         mVendorId = Value
      End Set
   End Property

   Public Property VendorName() As String
     Get
       VendorName = mVendorName
     End Get
     Set(ByVal Value As String)
       mVendorName = Value
     End Set
   End Property

   Public Property PhyicalAddress() As String
      Get
         PhyicalAddress = mPhyicalAddress
      End Get
      Set(ByVal Value As String)
         mPhyicalAddress = Value
      End Set
   End Property

   Public Property IsAttended() As Boolean
      Get
         IsAttended = mIsAttended
      End Get
      Set(ByVal Value As Boolean)
         mIsAttended = Value
      End Set
   End Property

   Public Property ScheduledDate() As Date
      Get
         ScheduledDate = mScheduledDate
      End Get
      Set(ByVal Value As Date)
         mScheduledDate = Value
      End Set
   End Property

   Public Property TrainingType() As String
      Get
         TrainingType = mTrainingType
      End Get
      Set(ByVal Value As String)
         mTrainingType = Value
      End Set
   End Property

   Public Property Status() As String
     Get
       Status = mStatus
     End Get
     Set(ByVal Value As String)
       mStatus = Value
     End Set
   End Property
 

   Public Sub New()
     MyBase.New()
     InitObject()
   End Sub

   Protected Overrides Sub InitObject()
     ' Mappings are set before FieldValues.Load reads them.
     FieldMappings = TrainingScheduledListItemMapping.GetMappings
     FieldValues.Load(FieldMappings)

     ' Nothing assigns the type default, so the id becomes 0 here and mIsAttended below becomes
     ' False.
     mTrainingId = Nothing
     mVendorId = ""
     mVendorName = ""
     mPhyicalAddress = ""
     mIsAttended = Nothing
     mTrainingType = ""
     mScheduledDate = Nothing
     mStatus = ""
   End Sub

   Public Overrides Sub Verify()
   End Sub

End Class
