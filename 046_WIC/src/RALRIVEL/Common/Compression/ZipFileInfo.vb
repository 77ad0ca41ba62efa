Imports ICSharpCode

Namespace WIC.Common.Compression

''' <summary>
''' A file entry. Its name is normalised by FixName before the base constructor runs, and its parent
''' is typed as a ZipDirectoryInfo.
''' </summary>
<CLSCompliant(False)> _
Public Class ZipFileInfo
    Inherits ZipFileSystemInfo

#Region "Class Methods"

    ''' <summary>
    '''   Removes any extraneous characters from the name of the current instance.
    ''' </summary>
    ''' <param name="name">
    '''   The name to be validated.
    ''' </param>
    ''' <returns>
    '''   <para>The fixed name passed to this method.</para>
    ''' </returns>
    Private Shared Function FixName(name As String) As String

        'Pass the entry name to the file instance
        If (name IsNot Nothing) AndAlso (name.Length > 0) Then
            ' If the name is not null and its length is greater than 0

            If name.Contains("\") Then
                ' Zip entry names use "/" as the separator, so Windows separators are converted.
                name = name.Replace("\", "/")
            End If
            ' Drops a leading "./" prefix. For example,
            ' "./docs/a.txt" becomes "docs/a.txt". Only one such prefix is removed.
            If name.Length > 1 AndAlso name.Substring(0, 2) = "./" Then
                name = name.Substring(2)
            End If

            Return name
        End If

        ' A null or empty name produces an entry with a Nothing name.
        Return Nothing

    End Function

#End Region

#Region "Class Constructors"

    Public Sub New(ByVal name As String)

        MyBase.New(FixName(name))

    End Sub

#End Region

#Region "Class Properties"

    ''' <summary>
    '''   The current instance's parent.
    ''' </summary>
    ''' <value>
    '''   This property represents the current instance's parent.
    ''' </value>
    Public Overloads Property Parent() As ZipDirectoryInfo
        Get

            ' Return a reference to the current mParent reference to a parent
            ' ZipDirectoryInfo instance.
            Return CType(MyBase.Parent, ZipDirectoryInfo)

        End Get
        Set(ByVal newParent As ZipDirectoryInfo)

            ' Invoke the MyBase Parent property setter
            MyBase.Parent = newParent

        End Set
    End Property

#End Region

#Region "Class Methods"

    ''' <summary>
    '''   Clones the current instance.
    ''' </summary>
    ''' <returns>
    '''   A copy of the current instance.
    ''' </returns>
    Public Overloads Function Clone() As Object

        ' Return a copy of this
        Return Me.MemberwiseClone()

    End Function

#End Region

End Class

End Namespace
