''' <summary>
''' Base business object holding the fields shared by TrainingAttendedItem and
''' TrainingScheduledItem: training id, vendor, type, fiscal year, description, event date and
''' create and modify audit values. Each property is a plain get and set over a private field with
''' no checks, and Verify does nothing. InitObject puts the fields back to zero, empty strings or
''' the default Date; both subclasses override it without calling it, and they reset the inherited
''' values through the public properties instead.
''' </summary>
Public Class TrainingBase
   Inherits DRALENIA.BPDS.BusinessObject

   ''' <summary>
   ''' Set to 0 by InitObject; the setter enforces no range.
   ''' </summary>
   Private mTrainingId As Integer
  Private mVendorId As String
  Private mTrainingType As String
  Private mFiscalYear As String
   ''' <summary>
   ''' Audit values are stored as given; nothing in this class fills them in on create or modify.
   ''' </summary>
   Private mCreateUserId As String
   Private mCreateDate As Date
   Private mModifyUserId As String
   Private mModifyDate As Date
   Private mUpdateRecordCode As String
   Private mDescription As String 
    Private mEventDate As Date

    Public Property EventDate() As Date
        Get
            EventDate = mEventDate
        End Get
        Set(ByVal Value As Date)
            mEventDate = Value
        End Set
    End Property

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

  Public Property TrainingType() As String
    Get
      TrainingType = mTrainingType
    End Get
    Set(ByVal Value As String)
      mTrainingType = Value
    End Set
  End Property
    
  Public Property FiscalYear() As String ' Fiscal year of the training
      Get
         FiscalYear = mFiscalYear
      End Get
      Set(ByVal Value As String)
         mFiscalYear = Value
      End Set
  End Property

   Public Property CreateUserId() As String
      Get
         CreateUserId = mCreateUserId
      End Get
      Set(ByVal Value As String)
         mCreateUserId = Value
      End Set
   End Property

   Public Property ModifyUserId() As String
      Get
         ModifyUserId = mModifyUserId
      End Get
      Set(ByVal Value As String)
         mModifyUserId = Value
      End Set
   End Property

   Public Property CreateDate() As Date
      Get
         CreateDate = mCreateDate
      End Get
      Set(ByVal Value As Date)
         mCreateDate = Value
      End Set
   End Property

   Public Property ModifyDate() As Date
      Get
         ModifyDate = mModifyDate
      End Get
      Set(ByVal Value As Date)
         mModifyDate = Value
      End Set
   End Property

   Public Property UpdateRecordCode() As String
      Get
         UpdateRecordCode = mUpdateRecordCode
      End Get
      Set(ByVal Value As String)
         mUpdateRecordCode = Value
      End Set
   End Property

   ' Training Description, used for training types.
   Public Property Description() As String
     Get
       Return mDescription
     End Get
     Set(ByVal Value As String)
       mDescription = Value
     End Set
   End Property

   ''' <summary>
   ''' TrainingBase has no constructor of its own, so this runs only if inherited BusinessObject
   ''' code calls it.
   ''' </summary>
   Protected Overrides Sub InitObject()
       mTrainingId = 0
       mDescription = ""
      mVendorId = String.Empty 
      mTrainingType = ""
     mFiscalYear = String.Empty
      mCreateUserId = String.Empty
     ' Nothing gives a Date its default value, midnight on 1 January of year 1, not a null.
     mCreateDate = Nothing
      mModifyUserId = String.Empty
     mModifyDate = Nothing
     mUpdateRecordCode = String.Empty
      mEventDate = Nothing
  End Sub

  Public Overrides Sub Verify()
  End Sub
End Class
