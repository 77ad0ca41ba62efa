''' <summary>
''' Checks that Translator round-trips an Address through XML. toXML fills a string, and fromXML
''' fills a new Address from it. Text with angle brackets and an ampersand comes back unchanged,
''' under an xml:space='preserve' root element.
''' </summary>
Public Class TranslatorTests

    <Fact>
    Public Sub ABusinessObjectGoesToXmlAndBack()
        Dim address As New Address()
        address.AddressID = 42
        address.Address1 = "5 <Elm> & Oak"
        address.City = "Springfield"
        Dim xml As String = Nothing
        Dim translator As New Translator()

        translator.toXML(address, xml)
        Dim back As BusinessObject = New Address()
        translator.fromXML(xml, back)

        Assert.StartsWith("<Address xml:space='preserve' >", xml)
        Dim copy As Address = DirectCast(back, Address)
        Assert.Equal(42, copy.AddressID)
        Assert.Equal("5 <Elm> & Oak", copy.Address1)
        Assert.Equal("Springfield", copy.City)
    End Sub

End Class
