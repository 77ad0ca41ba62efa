' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' EbtProcessor: a plain stand-in of the EBT processor's online gateway, which 052 QUALATIATransaction.SendOnlineTransaction
' posts its SOAP messages to (EBTCONNECTIONINFO's SOAPURI: this server's /EBTProcessor). It keeps the household accounts
' it is sent, one file a household and role (the last account set-up message, transaction 1000) below its folder
' EBTProcessor, and a line for each card it is given. It answers an account inquiry (3600) with the account kept, or
' with return code DT75 (no account, as EBTHouseholdAccount.HasQUALATIAAccount reads it) for a household it does not
' hold; a set-up with the account as kept; a PIN reset or a bad PIN count reset of a card it does not hold with DT74;
' a card history (3100) with the cards given (created 0003, replacing an earlier 0503; the latest active, status 01,
' the earlier 02), a card recipient inquiry (3000) with the household and role it gave the card to and its status (01 the
' role's latest card, 02 an earlier one; DT74 for a card it did not give). It takes a benefit issuance (2000) for a household whose account it holds, answering it as the
' gateway accepts one (the request's fields, its clinic as CLINIC_ID, return code 0000). It logs each account set-up,
' bad PIN count reset and benefit issuance of a household (its transaction code, date, time, return code and, for a
' benefit, the issuance number and each item's category, subcategory and quantity) and answers a benefit history (3300)
' with the household's logged transactions between the dates asked for, a redemption history (3400) with the
' redemptions it has seen and an account balance (3200) with the benefits it took less those voided (the benefit's
' action code, logged last), by issuance and item (no store redeems through it). For a benefit of a household it does not hold, and any other message, it is not
' available: HTTP 503 without an answer, which 052 QUALATIATransaction takes as no answer from the processor.


