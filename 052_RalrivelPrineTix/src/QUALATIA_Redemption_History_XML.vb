' Defines two XML-serializable message types: a redemption history entry of ten text fields
' written under root HIST_ENTRY, and a request written under root REDEMPTION_HISTORY_REQUEST that
' extends QualatiaRequestBase. The request carries row info, a recipient number and a start and
' end day. SetMsgData fills all four request values in one call and turns the two DateTime
' arguments into day strings. Both classes have a public parameterless constructor, which
' XmlSerializer needs to create them when reading XML.
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Xml

Imports WIC.Common

''' <remarks>create main document has root element HIST_ENTRY</remarks>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://jpmc.com/cnws/schemas", ElementName:="HIST_ENTRY")> _
Public Class QUALATIARedemptionHistoryRecord

#Region "Class Fields"
	''' <summary>
	''' Every value is kept as the string it was given, with no parsing, trimming or validation, so
	''' formats such as dates and quantities are whatever the caller supplied.
	''' </summary>
	Private mTranCode As String
	Private mDate As String
	Private mTime As String
	Private mResponseCode As String
	Private mIssuanceNumber As String
	Private mCat As String
	Private mSubCat As String
	Private mQuantity As String
	Private mUPC_PLU_IND As String
	Private mUPC_PLU_NUMBER As String
#End Region
#Region "Properties"
	''' <summary>
	''' With no element attribute, XmlSerializer uses each public property name as the element name,
	''' so renaming any of these properties changes the XML written and read.
	''' </summary>
	Public Property LOG_TRAN_CODE() As String
		Get
			Return mTranCode
		End Get
		Set(ByVal value As String)
			mTranCode = value
		End Set
	End Property
	Public Property LOG_DATE() As String
		Get
			Return mDate
		End Get
		Set(ByVal value As String)
			mDate = value
		End Set
	End Property
	Public Property LOG_TIME() As String
		Get
			Return mTime
		End Get
		Set(ByVal value As String)
			mTime = value
		End Set
	End Property
	Public Property RESPONSE_CODE() As String
		Get
			Return mResponseCode
		End Get
		Set(ByVal value As String)
			mResponseCode = value
		End Set
	End Property
	Public Property ISSUANCE_NUMBER() As String
		Get
			Return mIssuanceNumber
		End Get
		Set(ByVal value As String)
			mIssuanceNumber = value
		End Set
	End Property
	Public Property APPLIED_CAT() As String
		Get
			Return mCat
		End Get
		Set(ByVal value As String)
			mCat = value
		End Set
	End Property
	Public Property APPLIED_SUBCAT() As String
		Get
			Return mSubCat
		End Get
		Set(ByVal value As String)
			mSubCat = value
		End Set
	End Property
	Public Property APPLIED_QUANTITY() As String
		Get
			Return mQuantity
		End Get
		Set(ByVal value As String)
			mQuantity = value
		End Set
	End Property
	Public Property UPC_PLU_IND() As String
		Get
			Return mUPC_PLU_IND
		End Get
		Set(ByVal value As String)
			mUPC_PLU_IND = value
		End Set
	End Property
	Public Property UPC_PLU_NUMBER() As String
		Get
			Return mUPC_PLU_NUMBER
		End Get
		Set(ByVal value As String)
			mUPC_PLU_NUMBER = value
		End Set
	End Property
#End Region
#Region "Constructors"
	''' <summary>
	''' Constructor, with param specifying all mandatory message data
	''' </summary>
	Sub New(ByVal TranCode As String, ByVal LogDate As String, ByVal LogTime As String, _
					ByVal ResponseCode As String, ByVal IssuanceNumber As String, ByVal Category As String, _
					ByVal SubCategory As String, ByVal Quantity As String, ByVal UpcPluIndicator As String, ByVal UpcPluNumber As String)
		' All ten parameters are strings, so swapping two arguments at a call site compiles and
		' silently puts values in the wrong elements; the parameters map to properties in exactly
		' this order.
		Me.LOG_TRAN_CODE = TranCode
		Me.LOG_DATE = LogDate
		Me.LOG_TIME = LogTime
		Me.RESPONSE_CODE = ResponseCode
		Me.ISSUANCE_NUMBER = IssuanceNumber
		Me.APPLIED_CAT = Category
		Me.APPLIED_SUBCAT = SubCategory
		Me.APPLIED_QUANTITY = Quantity
		Me.UPC_PLU_IND = UpcPluIndicator
		Me.UPC_PLU_NUMBER = UpcPluNumber
	End Sub

	''' <summary>
	''' Default constructor
	''' </summary>
	Sub New()
		' do nothing
	End Sub
#End Region

End Class


''' <remarks>create request document has the root element REDEMPTION_HISTORY_REQUEST and child element ROW_INFO </remarks>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="http://jpmc.com/cnws/schemas", ElementName:="REDEMPTION_HISTORY_REQUEST")> _
Public Class QUALATIARedemptionHistoryRequest
	Inherits QualatiaRequestBase

