Namespace WIC.Reporting

    ''' <summary>
    ''' A subreport inside a report: its name in the report file, its data and parameters, and the
    ''' mapping of its data to the subreport's TTX table.
    ''' </summary>
    Public Class SubReportDefinition

        Private mSubReportName As String
        Private mData As Object
        Private mParameters As IReportParameter()
        Private mTTXTableMapping As TTXTableMapping

        Public Property SubReportName() As String
            Get
                Return mSubReportName
            End Get
            Set(ByVal value As String)
                mSubReportName = value
            End Set
        End Property

        Public Property Data() As Object
            Get
                Return mData
            End Get
            Set(ByVal value As Object)
                mData = value
            End Set
        End Property

        Public Property Parameters() As IReportParameter()
            Get
                Return mParameters
            End Get
            Set(ByVal value As IReportParameter())
                mParameters = value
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

    End Class

End Namespace