Namespace Global.WicServicesStandIn

    Public NotInheritable Class EbtProcessor

        Private Const Schema As String = "http://jpmc.com/cnws/schemas"
        Private Shared ReadOnly Lock As New Object

        Private Shared ReadOnly Property Folder As String
            Get
                Dim path As String = IO.Path.Combine(WIC.Common.Utilities.GetExecutingDirectory(), "EBTProcessor")
                IO.Directory.CreateDirectory(path)
                Return path
            End Get
        End Property

        ''' <summary>The reply (a SOAP envelope) to a message's text.</summary>
        Public Shared Function Answer(ByVal message As String) As String
            Dim envelope As New XmlDocument() With {.PreserveWhitespace = True}
            envelope.LoadXml(message)
            Dim request As XmlElement = CType(envelope.GetElementsByTagName("*", Schema)(0), XmlElement)
            SyncLock Lock
                Select Case request.LocalName
                    Case "ACCT_SETUP_MSG" : request = Account(request)
                    Case "CARD_HISTORY_REQUEST" : request = CardHistory(request)
                    Case "RESET_BAD_PIN_CNT_REQUEST"
                        request = ReplyOf(request, "RESET_BAD_PIN_CNT_REPLY")
                        Dim household As String = HouseholdOf(Field(request, "CARD_NUMBER").InnerText.Trim())
                        Field(request, "RETURN_CODE").InnerText = If(household Is Nothing, "DT74", "0000")
                        If household IsNot Nothing Then Log(household, request)
                    Case "CARD_RECIPIENT_REQUEST"
                        request = ReplyOf(request, "CARD_RECIPIENT_REPLY")
                        Dim card As String = Field(request, "CARD_NUMBER").InnerText.Trim()
                        Dim household As String = HouseholdOf(card)
                        Field(request, "RETURN_CODE").InnerText = If(household Is Nothing, "DT74", "0000")
                        If household IsNot Nothing Then
                            Dim cards As String()() = IO.File.ReadAllLines(IO.Path.Combine(Folder, household & "_cards.txt")).Select(Function(l) l.Split("|"c)).ToArray()
                            Dim role As String = cards.Last(Function(c) c(1) = card)(0)
                            Field(request, "RECIPIENT_NUMBER").InnerText = household
                            Field(request, "PRI_ALT_IND").InnerText = role
                            Field(request, "CARD_STATUS").InnerText = If(cards.Last(Function(c) c(0) = role)(1) = card, "01", "02")
                        End If
                    Case "WIC_BEN_HIST_REQUEST", "REDEMPTION_HISTORY_REQUEST", "WIC_ACCT_BAL_REQUEST" : request = History(request)
                    Case "WIC_BENEFIT_REQUEST"
                        Dim household As String = Field(request, "RECIPIENT_NUMBER").InnerText.Trim()
                        If household = "" OrElse IO.Directory.GetFiles(Folder, household & "_*.xml").Length = 0 Then Throw New NotSupportedException("The EBT processor stand-in holds no account of household " & household & ".")
                        request = ReplyOf(request, "WIC_BENEFIT_REPLY")
                        Field(request, "CLINIC_ID").InnerText = Field(request, "RECIPIENT_CLINIC_ID").InnerText
                        Field(request, "RETURN_CODE").InnerText = "0000"
                        For Each item As XmlElement In request.GetElementsByTagName("SCRIPT_ITEM", Schema)
                            Log(household, request, item)
                        Next
                    Case Else : Throw New NotSupportedException("The EBT processor stand-in does not answer " & request.LocalName & ".")
                End Select
            End SyncLock
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & SoapServer.Envelope(request.OuterXml)
        End Function

        ''' <summary>An account set-up, update, PIN reset or inquiry: the account kept for the household and role.</summary>
        Private Shared Function Account(ByVal request As XmlElement) As XmlElement
            Dim household As String = Field(request, "RECIPIENT_NUMBER").InnerText.Trim()
            Dim file As String = IO.Path.Combine(Folder, household & "_" & Field(request, "PRIMARY_ALTERNATE_IND").InnerText & ".xml")
            Dim kept As XmlElement = Nothing
            If IO.File.Exists(file) Then
                Dim document As New XmlDocument() With {.PreserveWhitespace = True}
                document.Load(file)
                kept = CType(request.OwnerDocument.ImportNode(document.DocumentElement, True), XmlElement)
            End If
            Dim code As String = "0000"
            If Field(request, "TRANCODE").InnerText = "3600" Then
                If kept Is Nothing Then code = "DT75" Else request = kept
            ElseIf Field(request, "ACTION_CODE").InnerText = "16" Then
                ' A PIN reset of the card the account holds.
                If kept Is Nothing OrElse Field(kept, "CARD_NUMBER").InnerText.Trim() <> Field(request, "CARD_NUMBER").InnerText.Trim() Then code = "DT74" Else request = kept
            Else
                Dim card As String = Field(request, "CARD_NUMBER").InnerText.Trim()
                Dim keptCard As String = If(kept Is Nothing, "", Field(kept, "CARD_NUMBER").InnerText.Trim())
                If card = "" Then
                    Field(request, "CARD_NUMBER").InnerText = keptCard
                ElseIf card <> keptCard Then
                    IO.File.AppendAllText(IO.Path.Combine(Folder, household & "_cards.txt"), String.Join("|", Field(request, "PRIMARY_ALTERNATE_IND").InnerText, card, Date.Today.ToString("yyyyMMdd"), If(keptCard = "", "0003", "0503")) & vbLf)
                End If
                IO.File.WriteAllText(file, request.OuterXml)
            End If
            Field(request, "RETURN_CODE").InnerText = code
            If Field(request, "TRANCODE").InnerText <> "3600" Then Log(household, request)
            Field(request, "CARD_STATUS").InnerText = If(code = "0000" AndAlso Field(request, "CARD_NUMBER").InnerText.Trim() <> "" AndAlso Field(request, "CARDHOLDER_ACCESS").InnerText <> "5", "01", "")
            Return request
        End Function

        ''' <summary>The cards given to the household's primary (or alternate) cardholder, the latest active.</summary>
        Private Shared Function CardHistory(ByVal request As XmlElement) As XmlElement
            Dim reply As XmlElement = ReplyOf(request, "CARD_HISTORY_REPLY")
            Dim file As String = IO.Path.Combine(Folder, Field(reply, "RECIPIENT_NUMBER").InnerText.Trim() & "_cards.txt")
            Dim cards As New List(Of String())
            If IO.File.Exists(file) Then
                For Each line As String In IO.File.ReadAllLines(file)
                    Dim card() As String = line.Split("|"c)
                    If card(0) = Field(reply, "PRI_ALT_IND").InnerText Then cards.Add(card)
                Next
            End If
            For i As Integer = 0 To cards.Count - 1
                Dim entry As XmlElement = CType(reply.AppendChild(reply.OwnerDocument.CreateElement("HISTORY_ENTRY", Schema)), XmlElement)
                Field(entry, "CARD_NUMBER").InnerText = cards(i)(1)
                Field(entry, "CARD_STATUS").InnerText = If(i = cards.Count - 1, "01", "02")
                Field(entry, "ACTION_DATE").InnerText = cards(i)(2)
                Field(entry, "ACTION_CODE").InnerText = cards(i)(3)
                Field(entry, "CARD_PRI_ALT").InnerText = cards(i)(0)
            Next
            Field(Field(reply, "ROW_INFO"), "CONTINUATION_IND").InnerText = "0"
            Field(reply, "RETURN_CODE").InnerText = "0000"
            Return reply
        End Function

        ''' <summary>The household's logged transactions between the dates asked for (benefit history); no redemptions or balances.</summary>
        Private Shared Function History(ByVal request As XmlElement) As XmlElement
            Dim reply As XmlElement = ReplyOf(request, request.LocalName.Replace("REQUEST", "REPLY"))
            Dim file As String = IO.Path.Combine(Folder, Field(reply, "RECIPIENT_NUMBER").InnerText.Trim() & "_log.txt")
            If reply.LocalName = "WIC_BEN_HIST_REPLY" AndAlso IO.File.Exists(file) Then
                For Each line As String In IO.File.ReadAllLines(file)
                    Dim logged() As String = line.Split("|"c)
                    If logged(1) < Field(reply, "START_DATE").InnerText OrElse logged(1) > Field(reply, "END_DATE").InnerText Then Continue For
                    Dim entry As XmlElement = CType(reply.AppendChild(reply.OwnerDocument.CreateElement("HIST_ENTRY", Schema)), XmlElement)
                    For i As Integer = 0 To LogFields.Length - 1
                        Field(entry, LogFields(i)).InnerText = logged(i)
                    Next
                Next
            ElseIf reply.LocalName = "WIC_ACCT_BAL_REPLY" AndAlso IO.File.Exists(file) Then
                ' The balance of each issuance and item it took (2000, action 01) less what was voided (02, 03), none redeemed.
                For Each item In IO.File.ReadAllLines(file).Select(Function(l) l.Split("|"c)).Where(Function(l) l(0) = "2000").GroupBy(Function(l) l(4) & "|" & l(5) & l(6))
                    Dim entry As XmlElement = CType(reply.AppendChild(reply.OwnerDocument.CreateElement("ACCT_ENTRY", Schema)), XmlElement)
                    Field(entry, "ISSUANCE_NUMBER").InnerText = item.Key.Split("|"c)(0)
                    Field(entry, "CAT_SUBCAT").InnerText = item.Key.Split("|"c)(1)
                    Field(entry, "AVAIL_QUANTITY").InnerText = item.Sum(Function(l) If(l.Length > 8 AndAlso l(8) <> "01", -CLng(l(7)), CLng(l(7)))).ToString(New String("0"c, item.First()(7).Length))
                    Field(entry, "MA_HOLD_QUANTITY").InnerText = "00000"
                    Field(entry, "ACT_HOLD_QUANTITY").InnerText = "00000"
                    Field(entry, "PENDING_IND").InnerText = "0"
                Next
            End If
            Field(Field(reply, "ROW_INFO"), "CONTINUATION_IND").InnerText = "0"
            Field(reply, "RETURN_CODE").InnerText = "0000"
            Return reply
        End Function

        Private Shared ReadOnly LogFields() As String = {"LOG_TRAN_CODE", "LOG_DATE", "LOG_TIME", "RESPONSE_CODE", "ISSUANCE_NUMBER", "APPLIED_CAT", "APPLIED_SUBCAT", "APPLIED_QUANTITY"}

        ''' <summary>Logs a message served for a household: its code, date, time (HHmmssff) and return code, and a benefit's issuance number and item.</summary>
        Private Shared Sub Log(ByVal household As String, ByVal message As XmlElement, Optional ByVal item As XmlElement = Nothing)
            Dim benefit() As String = If(item Is Nothing, {"", "", "", "00000"}, {Field(message, "ISSUANCE_NUMBER").InnerText, Field(item, "CATEGORY").InnerText, Field(item, "SUB_CAT").InnerText, Field(item, "QUANTITY").InnerText, Field(message, "ACTION_CODE").InnerText})
            IO.File.AppendAllText(IO.Path.Combine(Folder, household & "_log.txt"), String.Join("|", Field(message, "TRANCODE").InnerText, Date.Now.ToString("yyyyMMdd|HHmmssff"), Field(message, "RETURN_CODE").InnerText, String.Join("|", benefit)) & vbLf)
        End Sub

        ''' <summary>The household the processor gave a card to, or Nothing.</summary>
        Private Shared Function HouseholdOf(ByVal card As String) As String
            Dim file As String = IO.Directory.GetFiles(Folder, "*_cards.txt").FirstOrDefault(Function(f) card <> "" AndAlso IO.File.ReadAllLines(f).Any(Function(l) l.Split("|"c)(1) = card))
            Return If(file Is Nothing, Nothing, IO.Path.GetFileName(file).Split("_"c)(0))
        End Function

        ''' <summary>The request's fields under the reply's name.</summary>
        Private Shared Function ReplyOf(ByVal request As XmlElement, ByVal name As String) As XmlElement
            Dim element As XmlElement = request.OwnerDocument.CreateElement(name, Schema)
            While request.HasChildNodes
                element.AppendChild(request.FirstChild)
            End While
            Return element
        End Function

        ''' <summary>A field of a message, added empty when the message has none.</summary>
        Private Shared Function Field(ByVal message As XmlElement, ByVal name As String) As XmlElement
            Dim element As XmlElement = message.Item(name, Schema)
            If element Is Nothing Then element = CType(message.AppendChild(message.OwnerDocument.CreateElement(name, Schema)), XmlElement)
            Return element
        End Function

    End Class

End Namespace
