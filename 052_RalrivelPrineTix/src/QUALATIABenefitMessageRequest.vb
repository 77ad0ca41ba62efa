' Models the WIC_BENEFIT_REQUEST XML body, which XmlSerializer writes from the public properties,
' each mapped to an element of the same name. Every string field starts empty except the clinic
' ID, which is Nothing until assigned. The script item list is also Nothing until SetMsgData or
' the property supplies one. SetMsgData fills all fields in one call and copies the profile number
' and the NIT from mConInfoProfileNumber and mAGENCY_ID, so those must already hold their values
' when it runs.
Imports System.Xml.Serialization

<XmlRoot(ElementName:="WIC_BENEFIT_REQUEST", Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIABenefitMessageRequest : Inherits QualatiaRequestBase

  Private mACTION_CODE As String = String.Empty
  Private mPROFILE_NUM As String = String.Empty
  Private mBENEFIT_TYPE As String = String.Empty
  Private mRECIPIENT_NUMBER As String = String.Empty
  Private mSTART_DATE As String = String.Empty
  Private mEXPIRE_DATE As String = String.Empty
  Private mISSUANCE_NUMBER As String = String.Empty
  Private mNUMBER_OF_RX_ITEMS As String = String.Empty
  ''' <summary>
  ''' The property carries XmlElement rather than XmlArray, so each item is written as its own
  ''' SCRIPT_ITEM element directly under the root, with no wrapping element; a Nothing list writes
  ''' none.
  ''' </summary>
  Private mSCRIPT_ITEM As List(Of QUALATIAScriptItem)
  Private mRESERVED_FOR_STATE As String = String.Empty
  Private mNIT As String = String.Empty
  ''' <summary>
  ''' Unlike its neighbours, this field is not initialized, so until it is set it is Nothing and
  ''' XmlSerializer omits the RECIPIENT_CLINIC_ID element instead of writing an empty one.
  ''' </summary>
  Private mRECIPIENT_CLINIC_ID As String

  <XmlElement(ElementName:="ACTION_CODE")> _
  Public Property ACTION_CODE() As String
    Get
      Return mACTION_CODE
    End Get
    Set(ByVal value As String)
      mACTION_CODE = value
    End Set
  End Property
  <XmlElement(ElementName:="PROFILE_NUM")> _
  Public Property PROFILE_NUM() As String
    Get
      Return mPROFILE_NUM
    End Get
    Set(ByVal value As String)
      mPROFILE_NUM = value
    End Set
  End Property

  <XmlElement(ElementName:="BENEFIT_TYPE")> _
  Public Property BENEFIT_TYPE() As String
    Get
      Return mBENEFIT_TYPE
    End Get
    Set(ByVal value As String)
      mBENEFIT_TYPE = value
    End Set
  End Property

  <XmlElement(ElementName:="RECIPIENT_NUMBER")> _
  Public Property RECIPIENT_NUMBER() As String
    Get
      Return mRECIPIENT_NUMBER
    End Get
    Set(ByVal value As String)
      mRECIPIENT_NUMBER = value
    End Set
  End Property
  <XmlElement(ElementName:="START_DATE")> _
  Public Property START_DATE() As String
    Get
      Return mSTART_DATE
    End Get
    Set(ByVal value As String)
      mSTART_DATE = value
    End Set
  End Property
  <XmlElement(ElementName:="EXPIRE_DATE")> _
  Public Property EXPIRE_DATE() As String
    Get
      Return mEXPIRE_DATE
    End Get
    Set(ByVal value As String)
      mEXPIRE_DATE = value
    End Set
  End Property
  <XmlElement(ElementName:="ISSUANCE_NUMBER")> _
  Public Property ISSUANCE_NUMBER() As String
    Get
      Return mISSUANCE_NUMBER
    End Get
    Set(ByVal value As String)
      mISSUANCE_NUMBER = value
    End Set
  End Property
  ''' <summary>
  ''' Kept as free text and set separately from SCRIPT_ITEM; nothing here ties this count to the
  ''' number of items in the list, so callers must keep the two in step.
  ''' </summary>
  <XmlElement(ElementName:="NUMBER_OF_RX_ITEMS")> _
  Public Property NUMBER_OF_RX_ITEMS() As String
    Get
      Return mNUMBER_OF_RX_ITEMS
    End Get
    Set(ByVal value As String)
      mNUMBER_OF_RX_ITEMS = value
    End Set
  End Property

  <XmlElement(ElementName:="SCRIPT_ITEM")> _
  Public Property SCRIPT_ITEM() As List(Of QUALATIAScriptItem)
    Get
      Return mSCRIPT_ITEM
    End Get
    Set(ByVal value As List(Of QUALATIAScriptItem))
      mSCRIPT_ITEM = value
    End Set
  End Property

  <XmlElement(ElementName:="RESERVED_FOR_STATE")> _
  Public Property RESERVED_FOR_STATE() As String
    Get
      Return mRESERVED_FOR_STATE
    End Get
    Set(ByVal value As String)
      mRESERVED_FOR_STATE = value
    End Set
  End Property

  <XmlElement(ElementName:="RECIPIENT_CLINIC_ID")> _
  Public Property RECIPIENT_CLINIC_ID() As String
    Get
      Return mRECIPIENT_CLINIC_ID
    End Get
    Set(ByVal value As String)
      mRECIPIENT_CLINIC_ID = value
    End Set
  End Property

  <XmlElement(ElementName:="NIT")> _
  Public Property NIT() As String
    Get
      Return mNIT
    End Get
    Set(ByVal value As String)
      mNIT = value
    End Set
  End Property

  ''' <summary>
  ''' The clinicId argument comes before numberOfRxItems, which differs from the property order, so
  ''' positional arguments must follow this signature. The list is stored by reference, so later
  ''' changes to the caller's list appear in the serialized message.
  ''' </summary>
  Public Sub SetMsgData(ByVal actionCode As String, benefitType As String, recipientNumber As String,
                          startDate As String, expireDate As String, issuanceNumber As String,
                          clinicId As String, numberOfRxItems As String,
                          scriptItem As List(Of QUALATIAScriptItem), reservedForState As String)

    mACTION_CODE = actionCode
    ' The profile number, and the NIT below, come from mConInfoProfileNumber and mAGENCY_ID rather
    ' than from arguments; their values are taken at call time, so later changes to those fields
    ' are not reflected here.
    mPROFILE_NUM = mConInfoProfileNumber

    mBENEFIT_TYPE = benefitType
    mRECIPIENT_NUMBER = recipientNumber
    mSTART_DATE = startDate
    mEXPIRE_DATE = expireDate
    mISSUANCE_NUMBER = issuanceNumber
    mRECIPIENT_CLINIC_ID = clinicId
    mNUMBER_OF_RX_ITEMS = numberOfRxItems
    mSCRIPT_ITEM = scriptItem
    mRESERVED_FOR_STATE = reservedForState
    mNIT = mAGENCY_ID

  End Sub
End Class
