' A plain stand-in for the fax server's client library (FAXCOMEXLib), written for this project's
' runs and tests: a fax document (sender, recipients, subject, note, body and cover page files)
' as the code fills it in and hands it to a connected FaxServerClass.

Namespace FAXCOMEXLib

    Public Enum FAX_PRIORITY_TYPE_ENUM
        fptLOW = 0
        fptNORMAL = 1
        fptHIGH = 2
    End Enum

    Public Enum FAX_RECEIPT_TYPE_ENUM
        frtNONE = 0
        frtMAIL = 1
        frtMSGBOX = 4
    End Enum

    Public Enum FAX_SCHEDULE_TYPE_ENUM
        fstNOW = 0
        fstSPECIFIC_TIME = 1
        fstDISCOUNT_PERIOD = 2
    End Enum

    Public Enum FAX_COVERPAGE_TYPE_ENUM
        fcptNONE = 0
        fcptLOCAL = 1
        fcptSERVER = 2
    End Enum

    ''' <summary>The sender's details printed on the fax.</summary>
    Public Class FaxSender
        Public Property BillingCode As String = ""
        Public Property City As String = ""
        Public Property Company As String = ""
        Public Property Country As String = ""
        Public Property Department As String = ""
        Public Property Email As String = ""
        Public Property FaxNumber As String = ""
        Public Property HomePhone As String = ""
        Public Property Name As String = ""
        Public Property OfficeLocation As String = ""
        Public Property OfficePhone As String = ""
        Public Property State As String = ""
        Public Property StreetAddress As String = ""
        Public Property Title As String = ""
        Public Property TSID As String = ""
        Public Property ZipCode As String = ""
    End Class

    Public Class FaxRecipient
        Public Property FaxNumber As String = ""
        Public Property Name As String = ""
    End Class

    ''' <summary>The recipients of a fax, in the order added (Item is 1-based).</summary>
    Public Class FaxRecipients
        Implements IEnumerable

        Private ReadOnly mList As New List(Of FaxRecipient)

        Public Function Add(ByVal bstrFaxNumber As String, Optional ByVal bstrRecipientName As String = "") As FaxRecipient
            Dim recipient As New FaxRecipient With {.FaxNumber = bstrFaxNumber, .Name = bstrRecipientName}
            mList.Add(recipient)
            Return recipient
        End Function

        Public Sub Remove(ByVal lIndex As Integer)
            mList.RemoveAt(lIndex - 1)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal lIndex As Integer) As FaxRecipient
            Get
                Return mList(lIndex - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class FaxDocumentClass

        Private ReadOnly mSender As New FaxSender
        Private ReadOnly mRecipients As New FaxRecipients

        Public Property AttachFaxToReceipt As Boolean
        Public Property DocumentName As String = ""
        Public Property GroupBroadcastReceipts As Boolean
        Public Property Priority As FAX_PRIORITY_TYPE_ENUM = FAX_PRIORITY_TYPE_ENUM.fptNORMAL
        Public Property ReceiptAddress As String = ""
        Public Property ReceiptType As FAX_RECEIPT_TYPE_ENUM = FAX_RECEIPT_TYPE_ENUM.frtNONE
        Public Property ScheduleTime As Date
        Public Property ScheduleType As FAX_SCHEDULE_TYPE_ENUM = FAX_SCHEDULE_TYPE_ENUM.fstNOW
        Public Property Subject As String = ""
        Public Property Note As String = ""
        ''' <summary>The path of the file to fax.</summary>
        Public Property Body As String = ""
        ''' <summary>The path of the cover page file, if any.</summary>
        Public Property CoverPage As String = ""
        Public Property CoverPageType As FAX_COVERPAGE_TYPE_ENUM = FAX_COVERPAGE_TYPE_ENUM.fcptNONE

        Public ReadOnly Property Sender As FaxSender
            Get
                Return mSender
            End Get
        End Property

        Public ReadOnly Property Recipients As FaxRecipients
            Get
                Return mRecipients
            End Get
        End Property

        ''' <summary>Hands the fax to the connected server; returns one job id per recipient.</summary>
        Public Function ConnectedSubmit(ByVal pFaxServer As FaxServerClass) As Object
            Return pFaxServer.Submit(Me)
        End Function

    End Class

End Namespace
