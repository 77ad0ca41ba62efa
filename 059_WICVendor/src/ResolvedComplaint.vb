' Carries one resolved-complaint record for a vendor: the resolution date, an update-record code
' and create/modify audit stamps, with a typed list wrapper. Unlike the objects whose constructor
' calls InitObject, this constructor body is empty. The mapping load and the string defaults
' therefore take effect only when InitObject is invoked from elsewhere. ResolvedComplaints reads
' items back from the base collection with a cast.
Imports DRALENIA.BPDS.Base


   ''' <summary>
   ''' Business Object class for ResolvedComplaint
   ''' </summary>
Public Class ResolvedComplaint
	Inherits DRALENIA.BPDS.BusinessObject


#Region " Variable Declaration "
	''' <summary>
	''' Integer key; InitObject resets it to 0.
	''' </summary>
	Private mResolvedComplaintId As Integer
	Private mVendorId As String
	Private mResolvedDate As Date
	Private mModifyDate As Date
	Private mUpdateRecord As String
	Private mCreateUserId As String
	Private mCreateDate As Date
	Private mModifyUserId As String
#End Region

#Region " Properties "
	Public Property ResolvedComplaintId() As Integer
		Get
			Return mResolvedComplaintId
           End Get
           Set(ByVal value As Integer)
               mResolvedComplaintId = value
           End Set
       End Property

       Public Property VendorId() As String
           Get
               Return mVendorId
           End Get
           Set(ByVal value As String)
               mVendorId = value
           End Set
       End Property

       Public Property ResolvedDate() As Date
           Get
               Return mResolvedDate
           End Get
           Set(ByVal value As Date)
               mResolvedDate = value
           End Set
       End Property

       Public Property ModifyDate() As Date
           Get
               Return mModifyDate
           End Get
           Set(ByVal value As Date)
               mModifyDate = value
           End Set
       End Property

       Public Property UpdateRecord() As String
           Get
               Return mUpdateRecord
           End Get
           Set(ByVal value As String)
               mUpdateRecord = value
           End Set
       End Property

       Public Property CreateUserId() As String
           Get
               Return mCreateUserId
           End Get
           Set(ByVal value As String)
               mCreateUserId = value
           End Set
       End Property

       Public Property CreateDate() As Date
           Get
               Return mCreateDate
           End Get
           Set(ByVal value As Date)
               mCreateDate = value
           End Set
       End Property

       Public Property ModifyUserId() As String
           Get
               Return mModifyUserId
           End Get
           Set(ByVal value As String)
               mModifyUserId = value
           End Set
       End Property

#End Region

#Region " Initialization "
       ''' <summary>
       ''' The empty body makes no InitObject call. Until it runs, the string fields hold Nothing
       ''' rather than String.Empty and the dates hold the default Date.
       ''' </summary>
       Sub New()

       End Sub

       Protected Overrides Sub InitObject()
           ' Mappings are set before FieldValues.Load, which is given them as its input.
           FieldMappings = Mapping.ResolvedComplaintMapping.GetMappings()
           FieldValues.Load(FieldMappings)
           ' Nothing assigns the type default here: 0 for the ID and the minimum Date value for
           ' the dates.
           mResolvedComplaintId = Nothing
           ' String.Empty rather than Nothing lets callers compare or concatenate these without a
           ' null check.
           mVendorId = String.Empty
           mResolvedDate = Nothing
           mModifyDate = Nothing
           mUpdateRecord = String.Empty
           mCreateUserId = String.Empty
           mCreateDate = Nothing
           mModifyUserId = String.Empty
       End Sub

#End Region

#Region " Public Methods "

       ''' <summary>
       ''' Empty, so every record passes verification.
       ''' </summary>
       Public Overloads Overrides Sub Verify()

       End Sub

#End Region

   End Class

   Public Class ResolvedComplaints
       Inherits DRALENIA.BPDS.BusinessObjectCollection

       Default Public Overloads Property Item(ByVal index As Integer) As ResolvedComplaint
           Get
               ' The cast throws InvalidCastException if the base collection holds anything other
               ' than a ResolvedComplaint at this index.
               Return DirectCast(MyBase.Item(index), WIC.Vendor.ResolvedComplaint)
           End Get
           Set(ByVal Value As ResolvedComplaint)
               MyBase.Item(index) = Value
           End Set
       End Property

   End Class
