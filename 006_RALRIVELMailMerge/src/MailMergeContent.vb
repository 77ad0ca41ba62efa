' Holds the document name, subject and body used for one mail merge, each as a string field behind
' a read/write property. A second constructor builds an independent copy from another instance.
Namespace Global.WIC.MailMerge
Public Class MailMergeContent
    Private mDocumentName As String
    Private mSubject As String
    Private mBody As String

    Public Sub New()
    End Sub

    'Constructor that takes an MailMergeContent object and does a deep copy of it.
    Public Sub New(ByVal ObjectToCopy As MailMergeContent)
        ' Passing Nothing leaves all three fields as Nothing, the same as the parameterless
        ' constructor.
        If ObjectToCopy Is Nothing Then
            Exit Sub
        Else
            ' Concatenating with "" turns a Nothing source field into an empty string before
            ' String.Copy, so a copy holds "" where the source held Nothing.
            mDocumentName = String.Copy("" & ObjectToCopy.mDocumentName)
            mSubject = String.Copy("" & ObjectToCopy.mSubject)
            mBody = String.Copy("" & ObjectToCopy.mBody)
        End If
    End Sub
    Public Property DocumentName() As String
        Get
            Return mDocumentName
        End Get
        Set(ByVal Value As String)
            mDocumentName = Value
        End Set
    End Property
    Public Property Subject() As String
        Get
            Return mSubject
        End Get
        Set(ByVal Value As String)
            mSubject = Value
        End Set
    End Property
    Public Property Body() As String
        Get
            Return mBody
        End Get
        Set(ByVal Value As String)
            mBody = Value
        End Set
    End Property
End Class
End Namespace
