' Reads a fixed-width activity file and turns each line that starts with "DT" into one
' parameterized INSERT. All of these run inside a single SQL Server transaction that begins on the
' first such line. Before that first insert, rows left by an earlier load of a file with the same
' name are deleted, so a rerun replaces them. A line goes to SumEbtWicActivity when its field 30
' equals the SEBT_ProfileNum value read from ebtconnectioninfo, and to EbtWicActivity otherwise.
' After the commit the file is moved to ArchiveFilePath. Any failure during the load rolls back
' and rethrows, and the command's connection is closed and disposed afterwards.
Imports WIC.Common
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text
Imports System.Globalization

Public Class JPMWICActivityImport
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Full path of the file to read; ImportFile checks that it exists before doing anything else,
    ''' and its bare file name is what gets stored on every inserted row.
    ''' </summary>
    Private mFilePath As String
    Public Property ImportFilePath() As String
        Get
            Return mFilePath
        End Get
        Set(ByVal value As String)
            mFilePath = value
        End Set
    End Property
    ''' <summary>
    ''' Destination for the file after a successful commit; Nothing leaves the file in place, and a
    ''' path equal to ImportFilePath also skips the move.
    ''' </summary>
    Private mArchiveFilePath As String
    Public Property ArchiveFilePath() As String
        Get
            Return mArchiveFilePath
        End Get
        Set(ByVal value As String)
            mArchiveFilePath = value
        End Set
    End Property
    ''' <summary>
    ''' Set True when the first DT line starts the transaction and never set back to False here, so
    ''' it stays False only while no import on this instance has met a DT line.
    ''' </summary>
    Private mHasDetailRecords As Boolean = False
    Public ReadOnly Property HasDetailRecords() As Boolean
        Get
            Return mHasDetailRecords
        End Get
    End Property
    Private Shared Function AddParameter(ByVal cmd As SqlCommand, ByVal value As Object) As String
        Dim name As String = "@p" & cmd.Parameters.Count.ToString(CultureInfo.InvariantCulture)
        Dim param As SqlParameter = cmd.Parameters.AddWithValue(name, value)
        If TypeOf value Is String Then
            param.SqlDbType = SqlDbType.VarChar
        End If
        Return name
    End Function
    ''' <summary>
    ''' Invariant culture with Float style accepts a sign, a dot and an exponent but no thousands
    ''' separator: "123.45" gives 123.45, while blank or non-numeric text throws FormatException and
    ''' aborts the whole import.
    ''' </summary>
    Private Shared Function ParseNumber(ByVal value As String) As Decimal
        Return Decimal.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function
    Public Sub ImportFile()
        Dim ExpirationDate As String
        Dim ins As New StringBuilder
        Dim insertCmd As SqlCommand = New SqlCommand("", SQLConnection)
        ' True only between the BEGIN TRANSACTION sent for the first DT line and the commit, so
        ' COMMIT and ROLLBACK are sent only while a transaction is open.
        Dim inTransaction As Boolean = False
        Dim l1FileName As String = String.Empty
        Dim EBTProfileNum As String
        Dim myTextFieldParser As TextFieldParser
        ' The missing-file exception is raised before the Try, so neither the rollback nor the
        ' Finally cleanup runs for it.
        If File.Exists(mFilePath) Then
            myTextFieldParser = New TextFieldParser(mFilePath)
            With myTextFieldParser
                .TextFieldType = FieldType.FixedWidth
                ' 35 widths, so every line yields fields 0 to 34; field 0 is the two-character
                ' record type, and the Select Case below depends on these positions, e.g. field 30
                ' is the 9-wide value compared with the profile number.
                .SetFieldWidths(2, 15, 11, 5, 2, 4, 3, 8, 8, 2, 6, 2, 7, 7, 8, 8, 7, 2, 15, 15, 40, 1, 8, 20, 2, 3, 5, 2, 3, 1, 9, 20, 6, 19, 14)
                ' Padding is trimmed, so a blank field arrives as an empty string.
                .TrimWhiteSpace = True
            End With
        Else
            Throw New Exception("The specified WIC activity import file doesn't exist.")
        End If
        Try
            Dim getEBTProfileNumCommand As SqlCommand = New SqlCommand
            getEBTProfileNumCommand.Connection = SQLConnection
            getEBTProfileNumCommand.CommandText = "select value from ebtconnectioninfo where name = 'SEBT_ProfileNum'"
            ' Read once per import; each DT line's field 30 is compared to it as a plain string to
            ' choose the target table.
            EBTProfileNum = CStr(getEBTProfileNumCommand.ExecuteScalar())

            While Not myTextFieldParser.EndOfData
                ' PeekChars looks at the start of the next line without consuming it; only "DT"
                ' lines are inserted, and every other line is read and dropped below.
                If myTextFieldParser.PeekChars(2) = "DT" Then
                    Dim tranVals() As String = myTextFieldParser.ReadFields
                    With insertCmd
                        ' The connection is opened lazily, on the first DT line.
                        If .Connection.State <> ConnectionState.Open Then
                            .Connection.Open()
                        End If
                        ' Clearing here restarts parameter naming at @p0 for each line.
                        .Parameters.Clear()
                        ' On the first detail line only, the transaction begins and
                        ' EBTWICACTIVITY and SumEbtWicActivity rows whose ActivityFileName
                        ' equals this file's name are deleted, so a reload replaces them. A
                        ' rollback brings the deleted rows back.
                        If Not inTransaction Then
                            .CommandText = "BEGIN TRANSACTION;"
                            .ExecuteNonQuery()
                            ' Only the name without its folder is kept, so a file with the same
                            ' name imported from another folder replaces the earlier rows as well.
                            l1FileName = Path.GetFileName(mFilePath)
                            .CommandText = "delete from  dbo.EBTWICACTIVITY where ActivityFileName=" & AddParameter(insertCmd, l1FileName) & "; delete from  dbo.SumEbtWicActivity where ActivityFileName=" & AddParameter(insertCmd, l1FileName)
                            .ExecuteNonQuery()
                            ' Removes the delete's two parameters so the first insert's names also
                            ' start at @p0.
                            .Parameters.Clear()
                            inTransaction = True
                            mHasDetailRecords = True
                        End If
                        ' The builder is reused for each line and emptied here.
                        ins.Length = 0
                        ' Values are appended in ascending field order, which must match the
                        ' column list: 1 HouseholdID, 3 ClinicID, 6 TransactionCd, 7 with 8
                        ' ActivityDateTime, 9 ResponseCd, 11 CreditDebitIndicator, 12 ClaimAmount,
                        ' 13 PaidAmount, 15 PaidDate, 16 VendorID, 17 PeerGroupID, 18 POSID, 21
                        ' CardEntry, 22 AuthorizationCd, 23 UniqueIssuanceNr, 24 Category, 25
                        ' SubCategory, 26 Quantity, 31 OriginalIssuanceNr, 33 PAN. Fields without
                        ' a Case are not stored.
                        For i = 0 To UBound(tranVals)
                            Select Case (i)
                                Case 0
                                    If tranVals(30) = EBTProfileNum Then
                                        ' The new ID is the table's current maximum plus one, or 1
                                        ' when the table is empty; a maximum of 41 gives 42, and
                                        ' later inserts in the same transaction see the rows added
                                        ' before them.
                                        ins.Append("INSERT INTO SumEbtWicActivity (EbtWicActivityID, HouseholdID, ClinicID, TransactionCd, ActivityDateTime, ResponseCd, CreditDebitIndicator, ClaimAmount, PaidAmount, PaidDate, VendorID, PeerGroupID, POSID, CardEntry, AuthorizationCd, UniqueIssuanceNr, Category, SubCategory, Quantity, OriginalIssuanceNr, PAN, CreateuserID, CreateDate, ModifyUserID, ModifyDate,ActivityFileName) VALUES((select ISNULL(max(EbtWicActivityID)+1,1) from SumEbtWicActivity)")
                                    Else
                                        ins.Append("INSERT INTO EbtWicActivity (EbtWicActivityID, HouseholdID, ClinicID, TransactionCd, ActivityDateTime, ResponseCd, CreditDebitIndicator, ClaimAmount, PaidAmount, PaidDate, VendorID, PeerGroupID, POSID, CardEntry, AuthorizationCd, UniqueIssuanceNr, Category, SubCategory, Quantity, OriginalIssuanceNr, PAN, CreateuserID, CreateDate, ModifyUserID, ModifyDate,ActivityFileName) VALUES((select ISNULL(max(EbtWicActivityID)+1,1) from EbtWicActivity)")
                                    End If
                                ' These fields carry two implied decimals: "12345" becomes
                                ' "123.45" and then 123.45. A value shorter than two characters,
                                ' including a blank one, makes Insert throw
                                ' ArgumentOutOfRangeException.
                                Case 12, 13, 26
                                    ins.Append("," & AddParameter(insertCmd, ParseNumber(tranVals(i).Insert(tranVals(i).Length - 2, "."))))
                                Case 16, 17
                                    ' A blank or non-numeric value is stored as SQL Null instead
                                    ' of failing the line.
                                    If (IsNumeric(tranVals(i))) Then
                                        ins.Append("," & AddParameter(insertCmd, ParseNumber(tranVals(i))))
                                    Else
                                        ins.Append(",Null")
                                    End If
                                Case 7
                                    ' Joins field 7, a space, and field 8 split into four
                                    ' two-character parts; field 8 "12345678" gives "12:34:56:78"
                                    ' after field 7. The result is sent as text, so SQL Server
                                    ' converts it when storing.
                                    ExpirationDate = tranVals(i) & " " & Left(tranVals(i + 1), 2) & ":" & _
                                    Mid(tranVals(i + 1), 3, 2) & _
                                    ":" & Mid(tranVals(i + 1), 5, 2) & _
                                    ":" & Right(tranVals(i + 1), 2)
                                    Dim paramName As String = AddParameter(insertCmd, ExpirationDate)
                                    ins.Replace("{activity}", paramName)
                                    ins.Append("," & paramName)
                                Case 23
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{issuance#}", paramName)
                                    ins.Append("," & paramName)
                                Case 24
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{cat}", paramName)
                                    ins.Append("," & paramName)
                                Case 25
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{subcat}", paramName)
                                    ins.Append("," & paramName)
                                ' Passed through as strings; a blank field is stored as an empty
                                ' string, not Null.
                                Case 3, 6, 9, 11, 15, 18, 21, 22, 31, 33
                                    ins.Append("," & AddParameter(insertCmd, tranVals(i)))
                                Case 1
                                    Dim strEBTTransactionCd As String = tranVals(i)
                                    ' Field 1 is 15 wide, but only its first 8 characters are
                                    ' kept: "ABCDEFGHIJ" becomes "ABCDEFGH".
                                    If strEBTTransactionCd.Length > 8 Then
                                        strEBTTransactionCd = strEBTTransactionCd.Substring(0, 8)
                                    End If
                                    ins.Append("," & AddParameter(insertCmd, strEBTTransactionCd))
                            End Select
                        Next
                        ' Closes the VALUES list with the audit user and times and then the file
                        ' name, whose parameter number follows the line's own parameters.
                        .CommandText = ins.ToString + ",'BATCHUSER',GETDATE(),'BATCHUSER',GETDATE()," & AddParameter(insertCmd, l1FileName) & ");"
                        ' A failure on any line jumps to the Catch, which rolls back every earlier
                        ' line and the delete.
                        .ExecuteNonQuery()
                    End With
                Else
                    ' Consumes a non-DT line, such as a header or trailer, without storing it.
                    myTextFieldParser.ReadLine()
                End If
            End While

            ' Closed before the move below so the file is no longer held open; the Finally closes
            ' it again.
            myTextFieldParser.Close()
            myTextFieldParser.Dispose()
            ' A file with no DT lines never began a transaction, so nothing is committed and rows
            ' from earlier loads of that file remain.
            If inTransaction AndAlso insertCmd.Connection.State = ConnectionState.Open Then
                insertCmd.Parameters.Clear()
                insertCmd.CommandText = "COMMIT TRANSACTION;"
                insertCmd.ExecuteNonQuery()
                inTransaction = False
            End If
            ' The move runs after the commit, when inTransaction is already False, so a failure
            ' here rethrows without undoing the imported rows. An existing archive file is deleted
            ' first, and its folder is created when missing.
            If Not IsNothing(ArchiveFilePath) Then
                If ArchiveFilePath <> ImportFilePath Then
                    If Not Directory.Exists(Path.GetDirectoryName(ArchiveFilePath)) Then
                        Directory.CreateDirectory(Path.GetDirectoryName(ArchiveFilePath))
                    End If
                    If File.Exists(ArchiveFilePath) Then
                        File.Delete(ArchiveFilePath)
                    End If
                    File.Move(ImportFilePath, ArchiveFilePath)
                End If
            End If
        Catch ex As Exception
            ' Undoes the delete and every insert made from this file.
            If inTransaction AndAlso insertCmd.Connection.State = ConnectionState.Open Then
                insertCmd.Parameters.Clear()
                insertCmd.CommandText = "ROLLBACK TRANSACTION;"
                insertCmd.ExecuteNonQuery()
            End If
            Throw (ex)
        Finally
            myTextFieldParser.Close()
            ' The command's connection is closed and disposed whether the import succeeded or
            ' failed.
            With insertCmd.Connection
                .Close()
                .Dispose()
            End With
        End Try
    End Sub

End Class
