' Reads end-of-day process settings from an XML file in the application's base directory, where
' each Site element holds one site's folders, system names, mail and login settings. The file is
' found and parsed once per process into a shared XPathNavigator. Each instance then selects its
' own Site element by the name passed to the constructor, and every setting property reads a child
' of that element through GetChildString. Construct with a name, check IsSiteLoaded, then read the
' properties; SiteNames and GetListOfSites list the names in the file.
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.IO

Imports DataAccess = DRALENIA.BPDS.DataAccess

Public Class SiteProcessConfig

    ''' <summary>
    ''' Looked for first in the base directory; when present it is used instead of EOD_PROD_CONFIG.
    ''' </summary>
    Private Const EOD_DEV_CONFIG As String = "EodProcessConfig.xml"
    Private Const EOD_PROD_CONFIG As String = "EODProcess.xml"
    ''' <summary>
    ''' Shared by all instances and set only after a successful parse, so while the file is missing
    ''' it stays Nothing and the next access tries the load again.
    ''' </summary>
    Private Shared mDocNav As XPathNavigator = Nothing
    Private Shared mConfigFileName As String = Nothing
    Private Shared mSiteNames As String() = Nothing
    ''' <summary>
    ''' Holds the full path DocNav last tried; it is filled in before the existence check, so it
    ''' also names the file when loading fails.
    ''' </summary>
    Public Shared mConfigFileFullName As String = String.Empty

#Region " Initialization "

    ''' <summary>
    ''' Leaves siteNav Nothing, so IsSiteLoaded is False and every setting property returns an empty
    ''' string.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal stateOrItoSite As String)
        Try
            ' The name is placed between single quotes as given, and the first matching Site in
            ' document order wins when names repeat; a name containing an apostrophe, or any error
            ' raised while DocNav loads, ends in the Catch below with no site selected.
            siteNav = DocNav.SelectSingleNode(String.Concat("//Site[@name='", stateOrItoSite, "']"))
        Catch ex As Exception
            'just leave it null and the user will receive the message that
            'the desired configuration can't be found in the config file
        End Try
    End Sub

#End Region

