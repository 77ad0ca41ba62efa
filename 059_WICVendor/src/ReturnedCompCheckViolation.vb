' Records one violation attached to a returned compliance check, plus a typed list of such
' violations that ReturnedComplianceBuyCheck holds. A violation has a type code, a vendor,
' sanction points, a violation ID and audit stamps. The constructor body is empty, so the column
' mappings and field defaults set by InitObject apply only once InitObject is called.
' ReturnedCompCheckViolations casts each stored element back when it is read.
Imports DRALENIA.BPDS.Base


   ''' <summary>
   ''' Business Object class for ReturnedCompCheckViolation
   ''' </summary>
Public Class ReturnedCompCheckViolation
	Inherits DRALENIA.BPDS.BusinessObject


#Region " Variable Declaration "
	''' <summary>
	''' ReturnedId and ViolationId are separate integer keys; nothing in this class ties either one
	''' to another object.
	''' </summary>
	Private mReturnedId As Integer
	Private mViolationTypeCode As String
	Private mVendorId As String
	Private mUpdateRecordCode As String
	Private mCreateUserId As String
	Private mCreateDate As Date
	Private mModifyUserId As String
	Private mModifyDate As Date
	''' <summary>
	''' Stored as Short, so the value must fit between -32768 and 32767; converting a larger number
	''' to Short raises OverflowException.
	''' </summary>
	Private mSanctionPoints As Short
	Private mViolationId As Integer
#End Region

#Region " Properties "
	Public Property ReturnedId() As Integer
		Get
			Return mReturnedId
		End Get
		Set(ByVal Value As Integer)
			mReturnedId = Value
		End Set
	End Property

	Public Property ViolationTypeCode() As String
		Get
			Return mViolationTypeCode
		End Get
		Set(ByVal Value As String)
			mViolationTypeCode = Value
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

	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal Value As String)
			mCreateUserId = Value
		End Set
	End Property

	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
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

	Public Property ModifyDate() As Date
		Get
			Return mModifyDate
		End Get
		Set(ByVal Value As Date)
			mModifyDate = Value
		End Set
       End Property

       Public Property SanctionPoints() As Short
           Get
               Return mSanctionPoints
           End Get
           Set(ByVal value As Short)
               mSanctionPoints = value
           End Set
       End Property
       Public Property ViolationId() As Integer
           Get
               Return mViolationId
           End Get
           Set(ByVal value As Integer)
               mViolationId = value
           End Set
       End Property

#End Region

#Region " Initialization "
       ''' <summary>
       ''' No InitObject call here. Until it runs, the string fields are Nothing and the numeric
       ''' fields are 0.
       ''' </summary>
       Sub New()

       End Sub

       Protected Overrides Sub InitObject()
           ' Mappings are assigned before FieldValues.Load, which takes them as its input.
           FieldMappings = Mapping.ReturnedCompCheckViolationMapping.GetMappings()
           FieldValues.Load(FieldMappings)
           mReturnedId = Nothing
           mViolationTypeCode = ""
           mVendorId = ""
           mUpdateRecordCode = ""
           mCreateUserId = ""
           mCreateDate = Nothing
           mModifyUserId = ""
           mModifyDate = Nothing
           ' Nothing on a Short and on an Integer sets 0, so a fresh violation carries zero
           ' sanction points.
           mSanctionPoints = Nothing
           mViolationId = Nothing
       End Sub

#End Region

#Region " Public Methods "

       ''' <summary>
       ''' Performs no checks, so a violation with no type code passes.
       ''' </summary>
       Public Overloads Overrides Sub Verify()

       End Sub

#End Region

   End Class

   Public Class ReturnedCompCheckViolations
       Inherits DRALENIA.BPDS.BusinessObjectCollection

       Default Public Overloads Property Item(ByVal index As Integer) As ReturnedCompCheckViolation
           Get
               ' Throws InvalidCastException when the element at this index is not a
               ' ReturnedCompCheckViolation.
               Return DirectCast(MyBase.Item(index), WIC.Vendor.ReturnedCompCheckViolation)
           End Get
           Set(ByVal Value As ReturnedCompCheckViolation)
               MyBase.Item(index) = Value
           End Set
       End Property

   End Class
