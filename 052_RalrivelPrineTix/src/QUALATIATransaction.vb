' Records EBT transactions in a log table and sends them either as batch text files written to
' disk or as SOAP messages posted over HTTP. AddTransaction reserves the next message ID under a
' table lock, and the caller puts that ID, zero-padded to six digits, into the message text in
' place of {CTLNM}. After an online send, UpdateTransaction stores the end time, round-trip
' duration and a numeric outcome code against that ID. The benefit path also writes an
' EBTCOMMUNICATION row before sending and deletes it after a successful reply. Every database step
' shares DBHelper's connection and closes it afterwards unless an outer transaction is open.
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports System
Imports System.IO
Imports System.DateTime
Imports System.Net
Imports System.Text
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess.Utilities
Imports System.Data.SqlClient
Imports System.Data
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization

Partial Public Class QUALATIATransaction
    Inherits BusinessManagerBase

#Region "Schema"
    ''' <summary>
    ''' SOAP 1.1 envelope opening. The two online send methods splice the same envelope text in
    ''' literally rather than reading this constant.
    ''' </summary>
    Public Const JPMSOAPENV = "<SOAP-ENV:Envelope xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding xmlns:xsi=http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" > "
    Public Const JPMSOAPENVClose = "</SOAP-ENV:Envelope>"
    Public Const JPMSOAPBody = "<SOAP-ENV:Body>"
    Public Const JPMSOAPBodyClose = "</SOAP-ENV:Body>"
    ''' <summary>
    ''' Marks where the outcome code sits in a reply. The code skips two characters after the tag
    ''' and reads the next two, so "&lt;RETURN_CODE&gt;0005" yields "05", which becomes outcome 5.
    ''' </summary>
    Public Const QUALATIARetCodeTag = "<RETURN_CODE>"

    ''' <summary>
    ''' Header values applied to every online request: the server is asked for XML, and the body is
    ''' sent as UTF-8 XML by POST.
    ''' </summary>
    Public Const JPMSOAPAccept = "text/xml"
    Public Const JPMSOAPContentType = "text/xml; charset=utf-8"
    Public Const JPMSOAPMethod As String = "POST"

    ''' <summary>
    ''' Process and system names that select a COMMREQUEST row; GetCommReqInfo uses the process name
    ''' with CommReqSystemNameRet.
    ''' </summary>
    Public Const CommReqProcessName As String = "QUALATIA"
    Public Const CommReqSystemName As String = "JPMTRANSFTP"
    Public Const CommReqSystemNameRet As String = "JPMTRANSSPIRITFTP"
#End Region

#Region "Settings"
    ''' <summary>
    ''' Connection settings held per instance; GetCommReqInfo fills the SPIRIT group from the
    ''' database.
    ''' </summary>
    Private mTempFilePath As String = System.AppDomain.CurrentDomain.BaseDirectory
    Private mFTPServerName As String = String.Empty
    Private mFTPUserID As String = String.Empty
    Private mFTPPassword As String = String.Empty
    Private mFTPReceiveFromDirectory As String = String.Empty
    Private mFTPSendToDirectory As String = String.Empty
    Private mFTPInboundFolder As String = String.Empty

    Private mSPIRITFTPServerName As String = String.Empty
    Private mSPIRITFTPUserID As String = String.Empty
    Private mSPIRITFTPPassword As String = String.Empty
    Private mSPIRITFTPReceiveFromDirectory As String = String.Empty
    Private mSPIRITFTPRecieveFileMask As String = String.Empty
    Private mSPIRITFTPSendToDirectory As String = String.Empty
    Private mSPIRITFTPInboundFolder As String = String.Empty
