Option Strict Off
Option Explicit On

Namespace Global.WIC.Common

    ''' <summary>
    ''' A list of strings in the form DRALENIA.BPDS.DataAccess.Translator carries between the agents
    ''' and the web services: the Translator writes and reads an object's public writable
    ''' properties, so the strings travel in Items, one after another, each ended by a tab.
    ''' </summary>
    <Serializable()> _
    Public Class GenericListOfString

        Private Const Separator As Char = ControlChars.Tab

        Private mList As List(Of String)

        Public Sub New()
            mList = New List(Of String)
        End Sub

        ''' <summary>
        ''' Wraps list as it is (Nothing gives an empty list).
        ''' </summary>
        Public Sub New(ByVal list As List(Of String))
            If list Is Nothing Then
                mList = New List(Of String)
            Else
                mList = list
            End If
        End Sub

        Public Property Items() As String
            Get
                Dim text As New System.Text.StringBuilder
                For Each item As String In mList
                    text.Append(item).Append(Separator)
                Next
                Return text.ToString()
            End Get
            Set(ByVal value As String)
                mList = New List(Of String)
                If Not String.IsNullOrEmpty(value) Then
                    Dim parts() As String = value.Split(Separator)
                    ' The last part is the empty text after the final separator.
                    For i As Integer = 0 To parts.Length - 2
                        mList.Add(parts(i))
                    Next
                End If
            End Set
        End Property

        Public Function GetList() As List(Of String)
            Return mList
        End Function

    End Class

End Namespace
