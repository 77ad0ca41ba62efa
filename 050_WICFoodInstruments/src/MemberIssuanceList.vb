' Typed collection of MemberIssuance objects. The indexer casts each item taken from the base
' collection, and Copy builds a separate list by writing this collection to an XML string and
' reading that string back into a new instance.
Imports DRALENIA.BPDS.BusinessObjectCollection
Imports DRALENIA.BPDS.DataAccess.Translator


Public Class MemberIssuanceList
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As MemberIssuance
        Get
            ' CType throws InvalidCastException if the stored element is not a MemberIssuance.
            Return CType(MyBase.Item(index), MemberIssuance)
        End Get
    End Property

    Public Function Copy() As Object
        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim objNewColl As MemberIssuanceList

        objTranslator = New DRALENIA.BPDS.DataAccess.Translator

        objNewColl = New MemberIssuanceList

        Try
            Dim strXML As String = String.Empty
            objTranslator.toXML(CType(Me, DRALENIA.BPDS.BusinessObjectCollection), strXML)
            objTranslator.fromXML(strXML, CType(objNewColl, Object))
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Drops the translator reference whether or not the XML round trip threw.
            objTranslator = Nothing
        End Try

        Copy = objNewColl

    End Function
End Class
