' Builds Crystal Reports documents and sends them to a printer, a screen viewer or a file. The
' public CreateReport overloads pick the destination and call a private BuildReport overload,
' which loads the .rpt file and binds data, subreports and parameters. They then apply print
' options, hand the document to a viewer, or export it. Data that is not already a DataSet is
' turned into one through XML serialization in Object2DataSet. Each public overload disposes the
' ReportDocument it builds in a Finally block once output is done.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports WIC.Reporting
Imports WIC.Common
Namespace WIC.Windows.Reporting
Public Class ReportEngine

    Public Sub New()
        ' Intentionally left blank.
    End Sub

    ' Accepts the base output settings and passes them on to the proper overloaded method.
    Public Sub CreateReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal outputSettings As IOutputSettings)
        ' Screen viewer settings are tested first because IScreenViewerSettings carries the
        ' IPrintSettings members, so a viewer settings object would otherwise match the print
        ' branch. Settings that match none of the three interfaces produce no output and no error.
        If TypeOf outputSettings Is IScreenViewerSettings Then
            CreateReport(reportDefinition, CType(outputSettings, IScreenViewerSettings))
        ElseIf TypeOf outputSettings Is IPrintSettings Then
            CreateReport(reportDefinition, CType(outputSettings, IPrintSettings))
        ElseIf TypeOf outputSettings Is IFileOutputSettings Then
            CreateReport(reportDefinition, CType(outputSettings, IFileOutputSettings))
        End If
    End Sub

    Public Sub CreateReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal printSettings As IPrintSettings)
        ' This first document only gives the Finally block something to dispose. BuildReport's
        ' result replaces it, and whichever document report points to at the end is disposed.
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Try
            report = BuildReport(reportDefinition)
            ' The WIC enum values reach Crystal's print options by numeric value, so both enums
            ' must keep matching numbers.
            report.PrintOptions.PrinterDuplex = printSettings.DuplexSetting
            report.PrintOptions.PaperOrientation = printSettings.PaperOrientation
            report.PrintOptions.PrinterName = printSettings.PrinterName
            Dim sPaper As New Drawing.Printing.PaperSource
            ' Tray is turned into text here and back into a number inside GetSelectedPaperSource,
            ' which picks the matching paper source of the chosen printer.
            sPaper = Me.GetSelectedPaperSource(printSettings.Tray.ToString, printSettings.PrinterName)
            report.PrintOptions.CustomPaperSource = sPaper
            ' A start and end page of 0 print the whole report.
            report.PrintToPrinter(printSettings.Copies, printSettings.Collate, 0, 0)
        Catch e As Exception
            Throw e
        Finally
            report.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the paper source whose RawKind equals the given number among the named printer's
    ''' PaperSources. For example, paper "7" becomes 7.0 and matches a source with RawKind 7. If
    ''' several sources match, the last one wins. If none matches, a new PaperSource with default
    ''' values is returned. Any failure, such as text that is not a number, is rethrown as a plain
    ''' Exception that carries only the original message plus a newline.
    ''' </summary>
    Private Function GetSelectedPaperSource(ByVal paper As String, ByVal PrinterName As String) As System.Drawing.Printing.PaperSource
        Dim selPaper As New System.Drawing.Printing.PaperSource()
        Try
            Dim settings As New System.Drawing.Printing.PrinterSettings()
            settings.PrinterName = PrinterName
            For Each PS As System.Drawing.Printing.PaperSource In settings.PaperSources
                If PS.RawKind = CDbl(paper) Then
                    selPaper = PS
                End If
            Next PS
            Return selPaper
        Catch ex As Exception
            Throw New Exception(ex.Message + vbNewLine)
        End Try
    End Function

    Public Sub CreateReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal viewerSettings As IScreenViewerSettings)
        ' The caller's Viewer is replaced by a new default viewer form. That form is disposed once
        ' the overload below returns, so the viewer must be finished with the report by then.
        viewerSettings.Viewer = New frmDefaultReportViewer()
        CreateReport(reportDefinition, viewerSettings, True)
        viewerSettings.Viewer.Dispose()
    End Sub

    Public Sub CreateReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal viewerSettings As IScreenViewerSettings, ByVal hidePreviewOptions As Boolean)
        Dim report As New ReportDocument

        Try
            report = BuildReport(reportDefinition)

            ' Custom Report Viewer.
            viewerSettings.Viewer.SetViewerCaption(reportDefinition.Name)
            ' Each print choice, including Tray, is copied into the viewer's PrintSettings, so
            ' printing from the viewer starts from the values held in viewerSettings.
            viewerSettings.Viewer.PrintSettings.Collate = viewerSettings.Collate
            viewerSettings.Viewer.PrintSettings.Copies = viewerSettings.Copies
            viewerSettings.Viewer.PrintSettings.DuplexSetting = viewerSettings.DuplexSetting
            viewerSettings.Viewer.PrintSettings.PrinterName = viewerSettings.PrinterName
            viewerSettings.Viewer.PrintSettings.PaperOrientation = viewerSettings.PaperOrientation
            viewerSettings.Viewer.PrintSettings.Tray = viewerSettings.Tray
            ' The Finally disposes the report right after DisplayReport returns.
            viewerSettings.Viewer.DisplayReport(report, True)
        Catch e As Exception
            WIC.Common.Utilities.Rethrow(e)
        Finally
            report.Dispose()
        End Try
    End Sub

    Public Sub CreateReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition, ByVal outputSettings As IFileOutputSettings)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Try
            report = BuildReport(reportDefinition)
            ' The concrete settings type decides the export format inside WriteReportToFile.
            WriteReportToFile(report, outputSettings)
        Catch e As Exception
            Throw e
        Finally
            report.Dispose()
        End Try
    End Sub

#Region " Parameter based reports in one file "

    ''' <summary>
    ''' Prints a report loaded from a path with the given DataSet and parameters. Unlike the
    ''' definition-based print overload, it sets no paper source. Errors are shown in a message box
    ''' with the report path instead of being thrown.
    ''' </summary>
    Public Sub CreateReport(ByVal reportParameters As WIC.Reporting.ReportParameter(), ByVal path As String, ByVal printSettings As IPrintSettings, ByVal ds As DataSet)
        Dim report As New ReportDocument

        Try
            report = BuildReport(reportParameters, path, ds)
            report.PrintOptions.PrinterDuplex = printSettings.DuplexSetting
            report.PrintOptions.PaperOrientation = printSettings.PaperOrientation
            report.PrintOptions.PrinterName = printSettings.PrinterName
            report.PrintToPrinter(printSettings.Copies, printSettings.Collate, 0, 0)
        Catch ex As Exception
            MsgBox(ex.Message + vbNewLine + "Report file Path: " + path)
        Finally
            report.Dispose()
        End Try
    End Sub

    Public Sub CreateReport(ByVal reportParameters As WIC.Reporting.ReportParameter(), ByVal path As String, ByVal ds As DataSet, ByVal outputSettings As IFileOutputSettings)
        Dim report As New ReportDocument
        Try
            report = BuildReport(reportParameters, path, ds)
            WriteReportToFile(report, outputSettings)
        Catch e As Exception
            Throw e
        Finally
            report.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Uses viewerSettings.Viewer as supplied. The window caption is set only when reportName is
    ''' not empty.
    ''' </summary>
    Public Sub CreateReport(ByVal reportParameters As WIC.Reporting.ReportParameter(), ByVal path As String, ByVal ds As DataSet, ByVal viewerSettings As IScreenViewerSettings, ByVal hidePreviewOptions As Boolean, ByVal reportName As String)
        Dim report As New ReportDocument

        Try
            report = BuildReport(reportParameters, path, ds)

            ' Custom Report Viewer.
            If Not String.IsNullOrEmpty(reportName) Then
                viewerSettings.Viewer.SetViewerCaption(reportName)
            End If
            viewerSettings.Viewer.PrintSettings.Collate = viewerSettings.Collate
            viewerSettings.Viewer.PrintSettings.Copies = viewerSettings.Copies
            viewerSettings.Viewer.PrintSettings.DuplexSetting = viewerSettings.DuplexSetting
            viewerSettings.Viewer.PrintSettings.PrinterName = viewerSettings.PrinterName
            viewerSettings.Viewer.PrintSettings.PaperOrientation = viewerSettings.PaperOrientation
            viewerSettings.Viewer.PrintSettings.Tray = viewerSettings.Tray
            viewerSettings.Viewer.DisplayReport(report, True)
        Catch e As Exception
            Throw e
        Finally
            report.Dispose()
        End Try
    End Sub

