' Imports a fixed-width vendor activity file: each "DT" line becomes one parameterized statement
' inside a transaction that begins on the first DT line. Before that first statement,
' EBTVENDORACTIVITY rows carrying this file's name are deleted. Each statement inserts only when
' no row in its target table already matches the paid date, vendor, settled total and clinic. The
' target is sumebtvendoractivity when field 8 equals the SEBT_ProfileNum value, and
' EbtVendorActivity otherwise. After the commit the file is moved whenever ArchiveFilePath is set.
' A failure during the load rolls back and rethrows.
Imports WIC.Common
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text
Imports System.Globalization

Public Class QUALATIAVendorActivityImport
    Inherits BusinessManagerBase

    Private mFilePath As String
    Public Property ImportFilePath() As String
        Get
            Return mFilePath
        End Get
        Set(ByVal value As String)
            mFilePath = value
        End Set
    End Property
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
    ''' Set True on the first DT line and never reset here.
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
    Private Shared Function ParseNumber(ByVal value As String) As Decimal
        Return Decimal.Parse(value, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function
    Public Sub ImportFile()
        Dim ins As New StringBuilder
        Dim insertCmd As SqlCommand = New SqlCommand("", SQLConnection)
        Dim inTransaction As Boolean = False
        Dim l1FileName As String = String.Empty
        Dim EBTProfileNum As String
        Dim myTextFieldParser As TextFieldParser
        If File.Exists(mFilePath) Then
            myTextFieldParser = New TextFieldParser(mFilePath)
            With myTextFieldParser
                .TextFieldType = FieldType.FixedWidth
                ' 13 widths, giving fields 0 to 12; field 8 is the 9-wide profile number, and
                ' fields 7, 8 and 12 are not stored.
                .SetFieldWidths(2, 7, 8, 8, 8, 8, 2, 6, 9, 8, 8, 5, 16)
                .TrimWhiteSpace = True
            End With
        Else
            Throw New Exception("The specified vendor activity import file doesn't exist.")
        End If
        Try
            Dim getEBTProfileNumCommand As SqlCommand = New SqlCommand
            getEBTProfileNumCommand.Connection = SQLConnection
            getEBTProfileNumCommand.CommandText = "select value from ebtconnectioninfo where name = 'SEBT_ProfileNum'"
            EBTProfileNum = CStr(getEBTProfileNumCommand.ExecuteScalar())

            While Not myTextFieldParser.EndOfData
                If myTextFieldParser.PeekChars(2) = "DT" Then
                    Dim tranVals() As String = myTextFieldParser.ReadFields
                    With insertCmd
                        If .Connection.State <> ConnectionState.Open Then
                            .Connection.Open()
                        End If
                        .Parameters.Clear()
                        If Not inTransaction Then
                            .CommandText = "BEGIN TRANSACTION;"
                            .ExecuteNonQuery()
                            l1FileName = Path.GetFileName(mFilePath)
                            ' Only EBTVENDORACTIVITY rows are deleted; earlier
                            ' sumebtvendoractivity rows stay, and the not-exists guard keeps a
                            ' reload from inserting matching rows again.
                            .CommandText = "delete from  dbo.EBTVENDORACTIVITY where FileName=" & AddParameter(insertCmd, l1FileName)
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            inTransaction = True
                            mHasDetailRecords = True
                        End If
                        ins.Length = 0
                        ' Values are appended in ascending field order to match the columns: 1
                        ' VendorID, 2 PaidDate, 3 SettledTotal, 4 ManualAuthTotal, 5
                        ' AdjustmentTotal, 6 PeerGroupID, 9 CouponTotal, 10 NegativeCouponTotal,
                        ' 11 ClinicID.
                        For i = 0 To UBound(tranVals)
                            Select Case (i)
                                Case 0
                                    If tranVals(8) = EBTProfileNum Then
                                        ' The guard's {paid}, {vendor}, {total} and {clinic}
                                        ' markers are replaced with parameter names when fields 2,
                                        ' 1, 3 and 11 are reached. All four always come after
                                        ' field 0 in the loop, so the text has no markers left
                                        ' when it runs. If a matching row exists, the statement
                                        ' inserts nothing and raises no error.
                                        ins.Append("if not exists(SELECT * FROM sumebtvendoractivity WHERE (PaidDate={paid}) and (VendorID={vendor}) and (SettledTotal={total}) and (ClinicID={clinic})) " + vbCr + vbLf + "INSERT INTO sumebtvendoractivity (EbtVendorActivityID, VendorID, PaidDate, SettledTotal, ManualAuthTotal, AdjustmentTotal, PeerGroupID, CouponTotal, NegativeCouponTotal, ClinicID, CreateuserID, CreateDate, ModifyUserID, ModifyDate, FileName) VALUES((select ISNULL(max(EbtVendorActivityID)+1,1) from sumebtvendoractivity)")
                                    Else
                                        ins.Append("if not exists(SELECT * FROM EbtVendorActivity WHERE (PaidDate={paid}) and (VendorID={vendor}) and (SettledTotal={total}) and (ClinicID={clinic})) " + vbCr + vbLf + "INSERT INTO EbtVendorActivity (EbtVendorActivityID, VendorID, PaidDate, SettledTotal, ManualAuthTotal, AdjustmentTotal, PeerGroupID, CouponTotal, NegativeCouponTotal, ClinicID, CreateuserID, CreateDate, ModifyUserID, ModifyDate, FileName) VALUES((select ISNULL(max(EbtVendorActivityID)+1,1) from EbtVendorActivity)")
                                    End If

                                ' Two implied decimals: "00012345" becomes "000123.45" and then
                                ' 123.45; a value under two characters, blank included, throws.
                                Case 4, 5, 9, 10
                                    ins.Append("," & AddParameter(insertCmd, ParseNumber(tranVals(i).Insert(tranVals(i).Length - 2, "."))))
                                Case 6
                                    ' Parsed as a whole number with no implied decimals, so a
                                    ' blank field throws FormatException.
                                    ins.Append("," & AddParameter(insertCmd, ParseNumber(tranVals(i))))
                                Case 11
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{clinic}", paramName)
                                    ins.Append("," & paramName)
                                Case 3
                                    ' The same decimal parameter feeds both the guard and the
                                    ' inserted value, so the duplicate check compares the parsed
                                    ' amount.
                                    Dim paramName As String = AddParameter(insertCmd, ParseNumber(tranVals(i).Insert(tranVals(i).Length - 2, ".")))
                                    ins.Replace("{total}", paramName)
                                    ins.Append("," & paramName)
                                Case 2
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{paid}", paramName)
                                    ins.Append("," & paramName)
                                Case 1
                                    Dim paramName As String = AddParameter(insertCmd, tranVals(i))
                                    ins.Replace("{vendor}", paramName)
                                    ins.Append("," & paramName)
                            End Select
                        Next
                        .CommandText = ins.ToString + ",'BATCHUSER',GETDATE(),'BATCHUSER',GETDATE()," & AddParameter(insertCmd, l1FileName) & ");"
                        ' Each line runs separately inside the transaction; a failure jumps to the
                        ' Catch, which rolls back earlier lines and the delete.
                        .ExecuteNonQuery()
                    End With
                Else
                    myTextFieldParser.ReadLine()
                End If
            End While

            myTextFieldParser.Close()
            myTextFieldParser.Dispose()
            ' A file without DT lines began no transaction, so nothing is committed or deleted.
            If inTransaction AndAlso insertCmd.Connection.State = ConnectionState.Open Then
                insertCmd.Parameters.Clear()
                insertCmd.CommandText = "COMMIT TRANSACTION;"
                insertCmd.ExecuteNonQuery()
                inTransaction = False
            End If
            ' Runs after the commit, so a failure here rethrows without undoing the imported rows;
            ' an existing file at that path is deleted before the move, and its folder is created
            ' when missing.
            If Not IsNothing(ArchiveFilePath) Then
                If Not Directory.Exists(Path.GetDirectoryName(ArchiveFilePath)) Then
                    Directory.CreateDirectory(Path.GetDirectoryName(ArchiveFilePath))
                End If
                If File.Exists(ArchiveFilePath) Then
                    File.Delete(ArchiveFilePath)
                End If
                File.Move(ImportFilePath, ArchiveFilePath)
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
            ' Runs on every path, so the parser and the connection are closed after each
            ' ImportFile call.
            myTextFieldParser.Close()
            With insertCmd.Connection
                .Close()
                .Dispose()
            End With
        End Try
    End Sub

End Class
