' Typed collection of ReferenceDictionaryItem entries that can also produce a copy of itself by a
' round trip through XML.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

Public Class ReferenceDictionaryItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexors"

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As ReferenceDictionaryItem
        Get
            Return CType(MyBase.Item(index), Object)
        End Get
    End Property

#End Region

#Region "Public Method"

    ''' <summary>
    ''' Writes this collection to XML text with Translator.toXML, then reads that text into a new
    ''' ReferenceDictionaryItems. The result is typed as Object, so callers must cast it, and any
    ''' exception is rethrown.
    ''' </summary>
    Public Function Copy() As Object
        Dim translator As New Translator
        Dim returnItems As New ReferenceDictionaryItems
        Try
            Dim xml As String = String.Empty
            translator.toXML(Me, xml)
            translator.fromXML(xml, CObj(returnItems))
        Catch exp As Exception
            Throw exp
        Finally
            translator = Nothing
        End Try
        Return returnItems
    End Function
#End Region

End Class
