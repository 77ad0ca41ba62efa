' Holds a display name paired with a file path, with constructors for empty, copied or directly
' given values.
Namespace Global.WIC.MailMerge
Public Class MailMergeFile

    Private mDisplayName As String
    Private mPath As String


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Concatenating with an empty string turns a Nothing source value into an empty string. A
    ''' Nothing argument leaves both properties Nothing.
    ''' </summary>
    Public Sub New(ByVal ObjectToCopy As MailMergeFile)
        If ObjectToCopy IsNot Nothing Then
            DisplayName = String.Copy("" & ObjectToCopy.DisplayName)
            Path = String.Copy("" & ObjectToCopy.Path)
        End If
    End Sub

    Public Sub New(ByVal sDisplayName As String, ByVal sPath As String)
        DisplayName = sDisplayName
        Path = sPath
    End Sub

    Public Property DisplayName() As String
        Get
            Return Me.mDisplayName
        End Get
        Set(ByVal Value As String)
            Me.mDisplayName = Value
        End Set
    End Property


    Public Property Path() As String
        Get
            Return Me.mPath
        End Get
        Set(ByVal Value As String)
            Me.mPath = Value
        End Set
    End Property

End Class
End Namespace
