Namespace WIC.Reporting

    ''' <summary>
    ''' What a business manager hands back for a report: the report file name, the rows (kept as
    ''' the XML text and schema of a DataSet, so they travel as text) and the report parameters (as text too).
    ''' </summary>
    <Serializable()> _
    Public Class ReportData

        Private mReportName As String
        Private mXMLText As String = String.Empty
        Private mXMLSchema As String = String.Empty
        Private mReportParameters As ReportParameter() = New ReportParameter() {}

        Public Property ReportName() As String
            Get
                Return mReportName
            End Get
            Set(ByVal value As String)
                mReportName = value
            End Set
        End Property

        ''' <summary>The rows, as DataSet.GetXml gives them.</summary>
        Public Property XMLText() As String
            Get
                Return mXMLText
            End Get
            Set(ByVal value As String)
                mXMLText = value
            End Set
        End Property

        ''' <summary>The tables and columns, as DataSet.GetXmlSchema gives them.</summary>
        Public Property XMLSchema() As String
            Get
                Return mXMLSchema
            End Get
            Set(ByVal value As String)
                mXMLSchema = value
            End Set
        End Property

        Public Sub SetReportData(ByVal Data As DataSet)
            If Data Is Nothing Then
                mXMLText = String.Empty
                mXMLSchema = String.Empty
            Else
                mXMLText = Data.GetXml()
                mXMLSchema = Data.GetXmlSchema()
            End If
        End Sub

        ''' <summary>A new DataSet with the tables and rows that SetReportData was given.</summary>
        Public Function GetReportData() As DataSet
            Dim Data As New DataSet
            If Not String.IsNullOrEmpty(mXMLSchema) Then
                Using reader As New System.IO.StringReader(mXMLSchema)
                    Data.ReadXmlSchema(reader)
                End Using
            End If
            If Not String.IsNullOrEmpty(mXMLText) Then
                Using reader As New System.IO.StringReader(mXMLText)
                    Data.ReadXml(reader)
                End Using
            End If
            Return Data
        End Function

        Public Sub SetReportParameters(ByVal Parameters As IReportParameter())
            If Parameters Is Nothing Then
                mReportParameters = New ReportParameter() {}
            Else
                mReportParameters = Array.ConvertAll(Parameters, Function(p As IReportParameter) DirectCast(p, ReportParameter))
            End If
        End Sub

        Public Function GetReportParameters() As ReportParameter()
            Return mReportParameters
        End Function

        ''' <summary>The report parameters (names and values) as XML text, so that they travel with the rows from the
        ''' web services to the window that prints the report.</summary>
        Public Property XMLParameters() As String
            Get
                Using writer As New System.IO.StringWriter()
                    Call New System.Xml.Serialization.XmlSerializer(GetType(ReportParameter())).Serialize(writer, mReportParameters)
                    Return writer.ToString()
                End Using
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then Return
                Using reader As New System.IO.StringReader(value)
                    mReportParameters = CType(New System.Xml.Serialization.XmlSerializer(GetType(ReportParameter())).Deserialize(reader), ReportParameter())
                End Using
            End Set
        End Property

    End Class

End Namespace