#Region " Public properties "

    ''' <summary>
    ''' Each setting property reads the child element of the same name under the selected Site on
    ''' every access, with nothing cached per instance; a missing element or unloaded site gives an
    ''' empty string, not an error.
    ''' </summary>
    Public ReadOnly Property BankingFolder() As String
        Get
            Return GetChildString("BankingFolder")
        End Get
    End Property

    Public ReadOnly Property BankingFSMCFolder() As String
        Get
            Return GetChildString("BankingFSMCFolder")
        End Get
    End Property

    Public ReadOnly Property BankingLastFileSystemName() As String
        Get
            Return GetChildString("BankingLastFileSystemName")
        End Get
    End Property

    Public ReadOnly Property BankingSentFilesFolder() As String
        Get
            Return GetChildString("BankingSentFilesFolder")
        End Get
    End Property

    Public ReadOnly Property BankingSystemName() As String
        Get
            Return GetChildString("BankingSystemName")
        End Get
    End Property

    Public ReadOnly Property CdcPediatricSystemName() As String
        Get
            Return GetChildString("CdcPediatricSystemName")
        End Get
    End Property

    Public ReadOnly Property CdcPregnancySystemName() As String
        Get
            Return GetChildString("CdcPregnancySystemName")
        End Get
    End Property

    Public Shared ReadOnly Property ConfigFileName() As String
        Get
            ' Decided once per process: with EodProcessConfig.xml beside the executable it is used
            ' even if EODProcess.xml also exists; otherwise EODProcess.xml is chosen without
            ' checking it, and DocNav handles its absence.
            If mConfigFileName Is Nothing Then
                Dim exePath As String = AppDomain.CurrentDomain.BaseDirectory
                mConfigFileName = EOD_DEV_CONFIG
                If Not File.Exists(Path.Combine(exePath, mConfigFileName)) Then
                    mConfigFileName = EOD_PROD_CONFIG
                End If
            End If

            Return mConfigFileName
        End Get
    End Property

    Public ReadOnly Property DataWarehouseSystemName() As String
        Get
            Return GetChildString("DataWarehouseSystemName")
        End Get
    End Property

    Private Shared ReadOnly Property DocNav() As XPathNavigator
        Get
            If mDocNav Is Nothing Then
                ' Rebuilt on every attempt until a load succeeds.
                mConfigFileFullName = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigFileName)
                If File.Exists(mConfigFileFullName) Then
                    ' Load the config into an XPathDocument.
                    Dim settings As New XmlReaderSettings()
                    ' DTDs are refused and no resolver is set, so parsing pulls in no external
                    ' entities or documents.
                    settings.DtdProcessing = DtdProcessing.Prohibit
                    settings.XmlResolver = Nothing
                    Using sr As New StreamReader(mConfigFileFullName)
                        Using reader As XmlReader = XmlReader.Create(sr, settings)
                            ' XPathDocument keeps the whole file in memory, so the navigator stays
                            ' usable after the Using blocks close the reader and stream.
                            Dim doc As XPathDocument = New XPathDocument(reader)
                            ' Create an XPathNavigator for selecting node, evaluating expressions
                            mDocNav = doc.CreateNavigator
                        End Using
                    End Using
                Else
                    ' A missing file goes to Common.Utilities.Rethrow with the attempted path
                    ' under the ConfigFileName data key, and mDocNav is left Nothing.
                    Dim ex As New Exception(Common.ResourceManager.GetEditErrorMessage(Common.ResourceManager.EditErrorMessagesTypeEnum.UnableToLoadProcessConfiguration))
                    ex.Data.Add("ConfigFileName", mConfigFileFullName)
                    Common.Utilities.Rethrow(ex)
                End If
            End If
            Return mDocNav
        End Get
    End Property


    Public ReadOnly Property EmailSender() As String
        Get
            Return GetChildString("EmailSender")
        End Get
    End Property

    Public ReadOnly Property EomReportsFolder() As String
        Get
            Return GetChildString("EomReportsFolder")
        End Get
    End Property

    Public Shared ReadOnly Property IsFileFound() As Boolean
        Get
            ' Reading this runs the lazy load in DocNav, including its missing-file handling.
            Return DocNav IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property IsSiteLoaded() As Boolean
        Get
            ' False after the parameterless constructor, when no Site has the given name, or when
            ' loading or the lookup raised an error.
            Return siteNav IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property LogFileFolder() As String
        Get
            Return GetChildString("LogFileFolder")
        End Get
    End Property

    Public ReadOnly Property LogFileName() As String
        Get
            Return GetChildString("LogFileName")
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return GetChildString("Password")
        End Get
    End Property

    Public ReadOnly Property ProcessId() As String
        Get
            Return GetChildString("ProcessId")
        End Get
    End Property

    Public ReadOnly Property SettingsPath() As String
        Get
            Return GetChildString("SettingsPath")
        End Get
    End Property

    Public Shared ReadOnly Property SiteNames() As String()
        Get
            ' Built once from the name attribute of every Site element anywhere in the document,
            ' in document order with duplicates kept; stays Nothing while no document is loaded.
            If mSiteNames Is Nothing AndAlso DocNav IsNot Nothing Then
                Dim nameList As New List(Of String)
                For Each nav As XPathNavigator In CType(DocNav.Evaluate("//Site/@name"), System.Xml.XPath.XPathNodeIterator)
                    nameList.Add(nav.Value)
                Next
                mSiteNames = nameList.ToArray
            End If
            Return mSiteNames
        End Get
    End Property

    Public ReadOnly Property SmtpServer() As String
        Get
            Return GetChildString("SmtpServer")
        End Get
    End Property

    Public ReadOnly Property StateSystemName() As String
        Get
            Return GetChildString("StateSystemName")
        End Get
    End Property

    Public ReadOnly Property UserId() As String
        Get
            Return GetChildString("UserId")
        End Get
    End Property

    Public ReadOnly Property VendorFolder() As String
        Get
            Return GetChildString("VendorFolder")
        End Get
    End Property

#End Region

#Region " Operations "

    'returns list of site names
    Public Function GetListOfSites() As List(Of String)
        ' Unlike SiteNames, this walks only the direct children of the top-level Sites element and
        ' rebuilds the list on every call.
        Dim configNav As XPathNavigator = DocNav.SelectSingleNode("Sites")
        Dim list As List(Of String) = New List(Of String)
        configNav.MoveToFirstChild()
        Do
            ' Only each child's first attribute is tested: for a Site with name A followed by a
            ' Site with id x then name B, the list holds just A, while SiteNames gives A and B.
            If configNav.MoveToFirstAttribute() Then
                If configNav.Name = "name" Then
                    list.Add(configNav.Value)
                End If
                ' Steps back from the attribute to its element so MoveToNext moves on to the next
                ' sibling; a child with no attributes is skipped.
                configNav.MoveToParent()
            End If
        Loop While configNav.MoveToNext()

        Return list
    End Function

#End Region

#Region " Implementation "

    ''' <summary>
    ''' This instance's position on its selected Site element; Nothing means no site, which
    ''' GetChildString turns into empty strings.
    ''' </summary>
    Private siteNav As XPathNavigator = Nothing
    Private Function GetChildString(ByVal childName As String) As String
        Try
            ' XPath string() yields the text of the first child element with that name, or an
            ' empty string when none exists; when siteNav is Nothing the call raises and the Catch
            ' leads to String.Empty.
            Return siteNav.Evaluate(String.Format("string({0})", childName))
        Catch

        End Try
        Return String.Empty
    End Function
#End Region

End Class
