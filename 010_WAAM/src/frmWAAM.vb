' Shows a checklist of the shortcuts listed in Shortcuts.xml and, on OK, creates a .lnk file in a
' Start-menu folder for each checked entry and deletes the file for each unchecked one. The
' constructor picks the install folder and the shortcut folder from the OS version string,
' rewrites stored paths in a shared copy of Shortcuts.xml when that shared folder exists, and then
' loads the list. The Load handler calls CreateItems, whose initial check states depend on Mode,
' so Mode must be set before the form loads. Either button ends the application.
Imports System.IO
Imports System.Xml
Imports System.Runtime.InteropServices
Imports System.Security.Permissions


#Region " frmSelectShortcuts "

Public Class frmWAAM
#Region " Private Members "
    ''' <summary>
    ''' Loaded once in the constructor and indexed from 0 to Count - 1; each list item's Tag holds
    ''' one of its entries.
    ''' </summary>
    Private Shortcuts As Shortcuts
#End Region


#Region " Added for Vista Path issues "
    ''' <summary>
    ''' Read by CreateItems and ItemChecked. PostInstallation takes check states from existing .lnk
    ''' files, and InstallationInProgress disables Cancel.
    ''' </summary>
    Public Mode As RunMode
#End Region

#Region " Constructor "
    Dim ShortcutFolder As String = ""
    ''' <summary>
    ''' Defaults to the program's own folder and changes only when a shared bin folder exists; it is
    ''' used for loading the XML, for shortcut targets and for the working directory.
    ''' </summary>
    Dim InstallFolder As String = Application.StartupPath

    Public Sub New()
        InitializeComponent()
        'This is used to determine the shortcut folder and the install folder 
        Dim dirInfo As DirectoryInfo = New DirectoryInfo("C:\Users\Public\garvanex\WIC\bin")
        ' Version strings containing 5.1, 5.2 or 6.0 use the Documents and Settings layout; any
        ' other version checks the Users\Public folder.
        If Environment.OSVersion.ToString.IndexOf("5.1") > 0 Or Environment.OSVersion.ToString.IndexOf("5.2") > 0 Or Environment.OSVersion.ToString.IndexOf("6.0") > 0 Then

            ' Without this folder InstallFolder stays the program's own folder, where the list
            ' below is loaded from Shortcuts.xml.
            If Directory.Exists("C:\Documents and Settings\All Users\garvanex\WIC\bin") Then
                InstallFolder = "C:\Documents and Settings\All Users\garvanex\WIC\bin"
                'XP issue can't find shortcuts.xml
                Dim doc As XmlDocument = New XmlDocument
                doc.Load(Path.Combine(InstallFolder, "Shortcuts.xml"))
                doc.Load(Path.Combine("C:\Documents and Settings\All Users\garvanex\WIC\bin\", "Shortcuts.xml"))
                ' Replacing the old install prefix makes the stored paths point at the shared
                ' folder. On later runs the prefix is already gone, so the Replace changes nothing
                ' and the same file is saved again.
                doc.InnerXml = doc.InnerXml.Replace("C:\Program Files\Evtaren Inc. - NORTARIX\Wic\bin\", "C:\Documents and Settings\All Users\garvanex\WIC\bin\")
                doc.Save(Path.Combine("C:\Documents and Settings\All Users\garvanex\WIC\bin\", "Shortcuts.xml"))
                doc = New XmlDocument
                doc.Load(Path.Combine("C:\Documents and Settings\All Users\garvanex\WIC\bin\", "Shortcuts.xml"))
                ' The file is reloaded from the saved copy, so this second rewrite of the
                ' log-folder prefix builds on the first one.
                doc.InnerXml = doc.InnerXml.Replace("C:\WINDOWS\system32\Logfiles\DRALENIA.NORTARIX", "C:\Documents and Settings\All Users\garvanex\WIC\LogFiles")
                doc.Save(Path.Combine("C:\Documents and Settings\All Users\garvanex\WIC\bin\", "Shortcuts.xml"))
            End If
        Else
            If dirInfo.Exists Then
                InstallFolder = "C:\Users\Public\garvanex\WIC\bin"
                'Vista issue can't find shortcuts.xml
                Dim doc As XmlDocument = New XmlDocument
                doc.Load(Path.Combine(InstallFolder, "Shortcuts.xml"))
                doc.Load(Path.Combine("C:\Users\Public\garvanex\WIC\bin\", "Shortcuts.xml"))
                doc.InnerXml = doc.InnerXml.Replace("C:\Program Files\Evtaren Inc. - NORTARIX\Wic\bin\", "C:\Users\Public\garvanex\WIC\bin\")
                doc.Save(Path.Combine("C:\Users\Public\garvanex\WIC\bin\", "Shortcuts.xml"))
                doc = New XmlDocument
                doc.Load(Path.Combine("C:\Users\Public\garvanex\WIC\bin\", "Shortcuts.xml"))
                doc.InnerXml = doc.InnerXml.Replace("C:\WINDOWS\system32\Logfiles\DRALENIA.NORTARIX", "C:\Users\Public\garvanex\WIC\LogFiles")
                doc.Save(Path.Combine("C:\Users\Public\garvanex\WIC\bin\", "Shortcuts.xml"))
            End If
        End If
        ' This repeats the version test for the shortcut folder. Older versions get a fixed path,
        ' and the rest use CommonStartMenu\Programs\WIC Applications.
        If Environment.OSVersion.ToString.IndexOf("5.1") > 0 Or Environment.OSVersion.ToString.IndexOf("5.2") > 0 Or Environment.OSVersion.ToString.IndexOf("6.0") > 0 Then
            ShortcutFolder = "C:\Documents and Settings\All Users\Start Menu\Programs\WIC Applications\"
        Else
            ShortcutFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu), "Programs", "WIC Applications")
        End If
        Me.Shortcuts = WAAM.Shortcuts.Load(Path.Combine(InstallFolder, "Shortcuts.xml"))
        ' The folder is created up front, so that saving a shortcut in Finish has somewhere to
        ' write.
        If Not Directory.Exists(ShortcutFolder) Then Directory.CreateDirectory(Me.ShortcutFolder)

    End Sub

#End Region

#Region " Functions "
    Public Sub CreateItems()
        Dim iCntr As Integer
        Dim oItem As ListViewItem
        Dim iStop As Integer
        ' With zero shortcuts iStop is -1, the loop does not run and OK stays disabled.
        iStop = Me.Shortcuts.Count - 1
        For iCntr = 0 To iStop
            ' Each icon is added in list order, so its image index equals iCntr, which the item
            ' uses below. This relies on ilIcons being empty before the call.
            ilIcons.Images.Add(New Icon(Me.Shortcuts.Item(iCntr).Icon))
            oItem = New ListViewItem(Me.Shortcuts.Item(iCntr).Name, iCntr)
            oItem.Checked = Me.ItemChecked(Me.Shortcuts.Item(iCntr))
            oItem.Tag = Me.Shortcuts.Item(iCntr)
            lvShortcuts.Items.Add(oItem)
        Next

        ' OK is enabled only while at least one item is checked.
        If lvShortcuts.CheckedItems.Count = 0 Then
            cmdOk.Enabled = False
        Else
            cmdOk.Enabled = True
        End If
        If Me.Mode = RunMode.InstallationInProgress Then cmdCancel.Enabled = False
    End Sub
#End Region

#Region " Event Handlers "

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Application.Exit()
    End Sub

    Private Sub lvShortcuts_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvShortcuts.ItemCheck
        ' ItemCheck fires before the new state is applied, so CheckedItems still counts the item
        ' being unchecked. A count of 1 means the last checked item is being cleared.
        If e.NewValue = CheckState.Unchecked Then
            If lvShortcuts.CheckedItems.Count = 1 Then
                cmdOk.Enabled = False
            Else
                cmdOk.Enabled = True
            End If
        Else
            cmdOk.Enabled = True
        End If
    End Sub

#End Region

#Region " Functions "

    ''' <summary>
    ''' In PostInstallation an entry is checked if Name + ".lnk" already exists in ShortcutFolder.
    ''' In any other mode it uses the entry's Default.
    ''' </summary>
    Public Function ItemChecked(ByVal Shortcut As Shortcut) As Boolean

        If Me.Mode = RunMode.PostInstallation Then
            Dim sShortcut As String = Path.Combine(ShortcutFolder, Shortcut.Name + ".lnk")
            If File.Exists(sShortcut) Then Return True
            Return False
        Else
            Return Shortcut.Default
        End If
    End Function
#End Region

    ''' <summary>
    ''' Any exception stops the loop, so items not yet reached are left as they were, and a message
    ''' box shows the error.
    ''' </summary>
    Private Sub Finish(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sShortcut As String
            Dim oShortcut As ShellShortcut
            Dim oListItem As ListViewItem
            For Each oListItem In lvShortcuts.Items
                ' For example, the name Reports gives ShortcutFolder\Reports.lnk. The same path is
                ' written for a checked item and deleted for an unchecked one.
                sShortcut = Path.Combine(ShortcutFolder, CType(oListItem.Tag, Shortcut).Name + ".lnk")
                If oListItem.Checked Then
                    oShortcut = New ShellShortcut(sShortcut)
                    With oShortcut
                        .Description = CType(oListItem.Tag, Shortcut).Name
                        .Arguments = CType(oListItem.Tag, Shortcut).Arguments
                        .IconPath = CType(oListItem.Tag, Shortcut).Icon
                        ' The target is the entry's Assembly resolved against InstallFolder, so
                        ' shortcuts follow the folder the constructor chose.
                        .Path = Path.Combine(InstallFolder, CType(oListItem.Tag, Shortcut).Assembly)
                        .WorkingDirectory = InstallFolder
                        .Save()
                    End With
                Else
                    If File.Exists(sShortcut) Then File.Delete(sShortcut)
                End If
            Next

        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The application exits whether the loop finished or failed.
        Application.Exit()

    End Sub

    Private Sub frmWAAM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is shown with its initial check states; the user's OK applies them.
        CreateItems()
    End Sub


End Class

#End Region
