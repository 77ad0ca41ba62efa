' Defines the XML message shapes for a request and reply whose roots are named for resetting a bad
' PIN count, plus two small classes with their own roots for row and item data. Request classes
' derive from QualatiaRequestBase, whose constructor fills default header values. A caller then
' runs SetBaseData or LoadHeader to copy connection, transaction and terminal data into the
' header, sets the body (for the reset request, SetMsgData or CARD_NUMBER), and calls
' GetMessageText to get the XML text. The reply class stands alone and is filled either by
' XmlSerializer, through its default constructor and setters, or by its full constructor. Child
' elements take the namespace of the XmlRoot on the class being serialized.
Imports System.Xml.Serialization

#Region "UTILITY CLASSES"

<Serializable()> _
<XmlRoot(ElementName:="ROW_INFO", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIARowInfo

    ''' <summary>
    ''' Each field starts as String.Empty rather than Nothing, so XmlSerializer writes an empty
    ''' element for every unset property instead of leaving it out.
    ''' </summary>
    Private mContinuation As String = String.Empty
    Private mNextRow As String = String.Empty
    Private mReturnRows As String = String.Empty
    <XmlElement(ElementName:="CONTINUATION_IND")> _
    Public Property CONTINUATION_IND() As String
        Get
            Return mContinuation
        End Get
        Set(ByVal value As String)
            mContinuation = value
        End Set
    End Property
    <XmlElement(ElementName:="NEXT_ROW")> _
    Public Property NEXT_ROW() As String
        Get
            Return mNextRow
        End Get
        Set(ByVal value As String)
            mNextRow = value
        End Set
    End Property
    <XmlElement(ElementName:="RETURN_ROWS")> _
    Public Property RETURN_ROWS() As String
        Get
            Return mReturnRows
        End Get
        Set(ByVal value As String)
            mReturnRows = value
        End Set
    End Property

    ' Full Constructor
    Public Sub New(ByVal Continuation As String, ByVal NextRow As String, ByVal ReturnRows As String)
        ' Values go through the public properties, which store them unchanged, so passing Nothing
        ' for an argument makes XmlSerializer omit that element.
        MyBase.New()
        CONTINUATION_IND = Continuation
        NEXT_ROW = NextRow
        RETURN_ROWS = ReturnRows
    End Sub

    'Default Constructor
    Public Sub New()
        ' XmlSerializer needs this parameterless constructor to build the object when reading
        ' ROW_INFO; any element missing from the input leaves its field at String.Empty.
        MyBase.New()
    End Sub
End Class

<Serializable()> _
<XmlRoot(ElementName:="SCRIPT_ITEM", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIAScriptItem

    Private mCATEGORY As String = String.Empty
    Private mSUB_CAT As String = String.Empty
    Private mQUANTITY As String = String.Empty
    <XmlElement(ElementName:="CATEGORY")> _
    Public Property CATEGORY() As String
        Get
            Return mCATEGORY
        End Get
        Set(ByVal value As String)
            mCATEGORY = value
        End Set
    End Property
    <XmlElement(ElementName:="SUB_CAT")> _
    Public Property SUB_CAT() As String
        Get
            Return mSUB_CAT
        End Get
        Set(ByVal value As String)
            mSUB_CAT = value
        End Set
    End Property
    ''' <summary>
    ''' QUANTITY is held as text and nothing here checks that it is numeric, so any string
    ''' round-trips unchanged.
    ''' </summary>
    <XmlElement(ElementName:="QUANTITY")> _
    Public Property QUANTITY() As String
        Get
            Return mQUANTITY
        End Get
        Set(ByVal value As String)
            mQUANTITY = value
        End Set
    End Property

    ' Full Constructor
    Public Sub New(ByVal categoryValue As String, ByVal subCat As String, ByVal quantityValue As String)
        MyBase.New()
        CATEGORY = categoryValue
        SUB_CAT = subCat
        QUANTITY = quantityValue
    End Sub

    'Default Constructor
    Public Sub New()
        MyBase.New()
    End Sub
End Class

#End Region

#Region "Redemption History Request - Response Structure"

Public Class QualatiaRequestBase

    ''' <summary>
    ''' Fields are Protected so subclasses can reach them, but XmlSerializer writes only public
    ''' members, so only the values exposed by the properties below reach the XML.
    ''' </summary>
    Protected mSTATE_ID As String = String.Empty
    Protected mDEVICE_ID As String = String.Empty
    Protected mTOKEN As String = String.Empty
    Protected mTRANCODE As String = String.Empty
    Protected mMESSAGE_TIMESTAMP As String = String.Empty
    Protected mRETURN_CODE As String = String.Empty
    Protected mRETURN_CODE_EXT As String = String.Empty
    Protected mTERMINAL_ID As String = String.Empty
    Protected mAGENCY_ID As String = String.Empty
    Protected mGROUP_ID As String = String.Empty
    Protected mUSER_ID As String = String.Empty
    Protected mUNIQUE_MESSAGE_ID As String = String.Empty
    Protected mVERSION As String = String.Empty
    Protected mCLINIC_ID As String = String.Empty
    Protected mLOCAL_AGENCY_ID As String = String.Empty
    ''' <summary>
    ''' These two have no public property, so they never appear in the serialized message;
    ''' SetBaseData and LoadHeader fill them from the connection info.
    ''' </summary>
    Protected mConInfoProfileNumber As String = String.Empty
    Protected mConInfoNIT As String = String.Empty

    Public Sub New()
        MyBase.New()

        ' Init runs on every construction, including when XmlSerializer creates an instance while
        ' reading, so elements present in the input overwrite these defaults and absent ones keep
        ' them.
        Init()
    End Sub

    Protected Sub Init()
        ' The braced values are literal text; nothing in this class replaces them, so they are
        ' written as-is unless DEVICE_ID, TOKEN or UNIQUE_MESSAGE_ID are set afterwards.
        mDEVICE_ID = "{DeviceID}"
        mTOKEN = "{Token}"

        mRETURN_CODE = "0000"
        mRETURN_CODE_EXT = "0000"
        ' GROUP_ID is eight spaces, not empty, so the element is written with blank content of
        ' that length; return codes default to four zeros and VERSION to "01".
        mGROUP_ID = "        "
        mUNIQUE_MESSAGE_ID = "{CTLNM}"
        mVERSION = "01"
        ' The timestamp is taken once, from local time, when the object is built; a request built
        ' well before GetMessageText is called carries the build time, not the send time.
        SetMessageDateTime(Now)
    End Sub

    ''' <summary>
    ''' Copies header values from the connection info and the arguments; NIT fills both AGENCY_ID
    ''' and mConInfoNIT. It differs from the four-argument LoadHeader only in also setting CLINIC_ID
    ''' and LOCAL_AGENCY_ID. ConnInfo, computerName and userID must not be Nothing, since each is
    ''' dereferenced.
    ''' </summary>
    Public Sub SetBaseData(ByVal QUALATIATransactionCode As String, ByVal computerName As String, _
                           ByVal userID As String, ByVal ConnInfo As QUALATIAConnectionInfo,
                           ByVal clinicID As String, ByVal agencyID As String)
        mSTATE_ID = ConnInfo.WICProgramID
        mAGENCY_ID = ConnInfo.NIT
        mConInfoProfileNumber = ConnInfo.ProfileNumber
        mConInfoNIT = ConnInfo.NIT
        mTRANCODE = QUALATIATransactionCode
        ' PadRight only pads: a three-character name such as "PC1" becomes 16 characters with 13
        ' trailing spaces, while a name already longer than 16 is kept whole.
        mTERMINAL_ID = computerName.PadRight(16)
        ' Assigned through the USER_ID property rather than the field, so the eight-character cut
        ' in its setter applies.
        USER_ID = userID
        mCLINIC_ID = clinicID
        mLOCAL_AGENCY_ID = agencyID

    End Sub

    ''' <summary>
    ''' Performs the same header copy as SetBaseData but leaves CLINIC_ID and LOCAL_AGENCY_ID as
    ''' they were, which is empty after construction.
    ''' </summary>
    Public Sub LoadHeader(ByVal QUALATIATransactionCode As String, ByVal computerName As String, _
                          ByVal userID As String, ByVal ConnInfo As QUALATIAConnectionInfo)


        mSTATE_ID = ConnInfo.WICProgramID
        mAGENCY_ID = ConnInfo.NIT
        mConInfoProfileNumber = ConnInfo.ProfileNumber
        mConInfoNIT = ConnInfo.NIT

        mTRANCODE = QUALATIATransactionCode
        mTERMINAL_ID = computerName.PadRight(16)
        USER_ID = userID

    End Sub

    Public Sub LoadHeader(ByVal QUALATIATransactionCode As String, ByVal computerName As String, _
                          ByVal userID As String, ByVal ConnInfo As QUALATIAConnectionInfo, _
                          clinicId As String, agencyId As String)

    End Sub

    Protected Sub SetMessageDateTime(ByVal dt As DateTime)
        ' The pattern gives 16 digits with no separators: four-digit year, month, day, 24-hour
        ' hour, minutes, seconds and hundredths of a second (ff). It formats with the current
        ' culture, so the year follows that culture's calendar.
        mMESSAGE_TIMESTAMP = dt.ToString("yyyyMMddHHmmssff")
    End Sub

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
            ' Longer values are cut to their first eight characters, so "ABCDEFGHIJ" is stored as
            ' "ABCDEFGH"; shorter values are not padded. A Nothing value throws here, and a
            ' USER_ID element read by XmlSerializer also passes through this cut.
            If value.Length > 8 Then
                mUSER_ID = value.Substring(0, 8)
            Else
                mUSER_ID = value
            End If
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
    <XmlElement(ElementName:="CLINIC_ID")> _
    Public Property CLINIC_ID() As String
        Get
            Return mCLINIC_ID
        End Get
        Set(ByVal value As String)
            mCLINIC_ID = value
        End Set
    End Property
    <XmlElement(ElementName:="LOCAL_AGENCY_ID")> _
    Public Property LOCAL_AGENCY_ID() As String
        Get
            Return mLOCAL_AGENCY_ID
        End Get
        Set(ByVal value As String)
            mLOCAL_AGENCY_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Produces the whole object as one string. Because the target is a StringWriter, the XML
    ''' declaration names utf-16 encoding. XmlTextWriter's default formatting puts everything on one
    ''' line, and XmlSerializer adds its usual xsi and xsd namespace declarations on the root.
    ''' </summary>
    Public Function GetMessageText() As String

        Dim mstring As String
        Using sw As New IO.StringWriter
            Using xtw As New Xml.XmlTextWriter(sw)
                ' The runtime type is used so a subclass's XmlRoot and its extra elements are
                ' written. Serializing a bare QualatiaRequestBase would give a root named after the
                ' class, with no namespace.
                Dim mySerializer As New XmlSerializer(Me.GetType())
                'Serialize method
                mySerializer.Serialize(xtw, Me)
                mstring = sw.ToString

                ' Returning inside the Using blocks still disposes both writers, after sw.ToString
                ' has already captured the text.
                Return mstring
            End Using
        End Using
    End Function

End Class

''' <summary>
''' Adds one body element, CARD_NUMBER, to the inherited header; this XmlRoot supplies the root name
''' and namespace that GetMessageText writes, because it serializes the runtime type.
''' </summary>
<XmlRoot(ElementName:="RESET_BAD_PIN_CNT_REQUEST", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIAResetBadPinCountRequest
    Inherits QualatiaRequestBase

    Private mCARD_NUMBER As String = String.Empty

    Public Sub New()
        MyBase.New()
    End Sub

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
    ''' Has the same effect as setting CARD_NUMBER; call it after construction and before
    ''' GetMessageText. The value is stored as given, with no length or format check.
    ''' </summary>
    Public Sub SetMsgData(ByVal cardNumber As String)
        mCARD_NUMBER = cardNumber
    End Sub

End Class


''' <summary>
''' Reply type. It does not inherit QualatiaRequestBase, so it has its own copy of each header field
''' and no GetMessageText.
''' </summary>
<XmlRoot(ElementName:="RESET_BAD_PIN_CNT_REPLY", Namespace:="http://jpmc.com/cnws/schemas")> _
Public Class QUALATIAResetBadPinCountResponse


    ''' <summary>
    ''' Header element names match the request's, so a reply's header maps onto these properties.
    ''' There is no CLINIC_ID or LOCAL_AGENCY_ID here, and XmlSerializer skips elements that have no
    ''' matching member rather than failing.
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
    ''' APPROVAL_CODE is the only body element the reply carries beyond the header.
    ''' </summary>
    Private mAPPROVAL_CODE As String = String.Empty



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
            ' Unlike the request's USER_ID, this setter keeps the full value with no
            ' eight-character cut.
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
    <XmlElement(ElementName:="APPROVAL_CODE")> _
    Public Property APPROVAL_CODE() As String
        Get
            Return mAPPROVAL_CODE
        End Get
        Set(ByVal value As String)
            mAPPROVAL_CODE = value
        End Set
    End Property


    ' Full Constructor
    Public Sub New(ByVal stateID As String, ByVal deviceID As String, ByVal tokenValue As String, ByVal tranCodeValue As String, _
                   ByVal messageTimestamp As String, ByVal returnCode As String, ByVal returnCodeExt As String, _
                   ByVal terminalID As String, ByVal agencyID As String, ByVal groupID As String, ByVal userID As String, _
                   ByVal uniqueMessageId As String, ByVal versionValue As String, ByVal approvalCode As String)
        ' Assigns the fields directly; since the setters do no checks, this gives the same result
        ' as setting each property in turn.
        MyBase.New()
        mSTATE_ID = stateID
        mDEVICE_ID = deviceID
        mTOKEN = tokenValue
        mTRANCODE = tranCodeValue
        mMESSAGE_TIMESTAMP = messageTimestamp
        mRETURN_CODE = returnCode
        mRETURN_CODE_EXT = returnCodeExt
        mTERMINAL_ID = terminalID
        mAGENCY_ID = agencyID
        mGROUP_ID = groupID
        mUSER_ID = userID
        mUNIQUE_MESSAGE_ID = uniqueMessageId
        mVERSION = versionValue
        mAPPROVAL_CODE = approvalCode
    End Sub

    'Default Constructor
    Public Sub New()
        ' XmlSerializer uses this constructor when reading a reply; every field stays String.Empty
        ' until a matching element is read.
        MyBase.New()
    End Sub

End Class

#End Region
