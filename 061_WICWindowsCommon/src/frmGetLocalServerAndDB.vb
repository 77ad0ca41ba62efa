' Prompts for a replacement local server and database name, offering earlier entries from an
' encrypted XML history file. On load, the history is decrypted into a two-table dataset that is
' bound to the two combo boxes. The session settings file is then read to pull out the T1 and T2
' values, and the combos are set to match them, adding them to the history if they are absent. OK
' encrypts a copy of the history and writes it back, then splices the encrypted chosen names
' between the T1 and T2 tags of the settings text and saves that text.
Imports System.IO

Public Class frmGetLocalServerAndDB

    Private Const XmlFileName As String = "LocalMIMETOServers.xml"
    Private Const SessionSettingsFile As String = "SessionSettings.xml"
    Private Const WicDotDatFile As String = "Wic.dat"

    ''' <summary>
    ''' Holds decrypted "Servers" (Name) and "Databases" (ServerName, DatabaseName) tables, which
    ''' are the data sources of both combo boxes.
    ''' </summary>
    Private dsOldValues As New DataSet
    ''' <summary>
    ''' Raw session settings text, filled by ReadSessionSettingsFile and edited and rewritten by
    ''' btnOK_Click, so the read must come first.
    ''' </summary>
    Private FileContents As String = String.Empty

    Private T1 As String = String.Empty
    Private T2 As String = String.Empty

    Private Sub frmGetLocalServerAndDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            lblHeader.Text = "We cannot reach the existing Local MIMETO Server." + vbNewLine + _
                "Please enter the name of the new local MIMETO server and the database name."

            ' Order matters: the tables and bindings must exist, and ReadSessionSettingsFile must
            ' supply T1 and T2, before SetTheComboBoxes searches the combo items.
            LoadAlreadyEnteredData()

            ReadSessionSettingsFile()

            SetTheComboBoxes()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub cboLocalMIMETOServer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLocalMIMETOServer.TextChanged

        Try
            ' Narrows the database list to rows whose ServerName equals the typed text; for
            ' example, typing "SRV1" shows only the databases stored under "SRV1".
            dsOldValues.Tables("Databases").DefaultView.RowFilter = "ServerName = '" & cboLocalMIMETOServer.Text & "'"
            cboDatabase.DataSource = dsOldValues.Tables("Databases").DefaultView
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            Dim ServerName As String = cboLocalMIMETOServer.Text
            Dim DatabaseName As String = cboDatabase.Text
            Dim HandlerRemoved As Boolean = False
            
            ' A typed name that is not in the bound list leaves SelectedValue as Nothing, which VB
            ' compares equal to "", so only new text adds a history row.
            If cboLocalMIMETOServer.SelectedValue = "" And cboLocalMIMETOServer.Text <> "" Then
                ' TextChanged is detached while the bound table changes, so the database filter is
                ' not re-run before the typed database row is added; it is reattached once both
                ' rows are in.
                RemoveHandler cboLocalMIMETOServer.TextChanged, AddressOf cboLocalMIMETOServer_TextChanged
                HandlerRemoved = True
                dsOldValues.Tables("Servers").Rows.Add(cboLocalMIMETOServer.Text)
            End If

            If cboDatabase.SelectedValue = "" And cboDatabase.Text <> "" Then
                ' The new database row is tied to the server text read before any rows were added.
                dsOldValues.Tables("Databases").Rows.Add(New String() {ServerName, DatabaseName})
            End If

            If HandlerRemoved Then
                AddHandler cboLocalMIMETOServer.TextChanged, AddressOf cboLocalMIMETOServer_TextChanged
            End If


            ' Rows are encrypted in a copy, so the bound dataset keeps plain text;
            ' LoadAlreadyEnteredData decrypts the file on the next read.
            Dim dsToSave As DataSet = dsOldValues.Copy()
            ' Only the copy is encrypted, so the rows behind the combos stay readable.
            For Each ServerRow As DataRow In dsToSave.Tables("Servers").Rows
                ServerRow("Name") = Encrypt(CStr(ServerRow("Name")))
            Next

            For Each DatabaseRow As DataRow In dsToSave.Tables("Databases").Rows
                DatabaseRow("ServerName") = Encrypt(CStr(DatabaseRow("ServerName")))
                DatabaseRow("DatabaseName") = Encrypt(CStr(DatabaseRow("DatabaseName")))
            Next

            'Save the server and database information into the xml file
            dsToSave.WriteXml(XmlFileName, XmlWriteMode.WriteSchema)

            'set the values of the -T1 and -T2 variables into the contents of the file
            Dim FirstHalfOfString As String = FileContents.Substring(0, FileContents.ToUpper.IndexOf("<T1>") + 4)
            ' The splice keeps everything up to and including "<T1>" (index + 4) and everything
            ' from "</T1>" on, replacing only the content between them; "<a><T1>old</T1>" becomes
            ' "<a><T1>" + encrypted name + "</T1>". Tags are found case-insensitively through
            ' ToUpper.
            Dim SecondHalfOfString As String = FileContents.Substring(FileContents.ToUpper.IndexOf("</T1>"))

            FileContents = FirstHalfOfString + Encrypt(ServerName) + SecondHalfOfString

            FirstHalfOfString = FileContents.Substring(0, FileContents.ToUpper.IndexOf("<T2>") + 4)
            SecondHalfOfString = FileContents.Substring(FileContents.ToUpper.IndexOf("</T2>"))

            FileContents = FirstHalfOfString + Encrypt(DatabaseName) + SecondHalfOfString

            'write the file contents to the file
            File.WriteAllText(SessionSettingsFile, FileContents)

            ' Setting DialogResult closes the form when it is shown modally and reports OK to the
            ' caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub LoadAlreadyEnteredData()

        Try

            ' Bindings are released before dsOldValues is cleared or replaced, so the combos never
            ' point at dropped tables.
            cboLocalMIMETOServer.DataSource = Nothing
            cboDatabase.DataSource = Nothing

            If File.Exists(XmlFileName) Then

                dsOldValues.Tables.Clear()
                ' The schema is read along with the data, so the table and column names match the
                ' ones WriteXml saved.
                dsOldValues.ReadXml(XmlFileName, XmlReadMode.ReadSchema)

                For Each ServerRow As DataRow In dsOldValues.Tables("Servers").Rows
                    ServerRow("Name") = Decrypt(CStr(ServerRow("Name")))
                Next

                For Each DatabaseRow As DataRow In dsOldValues.Tables("Databases").Rows
                    DatabaseRow("ServerName") = Decrypt(CStr(DatabaseRow("ServerName")))
                    DatabaseRow("DatabaseName") = Decrypt(CStr(DatabaseRow("DatabaseName")))
                Next

            Else
                ' With no history file, an empty dataset with the same two tables and columns is
                ' built, so later code can rely on both tables.
                dsOldValues = New DataSet("HistoricalValues")
                dsOldValues.Tables.Add("Servers")
                dsOldValues.Tables("Servers").Columns.Add("Name")
                dsOldValues.Tables.Add("Databases")
                dsOldValues.Tables("Databases").Columns.Add("ServerName")
                dsOldValues.Tables("Databases").Columns.Add("DatabaseName")

            End If

            cboLocalMIMETOServer.DisplayMember = "Name"
            cboLocalMIMETOServer.ValueMember = "Name"
            cboLocalMIMETOServer.DataSource = dsOldValues.Tables("Servers")

            ' The first stored server is selected and the database view is filtered to it; with no
            ' servers, the whole, empty Databases table is bound instead.
            If cboLocalMIMETOServer.Items.Count > 0 Then
                cboLocalMIMETOServer.SelectedIndex = 0
                dsOldValues.Tables("Databases").DefaultView.RowFilter = "ServerName = '" & cboLocalMIMETOServer.SelectedValue & "'"
                cboDatabase.DataSource = dsOldValues.Tables("Databases").DefaultView
            Else
                cboDatabase.DataSource = dsOldValues.Tables("Databases")
            End If

            ' Both combos show and return the named column, so SelectedValue holds the plain name
            ' that SetTheComboBoxes and btnOK_Click compare.
            cboDatabase.DisplayMember = "DatabaseName"
            cboDatabase.ValueMember = "DatabaseName"
        Catch ex As Exception

            Throw

        End Try

    End Sub

    Private Sub ReadSessionSettingsFile()

        Try

            FileContents = File.ReadAllText(SessionSettingsFile)

            ' Tag positions are found on the upper-cased text; a tag missing in either pair gives
            ' -1.
            Dim T1StartPosition As Integer = FileContents.ToUpper.IndexOf("<T1>")
            Dim T1EndPosition As Integer = FileContents.ToUpper.IndexOf("</T1>")

            Dim T2StartPosition As Integer = FileContents.ToUpper.IndexOf("<T2>")
            Dim T2EndPosition As Integer = FileContents.ToUpper.IndexOf("</T2>")

            ' Both tag pairs must exist and each start tag must come before its end tag; otherwise
            ' the form is marked Abort.
            If T1StartPosition = -1 Or T1EndPosition = -1 Or T1StartPosition > T1EndPosition Or _
                    T2StartPosition = -1 Or T2EndPosition = -1 Or T2StartPosition > T2EndPosition Then

                MsgBox("The SessionSettings.xml file is not formatted correctly.", MsgBoxStyle.Critical, "File Not Formatted Correctly")
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            End If

            ' The text between the tags is taken; for "<T1>abc</T1>" at index 0 the end tag is at
            ' 7, so Substring(4, 7 - 0 - 4) returns "abc".
            T1 = Decrypt(FileContents.Substring(T1StartPosition + 4, T1EndPosition - T1StartPosition - 4))
            T2 = Decrypt(FileContents.Substring(T2StartPosition + 4, T2EndPosition - T2StartPosition - 4))

        Catch ex As Exception

            Throw

        End Try

    End Sub

    Private Sub SetTheComboBoxes()

        Try

            'Set the localMIMETOServerCombobox
            If cboLocalMIMETOServer.SelectedValue <> T1 Then
                Dim Found As Boolean = False
                For i As Integer = 0 To cboLocalMIMETOServer.Items.Count - 1
                    ' Items are row views of the Servers table, so item(0) is the Name column.
                    If T1 = cboLocalMIMETOServer.Items.Item(i).item(0).ToString Then
                        cboLocalMIMETOServer.SelectedIndex = i
                        Found = True
                        Exit For
                    End If
                Next
                If Not Found Then
                    ' Adding the row to the bound table adds it to the combo items, so a second
                    ' scan finds it and selects it.
                    dsOldValues.Tables("Servers").Rows.Add(T1)
                    For i As Integer = 0 To cboLocalMIMETOServer.Items.Count - 1
                        If T1 = cboLocalMIMETOServer.Items.Item(i).item(0).ToString Then
                            cboLocalMIMETOServer.SelectedIndex = i
                            Exit For
                        End If
                    Next
                End If
            End If

            'Set the database combobox
            If cboDatabase.SelectedValue <> T2 Then
                Dim Found As Boolean = False

                For i As Integer = 0 To cboDatabase.Items.Count - 1
                    ' Items come from the filtered Databases view, and item(1) is the DatabaseName
                    ' column.
                    If T2 = cboDatabase.Items.Item(i).item(1).ToString Then
                        cboDatabase.SelectedIndex = i
                        Found = True
                        Exit For
                    End If
                Next

                If Not Found Then
                    ' The new row takes the currently selected server, so it passes the current
                    ' row filter and shows up in the list for the rescan below.
                    dsOldValues.Tables("Databases").Rows.Add(New String() {CStr(cboLocalMIMETOServer.SelectedValue), T2})
                    For i As Integer = 0 To cboDatabase.Items.Count - 1
                        If T2 = cboDatabase.Items.Item(i).item(1).ToString Then
                            cboDatabase.SelectedIndex = i
                            Exit For
                        End If
                    Next
                End If
            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

