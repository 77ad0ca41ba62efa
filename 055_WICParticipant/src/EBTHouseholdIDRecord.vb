' Builds the card recipient inquiry sent under transaction code "3000" and turns its SOAP reply
' into a row of the dsEBTHouseholdIDRecord dataset. The constructor keeps the caller's dataset and
' computer name, and seeds HOUSEHOLD_ID and CARD_STATUS_CODE from the dataset's first row when
' there is one. GetSerializedQUALATIAHouseholdIDQueryMessage returns the request text, built with
' that computer name and a fixed user. DeserializeQUALATIAHouseholdIDResponse strips the SOAP
' envelope from the reply text, deserializes the remaining reply element and appends its values as
' a new row. The dataset is shared with the caller, so replies collect in it, and a return code
' other than "0000" is routed to error handling.
Imports System.Xml.Serialization
Imports Wic.Common

Public Class EBTHouseholdIDRecord
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Shared with the caller: the constructor reads its first row, and every deserialized reply is
    ''' appended to its EBTHouseholdIDRecord table.
    ''' </summary>
    Private mDs As dsEBTHouseholdIDRecord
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
    Private mHOUSEHOLD_ID As String = String.Empty
    Private mCARD_NUMBER As String = String.Empty
    Private mCARD_STATUS_CODE As String = String.Empty
    Private mPRIMARY_ALTERNATE_IND As String = String.Empty
    ''' <summary>
    ''' Set only by the constructor and passed to SetBaseData as the request's computer name.
    ''' </summary>
    Private mComputerName As String

    Public Property DataSet() As dsEBTHouseholdIDRecord
        Get
            Return mDs
        End Get
        Set(ByVal value As dsEBTHouseholdIDRecord)
            mDs = value
        End Set
    End Property
    ''' <summary>
    ''' Deserializing a reply doesn't set these properties; the reply goes into a dataset row
    ''' instead, and only the constructor and the request builder change any of the fields behind
    ''' them.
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
    ''' The property name differs from the XML name: it is serialized as RECIPIENT_NUMBER, the same
    ''' name as the dataset column the constructor reads into this field.
    ''' </summary>
    <XmlElement(ElementName:="RECIPIENT_NUMBER")> _
    Public Property HOUSEHOLD_ID() As String
        Get
            Return mHOUSEHOLD_ID
        End Get
        Set(ByVal value As String)
            mHOUSEHOLD_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Serialized as PRI_ALT_IND, matching the dataset column that
    ''' DeserializeQUALATIAHouseholdIDResponse fills from the reply.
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
    ''' Serialized as CARD_STATUS, the dataset column the constructor reads for this value.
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

    ''' <summary>
    ''' The dataset must not be Nothing, because its table's row count is read at once. When rows
    ''' are present only row 0 is used, so a dataset already holding two replies yields the first
    ''' reply's RECIPIENT_NUMBER and CARD_STATUS; an empty table leaves both values as empty
    ''' strings.
    ''' </summary>
    Public Sub New(ByVal EBTHouseholdIDRecordDataSet As dsEBTHouseholdIDRecord, ByVal computerName As String)
        mDs = EBTHouseholdIDRecordDataSet
        mComputerName = computerName
        If mDs.EBTHouseholdIDRecord.Rows.Count > 0 Then
            mHOUSEHOLD_ID = mDs.EBTHouseholdIDRecord.Rows(0).Item("RECIPIENT_NUMBER")
            mCARD_STATUS_CODE = mDs.EBTHouseholdIDRecord.Rows(0).Item("CARD_STATUS")
        Else
            mHOUSEHOLD_ID = ""
            mCARD_STATUS_CODE = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds the card recipient inquiry with transaction code "3000".
    ''' DeserializeQUALATIAHouseholdIDResponse uses the same code when it records errors.
    ''' </summary>
    Public Function GetSerializedQUALATIAHouseholdIDQueryMessage(panNumber As String, _
                                                            ConnInfo As PrineTix.QUALATIAConnectionInfo, clinicId As String, agencyId As String) As String
        ' This also changes what the USER_ID property returns: after this call it reads
        ' "BATCHUSR", whatever was set before.
        mUSER_ID = "BATCHUSR"
        Dim cr As New PrineTix.QUALATIACardRecipientInquiryTransaction()

        ' The request header gets trancode "3000", this instance's computer name and the fixed
        ' user, plus the caller's connection info, clinic and agency.
        CType(cr, PrineTix.QualatiaRequestBase).SetBaseData("3000", _
                                             mComputerName, _
                                             mUSER_ID, _
                                             ConnInfo, clinicId, agencyId)
        cr.SetMsgData(panNumber)

        ' The text is read only after SetBaseData and SetMsgData have both run on the same request
        ' object.
        Return CType(cr, PrineTix.QualatiaRequestBase).GetMessageText()
    End Function

    ''' <summary>
    ''' Returns String.Empty whenever it doesn't throw. Its effects are the new dataset row and the
    ''' error handling for a return code other than "0000".
    ''' </summary>
    Public Function DeserializeQUALATIAHouseholdIDResponse(ByVal msgText As String) As String
        Dim cr As New PrineTix.QUALATIACardRecipientResponseTransaction
        Dim crdtc As New System.Xml.Serialization.XmlSerializer(GetType(PrineTix.QUALATIACardRecipientResponseTransaction))
        Dim XMLSoapHeader As String = String.Empty
        Dim XMLSoapTrailer As String
        Dim XMLSoapBodyEnd As String
        Dim XMLStartingElement As String
        Dim mTos As IO.StringReader
        Dim tr As System.Xml.XmlTextReader
        Dim QUALATIATransactionOutcome As New PrineTix.QUALATIATransactionOutcome(New PrineTix.dsQUALATIATransactionOutcome)

        XMLStartingElement = "<SOAP-ENV:"
        XMLSoapTrailer = "</SOAP-ENV:Envelope>"
        XMLSoapBodyEnd = "</SOAP-ENV:Body>"

        ' The replacement is case-sensitive and replaces every match. Once a lower-case envelope
        ' is seen, every "soap" in the text becomes "SOAP-ENV", so "</soap:Body>" turns into
        ' "</SOAP-ENV:Body>" and the markers below match.
        If InStr(msgText, "<soap:Envelope") > 0 Then
            msgText = msgText.Replace("soap", "SOAP-ENV")
        End If

        '    Begin mini-parser
        '    this section will remove Soap header
        '    and startup xml encoding string

        msgText = msgText.Substring(msgText.IndexOf("<?"))

        ' Takes everything from the first "<SOAP-ENV:" tag up to the reply element; for "<?xml
        ' version="1.0"?><SOAP-ENV:Envelope><SOAP-ENV:Body><CARD_RECIPIENT_REPLY>…" that is
        ' "<SOAP-ENV:Envelope><SOAP-ENV:Body>". If this marker, either marker here, or the "<?"
        ' used in the cut just above is missing, IndexOf gives -1 and Substring throws
        ' ArgumentOutOfRangeException.
        XMLSoapHeader = msgText.Substring(msgText.IndexOf(XMLStartingElement), msgText.IndexOf("<CARD_RECIPIENT_REPLY") - msgText.IndexOf(XMLStartingElement))

        '    This code will remove soap header and soap trailers from message.
        '    It assumes message has one soap header, and one soap trailer
        '    It assumes message body consists of one XML block
        msgText = msgText.Replace(XMLSoapHeader, "")
        ' Replace removes every occurrence, so only the declaration and the reply element remain,
        ' e.g. "<?xml version="1.0"?><CARD_RECIPIENT_REPLY>…</CARD_RECIPIENT_REPLY>".
        msgText = msgText.Replace(XMLSoapTrailer, "")
        msgText = msgText.Replace(XMLSoapBodyEnd, "")
        '    End mini-parser

        '   load xml text into data object
        mTos = New IO.StringReader(msgText)
        tr = New System.Xml.XmlTextReader(mTos)
        ' XmlSerializer throws InvalidOperationException when the text isn't well-formed or its
        ' root doesn't fit the QUALATIACardRecipientResponseTransaction mapping; no row is added
        ' in that case.
        cr = CType(crdtc.Deserialize(tr), PrineTix.QUALATIACardRecipientResponseTransaction)
        If mTos IsNot Nothing Then
            mTos.Dispose()
        End If

        '    copy XML data values to dataset row
        Dim drow As dsEBTHouseholdIDRecord.EBTHouseholdIDRecordRow
        ' Each call appends one row, so repeated replies pile up in the shared table, while the
        ' constructor only ever looks at row 0.
        drow = mDs.EBTHouseholdIDRecord.NewEBTHouseholdIDRecordRow
        drow.STATE_ID = cr.STATE_ID
        drow.DEVICE_ID = cr.DEVICE_ID
        drow.TOKEN = cr.TOKEN
        drow.TRANCODE = cr.TRANCODE
        drow.MESSAGE_TIMESTAMP = cr.MESSAGE_TIMESTAMP
        drow.RETURN_CODE = cr.RETURN_CODE
        drow.RETURN_CODE_EXT = cr.RETURN_CODE_EXT
        drow.TERMINAL_ID = cr.TERMINAL_ID
        drow.AGENCY_ID = cr.AGENCY_ID
        drow.GROUP_ID = cr.GROUP_ID
        drow.USER_ID = cr.USER_ID
        drow.UNIQUE_MESSAGE_ID = cr.UNIQUE_MESSAGE_ID
        drow.VERSION = cr.VERSION
        drow.CARD_NUMBER = cr.CARD_NUMBER
        ' Some reply fields map onto dataset columns with other names: PRIMARY_ALTERNATE_IND goes
        ' into PRI_ALT_IND and CARD_STATUS_CODE into CARD_STATUS.
        drow.RECIPIENT_NUMBER = cr.RECIPIENT_NUMBER
        drow.PRI_ALT_IND = cr.PRIMARY_ALTERNATE_IND
        drow.CARD_STATUS = cr.CARD_STATUS_CODE
        ' The row is added before the return code is checked, so a failed reply still leaves a row
        ' holding its RETURN_CODE.
        mDs.EBTHouseholdIDRecord.AddEBTHouseholdIDRecordRow(drow)

        ' This is a plain string comparison: only exactly "0000" counts as success, and "0", "" or
        ' a padded code takes the error path.
        If cr.RETURN_CODE <> "0000" Then
            QUALATIATransactionOutcome.LoadErrorCodes()    'load error codes
            ' Errors are filed under the same trancode "3000" the request was built with. The
            ' outcome object is local to this method and isn't returned.
            QUALATIATransactionOutcome.AddError("3000", cr.RETURN_CODE, "")    'load error code into error table
            QUALATIATransactionOutcome.CheckForErrors()
        End If

        Return String.Empty
    End Function
End Class
