' Keeps the program's named settings in a typed DataSet table keyed by name and exposes each
' setting as a property. LoadConnectionInfo refills the table from every EBTCONNECTIONINFO row,
' plus one inbound folder from COMMREQUEST. Each getter looks up its key with FindByname and
' returns the stored text. When the row is missing it returns an empty string, or the default
' DateTime for the two transmit dates. Setting FileArchivePath, EBTReconciliationDaysBack,
' QUALATIAReturnFileServiceInterval or EBTBatchFileReceivePath changes only the loaded row.
' SaveEBTConnectionInfo writes exactly those four back, so a change is kept only if it is saved
' afterwards.
Imports System
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO
Imports WIC.Common


''' <summary>
''' Business layer class for accessing the database connection information for EBT
''' </summary>
Public Class QUALATIAConnectionInfo
    Inherits BusinessManagerBase

#Region "Public Properties"
    ''' <summary>
    ''' Every getter and setter dereferences this field without a check, so it must hold a dataset
    ''' before any setting is read; the constructor assigns it.
    ''' </summary>
    Private ds As dsQUALATIAConnectionInfo
    ''' <summary>
    ''' Replacing the dataset here redirects every setting property at once. Nothing is reloaded, so
    ''' the new dataset must already be filled, or LoadConnectionInfo must be called.
    ''' </summary>
    Public Property DataSet() As dsQUALATIAConnectionInfo
        Get
            Return ds
        End Get

        Set(ByVal value As dsQUALATIAConnectionInfo)
            ds = value
        End Set
    End Property

#Region "SOAP Messages"
    ''' <summary>
    ''' The key is "ProfileNum", not the property name. As with every string setting here, a missing
    ''' row yields an empty string rather than Nothing. A NULL value is also loaded as an empty
    ''' string, so an absent setting and an empty one look the same.
    ''' </summary>
    Public ReadOnly Property ProfileNumber() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            ' FindByname returns Nothing when no row has this exact name. Names are trimmed when
            ' loaded, so a NAME stored with surrounding spaces still matches.
            connectionInfo = ds.ConnectionInfo.FindByname("ProfileNum")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property


    ''' <summary>
    ''' Same lookup as ProfileNumber with the key "NIT". The value is returned as stored; unlike the
    ''' name, it is not trimmed on load.
    ''' </summary>
    Public ReadOnly Property NIT() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("NIT")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property
