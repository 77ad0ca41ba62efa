' Receives the CARD_HISTORY_REPLY XML, which carries the header fields, an echo of the query and
' the list of history entries; the long constructor can also build it in full. Most properties
' simply store the text they are given, but START_DATE and END_DATE validate it. XmlSerializer
' calls those setters while reading, so a malformed date stops the reply from being read. Each
' date is kept as text and reformatted through CDate and CStr on every read, so the getters return
' the current culture's date form rather than the text received.
Imports System.Xml.Serialization

<Serializable()>
<XmlRoot(ElementName:="CARD_HISTORY_REPLY", Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIACardHistoryResponse
    ''' <summary>
    ''' START_DATE and END_DATE also start empty, and reading either one before a valid date has been
    ''' assigned returns an empty string.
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
    Private mPrimary As String = String.Empty
    Private mStartDate As String = String.Empty
    Private mEndDate As String = String.Empty
    ''' <summary>
    ''' Starts as Nothing, and only assignment or deserialization replaces it, so callers should
    ''' check for Nothing before looping over the entries.
    ''' </summary>
    Private mHistoryEntries As List(Of QUALATIACardHistoryRecord)
    Private mRowInfo As QUALATIARowInfo
    Private mRECIPIENT_NUMBER As String = String.Empty
    <XmlElement(ElementName:="STATE_ID")>
    Public Property STATE_ID() As String
        Get
            Return mSTATE_ID
        End Get
        Set(ByVal value As String)
            mSTATE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="DEVICE_ID")>
    Public Property DEVICE_ID() As String
        Get
            Return mDEVICE_ID
        End Get
        Set(ByVal value As String)
            mDEVICE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="TOKEN")>
    Public Property TOKEN() As String
        Get
            Return mTOKEN
        End Get
        Set(ByVal value As String)
            mTOKEN = value
        End Set
    End Property

    <XmlElement(ElementName:="TRANCODE")>
    Public Property TRANCODE() As String
        Get
            Return mTRANCODE
        End Get
        Set(ByVal value As String)
            mTRANCODE = value
        End Set
    End Property

    <XmlElement(ElementName:="MESSAGE_TIMESTAMP")>
    Public Property MESSAGE_TIMESTAMP() As String
        Get
            Return mMESSAGE_TIMESTAMP
        End Get
        Set(ByVal value As String)
            mMESSAGE_TIMESTAMP = value
        End Set
    End Property

    <XmlElement(ElementName:="RETURN_CODE")>
    Public Property RETURN_CODE() As String
        Get
            Return mRETURN_CODE
        End Get
        Set(ByVal value As String)
            mRETURN_CODE = value
        End Set
    End Property

    <XmlElement(ElementName:="RETURN_CODE_EXT")>
    Public Property RETURN_CODE_EXT() As String
        Get
            Return mRETURN_CODE_EXT
        End Get
        Set(ByVal value As String)
            mRETURN_CODE_EXT = value
        End Set
    End Property

    <XmlElement(ElementName:="TERMINAL_ID")>
    Public Property TERMINAL_ID() As String
        Get
            Return mTERMINAL_ID
        End Get
        Set(ByVal value As String)
            mTERMINAL_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="AGENCY_ID")>
    Public Property AGENCY_ID() As String
        Get
            Return mAGENCY_ID
        End Get
        Set(ByVal value As String)
            mAGENCY_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="GROUP_ID")>
    Public Property GROUP_ID() As String
        Get
            Return mGROUP_ID
        End Get
        Set(ByVal value As String)
            mGROUP_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="USER_ID")>
    Public Property USER_ID() As String
        Get
            Return mUSER_ID
        End Get
        Set(ByVal value As String)
            mUSER_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="UNIQUE_MESSAGE_ID")>
    Public Property UNIQUE_MESSAGE_ID() As String
        Get
            Return mUNIQUE_MESSAGE_ID
        End Get
        Set(ByVal value As String)
            mUNIQUE_MESSAGE_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="VERSION")>
    Public Property VERSION() As String
        Get
            Return mVERSION
        End Get
        Set(ByVal value As String)
            mVERSION = value
        End Set
    End Property

    <XmlElement(ElementName:="ROW_INFO")>
    Public Property ROW_INFO() As QUALATIARowInfo
        Get
            Return mRowInfo
        End Get
        Set(ByVal value As QUALATIARowInfo)
            mRowInfo = value
        End Set
    End Property

    <XmlElement(ElementName:="RECIPIENT_NUMBER")>
    Public Property RECIPIENT_NUMBER() As String
        Get
            Return mRECIPIENT_NUMBER
        End Get
        Set(ByVal value As String)
            mRECIPIENT_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="PRI_ALT_IND")>
    Public Property PRI_ALT_IND() As String
        Get
            Return mPrimary
        End Get
        Set(ByVal value As String)
            mPrimary = value
        End Set
    End Property

    <XmlElement(ElementName:="START_DATE")>
    Public Property START_DATE() As String
        Get
            ' An empty stored value returns empty text without calling CDate, which would fail on
            ' it.
            If String.IsNullOrEmpty(mStartDate) Then Return String.Empty
            ' The stored text, for example yyyy/MM/dd produced from an eight-digit input, is
            ' parsed with CDate and rendered with CStr. The result therefore follows the current
            ' culture's date form rather than the stored text.
            Return CStr(CDate(mStartDate))
        End Get
        Set(ByVal value As String)
            ' Nothing or empty clears the date instead of throwing, so a reply with an empty
            ' START_DATE element still deserializes.
            If String.IsNullOrEmpty(value) Then
                mStartDate = String.Empty
                Exit Property
            End If
            ' An eight-digit numeric value in yyyyMMdd order gains separators. Inserting at index
            ' 4 gives yyyy/MMdd, which is nine characters, and the second insert at index 7 lands
            ' after the month, giving yyyy/MM/dd.
            If value.Length = 8 AndAlso IsNumeric(value) Then value = value.Insert(4, "/").Insert(7, "/")
            ' An empty element or a Nothing value leaves the date empty above; other text
            ' shorter than eight characters is rejected here.
            If value.Length < 8 Then Throw New InvalidCastException("Start Date must convert to a valid date")
            ' Any remaining text of eight or more characters must still pass IsDate. For example,
            ' eight digits that form no valid month and day fail here after their separators have
            ' been added.
            If Not IsDate(value) Then Throw New InvalidCastException("Start Date must convert to a valid date")
            ' The accepted text is stored as given, including any added separators, and is
            ' converted only when read.
            mStartDate = value
        End Set
    End Property

    <XmlElement(ElementName:="END_DATE")>
    Public Property END_DATE() As String
        Get
            If String.IsNullOrEmpty(mEndDate) Then Return String.Empty
            Return CStr(CDate(mEndDate))
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                mEndDate = String.Empty
                Exit Property
            End If
            ' END_DATE follows the same rules as START_DATE: eight-digit yyyyMMdd text gains
            ' separators, shorter text throws, and text that IsDate rejects throws.
            If value.Length = 8 AndAlso IsNumeric(value) Then value = value.Insert(4, "/").Insert(7, "/")
            If value.Length < 8 Then Throw New InvalidCastException("End Date must convert to a valid date")
            If Not IsDate(value) Then Throw New InvalidCastException("End Date must convert to a valid date")
            mEndDate = value
        End Set
    End Property

    <XmlElement(ElementName:="HISTORY_ENTRY")>
    Public Property HISTORY_ENTRIES() As List(Of QUALATIACardHistoryRecord)
        Get
            Return mHistoryEntries
        End Get
        Set(ByVal value As List(Of QUALATIACardHistoryRecord))
            mHistoryEntries = value
        End Set
    End Property

    ''' <summary>
    ''' Every field is set through its property, so startdate and enddate pass through the date
    ''' setters' validation; the list and ROW_INFO are stored by reference.
    ''' </summary>
    Public Sub New(ByVal stateID As String, deviceID As String, token As String, tranCode As String, messageTimestamp As String,
                returnCode As String, returnCodeExt As String, terminalID As String, agencyID As String, groupID As String, userID As String, uniqueMessageId As String,
                   version As String, RowInfo As QUALATIARowInfo, recipientNumber As String, primary As String, startdate As DateTime, enddate As DateTime, HistoryEntries As List(Of QUALATIACardHistoryRecord))


        STATE_ID = stateID
        DEVICE_ID = deviceID
        Me.TOKEN = token
        Me.TRANCODE = tranCode
        MESSAGE_TIMESTAMP = messageTimestamp
        RETURN_CODE = returnCode
        RETURN_CODE_EXT = returnCodeExt
        TERMINAL_ID = terminalID
        AGENCY_ID = agencyID
        GROUP_ID = groupID
        USER_ID = userID
        UNIQUE_MESSAGE_ID = uniqueMessageId
        Me.VERSION = version

        ROW_INFO = RowInfo
        RECIPIENT_NUMBER = recipientNumber
        PRI_ALT_IND = primary
        ' CStr renders the DateTime in the current culture's format rather than as yyyyMMdd, so
        ' the value normally reaches the setter's IsDate check instead of the eight-digit path.
        START_DATE = CStr(startdate)
        END_DATE = CStr(enddate)
        HISTORY_ENTRIES = HistoryEntries

    End Sub

    ''' <summary>
    ''' XmlSerializer uses this parameterless constructor to create the reply before setting each
    ''' property from its element.
    ''' </summary>
    Public Sub New()

    End Sub


End Class
