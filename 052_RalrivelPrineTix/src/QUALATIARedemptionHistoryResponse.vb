' Defines the XML shape of a redemption history reply so that XmlSerializer can map it to and from
' a document rooted at REDEMPTION_HISTORY_REPLY. Each public property wraps one private backing
' field and carries an XmlElement name, so the element names, not the property names, are the wire
' contract. A reply is either deserialized, which runs the default constructor and then fills
' whichever properties appear in the XML, or built through the full constructor before being
' serialized.
Imports System.Xml.Serialization

#Region "Redemption Reply Response Structure"

''' <summary>
''' Redemption history reply. The header fields repeat those of the request base independently,
''' and the paging data and history entries follow them. Nothing here checks RETURN_CODE, so
''' callers must inspect it themselves.
''' </summary>
<Serializable()>
<XmlRoot(ElementName:="REDEMPTION_HISTORY_REPLY", Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIARedemptionHistoryResponse

    ''' <summary>
    ''' String fields start as String.Empty instead of Nothing. XmlSerializer omits an element whose
    ''' value is Nothing but writes an empty element for an empty string, so an unset header field
    ''' still appears as an empty element, such as an empty STATE_ID. When a reply is read, a
    ''' missing element leaves its field at String.Empty.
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
    ''' The date fields are declared here, but their properties come after RECIPIENT_NUMBER. The
    ''' property order, not the field order, is what the serializer sees.
    ''' </summary>
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
    ''' <summary>
    ''' Stays Nothing after the default constructor, so ROW_INFO must be checked before its
    ''' members are read.
    ''' </summary>
    Private mRowInfo As QUALATIARowInfo
    ''' <summary>
    ''' Also Nothing after the default constructor. It is not pre-created as an empty list.
    ''' </summary>
    Private mHistoryEntries As List(Of QUALATIARedemptionHistoryRecord)
    Private mRECIPIENT_NUMBER As String = String.Empty

    ''' <summary>
    ''' No setter validates or trims its input. Assigning Nothing to any string property makes the
    ''' serializer drop that element from the output entirely.
    ''' </summary>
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
    ''' <summary>
    ''' RETURN_CODE and RETURN_CODE_EXT are kept as raw strings. No parsing or mapping to outcomes
    ''' happens in this class, so comparisons against expected codes are string comparisons done
    ''' elsewhere.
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
    ''' <summary>
    ''' ROW_INFO holds the paging data as a nested ROW_INFO element. When it is Nothing, the
    ''' serializer writes no ROW_INFO element at all.
    ''' </summary>
    <XmlElement(ElementName:="ROW_INFO")> _
    Public Property ROW_INFO() As QUALATIARowInfo
        Get
            Return mRowInfo
        End Get
        Set(ByVal value As QUALATIARowInfo)
            mRowInfo = value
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
    ''' Without Order settings, XmlSerializer takes element order from reflection, which normally
    ''' follows property declaration order. As a result, START_DATE and END_DATE are written after
    ''' RECIPIENT_NUMBER, and moving a property in this class can move its element in the XML.
    ''' </summary>
    <XmlElement(ElementName:="START_DATE")> _
    Public Property START_DATE() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    <XmlElement(ElementName:="END_DATE")> _
    Public Property END_DATE() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' An XmlElement attribute on a list writes each record as a sibling HIST_ENTRY element
    ''' with no wrapping element around them.
    ''' </summary>
    <XmlElement(ElementName:="HIST_ENTRY")> _
    Public Property HISTORY_ENTRIES() As List(Of QUALATIARedemptionHistoryRecord)
        Get
            ' The getter hands back the stored list itself, not a copy. A caller that adds or
            ' removes records through it changes this reply directly.
            Return mHistoryEntries
        End Get
        Set(ByVal value As List(Of QUALATIARedemptionHistoryRecord))
            mHistoryEntries = value
        End Set
    End Property

    ' Full Constructor
    Public Sub New(ByVal stateID As String, ByVal deviceID As String, ByVal tokenValue As String, ByVal tranCodeValue As String,
                   ByVal messageTimestamp As String, ByVal returnCode As String, ByVal returnCodeExt As String,
                   ByVal terminalID As String, ByVal agencyID As String, ByVal groupID As String, ByVal userID As String,
                   ByVal uniqueMessageId As String, ByVal versionValue As String, ByVal RowInfo As QUALATIARowInfo,
                   ByVal recipientNumber As String, ByVal startdate As String, ByVal enddate As String,
                   ByVal HistoryEntries As List(Of QUALATIARedemptionHistoryRecord))
        ' Every value is assigned through the public properties rather than the fields, so any
        ' rule later added to a setter also applies to objects built here. Arguments are stored as
        ' given, and a Nothing argument leaves that property Nothing instead of the String.Empty
        ' default.
        MyBase.New()
        STATE_ID = stateID
        DEVICE_ID = deviceID
        TOKEN = tokenValue
        TRANCODE = tranCodeValue
        MESSAGE_TIMESTAMP = messageTimestamp
        RETURN_CODE = returnCode
        RETURN_CODE_EXT = returnCodeExt
        TERMINAL_ID = terminalID
        AGENCY_ID = agencyID
        GROUP_ID = groupID
        USER_ID = userID
        UNIQUE_MESSAGE_ID = uniqueMessageId
        VERSION = versionValue
        ROW_INFO = RowInfo
        RECIPIENT_NUMBER = recipientNumber
        START_DATE = startdate
        END_DATE = enddate
        ' The caller's list instance is stored rather than copied, so later changes to that
        ' list show up in this reply.
        HISTORY_ENTRIES = HistoryEntries
    End Sub

    'Default Constructor
    Public Sub New()
        ' XmlSerializer needs a public parameterless constructor to create the object before
        ' reading the XML, and removing this one would make the type unusable for deserialization.
        ' Objects made this way start with empty strings, ROW_INFO as Nothing and HISTORY_ENTRIES
        ' as Nothing until the XML fills them in.
        MyBase.New()
    End Sub

End Class

#End Region