#Region "Methods for Encryption"

    Public Function IsBase64(ByVal base64 As String) As Boolean

        Dim Boolflag As Boolean = False

        Try

            ' Trim string to remove leading and trailing whitespace
            base64 = base64.Trim()
            ' Strings of four characters or fewer are reported as not Base64, even valid ones such
            ' as "QUJD".
            If (base64.Length > 4) Then
                If Not base64 Is Nothing Then
                    Try
                        ' If conversion fails, then string is not base64.
                        Dim bytes As Byte() = Convert.FromBase64String(base64)
                        Boolflag = True
                    Catch
                    End Try
                End If
            End If

        Catch ex As Exception

            Throw

        End Try

        Return Boolflag

    End Function

    Public Function Decrypt(ByVal EncryptedValue As String) As String

        Dim returnValue As String = ""

        Try

            Dim key As String = String.Empty
            Dim iv As String = String.Empty

            ' GetParts fills key and iv, which Encrypt also uses, so both directions share one key
            ' pair.
            WIC.Common.Utilities.GetParts(key, iv)

            ' Purge our open/close XML tags
            EncryptedValue = EncryptedValue.Replace("</", "")

            Dim m_enc As New DRALENIA.BPDS.Security.CryptographicProvider

            returnValue = m_enc.Decrypt(EncryptedValue, key, iv)

        Catch
            ' Any failure returns the input unchanged, so values that are not encrypted pass
            ' through as plain text.
            returnValue = EncryptedValue
        End Try

        Return returnValue

    End Function

    Private Function Encrypt(ByVal PlainTextValue As String) As String

        Dim returnValue As String = ""

        Try

            Dim key As String = String.Empty
            Dim iv As String = String.Empty

            WIC.Common.Utilities.GetParts(key, iv)

            Dim objCryptographicProvider As New DRALENIA.BPDS.Security.CryptographicProvider

            returnValue = objCryptographicProvider.Encrypt(PlainTextValue, key, iv)

        Catch
            ' If encryption fails, the plain text is returned and would be saved unencrypted.
            returnValue = PlainTextValue
        End Try

        Return returnValue

    End Function

#End Region

End Class
