Namespace WIC.Reporting

    ''' <summary>
    ''' The title block and output choices of a report, as the report windows (ReportManager,
    ''' ExportToExcel) read them: the report ID, the user who runs it, the state (heading) name,
    ''' the sub-title and period shown under the title, the file it is written to, where it goes,
    ''' its page orientation, and whether a progress dialog is shown while a workbook is written.
    ''' </summary>
    Partial Public Class TTXReportDefinition

        Private mID As String
        Private mUserName As String
        Private mStateName As String
        Private mSubName As String
        Private mPeriod As String
        Private mOutputPath As String
        Private mOutputDestination As OutputDestination
        Private mPaperOrientation As PaperOrientation = PaperOrientation.Default
        Private mShowProgressDialog As Boolean = True

        Public Property ID() As String
            Get
                Return mID
            End Get
            Set(ByVal value As String)
                mID = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return mUserName
            End Get
            Set(ByVal value As String)
                mUserName = value
            End Set
        End Property

        Public Property StateName() As String
            Get
                Return mStateName
            End Get
            Set(ByVal value As String)
                mStateName = value
            End Set
        End Property

        Public Property SubName() As String
            Get
                Return mSubName
            End Get
            Set(ByVal value As String)
                mSubName = value
            End Set
        End Property

        Public Property Period() As String
            Get
                Return mPeriod
            End Get
            Set(ByVal value As String)
                mPeriod = value
            End Set
        End Property

        Public Property OutputPath() As String
            Get
                Return mOutputPath
            End Get
            Set(ByVal value As String)
                mOutputPath = value
            End Set
        End Property

        Public Property OutputDestination() As OutputDestination
            Get
                Return mOutputDestination
            End Get
            Set(ByVal value As OutputDestination)
                mOutputDestination = value
            End Set
        End Property

        Public Property PaperOrientation() As PaperOrientation
            Get
                Return mPaperOrientation
            End Get
            Set(ByVal value As PaperOrientation)
                mPaperOrientation = value
            End Set
        End Property

        Public Property ShowProgressDialog() As Boolean
            Get
                Return mShowProgressDialog
            End Get
            Set(ByVal value As Boolean)
                mShowProgressDialog = value
            End Set
        End Property

        ''' <summary>The number of fields in the table mapping; 0 without one.</summary>
        Public ReadOnly Property FieldMappingCount() As Integer
            Get
                If mTTXTableMapping Is Nothing OrElse mTTXTableMapping.TTXFieldMappings Is Nothing Then Return 0
                Return mTTXTableMapping.TTXFieldMappings.Length
            End Get
        End Property

        ''' <summary>The report's columns in the order of its table mapping (the TTX field names), for DBUtil.SetOrdinals.</summary>
        Public Function GetColumnOrdinals() As String()
            If mTTXTableMapping Is Nothing OrElse mTTXTableMapping.TTXFieldMappings Is Nothing Then Return New String() {}
            Return mTTXTableMapping.TTXFieldMappings.Select(Function(field) field.TTXFieldName).ToArray()
        End Function

        ''' <summary>
        ''' The parameters every report takes from its definition: RPTID, RPTHEADING (the state's name), RPTNAME,
        ''' RPTPERIOD and USERNAME, and RPTSUBNAME when includeSubName is set.
        ''' </summary>
        Public Function GetDefaultCrystalParameters(ByVal includeSubName As Boolean) As List(Of ReportParameter)
            Dim parameters As New List(Of ReportParameter)
            parameters.Add(New ReportParameter("RPTID", ID))
            parameters.Add(New ReportParameter("RPTHEADING", StateName))
            parameters.Add(New ReportParameter("RPTNAME", Name))
            parameters.Add(New ReportParameter("RPTPERIOD", Period))
            parameters.Add(New ReportParameter("USERNAME", UserName))
            If includeSubName Then parameters.Add(New ReportParameter("RPTSUBNAME", SubName))
            Return parameters
        End Function

    End Class

End Namespace