#Region "Class Fields"
	''' <summary>
	''' ROW_INFO, START_DATE and END_DATE stay Nothing until set, and XmlSerializer then leaves
	''' their elements out.
	''' </summary>
	Private mRowInfo As QUALATIARowInfo
	''' <summary>
	''' Holds an empty string from the constructor onward unless a caller sets it to Nothing.
	''' </summary>
	Private mRECIPIENT_NUMBER As String
	Private mStartDate As String
	Private mEndDate As String
#End Region

#Region "constructors"
	''' <summary>
	''' XmlSerializer needs this public parameterless constructor to build the object when reading
	''' XML.
	''' </summary>
	Sub New()
		' Starting from an empty string makes RECIPIENT_NUMBER serialize as an empty element
		' instead of being omitted.
		Me.mRECIPIENT_NUMBER = String.Empty
	End Sub
#End Region

#Region "Properties"
	''' <summary>
	''' The element names given here match the property names, so the attributes fix the names even
	''' if a property is renamed later.
	''' </summary>
	<System.Xml.Serialization.XmlElementAttribute("ROW_INFO")> _
	Public Property ROW_INFO() As QUALATIARowInfo
		Get
			Return Me.mRowInfo
		End Get
		Set(ByVal value As QUALATIARowInfo)
			Me.mRowInfo = value
		End Set
	End Property
	<System.Xml.Serialization.XmlElementAttribute("RECIPIENT_NUMBER")> _
	Public Property RECIPIENT_NUMBER() As String
		Get
			Return Me.mRECIPIENT_NUMBER
		End Get
		Set(ByVal value As String)
			Me.mRECIPIENT_NUMBER = value
		End Set
	End Property
	<System.Xml.Serialization.XmlElementAttribute("START_DATE")> _
	Public Property START_DATE() As String
		Get
			Return mStartDate
		End Get
		Set(ByVal value As String)
			mStartDate = value
		End Set
	End Property
	<System.Xml.Serialization.XmlElementAttribute("END_DATE")> _
	Public Property END_DATE() As String
		Get
			Return mEndDate
		End Get
		Set(ByVal value As String)
			mEndDate = value
		End Set
	End Property
#End Region

#Region "methods"
	''' <summary>
	''' Both dates are written as yyyyMMdd, so the time of day is dropped and only the 8-digit
	''' day is sent.
	''' </summary>
	Public Sub SetMsgData(ByVal RowInfo As QUALATIARowInfo, ByVal recipientNumber As String, _
												ByVal startdate As DateTime, ByVal enddate As DateTime)
		' Each call replaces all four values, including ROW_INFO, which becomes Nothing and is
		' left out of the XML if Nothing is passed.
		Me.ROW_INFO = RowInfo
		RECIPIENT_NUMBER = recipientNumber
		' For example, 5 March at 14:30 becomes the year followed by 0305, and the 14:30 is lost;
		' the two days are not compared, so they are sent in whatever order they arrive.
		START_DATE = startdate.ToString("yyyyMMdd")
		' The same format is used for both days, so the request always sends the full end day with
		' no time of day.
		END_DATE = enddate.ToString("yyyyMMdd")
	End Sub
#End Region
End Class