#Region "WIC File Generation Properties"
    ''' <summary>
    ''' The settings in this region come back as raw strings with no validation or parsing here, so
    ''' a wrong value only shows up where it is used.
    ''' </summary>
    Public ReadOnly Property WICProgramID() As String
        Get
            ' Each call repeats the FindByname lookup and nothing is cached, so a value changed in
            ' the dataset is seen on the next read.
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("WicProgramID")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property APLTransactionType() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("APLTransactionType")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property CatSubcatTransactionType() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("CatSubcatTransactionType")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property AuthVendorTransactionType() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("AuthVendorTransactionType")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Only the stored name is returned; this class does not join it with FileSendPath or
    ''' FileReceivePath.
    ''' </summary>
    Public ReadOnly Property APLFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("APLFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property CatSubcatFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("CatSubcatFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property VendorFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("VendorFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property DeviceID() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("DeviceID")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property
#End Region 'WIC File Generation Properties
    ''' <summary>
    ''' Read on every access, so after LoadConnectionInfo refills the table the next read returns
    ''' the fresh value without rebuilding this object.
    ''' </summary>
    Public ReadOnly Property Token() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("Token")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' A missing endpoint row gives an empty string; no error is raised here, so the caller
    ''' receives an empty address.
    ''' </summary>
    Public ReadOnly Property SOAPURI() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("SOAPURI")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public Property ResetPinSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("ResetPinSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
        Set(ByVal value As String)

        End Set
    End Property


    ''' <summary>
    ''' Each SOAP action property in this region reads a row named exactly like the property, so
    ''' adding another action means adding both a property here and a row in EBTCONNECTIONINFO.
    ''' </summary>
    Public ReadOnly Property AcctBalSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("AcctBalSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property AcctReqSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("AcctReqSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property


    Public ReadOnly Property AcctInquirySOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("AcctInquirySOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property CardHistSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("CardHistSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property BenefitHistorySOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("BenefitHistorySOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property RedemptionHistorySOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("RedemptionHistorySOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property BenefitMessageSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("BenefitMessageSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property CardRecipientSOAPAction() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("CardRecipientSOAPAction")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Although it sits among the SOAP actions, this is a plain string setting whose value is not
    ''' interpreted here.
    ''' </summary>
    Public ReadOnly Property CVBCategory() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("CVBCategory")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property
#End Region

#Region "WIC File Generation Properties Part 2"

    ''' <summary>
    ''' Returns a DateTime only when the row exists and IsDate accepts its text. Otherwise it
    ''' returns Nothing, which for this value type is DateTime.MinValue, so a row holding "pending"
    ''' also comes back as MinValue. IsDate and Convert.ToDateTime both parse with the current
    ''' culture, so the stored text must be in a format that culture accepts.
    ''' </summary>
    Public ReadOnly Property APLLastTransmitDate() As DateTime
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("APLLastTransmitDate")

            If (Not (connectionInfo Is Nothing)) AndAlso IsDate(connectionInfo.value) Then
                Return Convert.ToDateTime(connectionInfo.value)
            End If

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as APLLastTransmitDate, for the "CatSubcatLastTransmitDate" row.
    ''' There is no setter, so this class offers no way to change the date.
    ''' </summary>
    Public ReadOnly Property CatSubcatLastTransmitDate() As DateTime
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("CatSubcatLastTransmitDate")

            If (Not (connectionInfo Is Nothing)) AndAlso IsDate(connectionInfo.value) Then
                Return Convert.ToDateTime(connectionInfo.value)
            End If

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returned as stored, with no check that the folder exists.
    ''' </summary>
    Public ReadOnly Property FileSendPath() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("FileSendPath")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property FileReceivePath() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("FileReceivePath")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Writable because SaveEBTConnectionInfo persists it. Setting it changes only the loaded row,
    ''' and it reaches EBTCONNECTIONINFO only when SaveEBTConnectionInfo runs afterwards.
    ''' </summary>
    Public Property FileArchivePath() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("FileArchivePath")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
        Set(ByVal value As String)
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("FileArchivePath")
            ' When the row is missing the assignment is dropped without notice, and the getter
            ' keeps returning an empty string.
            If Not connectionInfo Is Nothing Then
                connectionInfo.value = value
            End If

        End Set
    End Property

    Public ReadOnly Property WICActivityFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("WICActivityFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property RedeemedBenefitsFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("RedeemedBenefitsFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Only a bare name is returned here. QUALATIAExpiredBenefitsImport does not read this
    ''' property; it takes its paths through ImportFilePath and ArchiveFilePath.
    ''' </summary>
    Public ReadOnly Property ExpiredBenefitsFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("ExpiredBenefitsFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

    Public ReadOnly Property VendorActivityFileName() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("VendorActivityFileName")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
    End Property

#End Region 'WIC File Generation Properties Part 2
    ''' <summary>
    ''' The difference between the WIC dats timezone and the EBT database timezone.
    ''' This value is entered as the value to subtract to get to the WIC data timezone.
    ''' </summary>
    Public ReadOnly Property TimeZoneDifference() As String
        Get
            ' Returned as unparsed text, and applying the subtraction described above is left to
            ' whoever reads it. An absent row yields an empty string, which fails any numeric
            ' conversion such as CInt.
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow
            connectionInfo = ds.ConnectionInfo.FindByname("TimeZoneDifference")
            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If
            Return ""
        End Get
    End Property
#Region "EBT Reconciliation Variables"

    ''' <summary>
    ''' Stored and returned as text, so a value such as "7" must be converted by whoever uses it. An
    ''' empty string comes back when the row is missing.
    ''' </summary>
    Public Property EBTReconciliationDaysBack() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("EBTReconciliationDaysBack")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
        Set(ByVal value As String)
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("EBTReconciliationDaysBack")
            If Not connectionInfo Is Nothing Then
                connectionInfo.value = value
            End If

        End Set
    End Property

#End Region 'EBT Reconciliation Variables

#Region "QUALATIA Return File Receive Path"


    ''' <summary>
    ''' One of the four values SaveEBTConnectionInfo writes back. As with the other setters,
    ''' assigning it when the row is missing has no effect.
    ''' </summary>
    Public Property QUALATIAReturnFileServiceInterval() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("QUALATIAReturnFileServiceInterval")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
        Set(ByVal value As String)
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("QUALATIAReturnFileServiceInterval")
            If Not connectionInfo Is Nothing Then
                connectionInfo.value = value
            End If

        End Set
    End Property
#End Region 'QUALATIA Return File Receive Path

#Region "QUALATIA File Processing Variables"
    ''' <summary>
    ''' Unlike the other settings, this value does not come from EBTCONNECTIONINFO.
    ''' LoadConnectionInfo copies COMMREQUEST.INBOUNDFOLDER into a row under the system name, and
    ''' SaveEBTConnectionInfo writes it back to COMMREQUEST.
    ''' </summary>
    Public Property EBTBatchFileReceivePath() As String
        Get
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            ' The key is the COMMREQUEST system name. The row exists only if LoadConnectionInfo
            ' found that system with a non-null folder.
            connectionInfo = ds.ConnectionInfo.FindByname("JPMTRANSSPIRITFTP")

            If Not connectionInfo Is Nothing Then
                Return connectionInfo.value
            End If

            Return ""
        End Get
        Set(ByVal value As String)
            Dim connectionInfo As dsQUALATIAConnectionInfo.ConnectionInfoRow

            connectionInfo = ds.ConnectionInfo.FindByname("JPMTRANSSPIRITFTP")
            If Not connectionInfo Is Nothing Then
                connectionInfo.value = value
            End If

        End Set
    End Property


#End Region 'QUALATIA File Processing Variables


#End Region 'Public Properties

    ''' <summary>
    ''' Save the received QUALATIA Connectinon Info data (from EBTCONNECTIONINFO and COMMREQUEST)
    ''' </summary>
    Public Sub New(ByVal ebtConnectionInfoDataset As dsQUALATIAConnectionInfo)
        MyBase.New()
        ' The dataset is stored as given and not loaded, so the properties read whatever it
        ' already holds until LoadConnectionInfo is called.
        DataSet = ebtConnectionInfoDataset
    End Sub
    ''' <summary>
    ''' Save the QUALATIA Connection Info Values (FTP, File Archive Path, Return File Interval, Max days before reconciliation)
    ''' </summary>
    Public Sub SaveEBTConnectionInfo()
        Dim SQLString As String

        ' The four UPDATEs are sent one by one and this method starts no transaction. An exception
        ' partway skips the remaining statements and reaches the caller, since there is no Catch.
        Try
            ' Single quotes are doubled, so a path such as C:\Team's Files becomes 'C:\Team''s
            ' Files' inside the literal. The value goes to COMMREQUEST, where LoadConnectionInfo
            ' reads it back.
            SQLString = "UPDATE dbo.COMMREQUEST" & ControlChars.NewLine & _
                        "SET INBOUNDFOLDER = '" & Replace(EBTBatchFileReceivePath, "'", "''") & "'" & ControlChars.NewLine & _
                        "WHERE SYSTEMNAME = 'JPMTRANSSPIRITFTP'"

            DBHelper.ExecuteNonQuery(SQLString)

            ' Each of the next three updates targets the EBTCONNECTIONINFO row whose NAME equals
            ' the key the matching getter reads, so load and save use the same names. An UPDATE
            ' that matches no row changes nothing and raises no error.
            SQLString = "UPDATE dbo.EBTCONNECTIONINFO" & ControlChars.NewLine & _
                        "SET VALUE = '" & Replace(FileArchivePath, "'", "''") & "'" & ControlChars.NewLine & _
                        "WHERE NAME = 'FileArchivePath'"

            DBHelper.ExecuteNonQuery(SQLString)

            SQLString = "UPDATE dbo.EBTCONNECTIONINFO" & ControlChars.NewLine & _
                        "SET VALUE = '" & Replace(QUALATIAReturnFileServiceInterval, "'", "''") & "'" & ControlChars.NewLine & _
                        "WHERE NAME = 'QUALATIAReturnFileServiceInterval'"

            DBHelper.ExecuteNonQuery(SQLString)

            SQLString = "UPDATE dbo.EBTCONNECTIONINFO" & ControlChars.NewLine & _
                        "SET VALUE = '" & Replace(EBTReconciliationDaysBack, "'", "''") & "'" & ControlChars.NewLine & _
                        "WHERE NAME = 'EBTReconciliationDaysBack'"

            DBHelper.ExecuteNonQuery(SQLString)

        Finally

            ' The connection is closed only when no DBHelper transaction is active, because
            ' closing it mid-transaction would end that transaction; while one is active, the
            ' connection stays open for the caller.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Fills the settings rows from EBTCONNECTIONINFO (one row per NAME), and the row JPMTRANSSPIRITFTP from
    ''' COMMREQUEST.INBOUNDFOLDER of that system, where SaveEBTConnectionInfo writes them back.
    ''' </summary>
    Public Sub LoadConnectionInfo()
        ' The command uses DBHelper's connection and current transaction. Nothing here opens the
        ' connection, so it must already be open; the same command object is reused for the second
        ' query.
        Dim command As New SqlClient.SqlCommand("SELECT NAME, VALUE FROM dbo.EBTCONNECTIONINFO", DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection), DirectCast(DBHelper.Transaction, SqlClient.SqlTransaction))
        Try
            ' Clearing first makes the load a full refresh: a setting deleted from the table
            ' disappears, and loading again does not add rows a second time under existing names.
            ds.ConnectionInfo.Clear()
            Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                While reader.Read()
                    ' Names are trimmed so exact-key lookups match padded NAME values. A NULL
                    ' VALUE becomes an empty string, which the getters cannot tell apart from a
                    ' missing row, and the third column is filled with an empty string.
                    ds.ConnectionInfo.AddConnectionInfoRow(CStr(reader(0)).Trim, If(reader.IsDBNull(1), "", CStr(reader(1))), "")
                End While
            End Using
            ' The Using block has already disposed the reader, which would otherwise still occupy
            ' the connection. This query passes the system name as a parameter instead of in the
            ' text.
            command.CommandText = "SELECT INBOUNDFOLDER FROM dbo.COMMREQUEST WHERE SYSTEMNAME = @SystemName"
            command.Parameters.AddWithValue("@SystemName", "JPMTRANSSPIRITFTP")
            Dim inboundFolder As Object = command.ExecuteScalar()
            ' ExecuteScalar returns Nothing when no COMMREQUEST row matches and DBNull when
            ' INBOUNDFOLDER is NULL; in both cases no row is added and EBTBatchFileReceivePath
            ' returns an empty string. When several rows match, the first row's value is used.
            If inboundFolder IsNot Nothing AndAlso Not IsDBNull(inboundFolder) Then
                ds.ConnectionInfo.AddConnectionInfoRow("JPMTRANSSPIRITFTP", CStr(inboundFolder), "")
            End If
        Finally
            ' Same rule as in SaveEBTConnectionInfo: the connection stays open while a DBHelper
            ' transaction is running.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
End Class
