' A serializable collection of LogItem entries whose ToString joins each entry's EventText into
' one text block.
Imports System.Text

Imports DRALENIA.BPDS

Namespace WIC.Common

  <Serializable()> _
  Public Class Log
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As LogItem
      Get
        Return DirectCast(MyBase.Item(index), LogItem)
      End Get
      Set(ByVal Value As LogItem)
        MyBase.Item(index) = Value
      End Set
    End Property

    Public Overrides Function ToString() As String
      Dim li As New LogItem
      Dim sb As New StringBuilder

      ' Every entry, including the last, is followed by CRLF. An empty log yields "", and an entry
      ' whose text is Nothing adds only the line break.
      For Each li In Me
        sb.Append(li.EventText)
        sb.Append(vbCrLf)
      Next

      Return sb.ToString
    End Function
  End Class
End Namespace
