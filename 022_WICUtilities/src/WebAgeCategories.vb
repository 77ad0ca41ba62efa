Imports WIC.Utilities.dsReferenceDataTableAdapters
''' <summary>
''' WebReferenceData handles NeedsSaved from this class to mark unsaved changes.
''' </summary>
Public Class WebAgeCategories
	Public Event NeedsSaved()
       Dim dtAgeCategories As dsReferenceData.AGECATEGORYDataTable



End Class
