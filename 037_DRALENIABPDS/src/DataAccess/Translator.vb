' Converts business objects, their collections, broken-rule lists and exceptions to and from XML
' by reflecting over public writable properties. It also wraps XML in a reply carrying id and
' timespan attributes, writes objects as CSV rows, and encodes or decodes HTML entities. Writing
' runs from the public toXML overloads through the private Serialize overloads, which build
' detached elements from the shared mxmlDoc. Reading runs from fromXML through CheckForException,
' which turns an ERROR element back into a thrown exception, and then through the Deserialize
' overloads, which fill an existing instance. Nested objects are written under their type name and
' matched back by either property name or property type name.
Imports System.Xml
Imports System.Reflection
Imports System.IO
Imports DRALENIA.BPDS.Logger 

Namespace DataAccess
''' <summary>
''' Translator object to handle conversion of Business Object information 
''' to and from XML
''' </summary>
Public Class Translator

#Region "Private constants on the internal tags for the external protocol"
    Private Const _RESPONSE As String = "RESPONSE"
    ''' <summary>
    ''' Tag name for error elements; CheckForException also looks for this word in the raw text
    ''' before it parses anything.
    ''' </summary>
    Private Const _ERROR As String = "ERROR"

    ''' <summary>
    ''' Attribute names that WriteXMLResponse stamps on the root of a reply and ReadXMLResponse
    ''' reads back.
    ''' </summary>
    Private Const _TRANSID As String = "id"
    Private Const _TIMESPAN As String = "timespan"
    Private Const _OV As String = "ov"
#End Region

    ''' <summary>
    ''' Factory document for every element made by CreateElement; the elements are never added to
    ''' it, so each Serialize result stays a detached tree whose OuterXml is read directly.
    ''' </summary>
    Dim mxmlDoc As XmlDocument

    Public Sub New()
        mxmlDoc = New XmlDocument()
    End Sub

