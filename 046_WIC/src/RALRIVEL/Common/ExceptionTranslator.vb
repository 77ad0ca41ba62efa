' Carries an exception as BinaryFormatter bytes in mData and moves it through XML as an ERROR
' element holding Type, Assembly and Base64 Data attributes, with the message as its text. The
' private Exception property serializes on set and deserializes a fresh object on each get, while
' ExceptionXml runs WriteXml and ReadXml over strings. Conversion operators and the constructors
' route through these members. CheckForException lets a caller test a returned XML string and,
' when it holds an ERROR element, throw the rebuilt exception wrapped in a new one.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Reflection

Namespace WIC.Common
Public Class ExceptionTranslator
    Implements System.Xml.Serialization.IXmlSerializable
    Implements IDisposable

    ''' <summary>
    ''' The same names are used when writing, reading and testing XML strings, so they must stay in
    ''' step.
    ''' </summary>
    Private Class Elements
        Public Const RootElement As String = "ERROR"
        Public Const TypeAttribute As String = "Type"
        Public Const AssemblyAttribute As String = "Assembly"
        Public Const DataAttribute As String = "Data"
    End Class

    ''' <summary>
    ''' The only state; Nothing or an empty array means no exception is held.
    ''' </summary>
    Private mData() As Byte

    ''' <summary>
    ''' The getter returns a new deserialized instance on every call, or Nothing when mData is
    ''' empty; the setter clears mData before serializing, so a value that cannot be serialized
    ''' leaves mData as Nothing.
    ''' </summary>
    Private Property Exception() As Exception
        Get
            Dim b4 As BinaryFormatter = Nothing
            Dim e4 As Exception = Nothing
            Try
                If mData IsNot Nothing AndAlso mData.Length > 0 Then
                    b4 = New BinaryFormatter
                    Using ms4 As New System.IO.MemoryStream(mData)
                        e4 = b4.Deserialize(ms4)
                    End Using
                End If
            Finally
                b4 = Nothing
            End Try
            Return e4
        End Get
        Set(ByVal value As Exception)
            Dim b4 As BinaryFormatter = Nothing
            Try
                If mData IsNot Nothing Then
                    mData = Nothing
                    mData = Nothing
                End If
                b4 = New BinaryFormatter
                Using ms4 As New System.IO.MemoryStream
                    b4.Serialize(ms4, value)
                    mData = ms4.ToArray
                End Using
            Finally
                b4 = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The XmlWriter is disposed before s1.ToString is read so its buffered output reaches the
    ''' StringWriter; the setter needs non-Nothing XML, because StringReader rejects Nothing.
    ''' </summary>
    Public Property ExceptionXml() As String
        Get
            Dim result As String = Nothing
            Using s1 As New System.IO.StringWriter
                Using x1 As System.Xml.XmlWriter = Xml.XmlWriter.Create(s1)
                    WriteXml(x1)
                End Using
                result = s1.ToString
            End Using
            Return result
        End Get
        Set(ByVal value As String)
            Using s1 As New StringReader(value)
                Using x1 As System.Xml.XmlReader = Xml.XmlReader.Create(s1)
                    ReadXml(x1)
                End Using
            End Using
        End Set
    End Property

    ''' <summary>
    ''' Exception to translator needs an explicit CType, while translator to Exception is implicit,
    ''' as used in CheckForException.
    ''' </summary>
    Public Shared Narrowing Operator CType(ByVal ex As Exception) As ExceptionTranslator
        Return New ExceptionTranslator(ex)
    End Operator

    Public Shared Widening Operator CType(ByVal ew As ExceptionTranslator) As Exception
        Return ew.Exception
    End Operator

    Public Sub New()
    End Sub

    Public Sub New(ByVal ex As Exception)
        Exception = ex
    End Sub

    Public Sub New(ByVal Xml As String)
        ExceptionXml = Xml
    End Sub