#End Region

#Region " Private Methods "

#Region " Report Builders "

    ''' <summary>
    ''' Data-driven definitions go to their own builder, which also binds data and subreports. Any
    ''' other definition only loads the file and applies its Parameters.
    ''' </summary>
    Private Function BuildReport(ByVal reportDefinition As WIC.Reporting.IReportDefinition) As ReportDocument
        Dim report As ReportDocument

        If TypeOf reportDefinition Is IDataDrivenReportDefinition Then
            report = BuildReport(DirectCast(reportDefinition, IDataDrivenReportDefinition))
        Else

            ' Verify the report file exists.
            If Not File.Exists(reportDefinition.ReportPath) Then
                ' The missing path is also passed as the exception's FileName.
                Throw New FileNotFoundException(String.Format("Report file not found ({0}).", reportDefinition.ReportPath), reportDefinition.ReportPath)
            End If

            report = New ReportDocument
            report.Load(reportDefinition.ReportPath)
            SetReportParameters(report, reportDefinition.Parameters)

            ' We only retrieve a data object for data driven reports.
        End If

        Return report
    End Function

    Private Function BuildReport(ByVal reportParameters As WIC.Reporting.ReportParameter(), ByVal path As String, ByVal ds As DataSet) As ReportDocument
        ' Verify the report file exists.
        If Not File.Exists(path) Then
            Throw New FileNotFoundException(String.Format("Report file not found ({0}).", path))
        End If

        Dim report As New ReportDocument
        report.Load(path)

        ' Initialize the data object, if defined.
        If Not ds Is Nothing Then
            SetReportData(report, ds)
        End If

        Dim i, t As Integer
        ' Every section's objects are scanned, and each subreport found is opened by name and
        ' bound to the same DataSet. One DataSet must therefore hold the tables for the main
        ' report and all its subreports.
        For i = 0 To report.ReportDefinition.Sections.Count - 1
            For t = 0 To report.ReportDefinition.Sections(i).ReportObjects.Count - 1
                If report.ReportDefinition.Sections(i).ReportObjects(t).Kind = CrystalDecisions.Shared.ReportObjectKind.SubreportObject Then
                    Dim rptobj As ReportDocument
                    rptobj = report.OpenSubreport(CType(report.ReportDefinition.Sections(i).ReportObjects(t), CrystalDecisions.CrystalReports.Engine.SubreportObject).SubreportName)
                    SetReportData(rptobj, ds)
                End If
            Next
        Next

        If Not reportParameters Is Nothing Then
            ' Parameters are applied after data binding, and only when an array is given.
            SetReportParameters(report, reportParameters)
        End If

        Return report
    End Function

    Private Function BuildReport(ByVal reportDefinition As IDataDrivenReportDefinition) As ReportDocument
        ' Verify the report file exists.
        If Not File.Exists(CType(reportDefinition, IReportDefinition).ReportPath) Then
            Throw New FileNotFoundException(String.Format("Report file not found ({0}).", CType(reportDefinition, IReportDefinition).ReportPath), CType(reportDefinition, IReportDefinition).ReportPath)
        End If

        ' Initialize the data object, if defined.
        If Not reportDefinition.Data Is Nothing Then
            ' InitializeData is called only when Data is set, and always before SetReportData
            ' reads Data below.
            reportDefinition.InitializeData()
        End If

        Dim report As New ReportDocument
        report.Load(CType(reportDefinition, IReportDefinition).ReportPath)

        ' Initialize the main report data.
        If Not reportDefinition.Data Is Nothing Then
            SetReportData(report, reportDefinition.Data)
        End If
        ' Initialize the SubReportDefinitions
        If CType(reportDefinition, IReportDefinition).SubReportDefinitions.Count > 0 Then
            ' Subreports are configured after the main report's data and before the parameters.
            SetSubReportDefinitions(report, CType(reportDefinition, IReportDefinition).SubReportDefinitions)
        End If
        If Not CType(reportDefinition, IReportDefinition).Parameters Is Nothing Then
            SetReportParameters(report, CType(reportDefinition, IReportDefinition).Parameters)
        End If


        Return report
    End Function

