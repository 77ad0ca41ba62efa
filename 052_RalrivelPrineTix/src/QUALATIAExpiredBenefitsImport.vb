' Loads a fixed-width expired-benefits file into food-instrument item detail tables, using one
' transaction per detail line. ImportFile checks that ImportFilePath exists, sets up a
' thirteen-field TextFieldParser and reads the SEBT profile number. It then inserts the items of
' each line beginning with DT and skips all other lines. Rows earlier imported under the same file
' name are deleted inside the first committed line's transaction. A failing line is rolled back
' and reported in LineItemExceptions while the import goes on, and other errors roll back the open
' line and are rethrown. After the last line the file moves to ArchiveFilePath when that path is
' set.
Imports System
Imports WIC.Common
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text


Public Class QUALATIAExpiredBenefitsImport
    Inherits BusinessManagerBase

#Region "Public Properties"
    Private mFilePath As String
    ''' <summary>
    ''' Must name an existing file when ImportFile starts; otherwise ImportFile throws before any
    ''' database work.
    ''' </summary>
    Public Property ImportFilePath() As String
        Get
            Return mFilePath
        End Get
        Set(ByVal value As String)
            mFilePath = value
        End Set
    End Property

    Private mArchiveFilePath As String
    ''' <summary>
    ''' When this is Nothing the imported file stays where it is. Otherwise the file is moved here
    ''' after every line is processed, replacing any file already at this path, and this path also
    ''' labels the messages in LineItemExceptions.
    ''' </summary>
    Public Property ArchiveFilePath() As String
        Get
            Return mArchiveFilePath
        End Get
        Set(ByVal value As String)
            mArchiveFilePath = value
        End Set
    End Property

    Private mHasDetailRecords As Boolean = False
    ''' <summary>
    ''' Lets the caller know if any detail records were encountered and successfully imported.
    ''' </summary>
    ''' <returns>A boolean.</returns>
    ''' <remarks>
    ''' Cleared when the Import file process was started.
    ''' </remarks>
    Public ReadOnly Property HasDetailRecords() As Boolean
        Get
            Return mHasDetailRecords
        End Get
    End Property

    ''' <summary>
    ''' Receives one message for each detail line that was rolled back during an import.
    ''' </summary>
    Private mLineItemExceptions As New System.Collections.Specialized.StringCollection
    Public ReadOnly Property LineItemExceptions() As System.Collections.Specialized.StringCollection
        Get
            Return mLineItemExceptions
        End Get
    End Property

#End Region

#Region "Public Methods"
    Public Sub ImportFile()
        Dim sqlcmd As SqlClient.SqlCommand
        Dim insertString As New StringBuilder
        Dim inTransaction As Boolean
        Dim fileCleared As Boolean
        Dim tp As TextFieldParser
        Dim inputFileName As String
        Dim lineCounter As Integer
        Dim lineFields() As String

        ' The command wraps Me.SQLConnection, which the Finally block closes and disposes whether
        ' or not the import succeeds.
        sqlcmd = New SqlClient.SqlCommand("", Me.SQLConnection)
        inTransaction = False
        lineCounter = 0

        If System.IO.File.Exists(mFilePath) Then
            inputFileName = System.IO.Path.GetFileName(mFilePath)
            tp = New TextFieldParser(mFilePath)

            'set up the TextFieldPaser for 'Fixed Width' chars
            'flat file lengths
            '  DT 2
            '  32 2
            '  ST 6
            '  DataCarrierName 15
            '  DataCarrierFrmtSymbol 2
            '  RecordSeqData 330
            '  TotalRecord 8
            '  CTLNUM 8
            '  Cardholder Acct Number 20
            '  UnitWeight 9
            '  MeasurementCODE 6
            '  RECCOUNT 5
            '  END 57

            'set up the TextFieldPaser for 'Fixed Width' chars
            tp.TextFieldType = FileIO.FieldType.FixedWidth
            ' The widths sum to 470. The code below uses four fields by index: 4 is the item
            ' count, 5 is the 330-character item area, 8 is the issuance number matched in
            ' EBTISSUANCECROSSREF, and 9 is compared with the profile number.
            tp.SetFieldWidths(2, _
                              2, _
                              6, _
                              15, _
                              2, _
                              330, _
                              8, _
                              8, _
                              20, _
                              9, _
                              6, _
                              5, _
                              57)

            ' Trimming removes spaces at both ends of every field, including the item area, so the
            ' slot positions below are counted from its first non-space character.
            tp.TrimWhiteSpace = True

        Else
            Throw New Exception("The specified expired benefits import file doesn't exist.")
        End If

        Try
            Dim ProNumCmd As New SqlClient.SqlCommand
            Dim ProNum As String
            ProNumCmd.Connection = Me.SQLConnection
            ProNumCmd.CommandText = "select value from ebtconnectioninfo where name = 'SEBT_ProfileNum'"
            ' The profile number decides which table each line goes to. If no row exists,
            ' ExecuteScalar returns Nothing, and VB string comparison treats Nothing as equal to
            ' an empty string, so lines with a blank field 9 would then go to the SUMebt table.
            ProNum = CType(ProNumCmd.ExecuteScalar, String)

            'Read the first character of data to see if it's a detail line
            While Not tp.EndOfData

                ' Counts every physical line, skipped or not, so the number reported in
                ' LineItemExceptions is the line's position in the file.
                lineCounter += 1

                ' Only lines starting with DT are parsed; every other line is consumed whole by
                ' ReadLine so the parser advances.
                If tp.PeekChars(2) = "DT" Then

                    lineFields = tp.ReadFields
                    If sqlcmd.Connection.State <> ConnectionState.Open Then sqlcmd.Connection.Open()
                    ' Each DT line gets its own transaction. The delete of rows earlier imported
                    ' under this file name is included only until some line has committed. If the
                    ' first line rolls back, its delete is undone and retried with the next line,
                    ' so re-importing a file replaces its rows instead of duplicating them.
                    If Not inTransaction Then
                        sqlcmd.CommandText = "BEGIN TRANSACTION; "
                        If Not fileCleared Then
                            sqlcmd.CommandText &= "DELETE FOODINSTRUMENTITEMDETAIL WHERE FILENAME = '" & inputFileName.Replace("'", "''") & "'; DELETE SUMebtFOODINSTRUMENTITEMDETAIL WHERE FILENAME = '" & inputFileName.Replace("'", "''") & "'; "
                        End If
                        sqlcmd.ExecuteNonQuery()
                        inTransaction = True
                        ' Set as soon as a detail line opens its transaction, before any of its
                        ' items are inserted.
                        mHasDetailRecords = True
                    End If

                    ' The two templates below differ only in target table:
                    ' SUMebtFOODINSTRUMENTITEMDETAIL when field 9 equals the profile number,
                    ' FOODINSTRUMENTITEMDETAIL otherwise. DETAILITEMID is the table's maximum plus
                    ' one, or 1 when the table is empty. FOODINSTRUMENTID is the first instrument
                    ' linked to the trimmed issuance number, or NULL when none matches.
                    insertString.Length = 0

                    'changes to use sumebt tables 
                    If lineFields(9) = ProNum Then
                        insertString.Append("INSERT INTO SUMebtFOODINSTRUMENTITEMDETAIL (DETAILITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD, ITEMQUANTITY, FOODINSTRUMENTID, TRANSACTIONTYPEID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, FILENAME) VALUES((select ISNULL(max(DETAILITEMID)+1,1) from SUMebtFOODINSTRUMENTITEMDETAIL),{cat},{subcat},@quantity")
                        insertString.Append(",(SELECT top 1 FOODINSTRUMENTID FROM FOODINSTRUMENT FI INNER JOIN FOODINSTRUMENTSET FIS ")
                        insertString.Append("ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID INNER JOIN EBTISSUANCECROSSREF XRef ON ")
                        insertString.Append("FIS.FOODINSTRUMENTSETID = XRef.FOODINSTRUMENTSETID WHERE XRef.EBTISSUANCENBR = '" & Replace(Trim(lineFields(8)), "'", "''") & "')")
                        insertString.Append(",'5','BATCHUSER',GETDATE(),'BATCHUSER',GETDATE(), '" & inputFileName.Replace("'", "''") & "');")
                    Else
                        insertString.Append("INSERT INTO FOODINSTRUMENTITEMDETAIL (DETAILITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD, ITEMQUANTITY, FOODINSTRUMENTID, TRANSACTIONTYPEID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, FILENAME) VALUES((select ISNULL(max(DETAILITEMID)+1,1) from FOODINSTRUMENTITEMDETAIL),{cat},{subcat},@quantity")
                        insertString.Append(",(SELECT top 1 FOODINSTRUMENTID FROM FOODINSTRUMENT FI INNER JOIN FOODINSTRUMENTSET FIS ")
                        insertString.Append("ON FI.FOODINSTRUMENTSETID = FIS.FOODINSTRUMENTSETID INNER JOIN EBTISSUANCECROSSREF XRef ON ")
                        insertString.Append("FIS.FOODINSTRUMENTSETID = XRef.FOODINSTRUMENTSETID WHERE XRef.EBTISSUANCENBR = '" & Replace(Trim(lineFields(8)), "'", "''") & "')")
                        insertString.Append(",'5','BATCHUSER',GETDATE(),'BATCHUSER',GETDATE(), '" & inputFileName.Replace("'", "''") & "');")
                    End If


                    ' Item i occupies 11 characters starting at 11*(i-1)+1 of field 5: two for
                    ' category, three for subcategory, five for quantity, and one left unread.
                    ' Starting at -10 makes the first pass land on position 1. With an item area
                    ' beginning "0112301250", item 1 gets category "01", subcategory "123" and
                    ' quantity text "012.50", parsed as 12.50.
                    Dim pointer As Integer = -10
                    ' The count comes from field 4 through VB's implicit string-to-integer
                    ' conversion. A count of 0 inserts nothing but still commits the line's
                    ' transaction.
                    For i As Integer = 1 To lineFields(4)
                        pointer += 11
                        sqlcmd.CommandText = insertString.ToString
                        sqlcmd.CommandText = sqlcmd.CommandText.Replace("{cat}", "'" & Replace(Mid(lineFields(5), pointer, 2), "'", "''") & "'")
                        sqlcmd.CommandText = sqlcmd.CommandText.Replace("{subcat}", "'" & Replace(Mid(lineFields(5), pointer + 2, 3), "'", "''") & "'")
                        ' Putting the point after the third digit gives two decimal places, so the
                        ' five digits are read as hundredths.
                        Dim quantityText As String = Mid(lineFields(5), pointer + 5, 5).Insert(3, ".")
                        Try
                            ' Parsing uses the invariant culture, so the dot is the decimal
                            ' separator whatever the server's locale.
                            sqlcmd.Parameters.AddWithValue("@quantity", Decimal.Parse(quantityText, Globalization.NumberStyles.AllowLeadingWhite Or Globalization.NumberStyles.AllowTrailingWhite Or Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture))
                            sqlcmd.ExecuteNonQuery()
                        Catch ex As Exception
                            ' A failed item rolls back the whole line, including items already
                            ' inserted for it and, before the first commit, the file's earlier
                            ' delete. The loop then leaves the line and moves on to the next one
                            ' instead of failing the import.
                            sqlcmd.Parameters.Clear()
                            Me.LineItemExceptions.Add("Expired Benefits Import: " & Me.ArchiveFilePath & " line #" & lineCounter & " caused an exception on insertion and was skipped.")
                            Try
                                sqlcmd.CommandText = "ROLLBACK TRANSACTION;"
                                sqlcmd.ExecuteNonQuery()
                            Catch ex2 As Exception
                                ' A rollback error saying there is no matching BEGIN TRANSACTION
                                ' means the server has already ended the transaction, so it is
                                ' ignored; any other rollback error ends the import.
                                If Not ex2.Message.Contains("no corresponding BEGIN TRANSACTION") Then
                                    Throw
                                End If
                            End Try
                            inTransaction = False
                            Exit For
                        End Try
                        ' Clearing is needed because AddWithValue adds a new @quantity on each
                        ' pass, and a second parameter with the same name would make the next
                        ' insert fail.
                        sqlcmd.Parameters.Clear()

                    Next

                    ' inTransaction is still True here only when every item of the line was
                    ' inserted. After the first commit, fileCleared stops any further deletes for
                    ' this file.
                    If inTransaction Then
                        sqlcmd.CommandText = "COMMIT TRANSACTION;"
                        sqlcmd.ExecuteNonQuery()
                        inTransaction = False
                        fileCleared = True
                    End If
                Else
                    tp.ReadLine()
                End If
            End While
            ' The parser is closed before the move because it holds the file open, and File.Move
            ' would fail on an open file.
            tp.Close()
            tp.Dispose()

            If Not IsNothing(Me.ArchiveFilePath) Then
                'move the file
                If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(Me.ArchiveFilePath)) Then
                    System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(Me.ArchiveFilePath))
                End If
                ' File.Move does not overwrite, so an earlier archive copy at the same path is
                ' deleted first.
                If System.IO.File.Exists(Me.ArchiveFilePath) Then
                    System.IO.File.Delete(Me.ArchiveFilePath)
                End If
                System.IO.File.Move(Me.ImportFilePath, Me.ArchiveFilePath)
            End If

        Catch ex As Exception
            ' Only a line still in progress has a transaction to undo; lines already committed
            ' stay in the database even though the exception propagates.
            If inTransaction AndAlso sqlcmd.Connection.State = ConnectionState.Open Then
                Try
                    sqlcmd.CommandText = "ROLLBACK TRANSACTION;"
                    sqlcmd.ExecuteNonQuery()
                Catch exRollback As Exception
                    If Not exRollback.Message.Contains("no corresponding BEGIN TRANSACTION") Then
                        Throw
                    End If
                End Try
            End If
            Throw ex

        Finally
            If tp IsNot Nothing Then tp.Close()
            sqlcmd.Connection.Close()
            sqlcmd.Connection.Dispose()
        End Try
    End Sub
#End Region 'Public Methods

End Class
