' Holds a scheduled training on top of TrainingBase, adding a scheduled date, an event type,
' vendor name, status, PhyicalAddress and an attended flag. The constructor runs InitObject, which
' loads this type's field mappings into FieldValues and resets the inherited fields through their
' properties, along with the scheduled date and event type.
Imports WIC.Vendor.Mapping

Public Class TrainingScheduledItem
   Inherits TrainingBase

   Private mScheduledDate As Date
   Private mVendorEventType As String
   Private mVendorName As String
   Private mStatus As String
   Private mPhyicalAddress As String
   Private mIsAttended As Boolean

 
  Public Property PhyicalAddress() As String
    Get
      PhyicalAddress = mPhyicalAddress
    End Get
    Set(ByVal Value As String)
      mPhyicalAddress = Value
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

  Public Property VendorName() As String
    Get
      VendorName = mVendorName
    End Get
    Set(ByVal Value As String)
      mVendorName = Value
    End Set
  End Property

  ''' <summary>
  ''' Kept in its own field, apart from the inherited EventDate; setting one leaves the other
  ''' unchanged, and InitObject resets both.
  ''' </summary>
  Public Property ScheduledDate() As Date ' Event Date
     Get
         ScheduledDate = mScheduledDate
     End Get
     Set(ByVal Value As Date)
         mScheduledDate = Value
     End Set
  End Property

  ''' <summary>
  ''' Stored in mVendorEventType, separate from the inherited TrainingType property, which
  ''' InitObject also clears.
  ''' </summary>
  Public Property EventType() As String ' Training Type
     Get
         EventType = mVendorEventType
     End Get
     Set(ByVal Value As String)
         mVendorEventType = Value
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


   Public Sub New()
     MyBase.New()
     InitObject()
   End Sub

   Protected Overrides Sub InitObject()
     ' Mappings are set before FieldValues.Load reads them.
     FieldMappings = TrainingScheduledItemMapping.GetMappings
     FieldValues.Load(FieldMappings)
     
     mScheduledDate = Nothing
     mVendorEventType = String.Empty 
     Me.TrainingId = 0
     Me.Description = ""
     Me.VendorId = String.Empty

      Me.TrainingType = ""
     Me.FiscalYear = String.Empty
     Me.CreateUserId = String.Empty
     Me.CreateDate = Nothing
     Me.ModifyUserId = String.Empty
     Me.ModifyDate = Nothing
     Me.UpdateRecordCode = String.Empty
      Me.EventDate = Nothing
   End Sub

   Public Overrides Sub Verify()
   End Sub
End Class
