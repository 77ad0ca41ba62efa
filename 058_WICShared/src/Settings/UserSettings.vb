' Models per-user settings as a user name plus a DefaultSettings object, and groups them in a list
' looked up by name. Both classes are Serializable, which is what lets the SOAP formatter persist
' them.
Imports System.Collections
Imports System.Security.Principal

Namespace Settings
    <Serializable()> _
    Public Class UserSettings

        Private mUserName As String = ""

        Public Property UserName() As String
            Get
                Return mUserName
            End Get
            Set(ByVal Value As String)
                ' Names are stored trimmed. A Nothing value makes Trim throw.
                mUserName = Value.Trim()
            End Set
        End Property

        ''' <summary>
        ''' Each instance starts with its own DefaultSettings, so nested fields can be set without a
        ''' null check.
        ''' </summary>
        Private mDefaultSettings As DefaultSettings = New DefaultSettings()


        Public Property DefaultSettings() As DefaultSettings
            Get
                Return mDefaultSettings
            End Get
            Set(ByVal Value As DefaultSettings)
                mDefaultSettings = Value
            End Set
        End Property

    End Class

    <Serializable()> _
    Public Class UsersSettings : Inherits CollectionBase

        ''' <summary>
        ''' The lookup is a linear scan on trimmed names, and the first match wins.
        ''' </summary>
        Default Public Property Item(ByVal userName As String) As UserSettings
            Get
                For Each settings As UserSettings In Me
                    If settings.UserName.Trim = userName.Trim Then
                        Return settings
                    End If
                Next
                Return Nothing
            End Get
            Set(ByVal Value As UserSettings)
                For i As Integer = 0 To List.Count - 1
                    If CType(List(i), UserSettings).UserName.Trim = userName.Trim Then
                        List(i) = Value
                        Return
                    End If
                Next
                Me.Add(Value)
            End Set
        End Property


        ''' <summary>
        ''' Nothing stops duplicate names; the indexer then only ever reaches the first.
        ''' </summary>
        Public Function Add(ByVal userSettings As UserSettings) As Integer
            Return List.Add(userSettings)
        End Function
    End Class
End Namespace
