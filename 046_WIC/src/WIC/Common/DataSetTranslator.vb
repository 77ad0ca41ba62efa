' Converts between objects and XML strings, returning results through ByRef string arguments.
' toXML chooses the form by type: DataSets use GetXml, exceptions become a single ERROR element,
' and anything else goes through XmlSerializer. On the reading side, fromXML first runs
' CheckForException, so an ERROR element written by toXML is raised again as an
' ApplicationException before any DataSet parsing. Only then is the XML loaded into a new DataSet.
Imports System.Xml
Imports System.IO


Namespace WIC.Common
    Public Class DataSetTranslator

        Private Const _ERROR As String = "ERROR"
        Private Const _DATASET As String = "DATASET"

        Public Sub toXML(ByVal ex As System.Exception, ByRef xml As String)
            Dim xmlDoc As New XmlDocument()
            Dim ele As XmlElement

            ' The element is never attached to xmlDoc; OuterXml still returns markup such as
            ' <ERROR Type="System.Exception" Assembly="...">message</ERROR>.
            ele = xmlDoc.CreateElement(_ERROR)
            ele.InnerText = ex.Message
            ele.SetAttribute("Type", ex.GetType().FullName)
            ele.SetAttribute("Assembly", ex.GetType().AssemblyQualifiedName)

            xml = ele.OuterXml
        End Sub

        Public Sub toXML(ByVal ds As DataSet, ByRef xml As String)
            xml = ds.GetXml()
        End Sub

        Public Sub toXML(ByVal obj As Object, ByRef xml As String)
            ' This dispatches on the runtime type, so a DataSet or exception passed in as Object
            ' still reaches its own overload. Nothing fails at obj.GetType().
            If TypeOf obj Is Data.DataSet Then
                toXML(CType(obj, DataSet), xml)
            ElseIf TypeOf obj Is System.Exception Then
                toXML(CType(obj, System.Exception), xml)
            Else
                Dim serializer As New System.Xml.Serialization.XmlSerializer(obj.GetType())
                Dim namespaces As New System.Xml.Serialization.XmlSerializerNamespaces()
                ' An empty prefix and namespace stop XmlSerializer from writing its default xsi
                ' and xsd namespace declarations.
                namespaces.Add(String.Empty, String.Empty)
                Using writer As New StringWriter()
                    serializer.Serialize(writer, obj, namespaces)
                    xml = writer.ToString()
                End Using
                ' This only applies where the opening tag is exactly the bare type name with no
                ' attributes, so <Order> becomes <Order xml:space='preserve' >. Every matching
                ' occurrence in the string is changed.
                xml = xml.Replace("<" + obj.GetType().Name + ">", "<" + obj.GetType().Name + " xml:space='preserve' >")
            End If
        End Sub


        Public Sub fromXML(ByVal xml As String, ByRef ds As DataSet)
            CheckForException(xml)
            Try
                Dim dsObj As New DataSet
                Dim stringReader As StringReader = New StringReader(xml)

                dsObj.ReadXml(stringReader)

                ' ds is only replaced once ReadXml succeeds; if it fails, the caller's variable
                ' keeps its old value.
                ds = dsObj
            Catch ex As System.Exception
                Throw ex
            End Try
        End Sub

        Public Sub WriteXMLResponse(ByVal obj As Object, ByRef xml As String, Optional transid As String = "", Optional ts As String = "")
            Dim xmlDoc As New XmlDocument()
            Try
                Dim s As String = String.Empty
                toXML(obj, s)
                ' Loading the text into an XmlDocument makes malformed output throw here, and the
                ' result is the document's own serialization.
                xmlDoc.LoadXml(s)
                xml = xmlDoc.OuterXml
            Catch ex As System.Exception
                Throw ex
            Finally
                xmlDoc = Nothing
            End Try
        End Sub

        Public Sub ReadXMLResponse(ByVal xml As String, ByRef obj As DataSet)
            Try
                fromXML(xml, obj)
            Catch ex As System.Exception
                Throw ex
            End Try
        End Sub


        Public Sub CheckForException(ByVal XML As String)
            ' A plain text search skips parsing when ERROR is absent. The > 0 test ignores a match
            ' at index 0, while a serialized error starting with <ERROR has the match at index 1.
            If (XML.IndexOf(_ERROR)) > 0 Then
                Dim xmlDoc As New XmlDocument()
                Dim ele As XmlElement
                ' With no resolver set, external resources referenced by the XML are not fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.LoadXml(XML)

                If (xmlDoc.GetElementsByTagName(_ERROR).Count <> 0) Then
                    ele = CType(xmlDoc.GetElementsByTagName(_ERROR).Item(0), XmlElement)
                    ' Any ERROR element anywhere in the document throws. Text containing ERROR
                    ' elsewhere only costs a parse, though a non-XML string containing it makes
                    ' LoadXml throw XmlException.
                    Throw New System.ApplicationException(ele.InnerText)
                End If
            End If
        End Sub


    End Class

End Namespace
