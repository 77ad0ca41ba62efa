' Maps one reply XML document onto a flat set of string properties, plus a list of script items,
' so that XmlSerializer can read it. Each property is a plain get/set over a private field, and
' its XmlElement attribute fixes the element name it is read from. On deserialization the
' serializer calls the parameterless constructor, which leaves the field initializers in place,
' then calls each setter whose element appears in the reply. The many-argument constructor builds
' the same object directly in code, with no serializer involved. No member validates, parses or
' converts any value.
Imports System.Xml.Serialization

''' <summary>
''' This class does not inherit QualatiaRequestBase, so the header fields of the reply are declared here.
''' If the root name or namespace does not match the incoming XML, deserialization fails, while
''' child elements that have no matching property are ignored.
''' </summary>
<XmlRoot(ElementName:="WIC_BENEFIT_REPLY", Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIABenefitMessageResponse

  ''' <summary>
  ''' String fields start empty, so an element missing from the reply reads as "" rather than
  ''' Nothing.
  ''' </summary>
  Private mSTATE_ID As String = String.Empty
  ''' <summary>
  ''' Each of these fields backs exactly one public property below. Its initial value survives only
  ''' when the matching element is absent from the reply, because the serializer writes through the
  ''' setter only for elements it finds.
  ''' </summary>
  Private mDEVICE_ID As String = String.Empty
  Private mTOKEN As String = String.Empty
  Private mTRANCODE As String = String.Empty
  Private mMESSAGE_TIMESTAMP As String = String.Empty
  Private mRETURN_CODE As String = String.Empty
  Private mRETURN_CODE_EXT As String = String.Empty
  Private mTERMINAL_ID As String = String.Empty
  Private mAGENCY_ID As String = String.Empty
  Private mGROUP_ID As String = String.Empty
  Private mUSER_ID As String = String.Empty
  Private mUNIQUE_MESSAGE_ID As String = String.Empty
  Private mVERSION As String = String.Empty
  Private mACTION_CODE As String = String.Empty
  Private mPROFILE_NUM As String = String.Empty
  Private mBENEFIT_TYPE As String = String.Empty
  Private mRECIPIENT_NUMBER As String = String.Empty
  Private mSTART_DATE As String = String.Empty
  Private mEXPIRE_DATE As String = String.Empty
  Private mISSUANCE_NUMBER As String = String.Empty
  ''' <summary>
  ''' The reply names this element CLINIC_ID, whereas the request sends RECIPIENT_CLINIC_ID.
  ''' </summary>
  Private mCLINIC_ID As String = String.Empty
  ''' <summary>
  ''' Held as text. Nothing in this class compares it with how many SCRIPT_ITEM entries were read,
  ''' so the two can disagree.
  ''' </summary>
  Private mNUMBER_OF_RX_ITEMS As String = String.Empty
  ''' <summary>
  ''' This starts as Nothing, and the reply's repeated SCRIPT_ITEM elements are read directly into
  ''' it with no wrapping element. Callers should check it for Nothing before use.
  ''' </summary>
  Private mSCRIPT_ITEM As List(Of QUALATIAScriptItem)
  ''' <summary>
  ''' Placed after the script items in declaration order, but the class itself does nothing that
  ''' depends on where this element sits in the reply.
  ''' </summary>
  Private mRESERVED_FOR_STATE As String = String.Empty
  Private mNIT As String = String.Empty

  ''' <summary>
  ''' ElementName is given explicitly, so renaming the property would not change which element it
  ''' binds to. Changing the string would make the element go unread, and the field would keep its
  ''' default.
  ''' </summary>
  <XmlElement(ElementName:="STATE_ID")> _
  Public Property STATE_ID() As String
    Get
      ' Returns the stored reference as is, so "" is returned for a missing element and Nothing
      ' only if Nothing was assigned.
      Return mSTATE_ID
    End Get
    Set(ByVal value As String)
      mSTATE_ID = value
    End Set
  End Property
  <XmlElement(ElementName:="DEVICE_ID")> _
  Public Property DEVICE_ID() As String
    Get
      Return mDEVICE_ID
    End Get
    Set(ByVal value As String)
      mDEVICE_ID = value
    End Set
  End Property
  <XmlElement(ElementName:="TOKEN")> _
  Public Property TOKEN() As String
    Get
      Return mTOKEN
    End Get
    Set(ByVal value As String)
      mTOKEN = value
    End Set
  End Property

  <XmlElement(ElementName:="TRANCODE")> _
  Public Property TRANCODE() As String
    Get
      Return mTRANCODE
    End Get
    Set(ByVal value As String)
      mTRANCODE = value
    End Set
  End Property
  ''' <summary>
  ''' The timestamp is stored exactly as received. No parsing happens here, so its format is
  ''' whatever the sender used.
  ''' </summary>
  <XmlElement(ElementName:="MESSAGE_TIMESTAMP")> _
  Public Property MESSAGE_TIMESTAMP() As String
    Get
      Return mMESSAGE_TIMESTAMP
    End Get
    Set(ByVal value As String)
      mMESSAGE_TIMESTAMP = value
    End Set
  End Property
  ''' <summary>
  ''' Return codes are kept as raw text, and no interpretation is done in this class.
  ''' </summary>
  <XmlElement(ElementName:="RETURN_CODE")> _
  Public Property RETURN_CODE() As String
    Get
      Return mRETURN_CODE
    End Get
    Set(ByVal value As String)
      mRETURN_CODE = value
    End Set
  End Property
  <XmlElement(ElementName:="RETURN_CODE_EXT")> _
  Public Property RETURN_CODE_EXT() As String
    Get
      Return mRETURN_CODE_EXT
    End Get
    Set(ByVal value As String)
      mRETURN_CODE_EXT = value
    End Set
  End Property

  ''' <summary>
  ''' TERMINAL_ID through USER_ID are plain pass-through strings with the same mapping pattern as
  ''' the header fields above.
  ''' </summary>
  <XmlElement(ElementName:="TERMINAL_ID")> _
  Public Property TERMINAL_ID() As String
    Get
      Return mTERMINAL_ID
    End Get
    Set(ByVal value As String)
      mTERMINAL_ID = value
    End Set
  End Property
  <XmlElement(ElementName:="AGENCY_ID")> _
  Public Property AGENCY_ID() As String
    Get
      Return mAGENCY_ID
    End Get
    Set(ByVal value As String)
      mAGENCY_ID = value
    End Set
  End Property

  <XmlElement(ElementName:="GROUP_ID")> _
  Public Property GROUP_ID() As String
    Get
      Return mGROUP_ID
    End Get
    Set(ByVal value As String)
      mGROUP_ID = value
    End Set
  End Property
  <XmlElement(ElementName:="USER_ID")> _
  Public Property USER_ID() As String
    Get
      Return mUSER_ID
    End Get
    Set(ByVal value As String)
      mUSER_ID = value
    End Set
  End Property

  ''' <summary>
  ''' VERSION is the reply's own element value. Nothing here checks it against the version this
  ''' class was written for.
  ''' </summary>
  <XmlElement(ElementName:="UNIQUE_MESSAGE_ID")> _
  Public Property UNIQUE_MESSAGE_ID() As String
    Get
      Return mUNIQUE_MESSAGE_ID
    End Get
    Set(ByVal value As String)
      mUNIQUE_MESSAGE_ID = value
    End Set
  End Property
  <XmlElement(ElementName:="VERSION")> _
  Public Property VERSION() As String
    Get
      Return mVERSION
    End Get
    Set(ByVal value As String)
      mVERSION = value
    End Set
  End Property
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
  ''' <summary>
  ''' START_DATE and EXPIRE_DATE stay strings. Any ordering or range test a caller does on them is a
  ''' text comparison unless it parses them first.
  ''' </summary>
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
  <XmlElement(ElementName:="CLINIC_ID")> _
  Public Property CLINIC_ID() As String
    Get
      Return mCLINIC_ID
    End Get
    Set(ByVal value As String)
      mCLINIC_ID = value
    End Set
  End Property
  ''' <summary>
  ''' A count such as "3" stays the string "3". Callers must convert it before doing arithmetic, and
  ''' must handle "" when the element is missing.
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

  ''' <summary>
  ''' With XmlElement on a list and no XmlArray wrapper, every SCRIPT_ITEM sibling becomes one
  ''' entry. A reply with three such elements yields a list of three, and a reply with none leaves
  ''' the property Nothing.
  ''' </summary>
  <XmlElement(ElementName:="SCRIPT_ITEM")> _
  Public Property SCRIPT_ITEM() As List(Of QUALATIAScriptItem)
    Get
      ' Hands out the live list rather than a copy, so a caller that adds or removes entries
      ' changes this object's contents.
      Return mSCRIPT_ITEM
    End Get
    Set(ByVal value As List(Of QUALATIAScriptItem))
      ' The setter must stay public. Because the field starts as Nothing, the serializer has to
      ' assign a list it creates itself.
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
  ''' <summary>
  ''' NIT follows the same text-only pattern as every other scalar field, and no check is made on
  ''' it.
  ''' </summary>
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
  ''' Values are assigned straight to the fields with no checks. The script item list is stored by
  ''' reference, so later changes the caller makes to that list show up here.
  ''' </summary>
  Public Sub New(ByVal stateID As String, deviceID As String, token As String, tranCode As String, messageTimestamp As String,
                        returnCode As String, returnCodeExt As String, terminalID As String, agencyID As String, groupID As String,
                        userID As String, uniqueMessageId As String, version As String, actionCode As String, profileNum As String,
                        benefitType As String, recipientNumber As String, startDate As String, expireDate As String,
                        issuanceNumber As String, clinicId As String, numberOfRxItems As String,
                        scriptItem As List(Of QUALATIAScriptItem), reservedForState As String, nit As String)


    ' Each argument is copied into its field in parameter order. A Nothing argument replaces the
    ' "" default, so an object built here, unlike a deserialized one, can return Nothing from its
    ' string properties.
    mSTATE_ID = stateID
    mDEVICE_ID = deviceID
    mTOKEN = token
    mTRANCODE = tranCode
    mMESSAGE_TIMESTAMP = messageTimestamp
    mRETURN_CODE = returnCode
    mRETURN_CODE_EXT = returnCodeExt
    mTERMINAL_ID = terminalID
    mAGENCY_ID = agencyID
    mGROUP_ID = groupID
    mUSER_ID = userID
    mUNIQUE_MESSAGE_ID = uniqueMessageId
    mVERSION = version
    mACTION_CODE = actionCode
    mPROFILE_NUM = profileNum
    mBENEFIT_TYPE = benefitType
    mRECIPIENT_NUMBER = recipientNumber
    mSTART_DATE = startDate
    mEXPIRE_DATE = expireDate
    mISSUANCE_NUMBER = issuanceNumber
    mCLINIC_ID = clinicId
    mNUMBER_OF_RX_ITEMS = numberOfRxItems
    ' Passing Nothing leaves the list Nothing, which matches the state of a reply that contained
    ' no SCRIPT_ITEM elements.
    mSCRIPT_ITEM = scriptItem
    mRESERVED_FOR_STATE = reservedForState
    mNIT = nit

  End Sub

  ''' <summary>
  ''' The XmlSerializer needs this public parameterless constructor to create instances while
  ''' reading a reply.
  ''' </summary>
  Public Sub New()
  End Sub

End Class
