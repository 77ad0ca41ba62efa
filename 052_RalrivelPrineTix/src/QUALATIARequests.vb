' Defines the XML messages for a benefit-history exchange: a request rooted at
' WIC_BEN_HIST_REQUEST and its reply rooted at WIC_BEN_HIST_REPLY, both in the same namespace. The
' request body holds a date range, row info and a recipient number, which SetMsgData fills in one
' call. The reply repeats those body fields and adds a list of HIST_ENTRY records. Its properties
' can be filled either by XmlSerializer through the public setters or all at once through the full
' constructor.
Imports WIC.Common

<Serializable(), System.Xml.Serialization.XmlRoot(ElementName:="WIC_BEN_HIST_REQUEST", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIATransactionHistoryRequest
    Inherits QualatiaRequestBase

    ''' <summary>
    ''' Held as text, so the serialized element is exactly what SetMsgData wrote; assigning it
    ''' directly skips that formatting. With no initializer it stays Nothing until set, and
    ''' XmlSerializer then leaves the element out.
    ''' </summary>
    Private mStartDate As String
    <System.Xml.Serialization.XmlElement(ElementName:="START_DATE")> _
    Public Property START_DATE() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    Private mEndDate As String
    ''' <summary>
    ''' Same text format as START_DATE, and set together with it by SetMsgData.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="END_DATE")> _
    Public Property END_DATE() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Serialized as a nested ROW_INFO element; when Nothing, XmlSerializer omits it.
    ''' </summary>
    Private mRowInfo As QUALATIARowInfo
    <System.Xml.Serialization.XmlElement(ElementName:="ROW_INFO")> _
    Public Property ROW_INFO() As QUALATIARowInfo
        Get
            Return mRowInfo
        End Get
        Set(ByVal value As QUALATIARowInfo)
            mRowInfo = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as an empty string, so an unset recipient still serializes as an empty element
    ''' instead of being left out.
    ''' </summary>
    Private mRECIPIENT_NUMBER As String = String.Empty
    <System.Xml.Serialization.XmlElement(ElementName:="RECIPIENT_NUMBER")> _
    Public Property RECIPIENT_NUMBER() As String
        Get
            Return mRECIPIENT_NUMBER
        End Get
        Set(ByVal value As String)
            mRECIPIENT_NUMBER = value
        End Set
    End Property
    ''' <summary>
    ''' Fills the whole request body in one call; each date becomes the year, a two-digit month and
    ''' a two-digit day with no separators, and the time of day is dropped.
    ''' </summary>
    Public Sub SetMsgData(ByVal RowInfo As QUALATIARowInfo, _
       ByVal recipientNumber As String, _
       ByVal startdate As DateTime, _
       ByVal enddate As DateTime)
        ' Stores the caller's row info object itself, so later changes to that object show up in
        ' the request.
        Me.ROW_INFO = RowInfo
        Me.RECIPIENT_NUMBER = recipientNumber
        Me.START_DATE = startdate.ToString("yyyyMMdd")
        Me.END_DATE = enddate.ToString("yyyyMMdd")
    End Sub

End Class


''' <summary>
''' Reply counterpart of the request. It does not inherit QualatiaRequestBase, so every reply header
''' field is declared here. XmlSerializer needs the public parameterless constructor below to
''' read a reply into this class.
''' </summary>
<Serializable(), System.Xml.Serialization.XmlRoot(ElementName:="WIC_BEN_HIST_REPLY", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIATransactionHistoryResponse

    ''' <summary>
    ''' Header fields start as empty strings, so a reply that lacks one of these elements leaves ""
    ''' rather than Nothing after deserialization.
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
    ''' XML names come from each XmlElement attribute, so renaming a property leaves the XML
    ''' unchanged, while changing ElementName breaks reading replies that use the old name.
    ''' </summary>
    <System.Xml.Serialization.XmlElement(ElementName:="STATE_ID")> _
    Public Property STATE_ID() As String
        Get
            Return mSTATE_ID
        End Get
        Set(ByVal value As String)
            mSTATE_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="DEVICE_ID")> _
    Public Property DEVICE_ID() As String
        Get
            Return mDEVICE_ID
        End Get
        Set(ByVal value As String)
            mDEVICE_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="TOKEN")> _
    Public Property TOKEN() As String
        Get
            Return mTOKEN
        End Get
        Set(ByVal value As String)
            mTOKEN = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="TRANCODE")> _
    Public Property TRANCODE() As String
        Get
            Return mTRANCODE
        End Get
        Set(ByVal value As String)
            mTRANCODE = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="MESSAGE_TIMESTAMP")> _
    Public Property MESSAGE_TIMESTAMP() As String
        Get
            Return mMESSAGE_TIMESTAMP
        End Get
        Set(ByVal value As String)
            mMESSAGE_TIMESTAMP = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="RETURN_CODE")> _
    Public Property RETURN_CODE() As String
        Get
            Return mRETURN_CODE
        End Get
        Set(ByVal value As String)
            mRETURN_CODE = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="RETURN_CODE_EXT")> _
    Public Property RETURN_CODE_EXT() As String
        Get
            Return mRETURN_CODE_EXT
        End Get
        Set(ByVal value As String)
            mRETURN_CODE_EXT = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="TERMINAL_ID")> _
    Public Property TERMINAL_ID() As String
        Get
            Return mTERMINAL_ID
        End Get
        Set(ByVal value As String)
            mTERMINAL_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="AGENCY_ID")> _
    Public Property AGENCY_ID() As String
        Get
            Return mAGENCY_ID
        End Get
        Set(ByVal value As String)
            mAGENCY_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="GROUP_ID")> _
    Public Property GROUP_ID() As String
        Get
            Return mGROUP_ID
        End Get
        Set(ByVal value As String)
            mGROUP_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="USER_ID")> _
    Public Property USER_ID() As String
        Get
            Return mUSER_ID
        End Get
        Set(ByVal value As String)
            mUSER_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="UNIQUE_MESSAGE_ID")> _
    Public Property UNIQUE_MESSAGE_ID() As String
        Get
            Return mUNIQUE_MESSAGE_ID
        End Get
        Set(ByVal value As String)
            mUNIQUE_MESSAGE_ID = value
        End Set
    End Property
    <System.Xml.Serialization.XmlElement(ElementName:="VERSION")> _
    Public Property VERSION() As String
        Get
            Return mVERSION
        End Get
        Set(ByVal value As String)
            mVERSION = value
        End Set
    End Property
    ''' <summary>
    ''' No initializer, so ROW_INFO is Nothing when the reply has no such element or the
    ''' parameterless constructor is used.
    ''' </summary>
    Private mRowInfo As QUALATIARowInfo
    <System.Xml.Serialization.XmlElement(ElementName:="ROW_INFO")> _
    Public Property ROW_INFO() As QUALATIARowInfo
        Get
            Return mRowInfo
        End Get
        Set(ByVal value As QUALATIARowInfo)
            mRowInfo = value
        End Set
    End Property
    Private mRECIPIENT_NUMBER As String = String.Empty
    <System.Xml.Serialization.XmlElement(ElementName:="RECIPIENT_NUMBER")> _
    Public Property RECIPIENT_NUMBER() As String
        Get
            Return mRECIPIENT_NUMBER
        End Get
        Set(ByVal value As String)
            mRECIPIENT_NUMBER = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as the text received; nothing here parses or checks its format.
    ''' </summary>
    Private mStartDate As String = String.Empty
    <System.Xml.Serialization.XmlElement(ElementName:="START_DATE")> _
    Public Property START_DATE() As String
        Get
            Return mStartDate
        End Get
        Set(ByVal value As String)
            mStartDate = value
        End Set
    End Property
    Private mEndDate As String = String.Empty
    <System.Xml.Serialization.XmlElement(ElementName:="END_DATE")> _
    Public Property END_DATE() As String
        Get
            Return mEndDate
        End Get
        Set(ByVal value As String)
            mEndDate = value
        End Set
    End Property
    ''' <summary>
    ''' Because XmlElement is placed on a list, entries appear as repeated HIST_ENTRY elements
    ''' directly under the reply root, with no wrapping element.
    ''' </summary>
    Private mHistoryEntries As List(Of QUALATIATransactionHistoryRecord)
    <System.Xml.Serialization.XmlElement(ElementName:="HIST_ENTRY")> _
    Public Property HISTORY_ENTRIES() As List(Of QUALATIATransactionHistoryRecord)
        Get
            Return mHistoryEntries
        End Get
        Set(ByVal value As List(Of QUALATIATransactionHistoryRecord))
            mHistoryEntries = value
        End Set
    End Property
    ''' <summary>
    ''' Sets every field through its property with no checks. Passing Nothing stores Nothing and
    ''' replaces the empty-string default. The list stored is the same object the caller passed, not
    ''' a copy.
    ''' </summary>
    Public Sub New(ByVal stateID As String, _
        ByVal deviceID As String, _
        ByVal token As String, _
        ByVal tranCode As String, _
        ByVal messageTimestamp As String, _
        ByVal returnCode As String, _
        ByVal returnCodeExt As String, _
        ByVal terminalID As String, _
        ByVal agencyID As String, _
        ByVal groupID As String, _
        ByVal userID As String, _
        ByVal uniqueMessageId As String, _
        ByVal version As String, _
        ByVal RowInfo As QUALATIARowInfo, _
        ByVal recipientNumber As String, _
        ByVal startdate As String, _
        ByVal enddate As String, _
        ByVal HistoryEntries As List(Of QUALATIATransactionHistoryRecord))
        ' The class declares no base, so this calls Object's constructor.
        MyBase.New()
        Me.STATE_ID = stateID
        Me.DEVICE_ID = deviceID
        Me.TOKEN = token
        Me.TRANCODE = tranCode
        Me.MESSAGE_TIMESTAMP = messageTimestamp
        Me.RETURN_CODE = returnCode
        Me.RETURN_CODE_EXT = returnCodeExt
        Me.TERMINAL_ID = terminalID
        Me.AGENCY_ID = agencyID
        Me.GROUP_ID = groupID
        Me.USER_ID = userID
        Me.UNIQUE_MESSAGE_ID = uniqueMessageId
        Me.VERSION = version
        Me.ROW_INFO = RowInfo
        Me.RECIPIENT_NUMBER = recipientNumber
        Me.START_DATE = startdate
        Me.END_DATE = enddate
        Me.HISTORY_ENTRIES = HistoryEntries
    End Sub
    ''' <summary>
    ''' Leaves all the initializer defaults in place: empty strings for the text fields, and Nothing
    ''' for ROW_INFO and HISTORY_ENTRIES.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
End Class
