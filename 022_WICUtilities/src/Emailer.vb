' Builds and sends a plain-text notification email. The constructor maps a notification process
' type to a name, looks up the EbtNotification rows with that ProcessType, and joins their EMAIL
' values into a semicolon-separated recipient list; it also loads session settings and decrypts
' the sender address from them. Callers then set Subject and Body and call Send, which validates,
' adds each recipient containing '@', and sends through the SMTP server decrypted from the same
' settings.
Imports WIC.Common
Imports System.Net.Mail
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess


Public Class Emailer
    Inherits BusinessManagerBase

    Private mFromAddress As String
    Private mToAddress As String
    Private mSubject As String
    Private mBody As String

    Private Settings As SessionSettings


    Public Property FromAddress() As String
        Get
            Return mFromAddress
        End Get
        Set(ByVal value As String)
            mFromAddress = value
        End Set
    End Property

    Public Property ToAddress() As String
        Get
            Return mToAddress
        End Get
        Set(ByVal value As String)
            mToAddress = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mSubject
        End Get
        Set(ByVal value As String)
            mSubject = value
        End Set
    End Property

    Public Property Body() As String
        Get
            Return mBody
        End Get
        Set(ByVal value As String)
            mBody = value
        End Set
    End Property

    Public Sub New(ByVal ProcessTypeID As Enums.NotificationProcessTypes)
        MyBase.New()


        Dim sProcessType As String
        ' Any process type without a case here throws, so a new enum member needs a matching name.
        Select Case ProcessTypeID
            Case Enums.NotificationProcessTypes.BankExceptions
                sProcessType = "Bank Exceptions"
            Case Enums.NotificationProcessTypes.BatchFile
                sProcessType = "Batch File"
            Case Enums.NotificationProcessTypes.EBT_MAR
                sProcessType = "EBT MAR"
            Case Enums.NotificationProcessTypes.EBT_RECONCILIATION
                sProcessType = "EBT Reconciliation"
            Case Else
                Throw New Exception("Invalid NotificationProcessType")
        End Select

        Dim oEmails As New EbtNotifications
        Dim oFilters As New Filters
        oFilters.Add(New Filter("ProcessType", OperatorType.Equals, sProcessType), ComparerType.And)
        DBHelper.Search(WIC.Common.Mapping.EBTNOTIFICATIONMapping.GetMappings, oEmails, oFilters)
        ToAddress = ""
        For Each Email As EbtNotification In oEmails
            ' Each address is followed by ';', leaving a trailing separator that Validate trims.
            ToAddress &= Email.EMAIL & ";"
        Next

        Settings = SessionSettings.Load()
        mFromAddress = Decrypt(Settings.S2)
    End Sub

    Public Sub Send()
        Validate()
        Using mm As New MailMessage
        mm.From = New MailAddress(FromAddress)
        mm.Body = Body
        mm.Subject = Subject
        ' Entries without '@', such as an empty piece between two separators, are skipped.
        For Each sMail As String In ToAddress.Split(";"c)
            If sMail.Contains("@") Then mm.To.Add(sMail)
        Next
        Dim sSmtpServer As String = Decrypt(Settings.S1)
        Dim iPort As Integer = 25
        ' A value like "host:587" becomes host "host" and port 587; with more than one colon the
        ' full string stays the host on port 25.
        If sSmtpServer.Contains(":") Then
            Dim sParts As String() = sSmtpServer.Split(":"c)
            If sParts.Count = 2 Then
                If Integer.TryParse(sParts(1), iPort) Then
                    sSmtpServer = sParts(0)
                End If
            End If
        End If
        Using SMTP As New SmtpClient(sSmtpServer, iPort)
        SMTP.Send(mm)
        End Using
        End Using
    End Sub

    Public Function Validate() As Boolean
        ' Trims one trailing ';' so a list with no addresses reduces to empty and fails the check
        ' below; blank Subject or Body also throws.
        If ToAddress.EndsWith(";") Then ToAddress = ToAddress.Substring(0, ToAddress.Length - 1)
        If ToAddress = "" Then Throw New Exception("To Address is blank")
        If Subject = "" Then Throw New Exception("Subject is blank")
        If Body = "" Then Throw New Exception("Body is blank")

    End Function


    Private Function Decrypt(ByVal Input As String) As String
        ' Static locals keep one CryptographicProvider and the two key parts for this Emailer
        ' instance; GetParts runs only on the first call.
        Static sv As CryptographicProvider
        Static ff As String = ""
        Static ll As String = ""
        If sv Is Nothing Then
            sv = New CryptographicProvider()
            WIC.Common.Utilities.GetParts(ff, ll)
        End If
        Return sv.Decrypt(Input, ff, ll)

    End Function

End Class
