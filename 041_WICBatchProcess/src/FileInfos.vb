' Typed ArrayList of FileInfo whose indexer casts on read, with an extra Files property holding a
' separate VB Collection that starts as Nothing and is set only through that property.
Option Explicit On 

Public Class FileInfos
    Inherits ArrayList
    Private mFiles As Collection
    Default Public Shadows Property Item(ByVal index As Integer) As FileInfo
        Get
            Return CType(MyBase.Item(index), FileInfo)
        End Get
        Set(ByVal Value As FileInfo)
            MyBase.Item(index) = Value
        End Set
    End Property

    Property Files() As Collection
        Get
            Return mFiles
        End Get
        Set(ByVal Value As Collection)
            mFiles = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
End Class
