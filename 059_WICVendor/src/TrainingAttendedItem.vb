' Holds a training record with attendance details: an attended date, an attended flag and an event
' flag, added to the shared fields of TrainingBase. The constructor runs InitObject, which loads
' this type's field mappings into FieldValues and then resets the fields to zero, empty or default
' values.
Imports WIC.Vendor.Mapping

Public Class TrainingAttendedItem
   Inherits TrainingBase

   Private mAttendedDate As Date
   Private mAttended As Boolean
   Private mIsEvent As Boolean

   
   Public Property AttendedDate() As Date
     Get
       AttendedDate = mAttendedDate
     End Get
     Set(ByVal Value As Date)
       mAttendedDate = Value
     End Set
   End Property

   Public Property Attended() As Boolean
     Get
       Attended = mAttended
     End Get
     Set(ByVal Value As Boolean)
       mAttended = Value
     End Set
   End Property

   ''' <summary>
   ''' Flag indicating whether this object represents an event.
   ''' </summary>
   Public Property IsEvent() As Boolean
      Get
         IsEvent = mIsEvent
      End Get
      Set(ByVal Value As Boolean)
         mIsEvent = Value
      End Set
   End Property

   Public Sub New()
     MyBase.New()
     InitObject()
   End Sub

   Protected Overrides Sub InitObject()
     ' Mappings are set before FieldValues.Load, which reads them.
     FieldMappings = TrainingAttendedItemMapping.GetMappings
     FieldValues.Load(FieldMappings)

     mAttendedDate = Nothing
     mAttended = Nothing
     ' Inherited fields are reset through their properties because their backing fields are
     ' private to TrainingBase.
     Me.TrainingId = 0
     Me.VendorId = ""
     Me.TrainingType = ""
     Me.FiscalYear = ""
     Me.CreateUserId = ""
     Me.CreateDate = Nothing
     Me.ModifyUserId = ""
     Me.ModifyDate = Nothing
     Me.UpdateRecordCode = ""
     mIsEvent = False
   End Sub

   Public Overrides Sub Verify()
   End Sub

 
End Class
