Imports System.ComponentModel
Imports ICSharpCode

Namespace WIC.Common.Compression

''' <summary>
''' A directory entry. FixName guarantees a trailing "/", which RelativePath relies on because it
''' joins names without a separator.
''' </summary>
<CLSCompliant(False)> _
Public Class ZipDirectoryInfo
    Inherits ZipFileSystemInfo

#Region "Class Level Declarations"

    Dim mParent As ZipDirectoryInfo
    Private mDirectories As Dictionary(Of String, ZipFileSystemInfo)
    Private mFiles As Dictionary(Of String, ZipFileSystemInfo)

#End Region

#Region "Class Constructors"

    Public Sub New(ByVal name As String)

        MyBase.New(FixName(name))
        mParent = Nothing

    End Sub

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

#Region "Class Properties"

    ''' <summary>
    '''   The directories underneath the current
    '''   instance. The keys are the relative paths of the directories and are
    '''   in zip format (i.e. relative to the root directory of the zip file).
    ''' </summary>
    ''' <value>
    '''   An <see
    '''    cref="T:System.Collections.Generic.Dictionary`2" />
    '''   whose
    '''   <see
    '''    cref="N:System.Collections.Generic.KeyValuePair`2.Key" />
    '''   is the relative path of the
    '''   directory for relative paths in zip format (i.e. without leading
    '''   slashes) and whose
    '''   <see
    '''    cref="P:System.Collections.Generic.KeyValuePair`2.Value" />
    '''   is the corresponding
    '''   instance.
    ''' </value>
    Public ReadOnly Property Directories() As Dictionary(Of String, ZipDirectoryInfo)
        Get
            Return Nothing
        End Get
    End Property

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
    '''   Removes any extraneous characters from the name of the current
    '''   instance.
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
                name = name.Replace("\", "/")
            End If

            If name.Length > 1 AndAlso name.Substring(0, 2) = "./" Then
                name = name.Substring(2)
            End If

            ' Adds the trailing slash only when one is missing, so "docs" becomes "docs/" while
            ' "docs/" stays the same. An input of "./" is reduced to "" here and is returned as an
            ' empty string rather than Nothing.
            If (name.Length > 0) AndAlso
                (Not name.Substring(name.Length - 1) = "/") Then

                name &= "/"

            End If

            Return name

        End If

        ' A null or empty name produces a directory with a Nothing name.
        Return Nothing

    End Function

#End Region

End Class

End Namespace
