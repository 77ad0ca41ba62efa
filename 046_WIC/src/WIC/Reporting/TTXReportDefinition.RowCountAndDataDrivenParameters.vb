Namespace WIC.Reporting

    Partial Public Class TTXReportDefinition

        ''' <summary>
        ''' The number of rows the report prints: the rows of the first table of a DataSet, the rows
        ''' of a DataTable or the items of a list; 0 without data.
        ''' </summary>
        Public ReadOnly Property RowCount() As Integer
            Get
                If TypeOf Data Is DataSet Then
                    Dim ds As DataSet = CType(Data, DataSet)
                    If ds.Tables.Count = 0 Then Return 0
                    Return ds.Tables(0).Rows.Count
                ElseIf TypeOf Data Is DataTable Then
                    Return CType(Data, DataTable).Rows.Count
                ElseIf TypeOf Data Is ICollection Then
                    Return CType(Data, ICollection).Count
                End If
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' The parameters of a report printed from its data table (also written to a spreadsheet):
        ''' the default ones, RPTID, RPTHEADING, RPTNAME, RPTPERIOD and USERNAME, and RPTSUBNAME when
        ''' includeSubName is set.
        ''' </summary>
        Public Function GetDataDrivenCrystalParameters(ByVal includeSubName As Boolean) As List(Of ReportParameter)
            Return GetDefaultCrystalParameters(includeSubName)
        End Function

        ''' <summary>
        ''' Exchanges the period and the sub-title, for a spreadsheet whose second heading line shows
        ''' the period and whose third the sub-title.
        ''' </summary>
        Public Sub SwapPeriodAndSubName()
            Dim period As String = Me.Period
            Me.Period = Me.SubName
            Me.SubName = period
        End Sub

    End Class

End Namespace
