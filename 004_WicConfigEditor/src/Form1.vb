' Edits a SessionSettings file for a client or server installation through a Windows form. At
' load, optional lists from WicConfigEditor.xml fill the combo boxes, and a SessionSettings.xml
' beside the executable, if present, is read into mSettings. UpdateControls copies mSettings into
' the controls, and UpdateSettings copies the controls back, encrypting the four database fields
' into T1 to T4. SetTagValues stores a snapshot of each control in its Tag, and IsDirty compares
' against that snapshot so the title bar can flag unsaved edits. Controls are filled and read only
' while enabled, so the client/server and offline choices must be applied before values move.
Imports System.Text
Imports System.IO
Imports WIC.Common

Partial Class Form1

    ''' <summary>
    ''' Used as the title bar prefix and as the caption of error message boxes.
    ''' </summary>
    Private Const AppTitle = "WCE"

    ''' <summary>
    ''' Holds the optional list file whose sections fill the combo boxes; LoadComboboxes creates it
    ''' if it is still Nothing.
    ''' </summary>
    Private mXmlDoc As Xml.XmlDocument ' Loaded from WicConfigEditor.xml
    ''' <summary>
    ''' Stays Nothing until a settings file is loaded or UpdateSettings creates a new instance on
    ''' the first save.
    ''' </summary>
    Private mSettings As SessionSettings ' Loaded from SessionSettings.xml
    ''' <summary>
    ''' Holds the path last opened or saved; when empty, Save As starts in the executable's folder
    ''' and the title shows no file name.
    ''' </summary>
    Private mFilename As String

    ''' <summary>
    ''' Runs the form's default instance on a single-threaded apartment thread, which the file
    ''' dialogs need.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    ''' <summary>
    ''' LoadComboboxes runs first, so any SessionSettings.xml beside the executable is already
    ''' loaded before the defaults and mode handlers below run.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Populate combos 
            LoadComboboxes()

            'Set defaults
            Me.txtLocalDataPath.Text = "..\Data\"
            ' Today has no time part, so the default sync date is midnight of the current day.
            Me.dtpLocRefUpdate.Value = Today
            Me.rbConfigClient.Checked = True

            ' Update controls 
            ConfigChanged(Me.rbConfigClient, New EventArgs)
            ' The handlers are called directly so that the group enabling follows the defaults
            ' even when setting Checked raised no CheckedChanged event.
            IsOfflineCapableChanged(Me.chkIsOfflineCapable, New EventArgs)

            ' Set tags for dirty indicator on title bar
            SetTagValues()

            ' When the list file is missing, settings are read from the executable's folder
            ' instead.
            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "WicConfigEditor.xml") Then
                mXmlDoc.Load(AppDomain.CurrentDomain.BaseDirectory & "WicConfigEditor.xml")
            Else
                mSettings = SessionSettings.Load(AppDomain.CurrentDomain.BaseDirectory & "SessionSettings.xml")
                Me.Text = "WCE - " & mFilename

                ' Client mode is chosen only when a non-empty services URL is present, and offline
                ' capability follows whether T1 holds any text.
                If Not mSettings Is Nothing AndAlso Not mSettings.WicServicesURL Is Nothing AndAlso mSettings.WicServicesURL.Length > 0 Then
                    Me.rbConfigClient.Checked = True
                    If mSettings.T1.Length > 0 Then
                        Me.chkIsOfflineCapable.Checked = True
                    Else
                        Me.chkIsOfflineCapable.Checked = False
                    End If
                End If

                ' The refreshed controls are snapshotted right away, so the freshly loaded state
                ' does not count as an unsaved edit.
                UpdateControls()
                SetTagValues()
            End If
        Catch ex As Exception
            ' Any failure during startup is shown to the user, and the form still opens.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog suggests SessionSettings.xml in the executable's folder, and the chosen path
    ''' becomes mFilename for later saves and the title.
    ''' </summary>
    Private Sub miFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFileOpen.Click
        Dim dlg As New OpenFileDialog

        dlg.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
        dlg.FileName = "SessionSettings.xml"

        If dlg.ShowDialog() = DialogResult.OK Then
            mFilename = dlg.FileName
            mSettings = SessionSettings.Load(mFilename)
            ' A missing URL is normalised to an empty string so the Length checks below cannot
            ' fail on Nothing.
            If mSettings.WicServicesURL Is Nothing Then
                mSettings.WicServicesURL = String.Empty
            End If
            Me.Text = "WCE - " & mFilename

            ' A non-empty URL selects client mode; otherwise the file is treated as a server
            ' configuration. The mode and offline box are set before UpdateControls, so the right
            ' groups are enabled when it fills only the enabled controls.
            If mSettings.WicServicesURL.Length > 0 Then
                Me.rbConfigClient.Checked = True
                If mSettings.T1.Length > 0 Then
                    Me.chkIsOfflineCapable.Checked = True
                Else
                    Me.chkIsOfflineCapable.Checked = False
                End If
            Else
                Me.rbConfigServer.Checked = True
            End If

            ' Update Control Values
            UpdateControls()

            ' Set tags for dirty indicator on title bar
            SetTagValues()
        End If
    End Sub

    ''' <summary>
    ''' With settings already present, they are written in place. With none yet, Save As runs
    ''' instead, and its UpdateSettings call creates them.
    ''' </summary>
    Private Sub miFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miFileSave.Click
        If Not mSettings Is Nothing Then
            Me.Cursor = Cursors.WaitCursor

            ' Update settings from controls
            If UpdateSettings() Then
                ' Runs only after validation has copied the controls into mSettings; when
                ' validation fails, a message is shown and nothing is written.
                mSettings.Save()
            End If

            Me.Cursor = Cursors.Default
        Else
            miFileSaveAs_Click(Me.miFileSaveAs, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' The browser opens on the current path if that folder exists, and otherwise on the
    ''' executable's folder.
    ''' </summary>
    Private Sub btnLocalDataPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocalDataPath.Click
        Dim dlg As New FolderBrowserDialog

        If Directory.Exists(Me.txtLocalDataPath.Text) Then
            dlg.SelectedPath = Me.txtLocalDataPath.Text
        Else
            dlg.SelectedPath = AppDomain.CurrentDomain.BaseDirectory
        End If

        If dlg.ShowDialog() = DialogResult.OK Then
            Me.txtLocalDataPath.Text = dlg.SelectedPath
        End If
    End Sub

    Private Sub miFileSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileSaveAs.Click
        Dim dlg As New SaveFileDialog

        ' With no file chosen yet, the dialog suggests SessionSettings.xml in the executable's
        ' folder; otherwise it reopens in the current file's folder with its name.
        If mFilename Is Nothing OrElse mFilename.Length = 0 Then
            dlg.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
            dlg.FileName = "SessionSettings.xml"
        Else
            dlg.InitialDirectory = Path.GetDirectoryName(Path.GetFullPath(mFilename))
            dlg.FileName = Path.GetFileName(mFilename)
        End If

        ' mFilename and the title change only after Save returns, so a cancelled dialog or a
        ' failed validation keeps the old name.
        If dlg.ShowDialog() = DialogResult.OK Then
            If UpdateSettings() Then
                mSettings.Save(dlg.FileName)
                mFilename = dlg.FileName
                UpdateFormText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Client mode enables the database group only while offline capability is checked. Server mode
    ''' disables the client group, forces online and enables every database field.
    ''' </summary>
    Private Sub ConfigChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbConfigClient.CheckedChanged, rbConfigServer.CheckedChanged
        ' Enable/disable control groups
        If Me.rbConfigClient.Checked Then
            Me.grpSettingsClient.Enabled = True
            Me.grpSettingsDatabase.Enabled = Me.chkIsOfflineCapable.Checked
            Me.lblDatabaseSettings.Text = "The following settings are used to designate the database to be used by the client while operating in offline mode."
        Else
            Me.grpSettingsClient.Enabled = False
            Me.rbOnline.Checked = True
            Me.rbOffline.Checked = False
            Me.grpSettingsDatabase.Enabled = True
            Me.cboDbServer.Enabled = True
            Me.cboDbName.Enabled = True
            Me.txtDBUserID.Enabled = True
            Me.txtDBPassword.Enabled = True
            Me.lblDatabaseSettings.Text = "The following settings are used to designate the database to be used by the web services."
        End If
    End Sub

    ''' <summary>
    ''' Both branches select Online, so toggling offline capability always resets the online/offline
    ''' choice.
    ''' </summary>
    Private Sub IsOfflineCapableChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsOfflineCapable.CheckedChanged
        ' Enable/disable control groups
        If Me.chkIsOfflineCapable.Checked Then
            Me.grpSettingsDatabase.Enabled = True
            Me.rbOnline.Checked = True
        Else
            Me.rbOnline.Checked = True
            Me.grpSettingsDatabase.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Typing in a combo box refreshes the asterisk in the title at once.
    ''' </summary>
    Private Sub ComboboxTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDbServer.TextChanged, cboWebServicesURL.TextChanged, cboDbName.TextChanged, cboWebServicesURL.TextChanged
        UpdateFormText()
    End Sub

    Private Sub RadioButtonCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOnline.CheckedChanged, rbOffline.CheckedChanged
        UpdateFormText()
    End Sub

    ''' <summary>
    ''' When there are unsaved edits, the user is asked whether to save; No is the default button,
    ''' and answering No closes without saving.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If IsDirty() Then
            If MsgBox("Save Changes?", CType(MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, MsgBoxStyle), "Wic Configuration Editor") = MsgBoxResult.Yes Then
                If UpdateSettings() Then
                    ' Without a file name the user must pick one through Save As; otherwise the
                    ' existing file is overwritten.
                    If String.IsNullOrEmpty(mFilename) Then
                        miFileSaveAs_Click(Me.miFileSaveAs, New EventArgs)
                    Else
                        miFileSave_Click(Me.miFileSaveAs, New EventArgs)
                    End If
                Else
                    ' Validation failed, so the close is cancelled and the user can correct the
                    ' fields.
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub miFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the cached XML data files so they are not reused after the services URL changes.
    ''' </summary>
    Public Sub ClearLRD()

        Dim xmlFile As String
        Dim dataPath As String

        ' ClearLRD runs before LocalDataPath takes the new text, so the folder cleared is the one
        ' already in the settings. The path is resolved against the executable's folder. For
        ' example, "..\Data\" beside a bin folder gives the sibling Data folder, and a rooted path
        ' replaces the base. A folder that does not exist has nothing to clear.
        dataPath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), Me.mSettings.LocalDataPath)
        ' GetFullPath resolves ".." segments, so the existence check and the deletion act on the
        ' real folder.
        dataPath = System.IO.Path.GetFullPath(dataPath)
        If Not System.IO.Directory.Exists(dataPath) Then Return
        ' Only XML files directly in the folder are removed; subfolders and other file types are
        ' left in place.
        Dim files As String() = System.IO.Directory.GetFiles(dataPath, "*.xml")

        For Each xmlFile In files
            File.Delete(xmlFile)
        Next
    End Sub

    ''' <summary>
    ''' Validates the form, then copies every control into mSettings and re-snapshots the tags. It
    ''' returns False, after showing a message, when a required field is empty.
    ''' </summary>
    Private Function UpdateSettings() As Boolean
        ' User or system will validate that comboboxes are not empty
        If IsValid() Then
            If mSettings Is Nothing Then
                mSettings = New SessionSettings
                mSettings.WicServicesURL = String.Empty
            End If

            ' The comparison runs before the URL is overwritten. A newly created settings object
            ' starts with an empty URL, so any entered URL triggers the clearing.
            If (mSettings.WicServicesURL <> Me.cboWebServicesURL.Text) Then ClearLRD()

            mSettings.WicServicesURL = Me.cboWebServicesURL.Text
            ' The update URL is derived from the services URL; a services address X becomes
            ' X/downloader.aspx?Selection=[FileName], with [FileName] left in as literal text.
            mSettings.UpdateURL = mSettings.WicServicesURL & "/downloader.aspx?Selection=[FileName]"
            mSettings.EnableUpdates = Me.chkEnableAutoUpdates.Checked

            If rbOnline.Checked Then
                mSettings.IsOnLine = True
            Else
                mSettings.IsOnLine = False
            End If

            mSettings.LocalDataPath = Me.txtLocalDataPath.Text
            mSettings.LastRefDataSync = Me.dtpLocRefUpdate.Value

            ' A disabled database control, for example a client that is not offline capable,
            ' stores an empty string. IIf evaluates both arguments, so Encrypt still runs on the
            ' text even when the empty string is kept.
            mSettings.T1 = IIf(Me.cboDbServer.Enabled, Encrypt(Me.cboDbServer.Text), "").ToString
            mSettings.T2 = IIf(Me.cboDbName.Enabled, Encrypt(Me.cboDbName.Text), "").ToString
            mSettings.T3 = IIf(Me.txtDBUserID.Enabled, Encrypt(Me.txtDBUserID.Text), "").ToString
            mSettings.T4 = IIf(Me.txtDBPassword.Enabled, Encrypt(Me.txtDBPassword.Text), "").ToString

            ' Proxy and timeout are written only in client mode; a server configuration keeps
            ' whatever values it already had. IsValid has already limited the timeout to at most
            ' nine characters, which fits in an Integer.
            If Me.rbConfigClient.Checked Then
                mSettings.InstallationType = SessionSettings.InstallationTypeEnum.Client
                mSettings.WebServerProxy = Me.cboWebServicesProxy.Text
                mSettings.WebServerTimeout = CType(Me.txtTimeOut.Text, Integer)
            End If

            If Me.rbConfigServer.Checked Then
                mSettings.InstallationType = SessionSettings.InstallationTypeEnum.Server
            End If

            ' The new snapshot makes IsDirty false, so the title loses its asterisk.
            SetTagValues()

            Return True
        Else
            MsgBox("All fields must be valued.", MsgBoxStyle.Critical, AppTitle)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Copies mSettings into the controls. Setting the mode radio buttons first raises
    ''' ConfigChanged, which enables the right groups before the Enabled checks below decide which
    ''' fields to fill. Errors are reported, not rethrown.
    ''' </summary>
    Private Function UpdateControls() As Boolean
        Try
            If mSettings.InstallationType = SessionSettings.InstallationTypeEnum.Client Then
                Me.rbConfigClient.Checked = True
            End If

            If mSettings.InstallationType = SessionSettings.InstallationTypeEnum.Server Then
                Me.rbConfigServer.Checked = True
            End If

            If Me.cboWebServicesURL.Enabled Then
                Me.cboWebServicesURL.Text = If(mSettings.WicServicesURL Is Nothing, String.Empty, mSettings.WicServicesURL)
            End If
            If Me.cboWebServicesProxy.Enabled Then
                Me.cboWebServicesProxy.Text = mSettings.WebServerProxy
            End If
            If Me.txtTimeOut.Enabled Then
                Me.txtTimeOut.Text = CStr(mSettings.WebServerTimeout)
            End If
            If Me.chkEnableAutoUpdates.Enabled Then
                Me.chkEnableAutoUpdates.Checked = mSettings.EnableUpdates
            End If
            ' The online/offline choice is applied whether or not its group is enabled.
            If mSettings.IsOnLine Then
                Me.rbOnline.Checked = True
            Else
                Me.rbOffline.Checked = True
            End If
            If Me.txtLocalDataPath.Enabled Then
                Me.txtLocalDataPath.Text = mSettings.LocalDataPath
            End If
            If Me.dtpLocRefUpdate.Enabled Then
                Me.dtpLocRefUpdate.Value = mSettings.LastRefDataSync
            End If

            ' Stored database values are decrypted for display; an unreadable or blank value shows
            ' as empty text because Decrypt returns an empty string then.
            If Me.cboDbServer.Enabled Then
                Me.cboDbServer.Text = Decrypt(mSettings.T1)
            End If
            If Me.cboDbName.Enabled Then
                Me.cboDbName.Text = Decrypt(mSettings.T2)
            End If
            If Me.txtDBUserID.Enabled Then
                Me.txtDBUserID.Text = Decrypt(mSettings.T3)
            End If
            If Me.txtDBPassword.Enabled Then
                Me.txtDBPassword.Text = Decrypt(mSettings.T4)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Function

    ''' <summary>
    ''' Compares each control with the snapshot in its Tag. Or evaluates every comparison, and the
    ''' date picker is compared through its displayed Text, the same form SetTagValues stores.
    ''' </summary>
    Private Function IsDirty() As Boolean
        Return cboWebServicesURL.Text <> Me.cboWebServicesURL.Tag Or _
             rbOnline.Checked <> Me.rbOnline.Tag Or _
             rbOffline.Checked <> Me.rbOffline.Tag Or _
             chkEnableAutoUpdates.Checked <> Me.chkEnableAutoUpdates.Tag Or _
             txtLocalDataPath.Text <> Me.txtLocalDataPath.Tag Or _
             dtpLocRefUpdate.Text <> Me.dtpLocRefUpdate.Tag Or _
             cboDbServer.Text <> Me.cboDbServer.Tag Or _
             cboDbName.Text <> Me.cboDbName.Tag Or _
             txtDBUserID.Text <> Me.txtDBUserID.Tag Or _
             txtDBPassword.Text <> Me.txtDBPassword.Tag Or _
             cboWebServicesProxy.Text <> Me.cboWebServicesProxy.Tag Or _
             txtTimeOut.Text <> Me.txtTimeOut.Tag
    End Function

    ''' <summary>
    ''' Client mode requires the URL, data path, date and a numeric timeout of one to nine
    ''' characters; for example, "30" passes and an empty box fails. Database fields are required
    ''' only when offline capable. Server mode requires the path, date and all four database fields.
    ''' Neither mode checked returns False.
    ''' </summary>
    Private Function IsValid() As Boolean
        Dim ret As Boolean = False

        If rbConfigClient.Checked Then
            ret = (cboWebServicesURL.Text.Length > 0) And _
                           (txtLocalDataPath.Text.Length > 0) And _
                           (dtpLocRefUpdate.Value > DateTime.MinValue) And _
                           IsNumeric(txtTimeOut.Text) And _
                           Len(txtTimeOut.Text) > 0 And _
                           Len(txtTimeOut.Text) < 10 And _
                           (rbOnline.Checked Or rbOffline.Checked)

            If ret And chkIsOfflineCapable.Checked Then
                ret = (cboDbServer.Text.Length > 0) And _
                      (cboDbName.Text.Length > 0) And _
                      (txtDBUserID.Text.Length > 0) And _
                      (txtDBPassword.Text.Length > 0)
            End If
        ElseIf rbConfigServer.Checked Then
            ret = (txtLocalDataPath.Text.Length > 0) And _
                  (dtpLocRefUpdate.Value > DateTime.MinValue) And _
                  (cboDbServer.Text.Length > 0) And _
                  (cboDbName.Text.Length > 0) And _
                  (txtDBUserID.Text.Length > 0) And _
                  (txtDBPassword.Text.Length > 0)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Records the current value of every control watched by IsDirty, then refreshes the title, so
    ''' the asterisk clears right after a load or save.
    ''' </summary>
    Private Sub SetTagValues()
        Me.cboWebServicesURL.Tag = Me.cboWebServicesURL.Text
        Me.rbOnline.Tag = Me.rbOnline.Checked
        Me.rbOffline.Tag = Me.rbOffline.Checked
        Me.chkEnableAutoUpdates.Tag = Me.chkEnableAutoUpdates.Checked
        Me.txtLocalDataPath.Tag = Me.txtLocalDataPath.Text
        Me.dtpLocRefUpdate.Tag = Me.dtpLocRefUpdate.Text
        Me.cboDbServer.Tag = Me.cboDbServer.Text
        Me.cboDbName.Tag = Me.cboDbName.Text
        Me.txtDBUserID.Tag = Me.txtDBUserID.Text
        Me.txtDBPassword.Tag = Me.txtDBPassword.Text
        Me.cboWebServicesProxy.Tag = Me.cboWebServicesProxy.Text
        Me.txtTimeOut.Tag = Me.txtTimeOut.Text

        UpdateFormText()
    End Sub

    Private Sub LoadComboboxes()
        ' The document is created once and reused, so later loads replace its content in place.
        If mXmlDoc Is Nothing Then
            mXmlDoc = New Xml.XmlDocument
        End If
        Try
            ' The list file is optional; without it, the combo boxes start empty.
            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "WicConfigEditor.xml") Then
                mXmlDoc.Load(AppDomain.CurrentDomain.BaseDirectory & "WicConfigEditor.xml")

                ' Load combos from xml file
                LoadCombobox("DbServers", Me.cboDbServer)
                LoadCombobox("DbNames", Me.cboDbName)
                LoadCombobox("WebServicesURLs", Me.cboWebServicesURL)
                LoadCombobox("WebServiceProxies", Me.cboWebServicesProxy)
            End If

            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "SessionSettings.xml") Then
                ' Update from SessionSettings.xml
                mSettings = SessionSettings.Load(AppDomain.CurrentDomain.BaseDirectory & "SessionSettings.xml")

                ' Clean up parsing results
                If mSettings.WicServicesURL Is Nothing Then
                    mSettings.WicServicesURL = String.Empty
                End If

                ' Set default UI values
                Me.Text = "WCE - " & mFilename

                ' Here offline capability follows whether T1 decrypts to any text, so an
                ' undecryptable value leaves the box unchecked.
                If mSettings.WicServicesURL.Length > 0 Then
                    Me.rbConfigClient.Checked = True
                    If Decrypt(mSettings.T1).Length > 0 Then
                        Me.chkIsOfflineCapable.Checked = True
                    Else
                        Me.chkIsOfflineCapable.Checked = False
                    End If
                End If

                ' Add database information to combos, if they doesn't already exists
                If mSettings.T1.Length > 0 AndAlso Not Me.cboDbServer.Items.Contains(Decrypt(mSettings.T1)) Then
                    Me.cboDbServer.Items.Add(Decrypt(mSettings.T1))
                End If

                If mSettings.T2.Length > 0 AndAlso Not Me.cboDbName.Items.Contains(Decrypt(mSettings.T2)) Then
                    Me.cboDbName.Items.Add(Decrypt(mSettings.T2))
                End If

                ' User ID and password are plain text boxes, so the decrypted value replaces the
                ' text unless the current text already contains it.
                If mSettings.T3.Length > 0 AndAlso Not Me.txtDBUserID.Text.Contains(Decrypt(mSettings.T3)) Then
                    Me.txtDBUserID.Text = Decrypt(mSettings.T3)
                End If

                If mSettings.T4.Length > 0 AndAlso Not Me.txtDBPassword.Text.Contains(Decrypt(mSettings.T4)) Then
                    Me.txtDBPassword.Text = Decrypt(mSettings.T4)
                End If

                ' Update Controls
                UpdateControls()

                ' Set tags for dirty indicator on title bar
                SetTagValues()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Only the first element with the given tag is used, and each of its child nodes adds its
    ''' InnerText as one item. For example, a DbServers element with children A and B adds A and B.
    ''' Setting Sorted afterwards orders these items and keeps later additions ordered.
    ''' </summary>
    Private Sub LoadCombobox(ByVal tagname As String, ByVal ctrl As ComboBox)
        Dim xnode As Xml.XmlNode
        Dim oNodeList As Xml.XmlNodeList

        oNodeList = mXmlDoc.GetElementsByTagName(tagname)
        If oNodeList.Count > 0 Then
            For Each xnode In oNodeList.Item(0).ChildNodes
                ctrl.Items.Add(xnode.InnerText)
            Next
        End If
        ctrl.Sorted = True
    End Sub

    ''' <summary>
    ''' Builds the title as AppTitle, then " - " and the file name when one is set, then "*" when
    ''' dirty; for example, "WCE - SessionSettings.xml*".
    ''' </summary>
    Private Sub UpdateFormText()
        Dim sb As New StringBuilder

        sb.Append(AppTitle)
        If Not mFilename Is Nothing AndAlso mFilename.Length > 0 Then
            sb.Append(" - ")
            sb.Append(mFilename)
        End If

        If IsDirty() Then
            sb.Append("*")
        End If

        Me.Text = sb.ToString
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only input, and any failure during decryption, yield an empty string
    ''' instead of an exception.
    ''' </summary>
    Private Function Decrypt(ByVal value As String) As String
        If value.Trim.Length > 0 Then
            Dim key As String = ""
            Dim salt As String = ""
            Dim crypto As DRALENIA.BPDS.Security.CryptographicProvider

            Try
                crypto = New DRALENIA.BPDS.Security.CryptographicProvider
                ' Key and salt start empty and are obtained through Utilities.GetParts, so Encrypt
                ' and Decrypt use the same pair.
                Utilities.GetParts(key, salt)
                Return crypto.Decrypt(value, key, salt)
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Unlike Decrypt, there is no blank-input check and no exception handling, so a failure
    ''' reaches the caller.
    ''' </summary>
    Private Function Encrypt(ByVal value As String) As String

        Dim key As String = ""
        Dim salt As String = ""
        Dim crypto As New DRALENIA.BPDS.Security.CryptographicProvider

        Utilities.GetParts(key, salt)

        Return crypto.Encrypt(value, key, salt)
    End Function

End Class