#Region " IXmlSerializable Members "
    Public Function GetSchema() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return Nothing
    End Function

    ''' <summary>
    ''' Clears mData, loads the whole reader into a document and uses only the first ERROR element;
    ''' a Data attribute is Base64-decoded straight into mData, otherwise the document text goes to
    ''' Translator.fromXML with a new Exception that is then stored through the setter. With no
    ''' ERROR element, mData stays Nothing.
    ''' </summary>
    Public Sub ReadXml(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        Dim x1 As Xml.XmlDocument = Nothing
        Dim nodes As Xml.XmlNodeList = Nothing
        Dim n1 As Xml.XmlNode = Nothing
        Dim a1 As Xml.XmlAttribute = Nothing
        Dim t1 As DRALENIA.BPDS.DataAccess.Translator = Nothing
        Try
            If mData IsNot Nothing Then
                mData = Nothing
                mData = Nothing
            End If
            x1 = New Xml.XmlDocument
            x1.Load(reader)
            nodes = x1.GetElementsByTagName(Elements.RootElement)
            If nodes IsNot Nothing AndAlso nodes.Count > 0 Then
                n1 = nodes(0)
                a1 = n1.Attributes.GetNamedItem(Elements.DataAttribute)
                If a1 IsNot Nothing Then
                    mData = Convert.FromBase64String(a1.Value)
                Else
                    Using s1 As New StringWriter
                        Dim ex As New Exception
                        x1.Save(s1)
                        t1 = New DRALENIA.BPDS.DataAccess.Translator

                        t1.fromXML(s1.ToString, CObj(ex))
                        Exception = ex
                    End Using
                End If
            End If
        Finally
            x1 = Nothing
            nodes = Nothing
            t1 = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes nothing when no bytes are held; Type gets the full name and Assembly the
    ''' assembly-qualified name, and ReadXml reads back only the Data attribute.
    ''' </summary>
    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
        Dim e4 As Exception = Nothing
        Dim x1 As Xml.XmlDocument = Nothing
        Dim root As Xml.XmlElement = Nothing
        Dim TypeAttribute As Xml.XmlAttribute = Nothing
        Dim AssemblyAttribute As Xml.XmlAttribute = Nothing
        Dim DataAttribute As Xml.XmlAttribute = Nothing
        Try
            If mData IsNot Nothing AndAlso mData.Length > 0 Then
                e4 = Exception
                x1 = New Xml.XmlDocument
                TypeAttribute = x1.CreateAttribute(Elements.TypeAttribute)
                TypeAttribute.Value = e4.GetType.FullName
                AssemblyAttribute = x1.CreateAttribute(Elements.AssemblyAttribute)
                AssemblyAttribute.Value = e4.GetType.AssemblyQualifiedName
                DataAttribute = x1.CreateAttribute(Elements.DataAttribute)
                DataAttribute.Value = Convert.ToBase64String(mData)

                root = x1.CreateNode(Xml.XmlNodeType.Element, Elements.RootElement, Nothing)
                root.InnerText = e4.Message 'soley here for eyebal pleasure to see the error message if taking a look at the XML 
                root.Attributes.Append(TypeAttribute)
                root.Attributes.Append(AssemblyAttribute)
                root.Attributes.Append(DataAttribute)
                x1.AppendChild(root)

                x1.WriteTo(writer)
            End If
        Finally
            e4 = Nothing
            x1 = Nothing
            root = Nothing
            TypeAttribute = Nothing
            AssemblyAttribute = Nothing
            DataAttribute = Nothing
        End Try
    End Sub
#End Region

    Public Function ContainsException() As Boolean
        If mData IsNot Nothing AndAlso mData.Length > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' se must not be Nothing, because its instance method is called directly.
    ''' </summary>
    Public Shared Function ObjectContainsException(ByVal se As ExceptionTranslator) As Boolean
        Return se.ContainsException
    End Function

    ''' <summary>
    ''' Loose test on the raw string: any "&lt;ERROR" text matches, so "&lt;ERRORS&gt;" also counts.
    ''' </summary>
    Public Shared Function ObjectContainsException(ByVal Xml As String) As Boolean
        If String.IsNullOrEmpty(Xml) = False AndAlso Xml.IndexOf("<" & Elements.RootElement) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetXML() As String
        Return ExceptionXml
    End Function

    ''' <summary>
    ''' Matches "&lt;ERROR Type", the start WriteXml produces because the Type attribute is appended
    ''' first, which rules out tags such as "&lt;ERRORS&gt;".
    ''' </summary>
    Private Shared Function ObjectContainsException_StricterCheck(ByVal Xml As String) As Boolean
        If String.IsNullOrEmpty(Xml) = False AndAlso Xml.IndexOf("<" & Elements.RootElement & " " & Elements.TypeAttribute) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Does nothing unless the stricter check matches; otherwise it rebuilds the exception from the
    ''' XML and throws a new one with a "Web Service Error: " prefix and the rebuilt exception as
    ''' its inner exception.
    ''' </summary>
    Public Shared Sub CheckForException(ByVal xml As String)
        If ObjectContainsException_StricterCheck(xml) Then
            Dim et As New ExceptionTranslator(xml)
            Dim e As Exception = et
            Throw New Exception("Web Service Error: " & e.Message, e)
        End If

    End Sub

    ''' <summary>
    ''' Looks up the non-public InternalPreserveStackTrace method by reflection and invokes it on
    ''' the freshly deserialized exception when it exists; when it does not, the exception is thrown
    ''' without that step.
    ''' </summary>
    Public Sub ThrowWithStackTrace()
        Dim e As Exception = Exception
        Dim mi As Reflection.MethodInfo = e.GetType().GetMethod("InternalPreserveStackTrace", BindingFlags.Instance Or BindingFlags.NonPublic)
        If mi IsNot Nothing Then
            mi.Invoke(e, Nothing)
        End If
        Throw e
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Releases mData only on the first call; afterwards ContainsException returns False, and
        ' the disposing flag is not consulted.
        If Not Me.disposedValue Then
            If mData IsNot Nothing Then
                mData = Nothing
            End If
            mData = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