#Region "XML Serialization Functions to transform objects into XML"

    ''' <summary>
    ''' ToXML function to return BusinessObject as XML
    ''' </summary>
    ''' <param name="obj">BusinessObject being transformed</param>
    ''' <param name="xml">Output variable receiving the XML string</param>
    Public Sub toXML(ByVal obj As BusinessObject, ByRef xml As String)
        ' Serialize builds the element tree and OuterXml gives its markup; the root tag is the
        ' runtime type name, so an Order object yields "<Order>...</Order>".
        xml = Serialize(obj).OuterXml
        ' The Replace only matches an opening tag written with no attributes, turning "<Order>"
        ' into "<Order xml:space='preserve' >"; it changes every such tag in the string, including
        ' nested elements with the same type name.
        xml = xml.Replace("<" + obj.GetType().Name + ">", "<" + obj.GetType().Name + " xml:space='preserve' >")
    End Sub

    ''' <summary>
    ''' ToXML function to return an object as XML
    ''' </summary>
    ''' <param name="obj">object being returned as XML</param>
    ''' <param name="xml">output variable receiving the XML string</param>
    Public Sub toXML(ByVal obj As Object, ByRef xml As String)
        ' The static type here is Object, so the runtime type picks the specialised overload;
        ' BusinessObjectException is tested ahead of the general Exception branch, which would
        ' otherwise take it.
        If TypeOf obj Is BusinessObjectCollection Then
            Call toXML(CType(obj, BusinessObjectCollection), xml)
            ' Returning here leaves the string exactly as the called overload produced it,
            ' skipping the Replace at the end of this method.
            Exit Sub
        ElseIf TypeOf obj Is BusinessObjectException Then
            Call toXML(CType(obj, BusinessObjectException), xml)
            Exit Sub
        ElseIf TypeOf obj Is Exception Then
            Call toXML(CType(obj, Exception), xml)
            Exit Sub
        ElseIf TypeOf obj Is BusinessObject Then
            ' A BusinessObject reaching this branch is written the same way as in the typed
            ' overload, from all its public instance properties.
            xml = Serialize(obj, GetPropertyInfoArray(obj)).OuterXml
        Else
            ' Framework types from the System namespace, such as String or Integer, and ArrayList
            ' go through XmlSerializer and use its element names instead of the reflection
            ' mapping.
            If obj.GetType().Namespace = "System" OrElse TypeOf obj Is System.Collections.ArrayList Then
                Dim sw As StringWriter
                Dim x As System.Xml.Serialization.XmlSerializer

                sw = New StringWriter()
                x = New System.Xml.Serialization.XmlSerializer(obj.GetType())
                x.Serialize(sw, obj)
                xml = sw.ToString()
            Else
                ' Any other class is mapped through reflection over its public instance
                ' properties, with its runtime type name as the root tag.
                xml = Serialize(obj, GetPropertyInfoArray(obj)).OuterXml
            End If
        End If
        xml = xml.Replace("<" + obj.GetType().Name + ">", "<" + obj.GetType().Name + " xml:space='preserve' >")
    End Sub

    ''' <summary>
    ''' ToXML function to return a BusinessObjectCollection as XML
    ''' </summary>
    ''' <param name="col">BusinessObjectCollection being returned as XML</param>
    ''' <param name="xml">output variable receiving the XML string</param>
    Public Sub toXML(ByVal col As BusinessObjectCollection, ByRef xml As String)
        xml = Serialize(col).OuterXml
        XML = XML.Replace("<" + col.GetType().Name + ">", "<" + col.GetType().Name + " xml:space='preserve' >")
    End Sub

    ''' <summary>
    ''' Builds a lone ERROR element whose text is the exception message; the XmlDocument only serves
    ''' as the factory and the element is never attached to it.
    ''' </summary>
    Public Sub toXML(ByVal ex As Exception, ByRef xml As String)
        Dim doc As New XmlDocument()
        Dim e As XmlElement
        e = doc.CreateElement(_ERROR)
        e.InnerText = ex.Message
        ' CheckForException reads Type. A name starting with "DRALENIA." is rebuilt as a
        ' BusinessObjectException from its Rules element. Anything else becomes an
        ' ApplicationException carrying this message.
        e.SetAttribute("Type", ex.GetType().FullName)
        ' CheckForException reads only the Type attribute and the text; the assembly-qualified
        ' name is written alongside them.
        e.SetAttribute("Assembly", ex.GetType().AssemblyQualifiedName)
        xml = e.OuterXml
    End Sub

    ''' <summary>
    ''' Sends a broken-rules exception as the serialized Rules list with an ERROR element appended
    ''' at its end, so the receiver can rebuild both the exception and each Rule.
    ''' </summary>
    Public Sub toXML(ByVal obj As BusinessObjectException, ByRef xml As String)
        Dim doc As XmlDocument
        Dim e As XmlElement

        Try
            ' Serializing BrokenRules gives a root element named after the Rules type, e.g.
            ' "<Rules><Rule>...</Rule></Rules>", which is reparsed so a new element can be
            ' appended to it.
            xml = Serialize(obj.BrokenRules).OuterXml
            doc = New XmlDocument()
            doc.LoadXml(xml)
            e = doc.CreateElement(_ERROR)
            e.InnerText = CType(obj, Exception).Message
            e.SetAttribute("Type", obj.GetType().FullName)
            ' The ERROR element goes inside the first Rules element, giving
            ' "<Rules><Rule>...</Rule><ERROR Type=...>message</ERROR></Rules>"; CheckForException
            ' removes it again before reading the rules.
            doc.GetElementsByTagName("Rules").Item(0).AppendChild(e)
            xml = doc.OuterXml
        Finally
        End Try
    End Sub
#End Region

#Region "XML Deserialization function to bind object data to XML data"

    ''' <summary>
    ''' FromXML function to grab a string value from XML
    ''' </summary>
    Public Sub fromXML(ByVal xml As String, ByRef s As String)
        ' Checked first so that an error reply raises its exception instead of being read as
        ' ordinary text.
        CheckForException(xml)
        Try
            Dim doc As New XmlDocument()
            ' With no resolver, loading does not fetch external DTDs or entities referenced by the
            ' text.
            doc.XmlResolver = Nothing
            doc.LoadXml(xml)
            ' InnerText joins every text node in the document, so "<a>x<b>y</b></a>" gives "xy".
            s = doc.InnerText
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' FromXML function for BusinessObject
    ''' </summary>
    ''' <param name="xml">XML String passed in for conversion</param>
    ''' <param name="obj">BusinessObject receiving the XML data</param>
    Public Sub fromXML(ByVal xml As String, ByRef obj As BusinessObject)
        Dim sDoc As XmlDocument
        Dim nl As XmlNodeList

        CheckForException(xml)
        Try
            sDoc = New XmlDocument()
            sDoc.XmlResolver = Nothing
            sDoc.LoadXml(xml)
            ' The element is found by the runtime type name of obj, so obj must already be an
            ' instance; the first element with that name anywhere in the document is used, even a
            ' nested one.
            nl = sDoc.GetElementsByTagName(obj.GetType().Name)
            Deserialize(CType(nl(0), XmlElement), obj)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' FromXML function for BusinessObjectCollection
    ''' </summary>
    ''' <param name="xml">XML String passed in for conversion</param>
    ''' <param name="col">BusinessObjectCollection receiving the XML data</param>
    Public Sub fromXML(ByVal xml As String, ByRef col As BusinessObjectCollection)
        Dim sDoc As XMLDocument
        Dim nl As XmlNodeList

        CheckForException(xml)

        Try
            sDoc = New XMLDocument()
            sDoc.XmlResolver = Nothing
            sDoc.LoadXml(xml)
            ' As with single objects, the collection instance passed in decides which element is
            ' read, through its type name.
            nl = sDoc.GetElementsByTagName(col.GetType().Name)
            Deserialize(CType(nl(0), XmlElement), col)
        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Overloaded FromXML function for non-collection, non-object types
    ''' </summary>
    ''' <param name="xml">XML string for conversion</param>
    ''' <param name="obj">object receiving the converted data</param>
    Public Sub fromXML(ByVal xml As String, ByRef obj As Object)
        Dim x As System.xml.Serialization.XMLSerializer
        Dim s As System.IO.StringReader
        Dim sDoc As XMLDocument
        Dim nl As XmlNodeList

        CheckForException(xml)

        ' Collections go to their own overload, which matches items by element name;
        ' BusinessObjects are handled by the reflection branch below.
        If TypeOf obj Is BusinessObjectCollection Then
            Call fromXML(xml, CType(obj, BusinessObjectCollection))
            Exit Sub
        End If
        ' For System types and ArrayList the serializer creates a new object and the ByRef
        ' parameter is repointed to it, so the instance passed in only supplies its type.
        If obj.GetType().Namespace = "System" OrElse TypeOf obj Is System.Collections.ArrayList Then
            s = New System.IO.StringReader(xml)
            x = New System.Xml.Serialization.XMLSerializer(obj.GetType())
            obj = CType(x.Deserialize(s), Object)
            s = Nothing
        Else
            Try
                sDoc = New XMLDocument()
                sDoc.XmlResolver = Nothing
                sDoc.LoadXml(xml)
                nl = sDoc.GetElementsByTagName(obj.GetType().Name)
                ' Other objects keep their identity: properties are set in place on obj from the
                ' first element named after its type.
                Deserialize(CType(nl(0), XmlElement), GetPropertyInfoArray(obj), obj)
            Catch ex As Exception
                Throw ex

            End Try
        End If
    End Sub

#End Region

    Public Sub ReadXMLResponse(ByVal xml As String, ByRef xmlPayload As String, ByRef transid As String, ByRef ts As String)
        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing

        Try
            doc.LoadXml(xml)
            ' GetAttribute returns an empty string when the attribute is missing, so a reply sent
            ' without an id or timespan reads as empty values rather than failing.
            transid = doc.DocumentElement.GetAttribute(_TRANSID)
            ts = doc.DocumentElement.GetAttribute(_TIMESPAN)
            ' InnerXml of the document is the whole markup including the root element, so the id
            ' and timespan attributes are still present in the returned payload.
            xmlPayload = doc.InnerXml
        Catch ex As Exception
            Throw ex
        Finally
            doc = Nothing
        End Try
    End Sub

    Public Sub ReadXMLResponse(ByVal xml As String, ByRef obj As Object, ByRef transid As String, ByRef ts As String)
        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing

        Try
            doc.LoadXml(xml)
            transid = doc.DocumentElement.GetAttribute(_TRANSID)
            ts = doc.DocumentElement.GetAttribute(_TIMESPAN)
            ' The raw string is parsed a second time inside fromXML; the extra root attributes do
            ' not disturb business objects, which are located by tag name and read only from child
            ' elements.
            fromXML(xml, obj)
        Catch ex As Exception
            Throw ex
        Finally
            doc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads the response into obj, for callers that do not need its id and timespan.
    ''' </summary>
    Public Sub ReadXMLResponse(ByVal xml As String, ByRef obj As Object)
        Dim transid As String = ""
        Dim ts As String = ""
        ReadXMLResponse(xml, obj, transid, ts)
    End Sub

    ''' <summary>
    ''' Stamps id and timespan on the payload's root; with the defaults both attributes are still
    ''' written, as empty strings. Example: "&lt;Result&gt;...&lt;/Result&gt;" with transid "42" and
    ''' ts "0.5" becomes "&lt;Result id="42" timespan="0.5"&gt;...&lt;/Result&gt;".
    ''' </summary>
    Public Sub WriteXMLResponse(ByVal xmlPayload As String, ByRef xml As String, Optional ByVal transid As String = "", Optional ByVal ts As String = "")
        ' Each Logger.Write marks a step, so the last marker logged shows how far a failed call
        ' got.
        Logger.Write("WXR start")
        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        Logger.Write("WXR new")
        Try
            doc.LoadXml(xmlPayload)
            doc.DocumentElement.SetAttribute(_TRANSID, transid)
            doc.DocumentElement.SetAttribute(_TIMESPAN, ts)
            xml = doc.OuterXml
        Catch ex As Exception
            Throw ex
        Finally
            doc = Nothing
        End Try
    End Sub

    Public Sub WriteXMLResponse(ByVal obj As Object, ByRef xml As String, Optional ByVal transid As String = "", Optional ByVal ts As String = "")
        Logger.Write("WXR start")

        Dim doc As New XmlDocument()
        Dim s As String
        Logger.Write("WXR new")
        Try

            ' toXML receives an Object here and dispatches on the runtime type, so an exception
            ' becomes an ERROR element and gets the id and timespan attributes like any other
            ' reply.
            toXML(obj, s)
            Logger.Write("WXR toxml")
            doc.LoadXml(s)
            Logger.Write("WXR load")
            doc.DocumentElement.SetAttribute(_TRANSID, transid)
            doc.DocumentElement.SetAttribute(_TIMESPAN, ts)
            Logger.Write("WXR end")

            xml = doc.OuterXml
        Catch ex As Exception
            Throw ex
        Finally
            doc = Nothing
        End Try

    End Sub

#Region "Auxiliary methods"


    ''' <summary>
    ''' Function to return the field mapping from a particular business object
    ''' </summary>
    ''' <param name="obj">BusinessObject</param>
    ''' <param name="colname">Fieldmapping</param>
    ''' <returns>FieldMapping</returns>
    Private Function GetFieldMapping(ByVal obj As BusinessObject, ByVal colname As String) As FieldMapping
        Dim i As Integer

        For i = 0 To obj.FieldMappings.Count - 1
            ' Both sides are upper-cased, so the column name matches regardless of case; the first
            ' match wins and Nothing is returned when no mapping has that name.
            If obj.FieldMappings.Item(i).ColumnName.ToUpper() = colname.ToUpper() Then
                Return (obj.FieldMappings(i))
            End If
        Next
        Return (Nothing)
    End Function
    ''' <summary>
    ''' helper function to return list of properties for an object
    ''' </summary>
    ''' <param name="obj">object type to inspect</param>
    ''' <returns>Array containing the object's properties</returns>
    Private Function GetPropertyInfoArray(ByVal obj As Object) As Array
        Dim t As Type = obj.GetType()
        ' Inherited public instance properties are included; the order returned decides the order
        ' of child elements Serialize writes, while Deserialize matches by name and does not
        ' depend on it.
        Dim p As Array = t.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
        Return (p)
    End Function
    ''' <summary>
    ''' helper function to return specific properties for an object
    ''' </summary>
    ''' <param name="obj">BusinessObject</param>
    ''' <param name="name">Name of the property</param>
    ''' <returns>PropertyInfo object of the passed in property</returns>
    Private Function GetPropertyInfo(ByVal obj As BusinessObject, ByVal name As String) As PropertyInfo
        Dim t As Type = obj.GetType()
        ' IgnoreCase lets "customerid" find a property named CustomerId; the result is Nothing
        ' when no public instance property matches.
        Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.Instance)
        Return (p)
    End Function

    ''' <summary>
    ''' helper function to return specific properties for an object
    ''' </summary>
    ''' <param name="obj">FieldValue</param>
    ''' <param name="name">Name of the property</param>
    ''' <returns>PropertyInfo object of the passed in property</returns>
    Private Function GetPropertyInfo(ByVal obj As FieldValue, ByVal name As String) As PropertyInfo
        Dim t As Type = obj.GetType()
        Dim p As PropertyInfo = t.GetProperty(name, _
                               BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.Instance)
        Return (p)
    End Function

    ''' <summary>
    ''' Function to perform HTML encoding on the passed in string
    ''' </summary>
    ''' <param name="Text">String being passed in.</param>
    ''' <returns>String with HTML encoding</returns>
    Public Function HTMLEncode(ByVal Text As String) As String
        ' General HTML encoder
        ' codes reserved characters
        ' and characters with int values > 127

        Dim i As Integer
        ' The loop runs from the last character to the first, so each replacement only lengthens
        ' text already visited and the indices still to be checked stay valid. Example: "a<b"
        ' becomes "a&lt;b" in one pass.
        Dim sHTML As String
        ' loop through the text

        For i = Len(Text) To 1 Step -1
            ' convert character to an integer
            ' example: Chr$(97) = "a", Asc$("a") = 97
            Select Case Asc(Mid(Text, i, 1))
                ' A space is written as &nbsp;, which HTMLDecode turns back into a plain space.
                Case 32 : sHTML = "&nbsp;"
                Case 34 : sHTML = "&quot;"
                Case 38 : sHTML = "&amp;"
                Case 60 : sHTML = "&lt;"
                Case 62 : sHTML = "&gt;"
                ' Control characters and anything whose Asc value is above 127 become a decimal
                ' reference; an Asc value of 233 gives "&#233;".
                Case Is < 32, Is > 127
                    ' AscW gives the UTF-16 code unit, so the reference carries the Unicode number
                    ' even though the Case test used the code-page value from Asc.
                    sHTML = "&#" & AscW(Mid(Text, i, 1)) & ";"
            End Select
            ' replace character in string
            ' if it is a reserved/unicode
            If Len(sHTML) Then
                ' Left keeps the characters before position i and Mid from i + 1 keeps those
                ' after, so only the single character at i is swapped for its entity.
                Text = Left(Text, i - 1) & sHTML & Mid(Text, i + 1)
                ' Clearing sHTML stops the last entity being reapplied to the next ordinary
                ' character, which matches no Case and leaves sHTML untouched.
                sHTML = ""
            End If
        Next
        ' Characters not listed, including the apostrophe and other printable ASCII, come back
        ' unchanged; an empty input skips the loop and is returned as is.
        Return Text
    End Function

    ''' <summary>
    ''' Function to perform decoding of an HTML string
    ''' </summary>
    ''' <param name="html">string being decoded.</param>
    ''' <returns>String decoded from HTML.</returns>
    Public Function HTMLDecode(ByVal html As String) As String
        Dim ThisString As String = html
        Dim i As Integer
        Dim substring As String

        ' Each pass finds the next ampersand, tries the five known entities in turn, and splices
        ' in the single character on a match.
        While (True)
            ' IndexOf works with 0-based indices; on later passes i holds the 1-based position of
            ' the last ampersand handled, which as a 0-based index points one character past it.
            i = ThisString.IndexOf("&", i)
            If i = -1 Then Exit While
            ' After a replacement, the next IndexOf starts just past the inserted character, so
            ' "&amp;lt;" decodes once to "&lt;", not to "<".
            i = InStr(i + 1, ThisString, "&")
            If i = 0 Then Exit While

            ' Six characters cover the longest entities; near the end of the string Mid returns
            ' fewer, which then simply fails to match.
            substring = Mid(ThisString, i, 6)
            ' CompareMethod.Text makes the match case-insensitive, so "&LT;" and "&Nbsp;" are
            ' decoded too.
            If StrComp(substring, "&nbsp;", CompareMethod.Text) = 0 Then
                ThisString = Left(ThisString, i - 1) & " " & _
                    Mid(ThisString, i + 6)
                GoTo EndOfWhile

            End If

            If StrComp(substring, "&quot;", CompareMethod.Text) = 0 Then
                ThisString = Left(ThisString, i - 1) & """" & _
                    Mid(ThisString, i + 6)
                GoTo EndOfWhile
            End If

            ' Shorter entities are compared on their own length so text following them does not
            ' spoil the match.
            If StrComp(Mid(ThisString, i, 5), "&amp;", CompareMethod.Text) = 0 Then
                ThisString = Left(ThisString, i - 1) & "&" & _
                    Mid(ThisString, i + 5)
                GoTo EndOfWhile
            End If

            If StrComp(Mid(ThisString, i, 4), "&lt;", CompareMethod.Text) = 0 Then
                ThisString = Left(ThisString, i - 1) & "<" & _
                    Mid(ThisString, i + 4)
                GoTo EndOfWhile
            End If

            If StrComp(Mid(ThisString, i, 4), "&gt;", CompareMethod.Text) = 0 Then
                ThisString = Left(ThisString, i - 1) & ">" & _
                    Mid(ThisString, i + 4)
                GoTo EndOfWhile
            End If

' An ampersand that starts no known entity, such as a numeric reference "&#233;" written by
' HTMLEncode, is left as it is and the next pass searches past it.
EndOfWhile:
        End While

        Return (ThisString)
    End Function

#End Region

#Region "XML Deserialization of collections and non-collections "

    ''' <summary>
    ''' Perform deserialization on business object collections
    ''' </summary>
    Private Sub Deserialize(ByVal Element As XmlElement, ByRef col As BusinessObjectCollection)
        Dim n As XmlNode
        Dim bo As BusinessObject
        Dim el As XmlElement
        Dim fv As FieldValues

        If col Is Nothing Then
            col = CType(Me.GetType().Assembly.CreateInstance(Me.GetType().FullName), BusinessObjectCollection)
        End If
        ' Every child node is cast to XmlElement, so the element must hold only element children;
        ' items are recognised by tag name and a DeletedItems child is read separately.
        For Each n In Element.ChildNodes
            el = CType(n, XmlElement)

            'capture the objects
            If el.Name = col.GetType().GetDefaultMembers()(0).ReflectedType.GetProperties()(0).GetGetMethod.ReturnType.Name Then
                bo = CType(Activator.CreateInstance(col.GetType().GetDefaultMembers()(0).ReflectedType.GetProperties()(0).GetGetMethod.ReturnType), BusinessObject)
                Deserialize(el, bo)
                col.Add(bo)
            Else
                'capture any deleted items
                If el.Name = "DeletedItems" Then
                    ' DeletedItems is created on demand and appended to, so entries already in the
                    ' list are kept; each child becomes a FieldValues read by the overload below,
                    ' and other tags are ignored.
                    If col.DeletedItems Is Nothing Then
                        col.DeletedItems = New ArrayList()
                    End If
                    For Each n1 As XmlElement In el.ChildNodes
                        fv = New FieldValues()
                        Deserialize(n1, fv)
                        col.DeletedItems.Add(fv)
                    Next
                End If
            End If
        Next
    End Sub

    Private Sub Deserialize(ByVal Element As XmlElement, ByVal fv As FieldValues)
        Dim i As Integer
        Dim el As XmlElement
        Dim fvx As FieldValue

        ' An empty list gets one new FieldValue per child element; a list that already has entries
        ' is updated in place, matching children to entries by PropertyName and skipping children
        ' whose name matches none.
        If fv.Count = 0 Then
            For Each el In Element.ChildNodes
                fvx = New FieldValue()
                Deserialize(el, fvx)
                fv.Add(fvx)
            Next
        Else
            For Each el In Element.ChildNodes
                ' Read once per child, through its child element: each GetElementsByTagName list stays a listener of
                ' the document, so calling it per pair made a long collection's reading grow with its square.
                Dim propertyName As String = el.Item("PropertyName").InnerText
                Dim j As Integer
                For j = 0 To fv.Count - 1
                    ' Every entry with that PropertyName is updated, so duplicate entries all
                    ' receive the same child's values.
                    If fv(j).PropertyName = propertyName Then
                        Deserialize(el, fv(j))
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub Deserialize(ByVal Element As XmlElement, ByVal obj As Rule)
        Deserialize(Element, GetPropertyInfoArray(obj), obj)
    End Sub

    Private Sub Deserialize(ByVal Element As XmlElement, ByVal BRules As Rules)
        Dim r As Rule
        Dim el As XmlElement
        Dim e As IEnumerator

        ' Rules are appended in document order to whatever BRules already holds; each child is
        ' cast directly and so must be an element.
        e = Element.ChildNodes.GetEnumerator
        While e.MoveNext
            el = CType(e.Current, XmlElement)
            r = New Rule()
            Deserialize(el, r)
            BRules.Add(r)
        End While
    End Sub

    Private Sub Deserialize(ByVal Element As XmlElement, ByVal obj As FieldValue)
        Deserialize(Element, GetPropertyInfoArray(obj), obj)
    End Sub

    Private Sub Deserialize(ByVal Element As XmlElement, ByVal obj As BusinessObject)
        Deserialize(Element, GetPropertyInfoArray(obj), obj)
    End Sub

    ''' <summary>
    ''' For each child element the writable properties are scanned and the first whose name or whose
    ''' type name equals the tag is filled, then the scan stops; matching by type name finds nested
    ''' objects and collections, which Serialize writes under their type name.
    ''' </summary>
    Private Sub Deserialize(ByVal Element As XmlElement, ByVal oPropertyInfo() As _
                            System.Reflection.PropertyInfo, ByRef obj As Object)


        Dim el As XmlElement
        Dim i As Integer
        Dim _e As Exception
        Dim _sb As System.Text.StringBuilder
        Dim e As IEnumerator
        Dim col As BusinessObjectCollection

        Try
            e = Element.ChildNodes.GetEnumerator()
            While e.MoveNext()
                el = CType(e.Current, XmlElement)

                For i = 0 To oPropertyInfo.Length - 1
                    If oPropertyInfo(i).CanWrite Then
                        If oPropertyInfo(i).PropertyType.Name = el.Name OrElse oPropertyInfo(i).Name = el.Name Then
                            ' A nested BusinessObject or collection property still holding Nothing
                            ' is created first, by full type name from its own assembly, so the
                            ' recursive reads below have an instance to fill; only types deriving
                            ' directly from those two bases are created.
                            If oPropertyInfo(i).GetValue(obj, Nothing) Is Nothing Then
                                If oPropertyInfo(i).PropertyType.BaseType Is GetType(BusinessObjectCollection) OrElse oPropertyInfo(i).PropertyType.BaseType Is GetType(BusinessObject) Then
                                    oPropertyInfo(i).SetValue(obj, oPropertyInfo(i).PropertyType.Assembly.CreateInstance(oPropertyInfo(i).PropertyType.FullName), Nothing)
                                End If
                            End If
                            ' The branch is chosen by the runtime type of the property's current
                            ' value, not its declared type; a property holding Nothing skips the
                            ' typed branches and reaches Convert.ChangeType at the end.
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is String Then
                                oPropertyInfo(i).SetValue(obj, _
                                                          New String(el.InnerText), Nothing)
                                Exit For
                            End If
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is Boolean Then
                                ' Only the exact text "True" sets True; "true", "1" or an empty
                                ' element all give False.
                                oPropertyInfo(i).SetValue(obj, _
                                                          IIf(el.InnerText = "True", True, False), Nothing)
                                Exit For
                            End If
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is Date Then
                                ' The text is converted with the current culture, the same culture
                                ' Date.ToString used in Serialize, so both ends must share culture
                                ' settings for dates to round-trip.
                                oPropertyInfo(i).SetValue(obj, _
                                                          CType(el.InnerText, Date), Nothing)
                                Exit For
                            End If
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is Decimal Then
                                oPropertyInfo(i).SetValue(obj, _
                                                          CType(el.InnerText, Decimal), Nothing)
                                Exit For
                            End If

                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is FieldValues Then
                                ' The FieldValues are reached through obj's own FieldValues member
                                ' by late binding rather than through the matched property, and
                                ' are filled by the list overload above.
                                Deserialize(el, CType(obj.FieldValues, FieldValues))
                                Exit For
                            End If
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is BusinessObject Then
                                Deserialize(el, CType(oPropertyInfo(i).GetValue(obj, Nothing), BusinessObject))
                                Exit For
                            End If
                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is BusinessObjectCollection Then
                                col = CType(oPropertyInfo(i).GetValue(obj, Nothing), BusinessObjectCollection)
                                Deserialize(el, col)
                                Exit For
                            End If

                            If TypeOf oPropertyInfo(i).GetValue(obj, Nothing) Is Rule.LevelTypeEnum Then
                                ' Levels travel as integer text: "2" is parsed to 2 and cast to
                                ' the LevelTypeEnum member with that value.
                                oPropertyInfo(i).SetValue(obj, CType(CType(el.InnerText, Integer), Rule.LevelTypeEnum), Nothing)
                                Exit For
                            End If

                            ' Everything else is converted from the element text to the declared
                            ' property type, e.g. "15" into an Integer property gives 15; text
                            ' that cannot be converted raises an error handled below.
                            oPropertyInfo(i).SetValue(obj, _
                                                      Convert.ChangeType(el.InnerText, oPropertyInfo(i).PropertyType), Nothing)
                            Exit For
                        End If
                    End If
                Next
            End While
        Catch ex As Exception
            ' Any failure is rethrown as a plain Exception carrying the type name and the original
            ' message; a failure in a nested object is wrapped again at each level, so prefixes
            ' stack from the outermost type inward.
            _e = ex
            _sb = New System.Text.StringBuilder()
            _sb.Append("Error encountered while deserializing ")
            _sb.Append(obj.GetType().Name)
            _sb.Append(" : ")
            _sb.Append(_e.Message)
            Throw (New Exception(_sb.ToString()))
        End Try
    End Sub

#End Region

#Region "XML Serialization Functions for collections and non-collections"

    Private Function Serialize(ByRef col As BusinessObjectCollection) As XmlElement
        Dim ch As XmlElement
        Dim s As XmlElement
        Dim di As XmlElement
        Dim fv As FieldValues
        Dim i As Integer

        ' Each item is written under its own type name inside an element named after the
        ' collection type, followed by DeletedItems if that list exists; an existing but empty
        ' list still gives an empty DeletedItems element.
        ch = CreateElement(col.GetType().Name)
        For Each obj As BusinessObject In col
            s = Serialize(CType(obj, BusinessObject))
            ch.AppendChild(s)
        Next
        If Not col.DeletedItems Is Nothing Then
            di = CreateElement("DeletedItems")
            For i = 0 To col.DeletedItems.Count - 1
                ' Each deleted entry must be a FieldValues, since the cast fails otherwise.
                fv = CType(col.DeletedItems(i), FieldValues)
                s = Serialize(fv)
                di.AppendChild(s)
            Next
            ch.AppendChild(di)
            di = Nothing
        End If
        Return (ch)
    End Function

    Private Function Serialize(ByRef fv As FieldValues) As XmlElement
        Dim ch As XmlElement
        Dim s As XmlElement
        Dim i As Integer

        ch = CreateElement(fv.GetType().Name)
        For i = 0 To fv.Count - 1
            ' Entries whose original and new values are both Nothing are left out, so only fields
            ' carrying some value are sent.
            If Not (fv(i).OriginalValue Is Nothing) Or Not (fv(i).NewValue Is Nothing) Then
                s = Serialize(CType(fv(i), FieldValue))
                ch.AppendChild(s)
            End If
        Next
        Return (ch)
    End Function

    Private Function Serialize(ByVal Obj As FieldValue) As XmlElement
        Return (Serialize(Obj, GetPropertyInfoArray(Obj)))
    End Function

    Private Function Serialize(ByRef BRules As Rules) As XmlElement
        Dim ch As XmlElement
        Dim s As XmlElement
        Dim i As Integer

        ch = CreateElement(BRules.GetType().Name)
        For i = 0 To BRules.Count - 1
            s = Serialize(CType(BRules(i), Rule))
            ch.AppendChild(s)
        Next
        Return (ch)
    End Function

    Private Function Serialize(ByVal Obj As Rule) As XmlElement
        Return (Serialize(Obj, GetPropertyInfoArray(Obj)))
    End Function

    Private Function Serialize(ByVal Obj As BusinessObject) As XmlElement
        Return (Serialize(Obj, GetPropertyInfoArray(Obj)))
    End Function

    Private Function Serialize(ByVal obj As Object, ByVal oPropertyInfo() As _
                                System.Reflection.PropertyInfo) As XmlElement
        Dim val As Object
        Dim ch As XmlElement, retval As XmlElement
        Dim i As Integer
        Dim sval As String
        Dim ce As XmlElement
        Dim se As XmlElement
        Dim xe As XmlElement
        Dim _e As Exception
        Dim _sb As System.Text.StringBuilder

        Try
            ' Builds one element named after the runtime type, with a child per writable property
            ' that has something to write; read-only properties are never written and so never
            ' read back.
            retval = CreateElement(obj.GetType().Name)
            For i = 0 To oPropertyInfo.Length - 1
                ' only process writable properties
                If oPropertyInfo(i).CanWrite Then
                    val = oPropertyInfo(i).GetValue(obj, Nothing)
                    'Ignore rules collection
                    If Not (TypeOf val Is Rules OrElse TypeOf val Is FieldMappings) Then
                        If TypeOf val Is String Then
                            ' An empty string writes no element, so when read back that property
                            ' keeps whatever value the receiving instance already holds.
                            If val.Length > 0 Then
                                sval = CType(val, String)
                                ce = CreateElement(oPropertyInfo(i).Name, sval)
                            End If
                        ElseIf TypeOf val Is Boolean Then
                            If Not val Is Nothing Then
                                sval = CType(IIf(val = True, "True", "False"), String)
                                ce = CreateElement(oPropertyInfo(i).Name, sval)
                            End If
                        ElseIf TypeOf val Is Date Then
                            If Not val Is Nothing Then
                                Dim d As Date = CType(val, Date)
                                ' ToString uses the current culture's general format, which
                                ' Deserialize parses back with the same culture.
                                sval = d.ToString()
                                ce = CreateElement(oPropertyInfo(i).Name, sval)
                            End If
                        ElseIf TypeOf val Is FieldValues Then
                            ' Nested lists, objects and collections are appended under their type
                            ' names rather than the property name, which is why Deserialize also
                            ' matches on property type name.
                            se = Serialize(CType(val, FieldValues))
                            retval.AppendChild(se)
                        ElseIf TypeOf val Is BusinessObject Then
                            xe = Serialize(CType(val, BusinessObject))
                            retval.AppendChild(xe)
                        ElseIf TypeOf val Is BusinessObjectCollection Then
                            xe = Serialize(CType(val, BusinessObjectCollection))
                            retval.AppendChild(xe)
                        ElseIf TypeOf val Is Object Then
                            If Not val Is Nothing Then
                                ' Remaining values, such as numbers, are turned into text by
                                ' CType; an Integer 0 becomes "0" and is still written, since only
                                ' empty text is omitted.
                                sval = CType(val, String)
                            Else
                                sval = ""
                            End If
                            ce = CreateElement(oPropertyInfo(i).Name, sval)
                        ElseIf val > 0 Then
                            sval = New String(val)
                            ce = CreateElement(oPropertyInfo(i).Name, sval)
                        Else
                            'Don't do anything with empty values
                        End If
                        ' ce is reset after each append so an element built for one property is
                        ' never appended again for a later property that builds none.
                        If Not ce Is Nothing Then
                            retval.AppendChild(ce)
                            ce = Nothing
                        End If
                    End If
                End If
            Next
            Return (retval)
        Catch ex As Exception
            _e = ex
            _sb = New System.Text.StringBuilder()
            _sb.Append("Error encountered while serializing ")
            _sb.Append(obj.GetType().Name)
            _sb.Append(" : ")
            _sb.Append(_e.Message)
            ' As when reading, the original message is kept behind a prefix naming the type, and
            ' nested failures stack their prefixes.
            Throw (New System.Exception(_sb.ToString()))
        End Try
    End Function

    Private Function CreateElement(ByVal name As String, Optional ByVal val As String = "") As XmlElement
        Dim retval As XmlElement
        retval = mxmlDoc.CreateElement(name)
        ' With empty text the element is left empty, written as "<Name />", rather than getting an
        ' empty text node.
        If val.Length > 0 Then
            retval.InnerText = val
        End If
        Return (retval)
    End Function

    ''' <summary>
    ''' Perform checks and return exception if error is encountered
    ''' </summary>
    Private Sub CheckForException(ByVal XML As String)
        ' The raw text is searched first so that replies without the word ERROR are not parsed
        ' here.
        If XML.IndexOf(_ERROR) > 0 Then
            Dim doc As New XmlDocument()
            Dim el As XmlElement
            doc.XmlResolver = Nothing
            doc.LoadXml(XML)
            If doc.GetElementsByTagName(_ERROR).Count Then
                el = CType(doc.GetElementsByTagName(_ERROR).Item(0), XmlElement)
                If el.GetAttribute("Type").StartsWith("DRALENIA.") Then
                    Dim x As New BusinessObjectException()
                    ' The ERROR element is detached before reading so the rules overload, which
                    ' turns every child into a Rule, sees only Rule elements.
                    doc.DocumentElement.RemoveChild(el)
                    XML = doc.OuterXml
                    ' The first Rules element is the one toXML appended the ERROR into; the
                    ' rebuilt exception carries those rules as BrokenRules.
                    el = CType(doc.GetElementsByTagName("Rules").Item(0), XmlElement)
                    x.BrokenRules = New Rules()
                    Deserialize(el, x.BrokenRules)
                    Throw (x)
                Else
                    Dim x As Exception
                    x = New System.ApplicationException(el.InnerText)
                    Throw (x)
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes one CSV row with no header: each writable property except Rules, FieldMappings and
    ''' FieldValues gives one double-quoted field, in property order, and the row ends with CRLF.
    ''' </summary>
    Public Function toCSV(ByVal Obj As BusinessObject) As String
        Dim _return As Text.StringBuilder
        Dim i As Integer
        Dim val As Object
        Dim oPropertyInfo() As System.Reflection.PropertyInfo
        Dim sval As String

        _return = New Text.StringBuilder()

        oPropertyInfo = GetPropertyInfoArray(Obj)
        For i = 0 To oPropertyInfo.Length - 1
            sval = ""
            If oPropertyInfo(i).CanWrite Then
                val = oPropertyInfo(i).GetValue(Obj, Nothing)
                If Not (TypeOf val Is Rules OrElse TypeOf val Is FieldMappings OrElse _
                        TypeOf val Is FieldValues) Then
                    If TypeOf val Is String Then
                        If val.Length > 0 Then
                            sval = CType(val, String)
                        End If
                    ElseIf TypeOf val Is Boolean Then
                        If Not val Is Nothing Then
                            sval = CType(IIf(val = True, "True", "False"), String)
                        End If
                    ElseIf TypeOf val Is Date Then
                        ' Date.MinValue counts as no date and leaves the field empty.
                        If Not val Is Nothing AndAlso val <> Date.MinValue Then
                            Dim d As Date = CType(val, Date)
                            ' A value whose short time reads "12:00 AM" is treated as date-only
                            ' and written as two-digit day, abbreviated month and four-digit year,
                            ' a test that depends on the current culture's time format; other
                            ' values use the FormatMask of the mapping named after the property.
                            If d.ToShortTimeString = "12:00 AM" Then
                                d = CType(val, Date)
                                sval = d.ToString("dd-MMM-yyyy")
                            Else
                                d = CType(val, Date)
                                sval = d.ToString(Obj.FieldMappings(oPropertyInfo(i).Name).FormatMask)
                            End If
                        End If
                    ElseIf TypeOf val Is Decimal Then
                        ' A zero decimal is written as an empty field, so zero and no value look
                        ' the same in the row.
                        If Not val Is Nothing AndAlso val <> 0 Then
                            sval = CType(val, String)
                        Else
                            sval = ""
                        End If
                    ElseIf TypeOf val Is [Object] Then
                        If Not val Is Nothing Then
                            sval = CType(val, String)
                        Else
                            sval = ""
                        End If
                    ElseIf val > 0 Then
                        sval = New String(val)
                    End If
                    _return.Append("""")
                    ' Text is trimmed and inner quotes doubled, so He said "hi" becomes "He said
                    ' ""hi""" in the row.
                    _return.Append(sval.Trim().Replace("""", """"""))
                    _return.Append("""")
                    _return.Append(",")
                End If
            End If
        Next 'property
        With _return
            ' Shortening by one removes the trailing comma; at least one field must have been
            ' written, since an empty builder cannot be shortened.
            .Length -= 1
            _return.Append(vbCrLf)
        End With
        Return (_return.ToString())
    End Function

    Public Function toCSV(ByRef col As BusinessObjectCollection) As String
        Dim _return As Text.StringBuilder
        _return = New Text.StringBuilder()
        ' One row per item in collection order; an empty collection gives an empty string.
        For Each obj As BusinessObject In col
            _return.Append(toCSV(obj))
        Next
        Return (_return.ToString())
    End Function

End Class


End Namespace
