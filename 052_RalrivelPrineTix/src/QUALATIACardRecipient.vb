' Defines the XML shapes of a card-recipient lookup: a request holding one card number under the
' CARD_RECIPIENT_REQUEST root, and a reply read from CARD_RECIPIENT_REPLY. Each element of the
' reply maps to one string property. The request is filled through SetMsgData, which right-pads
' the number to 19 characters before it is serialized. The reply is a plain property bag, and only
' PRI_ALT_IND and CARD_STATUS use element names that differ from their property names. Every
' backing field starts as an empty string, so an element absent from a reply reads back as empty
' rather than Nothing.
#Region " Imports "
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization


Imports WIC.Common

#End Region 'Imports

#Region "QUALATIA Card Recipient Request"

''' <summary>
''' The root name and namespace given here are what XmlSerializer writes for the outermost element,
''' so changing either changes the document the receiving side gets.
''' </summary>
<XmlRoot(elementname:="CARD_RECIPIENT_REQUEST", namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIACardRecipientInquiryTransaction
    Inherits QualatiaRequestBase

    ''' <summary>
    ''' Starts empty rather than Nothing, so a request serialized before any value is set still
    ''' writes an empty CARD_NUMBER element; XmlSerializer leaves out string members that are
    ''' Nothing.
    ''' </summary>
    Private mCARD_NUMBER As String = String.Empty


    ''' <summary>
    ''' The setter stores the value unpadded. Only SetMsgData applies the 19-character padding, so a
    ''' value assigned here reaches the XML exactly as given.
    ''' </summary>
    <XmlElement(ElementName:="CARD_NUMBER")> _
    Public Property CARD_NUMBER() As String
        Get
            Return mCARD_NUMBER
        End Get
        Set(ByVal value As String)
            mCARD_NUMBER = value
        End Set
    End Property

    ''' <summary>
    ''' Pads on the right with spaces to 19 characters. A 13-character number such as
    ''' "1234567890123" gains six trailing spaces, while a number of 19 or more characters is kept
    ''' whole, not cut. Passing Nothing raises a NullReferenceException, because PadRight is called
    ''' on the argument.
    ''' </summary>
    Public Sub SetMsgData(ByVal panNumber As String)
        mCARD_NUMBER = panNumber.PadRight(19)
    End Sub

End Class

#End Region 'QUALATIA Card Recipient Request

#Region "QUALATIA Card Recipient Response"

''' <summary>
''' Unlike the request, the reply has no base class, so every element it must expose is declared
''' below; XmlSerializer ignores reply elements that have no matching property rather than failing.
''' </summary>
<XmlRoot(elementname:="CARD_RECIPIENT_REPLY", namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIACardRecipientResponseTransaction
    ''' <summary>
    ''' Each field defaults to an empty string, so a header element missing from the reply leaves
    ''' its property empty and callers can compare with String.Empty without a Nothing check.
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
    ''' These card fields get their XML element names from the attributes on the properties below,
    ''' not from the field names.
    ''' </summary>
    Private mRECIPIENT_NUMBER As String = String.Empty
    Private mCARD_NUMBER As String = String.Empty
    Private mCARD_STATUS_CODE As String = String.Empty
    Private mPRIMARY_ALTERNATE_IND As String = String.Empty


    <XmlElement(ElementName:="STATE_ID")> _
    Public Property STATE_ID() As String
        Get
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
    <XmlElement(ElementName:="MESSAGE_TIMESTAMP")> _
    Public Property MESSAGE_TIMESTAMP() As String
        Get
            Return mMESSAGE_TIMESTAMP
        End Get
        Set(ByVal value As String)
            mMESSAGE_TIMESTAMP = value
        End Set
    End Property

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

    <XmlElement(ElementName:="CARD_NUMBER")> _
    Public Property CARD_NUMBER() As String
        Get
            Return mCARD_NUMBER
        End Get
        Set(ByVal value As String)
            mCARD_NUMBER = value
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
    ''' Maps to the element PRI_ALT_IND. The property can be renamed freely, but the element name
    ''' must match what the reply contains.
    ''' </summary>
    <XmlElement(ElementName:="PRI_ALT_IND")> _
    Public Property PRIMARY_ALTERNATE_IND() As String
        Get
            Return mPRIMARY_ALTERNATE_IND
        End Get
        Set(ByVal value As String)
            mPRIMARY_ALTERNATE_IND = value
        End Set
    End Property

    ''' <summary>
    ''' The element is CARD_STATUS, without the _CODE suffix the property carries.
    ''' </summary>
    <XmlElement(ElementName:="CARD_STATUS")> _
    Public Property CARD_STATUS_CODE() As String
        Get
            Return mCARD_STATUS_CODE
        End Get
        Set(ByVal value As String)
            mCARD_STATUS_CODE = value
        End Set
    End Property


End Class

#End Region 'QUALATIA Card Recipient Response
