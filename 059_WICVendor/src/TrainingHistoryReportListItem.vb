' Report row for training history, adding fiscal year, attended date and description to the fields
' of VendorAddressReportListItem. With no constructor of its own, its InitObject override runs
' only when inherited code calls it.
Imports WIC.Vendor.Mapping

Public Class TrainingHistoryReportListItem
   Inherits VendorAddressReportListItem

   Private mFiscalYear As String          
   Private mDateAttended As Date
   Private mDescription As String

   Public Property FiscalYear() As String
      Get
         FiscalYear = mFiscalYear
      End Get
      Set(ByVal Value As String)
         mFiscalYear = Value
      End Set
   End Property
   
   Public Property DateAttended() As Date
      Get
         DateAttended = mDateAttended
      End Get
      Set(ByVal Value As Date)
         mDateAttended = Value
      End Set
   End Property

   Public Property Description() As String
      Get
         Description = mDescription
      End Get
      Set(ByVal Value As String)
         mDescription = Value
      End Set
   End Property
 
   Protected Overrides Sub InitObject()
      ' Mappings are set before FieldValues.Load reads them; the base InitObject is not called
      ' from here.
      FieldMappings = TrainingHistoryReportListItemMapping.GetMappings
      FieldValues.Load(FieldMappings)

      mFiscalYear = ""
      mDateAttended = Nothing
      mDescription = ""
   End Sub

   Public Overrides Sub Verify()
   End Sub
End Class
