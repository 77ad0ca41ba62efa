' Holds the processor's reply to an account balance request. XmlSerializer reads the
' WIC_ACCT_BAL_REPLY document into header strings, the echoed request fields and two lists, one of
' ROW_INFO blocks and one of per-issuance account entries. Each repeated element becomes one list
' item, in document order. The class only carries the data and applies no logic to it.
Imports System.Xml.Serialization

''' <summary>
''' Reply counterpart of WIC_ACCT_BAL_REQUEST. It does not inherit QualatiaRequestBase, so the header
''' fields the processor returns are declared here. They are filled only by deserialization or by
''' the full constructor.
''' </summary>
<XmlRoot(ElementName:="WIC_ACCT_BAL_REPLY",Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIAAccountBalanceResponse
    ''' <summary>
    ''' Every header and scalar string starts as String.Empty, so an element missing from the reply
    ''' reads back as empty text rather than Nothing, unless the full constructor was given Nothing
    ''' for it.
    ''' </summary>
    Private mSTATE_ID As String = String.Empty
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
    ''' <summary>
    ''' The two list fields have no initializer and stay Nothing after the parameterless constructor
    ''' until deserialization or a setter assigns them, so check for Nothing before iterating.
    ''' </summary>
    Private mROW_INFO As List(Of QUALATIARowInfo)
    Private mRECIPIENT_NUMBER As String = String.Empty
    Private mISSUANCE_NUMBER As String = String.Empty
    Private mCAT_SUBCAT As String = String.Empty
    Private mAVAIL_QUANTITY As String = String.Empty
    Private mACCT_ENTRY As List(Of QUALATIAAccountEntry)

    <XmlElement(ElementName:="STATE_ID")>
    Public Property STATE_ID() As String
        Get
            Return mSTATE_ID
        End Get
        Set(value As String)
            mSTATE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="DEVICE_ID")>
    Public Property DEVICE_ID() As String
        Get
            Return mDEVICE_ID
        End Get
        Set(value As String)
            mDEVICE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="TOKEN")>
    Public Property TOKEN() As String
        Get
            Return mTOKEN
        End Get
        Set(value As String)
            mTOKEN = value
        End Set
    End Property

    <XmlElement(ElementName:="TRANCODE")>
    Public Property TRANCODE() As String
        Get
            Return mTRANCODE
        End Get
        Set(value As String)
            mTRANCODE = value
        End Set
    End Property

    <XmlElement(ElementName:="MESSAGE_TIMESTAMP")>
    Public Property MESSAGE_TIMESTAMP() As String
        Get
            Return mMESSAGE_TIMESTAMP
        End Get
        Set(value As String)
            mMESSAGE_TIMESTAMP = value
        End Set
    End Property

    ''' <summary>
    ''' RETURN_CODE and RETURN_CODE_EXT are kept as raw text; nothing in this class parses or checks
    ''' them.
    ''' </summary>
    <XmlElement(ElementName:="RETURN_CODE")>
    Public Property RETURN_CODE() As String
        Get
            Return mRETURN_CODE
        End Get
        Set(value As String)
            mRETURN_CODE = value
        End Set
    End Property

    <XmlElement(ElementName:="RETURN_CODE_EXT")>
    Public Property RETURN_CODE_EXT() As String
        Get
            Return mRETURN_CODE_EXT
        End Get
        Set(value As String)
            mRETURN_CODE_EXT = value
        End Set
    End Property

    <XmlElement(ElementName:="TERMINAL_ID")>
    Public Property TERMINAL_ID() As String
        Get
            Return mTERMINAL_ID
        End Get
        Set(value As String)
            mTERMINAL_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="AGENCY_ID")>
    Public Property AGENCY_ID() As String
        Get
            Return mAGENCY_ID
        End Get
        Set(value As String)
            mAGENCY_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="GROUP_ID")>
    Public Property GROUP_ID() As String
        Get
            Return mGROUP_ID
        End Get
        Set(value As String)
            mGROUP_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="USER_ID")>
    Public Property USER_ID() As String
        Get
            Return mUSER_ID
        End Get
        Set(value As String)
            mUSER_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="UNIQUE_MESSAGE_ID")>
    Public Property UNIQUE_MESSAGE_ID() As String
        Get
            Return mUNIQUE_MESSAGE_ID
        End Get
        Set(value As String)
            mUNIQUE_MESSAGE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="VERSION")>
    Public Property VERSION() As String
        Get
            Return mVERSION
        End Get
        Set(value As String)
            mVERSION = value
        End Set
    End Property

    ''' <summary>
    ''' With XmlElement on a list, each ROW_INFO child sits directly under the reply root with no
    ''' wrapper element, and the serializer adds one QUALATIARowInfo per occurrence. Unlike the
    ''' request, which carries a single ROW_INFO, the reply allows several.
    ''' </summary>
    <XmlElement(ElementName:="ROW_INFO")>
    Public Property ROW_INFO() As List(Of QUALATIARowInfo)
        Get
            Return mROW_INFO
        End Get
        Set(value As List(Of QUALATIARowInfo))
            mROW_INFO = value
        End Set
    End Property


    ''' <summary>
    ''' These four echo the request's fields under the same element names; they are read as plain
    ''' strings, so a value such as "0010" keeps its leading zeros.
    ''' </summary>
    <XmlElement(ElementName:="RECIPIENT_NUMBER")>
    Public Property RECIPIENT_NUMBER() As String
        Get
            Return mRECIPIENT_NUMBER
        End Get
        Set(value As String)
            mRECIPIENT_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="ISSUANCE_NUMBER")>
    Public Property ISSUANCE_NUMBER() As String
        Get
            Return mISSUANCE_NUMBER
        End Get
        Set(value As String)
            mISSUANCE_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="CAT_SUBCAT")>
    Public Property CAT_SUBCAT() As String
        Get
            Return mCAT_SUBCAT
        End Get
        Set(value As String)
            mCAT_SUBCAT = value
        End Set
    End Property

    <XmlElement(ElementName:="AVAIL_QUANTITY")>
    Public Property AVAIL_QUANTITY() As String
        Get
            Return mAVAIL_QUANTITY
        End Get
        Set(value As String)
            mAVAIL_QUANTITY = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated ACCT_ENTRY elements map to items in this list. Each item's element name comes from
    ''' this attribute, not from the XmlRoot on QUALATIAAccountEntry.
    ''' </summary>
    <XmlElement(ElementName:="ACCT_ENTRY")>
    Public Property ACCT_ENTRY() As List(Of QUALATIAAccountEntry)
        Get
            Return mACCT_ENTRY
        End Get
        Set(value As List(Of QUALATIAAccountEntry))
            mACCT_ENTRY = value
        End Set
    End Property

    ''' <summary>
    ''' Sets every field from its argument in parameter order; the two lists are stored as the same
    ''' instances the caller passed, not copies, so later changes to those lists show in this reply.
    ''' </summary>
    Public Sub New(stateID As String, deviceID As String, token As String, tranCode As String, messageTimestamp As String,
                    returnCode As String, returnCodeExt As String, terminalID As String, agencyID As String, groupID As String, userID As String,
                    uniqueMessageId As String, version As String, rowInfo As List(Of QUALATIARowInfo),
                    recipientNumber As String, issuanceNumber As String, catSubcat As String, availQuantity As String,
                    accountEntry As List(Of QUALATIAAccountEntry))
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
        mROW_INFO = rowInfo
        mRECIPIENT_NUMBER = recipientNumber
        mISSUANCE_NUMBER = issuanceNumber
        mCAT_SUBCAT = catSubcat
        mAVAIL_QUANTITY = availQuantity
        mACCT_ENTRY = accountEntry
    End Sub

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create the object before filling
    ''' it; declaring the full constructor removes the implicit one, so without this, deserializing
    ''' the reply would fail.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