#End Region

    ''' <summary>
    ''' Logs a batch transaction, stamps its ID into the file text and writes the file to the send
    ''' and archive folders. The ID comes from EbtBatchTransactionLog and is numbered separately for
    ''' each transactionTypeID. For example, ID 42 replaces every {CTLNM} with "000042". The file is
    ''' written under the fileName passed in, so the ID appears only inside the text. The returned
    ''' dataset comes from a new QUALATIATransactionOutcome built at the start.
    ''' </summary>
    Public Function SendBatchFile(ByVal fileText As String, ByVal transactionTypeID As String, ByVal userID As String, ByVal fileName As String, ByVal sendPath As String, Optional ByVal householdID As String = "", Optional ByVal archivePath As String = "") As dsQUALATIATransactionOutcome
        Dim tRecord As QUALATIATransactionOutcome
        Dim trxMessageID As Integer
        Dim tmpFileText As String = String.Empty
        Try
            tRecord = New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)
            ' Passing True as the last argument routes the insert to the batch log table instead
            ' of the online log.
            trxMessageID = AddTransaction(transactionTypeID, userID, System.DateTime.Now, householdID, True)
            fileText = fileText.Replace("{CTLNM}", trxMessageID.ToString.PadLeft(6, "0"))
            ' TransmitFile skips either destination whose path is blank, so an empty archivePath
            ' means no archive copy.
            TransmitFile(fileText, CType(trxMessageID, String), userID, fileName, sendPath, archivePath)
            fileName = fileName & "_" & trxMessageID.ToString.PadLeft(6, "0") & ".txt"
            Return tRecord.DataSet
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds the full path of a received batch file as the prefix, then the import date as
    ''' two-digit year, month and day, then "00". The default date is a sentinel that means today.
    ''' An empty string is returned when the receive folder does not exist. The file itself is not
    ''' checked.
    ''' </summary>
    Public Function GetBatchFile(ByVal fileName As String, ByVal fileReceivePath As String, Optional ByVal importDate As Date = #1/1/2001#) As String
        Dim tmpFileDir As DirectoryInfo
        Dim retFileFullName As String = String.Empty
        If importDate = #1/1/2001# Then
            fileName = fileName & Date.Now.ToString("yyMMdd") & "00"
        Else
            fileName = fileName & importDate.ToString("yyMMdd") & "00"
        End If

        tmpFileDir = New DirectoryInfo(fileReceivePath)
        If tmpFileDir.Exists() Then
            ' Adds a backslash only when the folder path lacks one, so either form of the path
            ' gives the same result.
            If fileReceivePath.Last() = "\" Then
                retFileFullName = fileReceivePath & fileName
            Else
                retFileFullName = fileReceivePath & "\" & fileName
            End If
        End If
        Return retFileFullName
    End Function

    ''' <summary>
    ''' Sends a benefit issuance message and returns the raw reply text. It logs the transaction,
    ''' stores an EBTCOMMUNICATION row, merges the control number and decrypted credentials, and
    ''' wraps the XML in a SOAP envelope. It then posts the message, reads the reply and records the
    ''' outcome. Exceptions reaching the outer Catch are logged as outcome 9999, and the reply read
    ''' so far, often empty, is returned instead of rethrown.
    ''' </summary>
    Public Function SendOnlineBenefitTransaction(ByVal MessageText As String, ByVal TransactionCode As String, ByVal UserID As String, ByVal ComputerName As String, ByVal SOAPAction As String, ByRef ConnectionInfo As QUALATIAConnectionInfo, benefitItems As String, HouseholdID As String) As String
        Dim newID As Integer
        Dim sendResult As Boolean
        Dim myRespCode As Integer
        Dim ebtIssuanceNum As String
        Dim duration As Int32
        Dim SOAPUri As String
        Dim webResp As HttpWebResponse
        Dim myResp As String = String.Empty
        Dim [myBase] As String
        Dim myOutcome As Integer
        SOAPUri = String.Empty
        webResp = Nothing
        Dim postStream As StreamWriter = Nothing
        Dim respStream As StreamReader = Nothing
        Dim EBTTimeOut As Double
        Dim ErrorMsg As String = String.Empty
        ' Five-second fallback, replaced on the next lines by the configured EBTConnectionTimeout
        ' in seconds.
        EBTTimeOut = 5
        Dim EBTStartDate As String
        Dim EBTEndDate As String
        Dim EBTClinicId As String
        Dim _StartDate As Date
        Dim _EndDate As Date
        Dim _benefitItems As String
        Dim CommSQL As String
        Dim htRequest As HttpWebRequest
        Try
            EBTTimeOut = WIC.LocalCache.BusinessRules.EBTConnectionTimeout()
            Dim beginDate As Date
            Try
                beginDate = Date.Now
                ' The log row is created first because its ID is needed both for the
                ' EBTCOMMUNICATION row and for the {CTLNM} control number.
                newID = AddTransaction(TransactionCode, UserID, beginDate, HouseholdID)

                ' Each value is the text between the first opening tag and the first closing tag
                ' of that name, so every tag must be present in MessageText.
                ebtIssuanceNum = MessageText.Substring(MessageText.IndexOf("<ISSUANCE_NUMBER>") + Len("<ISSUANCE_NUMBER>"), MessageText.IndexOf("</ISSUANCE_NUMBER>") - (MessageText.IndexOf("<ISSUANCE_NUMBER>") + Len("<ISSUANCE_NUMBER>")))
                EBTStartDate = MessageText.Substring(MessageText.IndexOf("<START_DATE>") + Len("<START_DATE>"), MessageText.IndexOf("</START_DATE>") - (MessageText.IndexOf("<START_DATE>") + Len("<START_DATE>")))
                EBTEndDate = MessageText.Substring(MessageText.IndexOf("<EXPIRE_DATE>") + Len("<EXPIRE_DATE>"), MessageText.IndexOf("</EXPIRE_DATE>") - (MessageText.IndexOf("<EXPIRE_DATE>") + Len("<EXPIRE_DATE>")))
                EBTClinicId = MessageText.Substring(MessageText.IndexOf("<CLINIC_ID>") + Len("<CLINIC_ID>"), MessageText.IndexOf("</CLINIC_ID>") - (MessageText.IndexOf("<CLINIC_ID>") + Len("<CLINIC_ID>")))
                ' The start and expire dates must be eight digits: four for the year, two for the
                ' month, and the rest for the day. The string pieces convert implicitly to the
                ' Integer arguments of the Date constructor.
                _StartDate = New Date(EBTStartDate.Substring(0, 4), EBTStartDate.Substring(4, 2), EBTStartDate.Substring(6))
                _EndDate = New Date(EBTEndDate.Substring(0, 4), EBTEndDate.Substring(4, 2), EBTEndDate.Substring(6))

                ' Upper-cases the serialized item list and strips its element tags, leaving the
                ' item values run together. For example,
                ' "<CATEGORY>2</CATEGORY><SUB_CAT>1</SUB_CAT><QUANTITY>3</QUANTITY>" becomes
                ' "213". The issuance-number element is removed together with its value, because
                ' that value is stored in its own column.
                _benefitItems = benefitItems.ToUpper
                _benefitItems = _benefitItems.Replace("<DSJPMSCRIPTITEM XMLNS=""HTTP://TEMPURI.ORG/DSJPMSCRIPTITEM.XSD"">", "")
                _benefitItems = _benefitItems.Replace("<SCRIPTITEMS>", "")
                _benefitItems = _benefitItems.Replace("</SCRIPTITEMS>", "")
                _benefitItems = _benefitItems.Replace("<CATEGORY>", "")
                _benefitItems = _benefitItems.Replace("</CATEGORY>", "")
                _benefitItems = _benefitItems.Replace("<SUB_CAT>", "")
                _benefitItems = _benefitItems.Replace("</SUB_CAT>", "")
                _benefitItems = _benefitItems.Replace("<QUANTITY>", "")
                _benefitItems = _benefitItems.Replace("</QUANTITY>", "")
                _benefitItems = _benefitItems.Replace("<ISSUANCENUMBER>" & ebtIssuanceNum & "</ISSUANCENUMBER>", "")
                _benefitItems = _benefitItems.Replace("</DSJPMSCRIPTITEM>", "")
                _benefitItems = _benefitItems.Replace("<DISTRIBUTIONITEMID>", "")
                _benefitItems = _benefitItems.Replace("</DISTRIBUTIONITEMID>", "")
                _benefitItems = _benefitItems.Replace("<FOODINSTRUMENTID>", "")
                _benefitItems = _benefitItems.Replace("</FOODINSTRUMENTID>", "")
                _benefitItems = _benefitItems.Replace("<FOODINSTRUMENTSETID>", "")
                _benefitItems = _benefitItems.Replace("</FOODINSTRUMENTSETID>", "")

                CommSQL = "INSERT INTO EBTCOMMUNICATION (UniqueMessageID,UniqueBenefitIssuanceID,CommunicationDate,HouseholdID,StartingDate,ExpirationDate,BenefitItems,WicClinicID)"
                ' The item text is cut to its first 299 characters. SqlText doubles quotes in the
                ' text values, and the dates are written using the current culture's
                ' DateTime.ToString format.
                CommSQL += " VALUES('" & newID & "','" & SqlText(ebtIssuanceNum) & "','" & beginDate.ToString() & "','" & SqlText(HouseholdID) & "','" & _StartDate.ToString() & "','" & _EndDate.ToString() & "','" & SqlText(Left(_benefitItems, 299)) & "','" & SqlText(EBTClinicId) & "')"

                ' The row is written before the send and removed only after a successful HTTP
                ' reply, so a row that remains marks a benefit send that never got one.
                DBHelper.ExecuteNonQuery(CommSQL)

            Catch ex As Exception
                ' Sends the failure to the outer Catch, which logs 9999 against newID. newID is
                ' still 0 if AddTransaction itself failed.
                Throw ex
            End Try

            'merge values into the transaction
            MessageText = MessageText.Replace("{CTLNM}", newID.ToString.PadLeft(6, "0"))
            MessageText = MessageText.Replace("{DeviceID}", Decrypt(ConnectionInfo.DeviceID))
            MessageText = MessageText.Replace("{Token}", Decrypt(ConnectionInfo.Token))

            ' Cuts the text from the first "xmlns:xsi=" up to the first "xmlns=". This drops the
            ' serializer's schema-instance declarations but keeps the default namespace, so `<X
            ' xmlns:xsi="a" xmlns:xsd="b" xmlns="c">` becomes `<X xmlns="c">`. The xsi declaration
            ' must come before the default namespace.
            [myBase] = MessageText.Substring(MessageText.IndexOf("xmlns:xsi="), MessageText.IndexOf("xmlns=") - MessageText.IndexOf("xmlns:xsi="))
            MessageText = MessageText.Replace([myBase], "")
            ' The envelope and Body are opened right after the XML declaration's "?>" and closed
            ' at the very end. This relies on "?>" appearing only once.
            MessageText = MessageText.Replace("?>", "?><SOAP-ENV:Envelope xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding xmlns:xsi=http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" > <SOAP-ENV:Body>")
            MessageText = MessageText & "</SOAP-ENV:Body></SOAP-ENV:Envelope>"
            ' The declaration must name the encoding actually written, and the StreamWriter below
            ' writes UTF-8.
            MessageText = MessageText.Replace("utf-16", "utf-8")

            ' The WebRequest that Create returns is assigned to an HttpWebRequest variable by
            ' implicit narrowing conversion.
            htRequest = HttpWebRequest.Create(ConnectionInfo.SOAPURI)

            htRequest.Headers.Add("SOAPAction", SOAPAction)
            htRequest.ContentType = JPMSOAPContentType
            htRequest.Accept = JPMSOAPAccept
            htRequest.Method = JPMSOAPMethod
            ' The length is the UTF-8 byte count, which is what the StreamWriter sends.
            htRequest.ContentLength = Encoding.UTF8.GetByteCount(MessageText)
            ' Configured seconds are converted to the milliseconds HttpWebRequest.Timeout expects,
            ' so 5 becomes 5000.
            htRequest.Timeout = EBTTimeOut * 1000
            ' The whole body is written and the stream closed before GetResponse, because
            ' ContentLength was fixed in advance.
            postStream = New StreamWriter(htRequest.GetRequestStream)
            postStream.Write(MessageText)
            postStream.Flush()
            postStream.Close()
            Dim sentDate As Date = Date.Now
            Dim cnt As Integer
            ' A timed-out request is aborted and cannot be asked again, and the benefit message is not
            ' sent a second time, so a timeout ends the loop with 9997. A protocol error stops the loop
            ' and keeps the error response so its body can still be read. Any other WebException goes
            ' to the outer Catch, which logs 9999.
            For cnt = 1 To 3
                Try
                    webResp = CType(htRequest.GetResponse, HttpWebResponse)
                    sendResult = True
                    Exit For
                Catch webEx As WebException
                    ' ProtocolError means the server replied with a non-success HTTP status; its
                    ' response still carries a body, which may be a SOAP fault.
                    If webEx.Status = WebExceptionStatus.ProtocolError Then
                        webResp = webEx.Response
                        sendResult = False
                        Exit For
                    Else
                        ' Handle the various exceptions
                        If InStr(webEx.Message.ToUpper, "TIMED OUT") > 0 Then
                            ' webResp stays Nothing and myResp stays empty, so 9997 is the
                            ' outcome that gets logged.
                            myOutcome = 9997
                            Exit For
                        Else
                            ' Any other network failure goes to the outer Catch and is logged as
                            ' 9999.
                            Throw webEx
                        End If
                    End If
                End Try
            Next
            Dim repliedDate As Date = Date.Now
            ' Duration counts only from the end of the upload to the reply or failure, in whole
            ' milliseconds; 1.5 seconds is stored as 1500.
            Dim diffDates As TimeSpan = New TimeSpan(repliedDate.Ticks - sentDate.Ticks)
            Dim sngms As Single = diffDates.TotalMilliseconds
            duration = Convert.ToInt32(diffDates.TotalMilliseconds)

            ' webResp is Nothing only after a timeout, which leaves myResp empty and keeps the
            ' 9997 outcome.
            If webResp IsNot Nothing Then
                respStream = New StreamReader(webResp.GetResponseStream)
                myResp = respStream.ReadToEnd
                respStream.Close()
            End If

            If sendResult = True Then
                ' Deletes every EBTCOMMUNICATION row with this issuance number, not only the one
                ' inserted for newID.
                DBHelper.ExecuteNonQuery(" delete from EBTCOMMUNICATION where UniqueBenefitIssuanceID = '" & SqlText(ebtIssuanceNum) & "'")
            End If
            If myResp.Length > 0 Then
                ' The two characters read implicitly convert to Integer. A non-numeric pair
                ' throws, and the outer Catch logs 9999. Error bodies from protocol errors are
                ' parsed the same way.
                myOutcome = myResp.Substring(myResp.IndexOf(QUALATIARetCodeTag) + QUALATIARetCodeTag.Length + 2, 2)
            End If

            UpdateTransaction(newID, System.DateTime.Now, duration, myOutcome)

            Return myResp
        Catch ex As Exception
            ' Duration is still 0 if the failure happened before the reply was timed.
            UpdateTransaction(newID, System.DateTime.Now, duration, 9999)
            Return myResp
        Finally
            htRequest = Nothing
            webResp = Nothing
            If Not postStream Is Nothing Then
                postStream.Dispose()
                postStream = Nothing
            End If
            If Not respStream Is Nothing Then
                respStream.Dispose()
                respStream = Nothing
            End If
            ' Releases the shared DBHelper connection unless a caller's transaction still needs
            ' it, the same rule AddTransaction and UpdateTransaction follow.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Sends a general online SOAP message and returns the reply text, throwing when the send
    ''' fails. It uses the same logging, merge and envelope steps as the benefit send but writes no
    ''' EBTCOMMUNICATION row and makes one attempt. Any failure, including an error reply from the
    ''' server, is logged as outcome 9999 and then rethrown. A message containing "TIMED OUT" is
    ''' replaced by a fixed connection-timeout message.
    ''' </summary>
    Public Function SendOnlineTransaction(ByVal MessageText As String, ByVal TransactionCode As String, ByVal UserID As String, ByVal ComputerName As String, ByVal SOAPAction As String, ByRef ConnectionInfo As QUALATIAConnectionInfo, Optional ByVal HouseholdID As String = "") As String
        Dim newID As Integer
        Dim sendResult As Boolean
        Dim myRespCode As Integer
        Dim duration As Int32
        Dim webResp As HttpWebResponse
        Dim myResp As String = String.Empty
        Dim [myBase] As String

        webResp = Nothing
        Dim postStream As StreamWriter = Nothing
        Dim respStream As StreamReader = Nothing
        Dim EBTTimeOut As Double
        EBTTimeOut = 5
        Dim htRequest As HttpWebRequest
        Dim myOutcome As Integer
        Try
            EBTTimeOut = WIC.LocalCache.BusinessRules.EBTConnectionTimeout()
            newID = AddTransaction(TransactionCode, UserID, System.DateTime.Now, HouseholdID)

            'merge values into the transaction
            MessageText = MessageText.Replace("{CTLNM}", newID.ToString.PadLeft(6, "0"))
            MessageText = MessageText.Replace("{DeviceID}", Decrypt(ConnectionInfo.DeviceID))
            MessageText = MessageText.Replace("{Token}", Decrypt(ConnectionInfo.Token))

            [myBase] = MessageText.Substring(MessageText.IndexOf("xmlns:xsi="), MessageText.IndexOf("xmlns=") - MessageText.IndexOf("xmlns:xsi="))
            MessageText = MessageText.Replace([myBase], "")
            MessageText = MessageText.Replace("?>", "?><SOAP-ENV:Envelope xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding xmlns:xsi=http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" > <SOAP-ENV:Body>")
            MessageText = MessageText & "</SOAP-ENV:Body></SOAP-ENV:Envelope>"
            MessageText = MessageText.Replace("utf-16", "utf-8")
            ' Removes character references to code point zero, which XML 1.0 does not allow in a
            ' document.
            MessageText = MessageText.Replace("&#x0;", "")

            htRequest = HttpWebRequest.Create(ConnectionInfo.SOAPURI)

            htRequest.Headers.Add("SOAPAction", SOAPAction)
            htRequest.ContentType = JPMSOAPContentType
            htRequest.Accept = JPMSOAPAccept
            htRequest.Method = JPMSOAPMethod
            htRequest.ContentLength = Encoding.UTF8.GetByteCount(MessageText)
            ' Asks for the connection to be closed after this single exchange rather than kept for
            ' reuse.
            htRequest.KeepAlive = False
            htRequest.Timeout = EBTTimeOut * 1000

            postStream = New StreamWriter(htRequest.GetRequestStream)
            postStream.Write(MessageText)
            postStream.Flush()
            postStream.Close()
            Dim sentDate As Date = Date.Now

            Try
                webResp = CType(htRequest.GetResponse, HttpWebResponse)
                sendResult = True
            Catch webEx As WebException
                If webEx.Status = WebExceptionStatus.ProtocolError Then
                    webResp = webEx.Response
                    sendResult = False
                Else
                    Throw webEx
                End If
            End Try

            Dim repliedDate As Date = Date.Now
            Dim diffDates As TimeSpan = New TimeSpan(repliedDate.Ticks - sentDate.Ticks)
            Dim sngms As Single = diffDates.TotalMilliseconds
            duration = Convert.ToInt32(diffDates.TotalMilliseconds)

            ' webResp is set here, because every failure other than a protocol error was rethrown
            ' above.
            respStream = New StreamReader(webResp.GetResponseStream)
            myResp = respStream.ReadToEnd
            respStream.Close()
            webResp.Close()
            ' An error reply becomes the exception message, so the caller sees the server's fault
            ' text after 9999 is logged.
            If Not sendResult Then Throw New Exception(myResp)
            myOutcome = myResp.Substring(myResp.IndexOf(QUALATIARetCodeTag) + QUALATIARetCodeTag.Length + 2, 2)
            UpdateTransaction(newID, System.DateTime.Now, duration, myOutcome)
            Return myResp
        Catch ex As Exception
            UpdateTransaction(newID, System.DateTime.Now, duration, CType("9999", Integer))

            ' InStr returns a position; any non-zero position counts as True.
            If InStr(ex.Message.ToUpper, "TIMED OUT") Then
                Throw New Exception("Cannot connect to EBT Processor - Connection Timed Out.")
            Else
                Throw ex
            End If
        Finally
            htRequest = Nothing
            webResp = Nothing
            If Not postStream Is Nothing Then
                postStream.Dispose()
                postStream = Nothing
            End If
            If Not respStream Is Nothing Then
                respStream.Dispose()
                respStream = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes the file text to the send folder and then to the archive folder, skipping either one
    ''' whose path is blank or spaces. If the send write throws, the archive copy is not made.
    ''' </summary>
    Private Function TransmitFile(ByVal fileText As String, ByVal messageID As String, ByVal userID As String, ByVal fileName As String, ByVal sendPath As String, ByVal archivePath As String) As String
        Dim outputText As String = String.Empty
        Try
            If sendPath.Trim.Length <> 0 Then
                SendFile(fileName, sendPath, fileText)
            End If
            If archivePath.Trim.Length <> 0 Then
                ArchiveFile(fileName, archivePath, fileText)
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return outputText
    End Function

#Region "FileTransmission"
    ''' <summary>
    ''' Writes fileText to sendPath under filename, creating the folder first if needed.
    ''' File.CreateText writes UTF-8 and replaces any existing file of that name.
    ''' </summary>
    Private Sub SendFile(ByVal filename As String, ByVal sendPath As String, ByVal fileText As String)
        Dim tmpFileDir As DirectoryInfo
        Dim tFile As StreamWriter = Nothing

        tmpFileDir = New DirectoryInfo(sendPath)
        Try
            If Not tmpFileDir.Exists() Then tmpFileDir.Create()
            If sendPath.Last() = "\" Then
                sendPath = sendPath & filename
            Else
                sendPath = sendPath & "\" & filename
            End If
            tFile = File.CreateText(sendPath)
            tFile.Write(fileText)
            tFile.Flush()
            tFile.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If tFile IsNot Nothing Then
                tFile.Dispose()
                tFile = Nothing
            End If
            If tmpFileDir IsNot Nothing Then
                tmpFileDir = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes an archive copy whose name is filename followed directly by a twelve-digit
    ''' yyMMddHHmmss stamp, with no separator. Copies of the same file are kept apart unless two are
    ''' written within the same second.
    ''' </summary>
    Private Sub ArchiveFile(ByVal filename As String, ByVal archivePath As String, ByVal fileText As String)
        Dim tmpFileDir As DirectoryInfo
        Dim tFile As StreamWriter = Nothing
        tmpFileDir = New DirectoryInfo(archivePath)
        Try
            If Not tmpFileDir.Exists() Then tmpFileDir.Create()
            If archivePath.Last() = "\" Then
                archivePath = archivePath & filename
            Else
                archivePath = archivePath & "\" & filename
            End If
            tFile = File.CreateText(archivePath & Date.Now.ToString("yyMMddHHmmss"))
            tFile.Write(fileText)
            tFile.Flush()
            tFile.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If tFile IsNot Nothing Then
                tFile.Dispose()
                tFile = Nothing
            End If
            If tmpFileDir IsNot Nothing Then
                tmpFileDir = Nothing
            End If
        End Try
    End Sub
#End Region

#Region "Transaction"
    ''' <summary>
    ''' Inserts a log row and returns its new UniqueMessageID. The next ID is the current maximum
    ''' plus one, so an empty table gives 1 and a maximum of 41 gives 42. TABLOCKX with HOLDLOCK
    ''' holds the table until commit, so concurrent callers cannot take the same ID. A transaction
    ''' is opened and committed here only when none is already open; otherwise the caller's
    ''' transaction decides commit or rollback.
    ''' </summary>
    Private Function AddTransaction(ByVal TransactionTypeID As String, ByVal UserID As String, ByVal BeginDate As Date, Optional ByVal HouseholdID As String = "", Optional ByVal BatchTransaction As Boolean = False) As Integer

        Dim newID As Integer
        Dim outerTransPresent As Boolean = DBHelper.inTransaction
        If Not outerTransPresent Then
            DBHelper.BeginTrans()
        End If
        Dim sql As Text.StringBuilder
        Try
            sql = New System.Text.StringBuilder

            If Not BatchTransaction Then
                ' Online IDs are numbered across the whole EbtTransactionLog table; the CLng below
                ' makes a non-numeric TransactionTypeID throw before any SQL runs.
                sql.Append("DECLARE @id int SET @id = (SELECT isnull(Max(convert(bigint,UniqueMessageID)), 0) + 1 From dbo.EbtTransactionLog WITH (TABLOCKX, HOLDLOCK)); " & vbNewLine)
                sql.Append("INSERT INTO dbo.EbtTransactionLog " & vbNewLine)
                sql.Append("           (UniqueMessageID,TransactionBeginDate,UserID " & vbNewLine)
                sql.Append("           ,HouseholdID,TransactionTypeID) " & vbNewLine)
                sql.Append("     VALUES " & vbNewLine)
                sql.Append("           (@id,convert(datetime,'" & BeginDate.ToString & "'),'" & SqlText(UserID) & "' " & vbNewLine)
                sql.Append(vbTab & vbTab & "   ,'" & SqlText(HouseholdID) & "'," & CLng(TransactionTypeID) & "); " & vbNewLine)

                sql.Append("SELECT @id; " & vbNewLine)
            Else
                ' Batch IDs are numbered separately for each BatchTransactionType, so the same ID
                ' can exist under different types.
                sql.Append("DECLARE @id int SET @id = (SELECT isnull(Max(convert(bigint,UniqueMessageID)), 0) + 1 From dbo.EbtBatchTransactionLog WITH (TABLOCKX, HOLDLOCK) where BatchTransactionType = '" & SqlText(TransactionTypeID) & "');" & vbNewLine)
                sql.Append("INSERT INTO dbo.EbtBatchTransactionLog " & vbNewLine)
                sql.Append("           (UniqueMessageID,TransactionBeginDate,UserID " & vbNewLine)
                sql.Append("           ,HouseholdID,BatchTransactionType) " & vbNewLine)
                sql.Append("     VALUES " & vbNewLine)
                sql.Append("           (@id,convert(datetime,'" & BeginDate.ToString & "'),'" & SqlText(UserID) & "' " & vbNewLine)
                sql.Append(vbTab & vbTab & "   ,'" & SqlText(HouseholdID) & "','" & SqlText(TransactionTypeID) & "'); " & vbNewLine)

                sql.Append("SELECT @id; " & vbNewLine)
            End If
            ' The batch returns the new ID from its final SELECT @id, which CInt converts to
            ' Integer.
            newID = CInt(DBHelper.ExecuteScalar(sql.ToString))

            If Not outerTransPresent Then
                DBHelper.CommitTrans()
            End If
            Return newID
        Catch ex As Exception
            If Not outerTransPresent Then
                DBHelper.RollbackTrans()
            End If
            ' A bare Throw keeps the original stack trace after the rollback.
            Throw
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Records the end time, duration in milliseconds and outcome code for a logged message. For a
    ''' batch row, the table name is swapped and the type is added to the filter, because batch IDs
    ''' repeat across types. Errors are not caught here; they reach the caller after the connection
    ''' is released.
    ''' </summary>
    Private Sub UpdateTransaction(ByVal UniqueMessageID As Integer, ByVal EndDate As Date, ByVal Duration As Integer, ByVal OutcomeTypeID As Integer, Optional ByVal BatchTransaction As Boolean = False, Optional ByVal TransactionTypeID As String = "")
        Try
            Dim sql As String
            sql = "UPDATE dbo.EbtTransactionLog " & vbNewLine &
                  " SET TransactionEndDate = convert(datetime,'" & EndDate.ToString & "'), " & vbNewLine &
                  "     TransactionDuration = " & Duration & ", " & vbNewLine &
                  "     OutcomeTypeID = " & OutcomeTypeID & " " & vbNewLine &
                  "WHERE UniqueMessageID = " & UniqueMessageID

            If BatchTransaction Then
                sql = sql.Replace("EbtTransactionLog", "EbtBatchTransactionLog")
                sql = sql & " AND BatchTransactionType = '" & SqlText(TransactionTypeID) & "'"
            End If

            DBHelper.ExecuteNonQuery(sql)
        Finally

            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal by doubling its quotes, so it's becomes
    ''' it''s. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Decrypts a stored credential with the key and IV that GetParts returns through its ByRef
    ''' arguments. A new CryptographicProvider is created for each call.
    ''' </summary>
    Private Function Decrypt(ByVal encryptedText As String) As String
        Dim tmpCrypto As CryptographicProvider
        Dim tyKey As String = ""
        Dim tyKeyIV As String = ""
        Dim tCredentials As String = String.Empty
        tmpCrypto = New CryptographicProvider
        WIC.Common.Utilities.GetParts(tyKey, tyKeyIV)
        tCredentials = tmpCrypto.Decrypt(encryptedText, tyKey, tyKeyIV)
        Return tCredentials
    End Function

    ''' <summary>
    ''' Reads the COMMREQUEST row of the QUALATIA process for the SPIRIT FTP server (system
    ''' JPMTRANSSPIRITFTP): the server, sign-on, folders and file mask that ProcessReturnFile uses.
    ''' </summary>
    Private Sub GetCommReqInfo()
        Dim commRequest As New WIC.Security.CommRequest
        commRequest.ProcessName = CommReqProcessName
        commRequest.SystemName = CommReqSystemNameRet
        Try
            ' DBHelper.Load fills the remaining fields of commRequest from the row matching the
            ' process and system names set above.
            DBHelper.Load(commRequest)
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = System.Data.ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        ' The fields are copied after the Finally has released the connection, so they come only
        ' from the loaded object.
        mSPIRITFTPServerName = commRequest.ServerName
        mSPIRITFTPUserID = commRequest.CommUserID
        mSPIRITFTPPassword = commRequest.CommPassword
        mSPIRITFTPReceiveFromDirectory = commRequest.ReceiveFromDirectory
        mSPIRITFTPRecieveFileMask = commRequest.ReceiveFileMask
        mSPIRITFTPSendToDirectory = commRequest.SendToDirectory
        mSPIRITFTPInboundFolder = commRequest.InBoundFolder
    End Sub

    ''' <summary>
    ''' Looks for fileName on the SPIRIT FTP server, using the settings that GetCommReqInfo reads
    ''' first. Each of the three passes waits two seconds, connects, lists the receive folder with
    ''' the configured mask, and downloads the file when the list holds that exact name. Every pass
    ''' ends with Disconnect, whether or not Connect succeeded, and the loop runs all three passes.
    ''' The returned dataset is the empty one created at the start.
    ''' </summary>
    Private Function ProcessReturnFile(ByVal fileName As String) As dsQUALATIATransactionOutcome
        Dim tmpOutcomes As New dsQUALATIATransactionOutcome
        Dim tFound As Boolean
        Dim cnt As Integer
        Dim tmpFTPMgr As WIC.Common.FTPManager = Nothing

        tFound = False
        GetCommReqInfo()
        tmpFTPMgr = New FTPManager(mSPIRITFTPServerName, mSPIRITFTPUserID, mSPIRITFTPPassword)
        For cnt = 1 To 3      'Try the process 3 times
            Thread.Sleep(2000)
            If tmpFTPMgr.Connect() Then
                tmpFTPMgr.ChangeFolder(mSPIRITFTPReceiveFromDirectory)
                Dim fileList() As String = tmpFTPMgr.GetFileList(mSPIRITFTPRecieveFileMask)
                ' Array.Contains is an exact, case-sensitive match against the names the mask
                ' returned.
                If fileList.Contains(fileName) Then
                    tmpFTPMgr.DownloadFile(fileName)
                    tFound = True
                End If
            End If
            tmpFTPMgr.Disconnect()
        Next

        Return tmpOutcomes
    End Function

End Class

''' <summary>
''' History entry for XML serialization under the HIST_ENTRY root in the given namespace. The
''' property names serve as element names, and all values are kept as strings.
''' </summary>
<Serializable()> <XmlRoot(ElementName:="HIST_ENTRY", Namespace:="http://jpmc.com/cnws/schemas")> Public Class QUALATIATransactionHistoryRecord

    Private mTranCode As String
    Private mDate As String
    Private mTime As String
    Private mResponseCode As String
    Private mIssuanceNumber As String
    Private mCat As String
    Private mSubCat As String
    Private mQuantity As String

    Public Property LOG_TRAN_CODE() As String
        Get
            Return mTranCode
        End Get
        Set(ByVal value As String)
            mTranCode = value
        End Set
    End Property

    Public Property LOG_DATE() As String
        Get
            Return mDate
        End Get
        Set(ByVal value As String)
            mDate = value
        End Set
    End Property
    Public Property LOG_TIME() As String
        Get
            Return mTime
        End Get
        Set(ByVal value As String)
            mTime = value
        End Set
    End Property
    Public Property RESPONSE_CODE() As String
        Get
            Return mResponseCode
        End Get
        Set(ByVal value As String)
            mResponseCode = value
        End Set
    End Property
    Public Property ISSUANCE_NUMBER() As String
        Get
            Return mIssuanceNumber
        End Get
        Set(ByVal value As String)
            mIssuanceNumber = value
        End Set
    End Property
    Public Property APPLIED_CAT() As String
        Get
            Return mCat
        End Get
        Set(ByVal value As String)
            mCat = value
        End Set
    End Property
    Public Property APPLIED_SUBCAT() As String
        Get
            Return mSubCat
        End Get
        Set(ByVal value As String)
            mSubCat = value
        End Set
    End Property
    Public Property APPLIED_QUANTITY() As String
        Get
            Return mQuantity
        End Get
        Set(ByVal value As String)
            mQuantity = value
        End Set
    End Property
    ''' <summary>
    ''' Assigns every value through its property, so the object matches one that XmlSerializer built
    ''' from XML.
    ''' </summary>
    Public Sub New(ByVal TranCode As String, ByVal LogDate As String, ByVal LogTime As String, ByVal ResponseCode As String, ByVal IssuanceNumber As String, ByVal Category As String, ByVal SubCategory As String, ByVal Quantity As String)
        Me.LOG_TRAN_CODE = TranCode
        Me.LOG_DATE = LogDate
        Me.LOG_TIME = LogTime
        Me.RESPONSE_CODE = ResponseCode
        Me.ISSUANCE_NUMBER = IssuanceNumber
        Me.APPLIED_CAT = Category
        Me.APPLIED_SUBCAT = SubCategory
        Me.APPLIED_QUANTITY = Quantity
    End Sub
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create instances while reading
    ''' XML.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
