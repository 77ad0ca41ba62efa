' Builds the reset-bad-PIN request sent under transaction code "3500" and reads its SOAP reply
' into the dsResetBadPinCount dataset. GetSerializedQUALATIAResetBadPinCountMessage resolves the
' user from DBHelper, falling back to "BATCHUSER", keeps it for the UserID property and returns
' the request text. Afterwards it closes the shared DBHelper connection unless a transaction is
' active. DeserializeQUALATIAResetBadPinCountMessage strips the SOAP envelope, deserializes the
' reply, appends its return and approval codes as a row and returns a QUALATIATransactionOutcome.
' The dataset must be set, either by the first constructor or through DataSet, before a reply is
' deserialized.
Imports Wic.Common
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Class EBTResetBadPinCount
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Receives one ResetBadPinCount row per deserialized reply.
    ''' </summary>
    Private ds As dsResetBadPinCount
    ''' <summary>
    ''' This is distinct from mUSER_ID. It holds the user resolved when a request is built and is
    ''' exposed through UserID, while USER_ID is a plain settable field.
    ''' </summary>
    Private mUserID As String
    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used, and is then passed to SetBaseData
    ''' as Nothing.
    ''' </summary>
    Private mComputerName As String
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

    Public Property DataSet() As dsResetBadPinCount
        Get
            Return ds
        End Get
        Set(ByVal Value As dsResetBadPinCount)
            ds = Value
        End Set
    End Property

    ''' <summary>
    ''' This stays Nothing until GetSerializedQUALATIAResetBadPinCountMessage has run.
    ''' </summary>
    Public ReadOnly Property UserID() As String
        Get
            Return mUserID
        End Get
    End Property

    ''' <summary>
    ''' No method here writes these XML-named properties; reply values are read from the
    ''' QUALATIAResetBadPinCountResponse object instead.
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
    ''' Keeps the dataset that replies are written into and the computer name that every request
    ''' carries.
    ''' </summary>
    Public Sub New(ByVal EBTResetBadPinCountDataSet As dsResetBadPinCount, ByVal computerName As String)
        MyBase.New()
        ds = EBTResetBadPinCountDataSet
        mComputerName = computerName
    End Sub

    ''' <summary>
    ''' This leaves the dataset and computer name unset. DataSet must be assigned before
    ''' DeserializeQUALATIAResetBadPinCountMessage is called, or it throws.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Function GetSerializedQUALATIAResetBadPinCountMessage(ByVal QUALATIAWicProgramID As String, ByVal cardNumber As String, _
                                                            ConnInfo As PrineTix.QUALATIAConnectionInfo, clinicId As String, agencyId As String) As String
        Dim rbp As PrineTix.QUALATIAResetBadPinCountRequest

        Try
            ' A blank or whitespace-only user such as "   " becomes "BATCHUSER". The result stays
            ' in mUserID, so UserID keeps returning it after this call.
            mUserID = DBHelper.User

            If mUserID.Trim.Length = 0 Then
                mUserID = "BATCHUSER"
            End If

            rbp = New PrineTix.QUALATIAResetBadPinCountRequest()

            ' Trancode "3500" is also the code that DeserializeQUALATIAResetBadPinCountMessage
            ' files errors under. The user comes from UserID, so it is the value resolved just
            ' above.
            CType(rbp, PrineTix.QualatiaRequestBase).SetBaseData("3500", _
                                                  mComputerName, _
                                                  Me.UserID, _
                                                  ConnInfo, clinicId, agencyId)
            rbp.SetMsgData(cardNumber)
            ' This returns from inside the Try; the Finally still runs before the caller receives
            ' the text, and it also runs if any step throws.
            Return CType(rbp, PrineTix.QualatiaRequestBase).GetMessageText()
        Finally
            ' The connection stays open while DBHelper reports a transaction, so a caller's
            ' transaction isn't cut off; outside a transaction an open connection is closed.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Unlike the household-ID reply, the outcome is returned to the caller, and CheckForErrors
    ''' isn't called here.
    ''' </summary>
    Public Function DeserializeQUALATIAResetBadPinCountMessage(ByVal msgText As String) As PrineTix.QUALATIATransactionOutcome
        Dim rbp As New PrineTix.QUALATIAResetBadPinCountResponse
        Dim xs As New XmlSerializer(GetType(PrineTix.QUALATIAResetBadPinCountResponse))
        Dim rbpr As dsResetBadPinCount.ResetBadPinCountRow
        Dim XMLSoapHeader As String = String.Empty
        Dim XMLSoapTrailer As String
        Dim XMLSoapBodyEnd As String
        Dim XMLStartingElement As String
        Dim sr As StringReader
        Dim tr As XmlTextReader
        Dim qualatiaStatus As New PrineTix.QUALATIATransactionOutcome(New PrineTix.dsQUALATIATransactionOutcome)

        XMLStartingElement = "<SOAP-ENV:"
        XMLSoapTrailer = "</SOAP-ENV:Envelope>"
        XMLSoapBodyEnd = "</SOAP-ENV:Body>"

        ' This is the same case-sensitive rewrite as for the household-ID reply: every "soap"
        ' becomes "SOAP-ENV" once a lower-case envelope is seen.
        If InStr(msgText, "<soap:Envelope") > 0 Then
            msgText = msgText.Replace("soap", "SOAP-ENV")
        End If

        '    Begin mini-parser
        '    this section will remove Soap header
        '    and startup xml encoding string

        msgText = msgText.Substring(msgText.IndexOf("<?"))

        ' The header runs from the first "<SOAP-ENV:" to the reply element. The marker is only a
        ' prefix, so any element whose name starts with RESET_BAD_PIN matches. A missing marker,
        ' or a missing "<?" in the cut above, gives a negative index and Substring throws.
        XMLSoapHeader = msgText.Substring(msgText.IndexOf(XMLStartingElement), msgText.IndexOf("<RESET_BAD_PIN") - msgText.IndexOf(XMLStartingElement))

        '    This code will remove soap header and soap trailers from message.
        '    It assumes message has one soap header, and one soap trailer
        '    It assumes message body consists of one XML block
        msgText = msgText.Replace(XMLSoapHeader, "")
        ' After both removals the text is the XML declaration followed by the reply element, which
        ' the serializer reads as its root.
        msgText = msgText.Replace(XMLSoapTrailer, "")
        msgText = msgText.Replace(XMLSoapBodyEnd, "")
        '    End mini-parser

        '   load xml text into data object
        sr = New StringReader(msgText)
        tr = New XmlTextReader(sr)
        ' Throws InvalidOperationException if the root doesn't fit the
        ' QUALATIAResetBadPinCountResponse mapping; no row is added in that case.
        rbp = CType(xs.Deserialize(tr), PrineTix.QUALATIAResetBadPinCountResponse)

        '    copy XML data values to dataset row
        rbpr = ds.ResetBadPinCount.NewResetBadPinCountRow
        ' Only the return and approval codes reach the dataset; the other deserialized reply
        ' fields are not kept.
        rbpr.ReturnCode = rbp.RETURN_CODE
        rbpr.ApprovalCode = rbp.APPROVAL_CODE

        ' This is an exact string match on "0000": any other code, including an empty one, adds an
        ' error filed under trancode "3500".
        If rbp.RETURN_CODE <> "0000" Then
            qualatiaStatus.LoadErrorCodes()    'load error codes
            qualatiaStatus.AddError("3500", rbp.RETURN_CODE, "")  'load error code into error table
        End If
        ' The row is added after the error check, so it exists whether the reply succeeded or not.
        ds.ResetBadPinCount.AddResetBadPinCountRow(rbpr)
        sr.Dispose()

        ' Carries errors only when the return code wasn't "0000"; on success it is a fresh outcome
        ' with nothing added.
        Return qualatiaStatus
    End Function
End Class