#Region " SubReportBuilders "

    ''' <summary>
    ''' For each subreport definition, opens the named subreport and binds its data. Non-DataSet
    ''' data is converted with Object2DataSet. The table named after TTXTableMapping.ClassName is
    ''' renamed to TTXTableName, and each mapped column is renamed from PropertyName to
    ''' TTXFieldName, or added empty when the property is absent. For example, a table Order with
    ''' column Total and a mapping from Total to OrderTotal ends with a column OrderTotal. When the
    ''' conversion yields no tables, as for Nothing data, an empty table with only the mapped
    ''' columns is bound instead, so the subreport still has its expected fields.
    ''' </summary>
    Private Sub SetSubReportDefinitions(ByRef report As ReportDocument, ByVal SubReportDefinitions As WIC.Reporting.SubReportDefinitions)
        Dim subrptdoc As ReportDocument
        For Each Subreport As WIC.Reporting.SubReportDefinition In SubReportDefinitions
            subrptdoc = report.OpenSubreport(Subreport.SubReportName)
            If Not TypeOf Subreport.Data Is DataSet Then
                Dim subDataSet As DataSet = Object2DataSet(Subreport.Data)
                If subDataSet.Tables.Count > 0 Then
                    subDataSet.Tables(Subreport.TTXTableMapping.ClassName).TableName = Subreport.TTXTableMapping.TTXTableName
                    Dim subTable As DataTable = subDataSet.Tables(Subreport.TTXTableMapping.TTXTableName)
                    For Each map As WIC.Reporting.TTXFieldMapping In Subreport.TTXTableMapping.TTXFieldMappings
                        Dim column As DataColumn = subTable.Columns(map.PropertyName)
                        If column Is Nothing Then
                            subTable.Columns.Add(map.TTXFieldName)
                        Else
                            column.ColumnName = map.TTXFieldName
                        End If
                    Next
                Else
                    Dim dt As New DataTable(Subreport.TTXTableMapping.TTXTableName)
                    For Each map As WIC.Reporting.TTXFieldMapping In Subreport.TTXTableMapping.TTXFieldMappings
                        dt.Columns.Add(map.TTXFieldName)
                    Next
                    subDataSet.Tables.Add(dt)
                End If
                SetReportData(subrptdoc, subDataSet)
            Else
                SetReportData(subrptdoc, Subreport.Data)
            End If
            If Not Subreport.Parameters Is Nothing AndAlso Subreport.Parameters.Length > 0 Then
                SetReportParameters(subrptdoc, Subreport.Parameters)
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Gives each Crystal parameter, looked up by name, a single discrete value that replaces its
    ''' current values. The first failure ends the loop and is rethrown with the parameter's name,
    ''' so later parameters are not applied.
    ''' </summary>
    Private Sub SetReportParameters(ByRef report As ReportDocument, ByVal reportParameters As WIC.Reporting.IReportParameter())
        Dim defs As ParameterFieldDefinitions = report.DataDefinition.ParameterFields

        For Each rptParam As WIC.Reporting.IReportParameter In reportParameters
            Try
                Dim parameter As ParameterFieldDefinition
                Try
                    parameter = defs.Item(rptParam.Name)
                Catch e As Exception
                    Throw New Exception("No field definition found in the report.", e)
                End Try

                Dim parameterValue As New CrystalDecisions.Shared.ParameterDiscreteValue
                parameterValue.Value = rptParam.Value

                Dim parameterValues As New ParameterValues
                parameterValues.Add(parameterValue)

                parameter.ApplyCurrentValues(parameterValues)
            Catch ex As Exception
                Throw New Exception("Error encountered while copying report parameter " & rptParam.Name & ": " & ex.Message, ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Binds each table the report expects to the DataSet table of the same name, so DataSet table
    ''' names must match the report's table names.
    ''' </summary>
    Private Sub SetReportData(ByRef report As ReportDocument, ByVal data As DataSet)
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        For Each table In report.Database.Tables
            table.SetDataSource(data.Tables(table.Name))
        Next
    End Sub

    ''' <summary>
    ''' Accepts a DataSet or any object XmlSerializer can handle; a non-DataSet object is converted
    ''' through Object2DataSet first.
    ''' </summary>
    Private Sub SetReportData(ByRef report As ReportDocument, ByVal data As Object)
        If TypeOf data Is DataSet Then
            SetReportData(report, CType(data, DataSet))
        Else
            Dim ds As DataSet = Object2DataSet(data)
            SetReportData(report, ds)
        End If
    End Sub

#End Region

#Region " Report Writers "

    Private Sub WriteReportToFile(ByRef report As ReportDocument, ByVal pdfOutputSettings As PDFOutputSettings)
        ' The WIC OutputFileFormat value reaches Crystal as its export format by numeric value.
        report.ExportToDisk(pdfOutputSettings.OutputFileFormat, pdfOutputSettings.DestinationPath)
    End Sub

    Private Sub WriteReportToExcel(ByRef report As ReportDocument, ByVal excelOutputSettings As ExcelOutputSettings)
        ' The report is exported twice to DestinationPath. The first export happens here with the
        ' settings' format. The second happens below through Export, with Excel options that use a
        ' constant column width of 30.
        report.ExportToDisk(excelOutputSettings.OutputFileFormat, excelOutputSettings.DestinationPath)
        report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        '  Create the Export Option Object in order to define the
        '  export options desired
        Dim m_DiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions
        Dim m_ExportOptions As ExportOptions
        Dim m_ExcelFormatOption As New ExcelFormatOptions
        '  Reference the ExportOptions Object from the ReportDocument Object
        m_ExportOptions = report.ExportOptions
        ' Specify the file name
        m_DiskFileDestinationOptions.DiskFileName = excelOutputSettings.DestinationPath
        '  Define the desired export options
        With m_ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel
            .DestinationOptions = m_DiskFileDestinationOptions
            m_ExcelFormatOption.ExcelUseConstantColumnWidth = True
            m_ExcelFormatOption.ExcelConstantColumnWidth = 30
            .FormatOptions = m_ExcelFormatOption
        End With

        report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
        report.Export()

        m_ExcelFormatOption = Nothing
        m_DiskFileDestinationOptions = Nothing
        m_ExportOptions = Nothing
    End Sub

    Private Sub WriteReportToFile(ByRef report As ReportDocument, ByVal outputSettings As IFileOutputSettings)
        ' PDF settings are checked before Excel, and any other file settings type throws
        ' NotSupportedException.
        If TypeOf outputSettings Is PDFOutputSettings Then
            WriteReportToFile(report, CType(outputSettings, PDFOutputSettings))
        ElseIf TypeOf outputSettings Is ExcelOutputSettings Then
            WriteReportToExcel(report, CType(outputSettings, ExcelOutputSettings))
        Else
            Throw New NotSupportedException("This method is not currently supported.")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns a DataSet unchanged as the same instance, and an empty DataSet with no tables for
    ''' Nothing. Any other object is serialized with XmlSerializer and read back with ReadXml.
    ''' ReadXml infers tables from element names, and the serializer names the root element after
    ''' the type by default, which is why SetSubReportDefinitions looks tables up by ClassName.
    ''' </summary>
    Public Shared Function Object2DataSet(ByVal o As Object) As DataSet
        Dim typedDataSet As DataSet
        If TypeOf o Is DataSet Then
            Return CType(o, DataSet)
        Else
            typedDataSet = New DataSet
            Dim s As MemoryStream = New MemoryStream
            If Not o Is Nothing Then

                Dim fileSerializer As New XmlSerializer(o.GetType)
                fileSerializer.Serialize(s, o)

                ' Serializing leaves the stream at its end, so without rewinding the reader would
                ' find no XML.
                s.Position = 0

                Dim reader As XmlTextReader = New XmlTextReader(s)

                typedDataSet.ReadXml(reader)
            End If
            Return typedDataSet
        End If
    End Function

#End Region

End Class
End Namespace
