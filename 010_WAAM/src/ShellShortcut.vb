''' <summary>
''' A Windows shell link (.lnk) file written without COM: the header, a LinkInfo block that holds
''' the target's local path, then the description, working folder, arguments and icon as Unicode
''' strings (the shell link binary file format).
''' </summary>
Public Class ShellShortcut

#Region " Constants "
    Private Const HeaderSize As Integer = &H4C
    Private Const LinkInfoHeaderSize As Integer = &H1C
    Private Const HasLinkInfo As Integer = &H2
    Private Const HasName As Integer = &H4
    Private Const HasWorkingDir As Integer = &H10
    Private Const HasArguments As Integer = &H20
    Private Const HasIconLocation As Integer = &H40
    Private Const IsUnicode As Integer = &H80
    Private Const VolumeIDAndLocalBasePath As Integer = &H1
    Private Const DriveFixed As Integer = 3
    Private Const ShowNormal As Integer = 1
    Private Shared ReadOnly LinkClsid As New Guid("00021401-0000-0000-C000-000000000046")
#End Region

#Region " Private Members "
    Private mLinkPath As String
    Private mDescription As String = ""
    Private mArguments As String = ""
    Private mIconPath As String = ""
    Private mPath As String = ""
    Private mWorkingDirectory As String = ""
#End Region

#Region " Constructor "
    ''' <summary>
    ''' linkPath is the .lnk file that Save writes.
    ''' </summary>
    Public Sub New(ByVal linkPath As String)
        mLinkPath = linkPath
    End Sub
#End Region

#Region " Properties "
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return mArguments
        End Get
        Set(ByVal Value As String)
            mArguments = Value
        End Set
    End Property

    Public Property IconPath() As String
        Get
            Return mIconPath
        End Get
        Set(ByVal Value As String)
            mIconPath = Value
        End Set
    End Property

    ''' <summary>
    ''' The full path of the program the shortcut starts.
    ''' </summary>
    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal Value As String)
            mPath = Value
        End Set
    End Property

    Public Property WorkingDirectory() As String
        Get
            Return mWorkingDirectory
        End Get
        Set(ByVal Value As String)
            mWorkingDirectory = Value
        End Set
    End Property
#End Region

#Region " Functions "
    ''' <summary>
    ''' Writes the link file, replacing any file of that name. Empty strings are left out of the
    ''' file.
    ''' </summary>
    Public Sub Save()
        Dim flags As Integer = HasLinkInfo Or IsUnicode
        If Not String.IsNullOrEmpty(mDescription) Then flags = flags Or HasName
        If Not String.IsNullOrEmpty(mWorkingDirectory) Then flags = flags Or HasWorkingDir
        If Not String.IsNullOrEmpty(mArguments) Then flags = flags Or HasArguments
        If Not String.IsNullOrEmpty(mIconPath) Then flags = flags Or HasIconLocation

        Using oWriter As New System.IO.BinaryWriter(System.IO.File.Create(mLinkPath))
            ' Header: size, class id, flags, attributes, three file times, file size, icon
            ' index, show command, hot key and the reserved fields (76 bytes).
            oWriter.Write(HeaderSize)
            oWriter.Write(LinkClsid.ToByteArray())
            oWriter.Write(flags)
            oWriter.Write(0)
            oWriter.Write(0L)
            oWriter.Write(0L)
            oWriter.Write(0L)
            oWriter.Write(0)
            oWriter.Write(0)
            oWriter.Write(ShowNormal)
            oWriter.Write(CShort(0))
            oWriter.Write(CShort(0))
            oWriter.Write(0)
            oWriter.Write(0)

            WriteLinkInfo(oWriter)

            ' String data in the order the format fixes: name, working folder, arguments, icon.
            If (flags And HasName) <> 0 Then WriteString(oWriter, mDescription)
            If (flags And HasWorkingDir) <> 0 Then WriteString(oWriter, mWorkingDirectory)
            If (flags And HasArguments) <> 0 Then WriteString(oWriter, mArguments)
            If (flags And HasIconLocation) <> 0 Then WriteString(oWriter, mIconPath)

            ' Terminal block of the extra data.
            oWriter.Write(0)
        End Using
    End Sub

    ''' <summary>
    ''' LinkInfo with a volume id of a fixed drive without label and the local base path of the
    ''' target as ANSI text.
    ''' </summary>
    Private Sub WriteLinkInfo(ByVal oWriter As System.IO.BinaryWriter)
        Dim basePath() As Byte = System.Text.Encoding.Default.GetBytes(If(mPath, ""))
        Dim volumeIdSize As Integer = &H11
        Dim localBasePathOffset As Integer = LinkInfoHeaderSize + volumeIdSize
        Dim commonPathSuffixOffset As Integer = localBasePathOffset + basePath.Length + 1
        Dim linkInfoSize As Integer = commonPathSuffixOffset + 1

        oWriter.Write(linkInfoSize)
        oWriter.Write(LinkInfoHeaderSize)
        oWriter.Write(VolumeIDAndLocalBasePath)
        oWriter.Write(LinkInfoHeaderSize)
        oWriter.Write(localBasePathOffset)
        oWriter.Write(0)
        oWriter.Write(commonPathSuffixOffset)
        ' Volume id: size, drive type, serial number, label offset, empty label.
        oWriter.Write(volumeIdSize)
        oWriter.Write(DriveFixed)
        oWriter.Write(0)
        oWriter.Write(&H10)
        oWriter.Write(CByte(0))
        ' Local base path and an empty common path suffix, each ending in a zero byte.
        oWriter.Write(basePath)
        oWriter.Write(CByte(0))
        oWriter.Write(CByte(0))
    End Sub

    ''' <summary>
    ''' A count of characters followed by the UTF-16 text, without a terminator.
    ''' </summary>
    Private Sub WriteString(ByVal oWriter As System.IO.BinaryWriter, ByVal value As String)
        oWriter.Write(CShort(value.Length))
        oWriter.Write(System.Text.Encoding.Unicode.GetBytes(value))
    End Sub
#End Region

End Class
