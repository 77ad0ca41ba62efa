Namespace WIC.Reporting

    ''' <summary>
    ''' A report filled from data whose tables and fields are renamed to those of the report's TTX
    ''' definition: Name is the title, ReportPath the report file, Parameters its parameters, Data
    ''' a DataSet or a serializable object (a collection of items), TTXTableMapping the mapping of
    ''' that data to the report's table, SubReportDefinitions its subreports.
    ''' </summary>
    Public Class TTXReportDefinition
        Implements IReportDefinition, IDataDrivenReportDefinition

        Private mName As String
        Private mReportPath As String
        Private mParameters As IReportParameter()
        Private mData As Object
        Private mTTXTableMapping As TTXTableMapping
        Private mSubReportDefinitions As New SubReportDefinitions

        Public Sub New()
        End Sub

        Public Sub New(ByVal Name As String, ByVal ReportPath As String, ByVal Parameters As IReportParameter(), ByVal Data As Object)
            mName = Name
            mReportPath = ReportPath
            mParameters = Parameters
            mData = Data
        End Sub

        Public Property Name() As String Implements IReportDefinition.Name
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Public Property ReportPath() As String Implements IReportDefinition.ReportPath
            Get
                Return mReportPath
            End Get
            Set(ByVal value As String)
                mReportPath = value
            End Set
        End Property

        Public Property Parameters() As IReportParameter() Implements IReportDefinition.Parameters
            Get
                Return mParameters
            End Get
            Set(ByVal value As IReportParameter())
                mParameters = value
            End Set
        End Property

        Public Property SubReportDefinitions() As SubReportDefinitions Implements IReportDefinition.SubReportDefinitions
            Get
                Return mSubReportDefinitions
            End Get
            Set(ByVal value As SubReportDefinitions)
                mSubReportDefinitions = value
            End Set
        End Property

        Public Property Data() As Object Implements IDataDrivenReportDefinition.Data
            Get
                Return mData
            End Get
            Set(ByVal value As Object)
                mData = value
            End Set
        End Property

        Public Property TTXTableMapping() As TTXTableMapping
            Get
                Return mTTXTableMapping
            End Get
            Set(ByVal value As TTXTableMapping)
                mTTXTableMapping = value
            End Set
        End Property

        ''' <summary>
        ''' Data that is not a DataSet is serialized into one, and its table (ClassName) and columns
        ''' (PropertyName) are renamed to the TTX table and field names; a field the data lacks
        ''' gets an empty column, filled from the items' property of that name when they have one. A DataSet, or data without a table mapping, is left as it is.
        ''' </summary>
        Public Overridable Sub InitializeData() Implements IDataDrivenReportDefinition.InitializeData
            If mData Is Nothing OrElse TypeOf mData Is DataSet OrElse mTTXTableMapping Is Nothing Then Return

            Dim ds As DataSet = Object2DataSet(mData)
            Dim table As DataTable = Nothing
            ' A mapping may name the collection itself: its items make the first table.
            Dim className As String = If(mData.GetType().Name = mTTXTableMapping.ClassName AndAlso ds.Tables.Count > 0, ds.Tables(0).TableName, mTTXTableMapping.ClassName)
            If ds.Tables.Contains(className) Then
                table = ds.Tables(className)
                table.TableName = mTTXTableMapping.TTXTableName
            Else
                table = New DataTable(mTTXTableMapping.TTXTableName)
                ds.Tables.Add(table)
            End If
            If Not mTTXTableMapping.TTXFieldMappings Is Nothing Then
                For Each map As TTXFieldMapping In mTTXTableMapping.TTXFieldMappings
                    Dim column As DataColumn = Nothing
                    If Not String.IsNullOrEmpty(map.PropertyName) Then column = table.Columns(map.PropertyName)
                    If column Is Nothing Then
                        If Not table.Columns.Contains(map.TTXFieldName) Then table.Columns.Add(map.TTXFieldName)
                        ' XmlSerializer writes no read-only property (the listing's ...AsString texts): each item gives its value.
                        Dim items As IList = TryCast(mData, IList)
                        Dim prop As System.Reflection.PropertyInfo = If(items Is Nothing OrElse items.Count = 0 OrElse items.Count <> table.Rows.Count OrElse String.IsNullOrEmpty(map.PropertyName), Nothing, items(0).GetType().GetProperty(map.PropertyName))
                        If Not prop Is Nothing Then
                            For i As Integer = 0 To items.Count - 1
                                table.Rows(i)(map.TTXFieldName) = prop.GetValue(items(i), Nothing)
                            Next
                        End If
                    Else
                        column.ColumnName = map.TTXFieldName
                    End If
                Next
            End If
            mData = ds
        End Sub

        ''' <summary>
        ''' A DataSet is returned as is, Nothing gives an empty DataSet; any other object is
        ''' serialized with XmlSerializer and read back, so its tables come from the element names.
        ''' </summary>
        Public Shared Function Object2DataSet(ByVal o As Object) As DataSet
            If TypeOf o Is DataSet Then Return CType(o, DataSet)
            Dim ds As New DataSet
            If Not o Is Nothing Then
                Using s As New System.IO.MemoryStream
                    Dim serializer As New System.Xml.Serialization.XmlSerializer(o.GetType)
                    serializer.Serialize(s, o)
                    s.Position = 0
                    ds.ReadXml(New System.Xml.XmlTextReader(s))
                End Using
            End If
            Return ds
        End Function

    End Class

End Namespace
