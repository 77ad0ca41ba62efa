Imports System.ComponentModel
Imports ICSharpCode

Namespace WIC.Common.Compression

''' <summary>
''' A zip entry that also records its parent directory, so that entries can be arranged as a tree.
''' RelativePath is built by walking up that parent chain.
''' </summary>
<CLSCompliant(False)> _
Public Class ZipFileSystemInfo
    Inherits ICSharpCode.SharpZipLib.Zip.ZipEntry
    Implements IDisposable

#Region "Class Level Declarations"

    Dim bRecalculateRelativePath As Boolean
    Dim mParent As ZipFileSystemInfo
    Dim mRelativePath As String

#End Region

#Region "Class Constructors"

    ''' <summary>
    ''' Creates an entry with no name. Such a node adds nothing to the RelativePath of its
    ''' descendants, so it can act as a root.
    ''' </summary>
    Public Sub New()

        MyBase.New(CStr(Nothing))

        ' Ensure that the dates are all initialized to UTC and that none of
        ' their time portion is preserved
        MyBase.DateTime = Date.SpecifyKind(Date.MinValue, DateTimeKind.Utc)

    End Sub

    Public Sub New(ByVal name As String)

        MyBase.New(name)

        ' Ensure that the dates are all initialized to UTC and that none of
        ' their time portion is preserved
        MyBase.DateTime = Date.SpecifyKind(Date.MinValue, DateTimeKind.Utc)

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
    '''   The current instance's parent.
    ''' </summary>
    ''' <value>
    '''   This property represents the current instance's parent.
    ''' </value>
    Public Property Parent() As ZipFileSystemInfo
        Get

            ' Return a reference to the current mParent reference to a parent.
            Return mParent

        End Get
        Set(ByVal newParent As ZipFileSystemInfo)

            ' Record the fact that the RelativePath needs to be recalculated
            bRecalculateRelativePath = True

            ' The cast means a parent must be a ZipDirectoryInfo or Nothing; any other entry type
            ' fails with InvalidCastException. The check runs before mParent is assigned, so a
            ' rejected parent leaves the old parent in place.
            CheckForCircularReference(CType(newParent, ZipDirectoryInfo))

            ' Save a reference to the new parent directory.
            mParent = newParent

        End Set
    End Property

    ''' <summary>
    '''   The path for the file represented by the current
    '''   instance. The path is relative to the root directory of the
    '''   file system.
    ''' </summary>
    ''' <value>
    '''   The path for the file represented by the current
    '''   instance. The path is in zip format (i.e. there is no leading
    '''   slash).
    ''' </value>
    Public ReadOnly Property RelativePath() As String
        Get

            ' If the mRelativePath private variable is Nothing or the Parent
            ' property has changed, recalculate the mRelativePath member
            If bRecalculateRelativePath OrElse
               mRelativePath Is Nothing Then

                ' Recalculate the current instance's path relative to the source
                ' path
                mRelativePath = Name

                ' Each ancestor's Name is prepended as it is, with no separator added. This only
                ' yields valid paths because directory names always end in "/". For example,
                ' "a.txt" under "docs/" under "root/" gives "root/docs/a.txt".
                Dim tParent As ZipFileSystemInfo = Parent

                Do Until tParent Is Nothing

                    ' Ancestors without a name, such as the root, contribute nothing to the path.
                    If tParent.Name IsNot Nothing Then
                        mRelativePath = tParent.Name & mRelativePath
                    End If

                    ' Move on to the next node up in the directory tree
                    tParent = tParent.Parent

                Loop

            End If

            ' Return a reference to the current mRelativePath reference
            Return mRelativePath

        End Get
    End Property

    ''' <summary>
    ''' Throws if this node is newParent itself or any of newParent's ancestors. The walk only ends
    ''' if the existing chain above newParent reaches a node with no parent.
    ''' </summary>
    Private Sub CheckForCircularReference(ByVal newParent As ZipDirectoryInfo)

        ' Make sure the currently requested parent (i.e. newParent) parameter
        ' is not a child of the current node (i.e. it is not a parent to the
        ' current node), to avoid a circular reference. We do this by
        ' following the Parent chain from the requested Parent node until we
        ' either come to a node with no Parent (i.e. the root node of the file
        ' system tree) or we come to the current node. If we come to the
        ' current node then we have a circular reference. If we come to a node
        ' with no Parent then we do not have a circular reference (assuming
        ' there is no circular reference in the current tree).
        Dim tParent As ZipDirectoryInfo = newParent

        Do Until tParent Is Nothing

            ' This is a reference comparison, so two different nodes with the same name are never
            ' treated as a cycle.
            If tParent Is Me Then

                ' A circular reference was detected while searching the Parent
                ' chain of the newParent parameter
                Throw New StackOverflowException("Circular reference was " &
                                                 "detected while attempting to " &
                                                 "insert a directory into a " &
                                                 "directory tree from the specified " &
                                                 "zip file.")

            End If

            ' Move on to the next node up in the directory tree
            tParent = tParent.Parent

        Loop

    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

End Namespace
