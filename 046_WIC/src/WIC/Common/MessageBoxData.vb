' Holds a message prompt and a style string as a business object, with plain get/set properties
' over two private fields.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS

Namespace WIC.Common

    Public Class MessageBoxData
        Inherits BusinessObject

        Private mPrompt As String
        Private mStyle As String

#Region "Public Properties"

        Public Property Prompt() As String
            Get
                Return mPrompt
            End Get
            Set(ByVal Value As String)
                mPrompt = Value
            End Set
        End Property

        Public Property Style() As String
            Get
                Return mStyle
            End Get
            Set(ByVal Value As String)
                mStyle = Value
            End Set
        End Property

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' Verify is overridden with an empty body, so verifying this object applies no rules and
        ''' raises nothing.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub

#End Region

    End Class
End Namespace
