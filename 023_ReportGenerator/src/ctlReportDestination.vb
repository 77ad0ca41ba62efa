' Builds a report from the columns, tables and filter held in the shared ReportUtils object and
' sends it to a print preview, a printer, a spreadsheet file, an HTML file or a saved XML
' definition. Each output button first calls LoadDocument, except that Send to Printer reuses the
' last document while no option has changed. LoadDocument assembles a SQL select from the selected
' columns, sort choice and filter, asks the system service for the report definition XML, then
' appends heading, formatting, page and query elements and keeps the result in
' mReportDefinitionDocument. The spreadsheet and HTML writers read Heading, Column, Row and Cell
' elements back from that document, while preview and printing use the ColumnarReportDocument
' built over it. Page settings from the page setup dialog, the sort direction from the sort button
' and the option checkboxes live in fields that each LoadDocument call reads.
Option Explicit On 

Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.Common, WIC.ServiceAgents
Imports WIC.Utilities

''' <summary>
''' Error handlers cast ParentForm to the framework Form type to call HandleException, so the
''' control must sit on such a form or the handlers themselves throw an InvalidCastException.
''' </summary>
Public Class ctlReportDestination
    Inherits System.Windows.Forms.UserControl

#Region "Class Variables"

    ''' <summary>
    ''' Set to True when Send to Printer is clicked and exposed through IsPrintingActionSelected;
    ''' within this control it is only reset through that property's setter.
    ''' </summary>
    Private mPrintingActionSelected As Boolean
    ''' <summary>
    ''' Nothing until the page setup dialog returns OK or Initialize restores a saved definition;
    ''' while Nothing, LoadDocument writes no output type, page settings or printer name, and
    ''' preview and printing keep the document's own defaults.
    ''' </summary>
    Private mPageSettings As System.Drawing.Printing.PageSettings
    Private mPrinterSettings As System.Drawing.Printing.PrinterSettings
    ''' <summary>
    ''' Last ColumnarReportDocument built for page setup, preview or printing; Send to Printer
    ''' reuses it while mOptionsChanged is False.
    ''' </summary>
    Private mDocument As ColumnarReportDocument
    ''' <summary>
    ''' Set by any option checkbox, sort combo change or the sort button, and cleared by
    ''' LoadDocument; it decides whether Send to Printer rebuilds the document.
    ''' </summary>
    Private mOptionsChanged As Boolean
    ''' <summary>
    ''' After each LoadDocument it holds the service's definition plus the appended heading, options
    ''' and query elements; the spreadsheet, HTML and save paths read from it.
    ''' </summary>
    Private mReportDefinitionDocument As New System.Xml.XmlDocument
    ''' <summary>
    ''' XML text of a saved definition; when it is not empty, Initialize restores checkbox, sort and
    ''' page settings from it.
    ''' </summary>
    Private mReportDefinition As String
    ''' <summary>
    ''' One-based row and column cursor for cell writes in BuildSpreadSheet, which resets both to 1
    ''' before writing.
    ''' </summary>
    Private miSSRow As Integer
    Private miSSCol As Integer = 1
    Private msSpreadsheetName As String
    Private msSpreadsheetTitle As String
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Toggled by btnSort_Click; LoadDocument turns it into asc or desc in the SQL and ASC or DESC
    ''' in the SortOrder element.
    ''' </summary>
    Private mSortDirectionAscending As Boolean = True
    ''' <summary>
    ''' Complete order by clause recorded by btnSort_Click for the column selected at that time;
    ''' LoadDocument uses it only while it still names the combo's current column.
    ''' </summary>
    Private mSortColumn As String
    ''' <summary>
    ''' Set by the Abort button and polled once per data row in BuildSpreadSheet.
    ''' </summary>
    Private mAbort As Boolean
    Private mReportName As String
    ''' <summary>
    ''' Source of the selected columns, filter tables, key table, filter text, report type and
    ''' headings; it must be assigned before Initialize or LoadDocument runs.
    ''' </summary>
    Private mReportUtils As ReportUtils
#End Region

#Region " Const's "

    'ReportDefinition Document element names
    Private Const UntitledHeading As String = "Untitled"
    Private Const HeadingElementName As String = "Heading"
    Private Const Title1ElementName As String = "Title1"
    Private Const Title2ElementName As String = "Title2"
    Private Const Title3ElementName As String = "Title3"
    Private Const SaveReportTitle As String = "Save Report As"

    Private Const DefaultExtensionXml As String = ".xml"
    Private Const ReportGeneratorPath As String = "\ReportGenerator\"
    ''' <summary>
    ''' Pairs of report type keys and folder names for GetFolderName, which picks the subfolder for
    ''' saved files; e.g. VENDORID gives Vendor.
    ''' </summary>
    Private Const VendorCaption As String = "Vendor"
    Private Const VendorKey As String = "VENDORID"
    Private Const FiscalCaption As String = "Fiscal"
    Private Const FiscalKey As String = "FUNDID"
    Private Const RebateCaption As String = "Rebate"
    Private Const RebateKey As String = "SUPPLIERID"
    Private Const JournalCaption As String = "Journal"
    Private Const JournalKey As String = "JRNLID"
    Private Const ParticipantCaption As String = "Participant"
    Private Const ParticipantKey As String = "STATEWICID"
    Private Const HouseholdCaption As String = "Household"
    Private Const HouseholdKey As String = "HOUSEHOLDID"

    Private Const SaveHTMLTitle As String = "Save HTML Document As"
    Private Const DefaultExtensionHtml As String = ".html"
    Private Const HtmlFilter As String = "Microsoft HTML Document (*.htm)|*.htm"

    Private Const SaveSpreadsheetTitle As String = "Save Spreadsheet As"
    Private Const SpreadsheetFilter As String = "Microsoft Excel Workbook (*.xls)|*.xls"

    ''' <summary>
    ''' Element and attribute names written by LoadDocument and read back by Initialize; both sides
    ''' use the same constants, so a saved definition restores only while the written and read names
    ''' match.
    ''' </summary>
    Private Const OptionsElementName As String = "Options"
    Private Const OutputTypeElementName As String = "OutputType"
    Private Const OutputTypeInnerText As String = "Printer"
    Private Const FormattingElementName As String = "Formatting"
    Private Const SkipLinesElementName As String = "SkipLines"
    Private Const NoDuplicateRowElementName As String = "NoDupRowData"
    Private Const NoDuplicateColumnElementName As String = "NoDupColumnData"
    Private Const IncludePageNumbersElementName As String = "IncludePageNumbers"
    Private Const PageSettingsElementName As String = "PageSettings"
    ''' <summary>
    ''' This exact text is the element name both written and read, so changing it would stop
    ''' definitions saved with it from restoring orientation.
    ''' </summary>
    Private Const OrientationElementName As String = "Orienatation"
    Private Const PaperSizeElementName As String = "PaperSize"
    Private Const PaperSourceElementName As String = "PaperSource"
    Private Const MarginsElementName As String = "Margins"
    Private Const LeftAttributeName As String = "left"
    Private Const RightAttributeName As String = "right"
    Private Const TopAttributeName As String = "top"
    Private Const BottomAttributeName As String = "bottom"
    Private Const PrinterSettingsElementName As String = "PrinterSettings"
    Private Const NameElementName As String = "Name"
    Private Const NameInnerTextName As String = "[Default]"
    Private Const QueryElementName As String = "Query"
    Private Const TablesElementName As String = "Tables"
    Private Const TableElementName As String = "Table"
    Private Const SortOrderElementName As String = "SortOrder"
    Private Const SortColumnAttributeName As String = "colname"
    Private Const SortDirectionAttributeName As String = "direction"
    ''' <summary>
    ''' Prefix of the parent form's caption after a save; btnSaveReportDefinition_Click completes it
    ''' with the file name and a closing bracket.
    ''' </summary>
    Private Const FormTitleWithQuery As String = "Report Generator ["

#End Region

#Region " Public Properties "

    Public Property ReportUtils() As ReportUtils
        Get
            Return mReportUtils
        End Get
        Set(ByVal Value As ReportUtils)
            mReportUtils = Value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            Return mReportName
        End Get
        Set(ByVal Value As String)
            mReportName = Value
        End Set
    End Property

    ''' <summary>
    ''' Reports whether Send to Printer has been clicked since the control was created or the setter
    ''' last cleared it.
    ''' </summary>
    Public Property IsPrintingActionSelected() As Boolean
        Get
            Return mPrintingActionSelected
        End Get
        Set(ByVal Value As Boolean)
            mPrintingActionSelected = Value
        End Set
    End Property

#End Region

#Region "Private Functions "
    ''' <summary>
    ''' Builds the SQL for the current selections, asks the system service for the matching
    ''' definition XML, extends that XML with heading, formatting, page and query elements, and
    ''' returns a ColumnarReportDocument over it. The extended XML also stays in
    ''' mReportDefinitionDocument for the file writers; the call clears mOptionsChanged and advances
    ''' the progress bar by 10 when there is room.
    ''' </summary>
    Private Function LoadDocument() As ColumnarReportDocument
        Dim sbSQL As New System.Text.StringBuilder
        Dim reportDefinition As System.Xml.XmlElement
        Dim reportDefinitionData As System.Xml.XmlElement
        Dim reportDefinitionHeading As System.Xml.XmlElement
        Dim reportDefinitionFormatting As System.Xml.XmlElement
        Dim reportDefinitionTitle1 As System.Xml.XmlElement
        Dim reportDefinitionTitle2 As System.Xml.XmlElement
        Dim reportDefinitionTitle3 As System.Xml.XmlElement
        Dim reportDefinitionOptions As System.Xml.XmlElement
        Dim reportDefinitionSkipLinesOption As System.Xml.XmlElement
        Dim reportDefinitionNoDupRows As System.Xml.XmlElement
        Dim reportDefinitionNoDupColumn As System.Xml.XmlElement
        Dim reportDefinitionIncludePageNumbers As System.Xml.XmlElement
        Dim reportDefinitionPageSettings As System.Xml.XmlElement
        Dim reportDefinitionOrientation As System.Xml.XmlElement
        Dim reportDefinitionMargin As System.Xml.XmlElement
        Dim reportDefinitionPrinterSettings As System.Xml.XmlElement
        Dim reportDefinitionPagePrinterName As System.Xml.XmlElement
        Dim reportDefinitionTables As System.Xml.XmlElement
        Dim reportDefinitionTable As System.Xml.XmlElement
        Dim reportDefinitionQuery As System.Xml.XmlElement
        Dim reportDefinitionSortOrder As System.Xml.XmlElement
        Dim NoDuplicates As Boolean = False
        Dim LastSortedColumn As String = String.Empty
        Dim LastColumn As String = String.Empty
        Dim SortSplit() As String
        Dim DocumentWithQuery As ColumnarReportDocument
        Dim AddNextTable As Boolean = Nothing

        'check for individual table entries
        If cboSortOrder.Text <> "" Then

            SortSplit = cboSortOrder.Text.Split(".")
            ' LastSortedColumn lets the column loop skip the sort column, which is already placed
            ' at the front inside distinct() when duplicate rows are eliminated.
            LastSortedColumn = cboSortOrder.Text

        End If

        sbSQL.Append("select ")
        If cboSortOrder.Text <> "" Then
            ' With duplicate elimination the sort column leads the list as distinct(col) followed
            ' by a comma; e.g. sort column B.Y gives select distinct(B.Y),
            If chkEliminateDuplicateRows.Checked Then
                sbSQL.Append("distinct(")
                sbSQL.Append(cboSortOrder.Text)
                sbSQL.Append("),")
            End If
        End If
        Dim column As ColumnInfo
        ' Appends each selected column followed by a comma, except after the last one, skipping
        ' the sort column when distinct() already holds it. Trace with columns A.X, B.Y and sort
        ' B.Y: A.X is written with a comma, B.Y is skipped, giving select distinct(B.Y),A.X, and
        ' the trailing comma is removed below.
        For Each column In mReportUtils.SelectedColumnInfo
            If chkEliminateDuplicateRows.Checked Then
                'Set flag to eliminate duplicate row
                If LastSortedColumn = column.ColumnName Then
                    NoDuplicates = True
                End If
            End If
            If NoDuplicates = False Then
                sbSQL.Append(column.ColumnName)
            End If
            ' A comma is added only when the text does not already end in one and the column is
            ' not the last by IndexOf, so a skipped column does not leave two commas in a row.
            LastColumn = Microsoft.VisualBasic.Right(sbSQL.ToString, 1)
            If Not LastColumn = "," And Not mReportUtils.SelectedColumnInfo.IndexOf(column) = mReportUtils.SelectedColumnInfo.Count - 1 Then
                sbSQL.Append(",")
            End If
            NoDuplicates = False
        Next
        ' Drops a trailing comma, which remains when the skipped sort column was the last one
        ' selected.
        Dim LastCharacter As String = Microsoft.VisualBasic.Right(sbSQL.ToString, 1)
        If LastCharacter = "," Then
            Dim SubString As String = sbSQL.ToString.Substring(0, sbSQL.ToString.Length - 1)
            sbSQL = New System.Text.StringBuilder
            sbSQL.Append(SubString)
        End If

        sbSQL.Append(" from ")

        'gets the tables from the selected columns
        For Each column In mReportUtils.SelectedColumnInfo
            ' FilterTables belongs to the shared ReportUtils and is created on first use; tables
            ' added here stay for later calls, since nothing in this control clears the
            ' collection.
            If mReportUtils.FilterTables Is Nothing Then
                mReportUtils.FilterTables = New Hashtable
            End If

            ' Hashtable keys make each table appear once in the from list, however many of its
            ' columns are selected.
            If Not mReportUtils.FilterTables.Contains(column.TableName) Then
                mReportUtils.FilterTables.Add(column.TableName, column.TableName)
            End If
        Next column

        'if there are any tableNames in FilterTables
        If mReportUtils.FilterTables.Count > 0 Then
            'Add the Keytable into the filter table
            If Not mReportUtils.FilterTables.Contains(mReportUtils.KeyTable) Then
                ' The key table is added whenever any table is present so every other table can be
                ' joined to it below; from-list order follows Hashtable key order, not selection
                ' order.
                mReportUtils.FilterTables.Add(mReportUtils.KeyTable, mReportUtils.KeyTable)
            End If
            ' Each table name is followed by a comma; the last one is trimmed after the loop.
            For Each tName As Object In mReportUtils.FilterTables.Keys
                'the food instrument table is read through its view
                If tName.ToString = "FOODINSTRUMENT" Then
                    ' Aliasing the view with the table name keeps column references written as
                    ' FOODINSTRUMENT.column valid in the select, where and order by parts.
                    sbSQL.Append("V_FOODINSTRUMENT FOODINSTRUMENT")
                Else
                    sbSQL.Append(tName.ToString)
                End If
                'for every table in the hashtable placed a comma between each table
                sbSQL.Append(",")
            Next tName
        End If
        'removes the last comma out of the sbSQL
        Dim LastComma As String = sbSQL.ToString.Substring(0, sbSQL.ToString.Length - 1)
        sbSQL = New System.Text.StringBuilder
        sbSQL.Append(LastComma)

        ' Joins are needed only when some table other than the key table is present; with no
        ' tables, or the key table alone, AddNextTable ends up False.
        AddNextTable = True
        If mReportUtils.FilterTables Is Nothing OrElse mReportUtils.FilterTables.Count = 0 Then
            AddNextTable = False
        ElseIf mReportUtils.FilterTables.Count = 1 Then
            ' With a single entry, this loop only tests whether that entry is the key table.
            For Each tName As Object In mReportUtils.FilterTables.Keys
                If tName.ToString.Trim.Equals(mReportUtils.KeyTable) Then
                    AddNextTable = False
                End If
            Next
        End If

        'adds the query where statement
        If mReportUtils.FilterSelected IsNot Nothing AndAlso mReportUtils.FilterSelected <> "" Then
            ' The user filter is wrapped in parentheses so any or conditions inside it stay
            ' grouped once join conditions are appended with and.
            sbSQL.Append(" where (")
            sbSQL.Append(mReportUtils.FilterSelected)
            sbSQL.Append(") ")
        End If

        Dim appendWhereOrAnd As Boolean = False
        ' Without a user filter the joins need their own where; appendWhereOrAnd then suppresses
        ' the and before the first join condition only.
        If AddNextTable Then
            If mReportUtils.FilterSelected Is Nothing OrElse mReportUtils.FilterSelected.Trim.Length = 0 Then
                sbSQL.Append(" where ")
                appendWhereOrAnd = True
            End If
        End If

        If AddNextTable Then
            'adds the first table criteria to bring in data
            For Each tabName As Object In mReportUtils.FilterTables.Keys
                If tabName.ToString.Trim <> mReportUtils.KeyTable.Trim Then
                    If (Not appendWhereOrAnd) Then
                        sbSQL.Append(" and ")
                    End If
                    appendWhereOrAnd = False
                    ' Joins the key table to another table on the column named by ReportType; e.g.
                    ' key table K, table A and ReportType VENDORID give K.VENDORID=A.VENDORID.
                    sbSQL.Append(mReportUtils.KeyTable.Trim & "." & mReportUtils.ReportType & "=" & tabName.ToString & "." & mReportUtils.ReportType)
                End If
            Next tabName
        End If


        'adds the sort column information
        If mSortColumn <> String.Empty AndAlso mSortColumn.StartsWith(" order by " & cboSortOrder.Text & " ") Then
            sbSQL.Append(mSortColumn)
        ElseIf cboSortOrder.Text <> String.Empty Then
            sbSQL.Append(" order by ")
            sbSQL.Append(cboSortOrder.Text)
            If mSortDirectionAscending Then
                sbSQL.Append(" asc")
            Else
                sbSQL.Append(" desc")
            End If
        End If
        ' Marks the options as applied, so Send to Printer may reuse the document built by this
        ' call.
        mOptionsChanged = False
        Dim columnXml As String = String.Empty
        Dim translator As New Translator
        'This takes the column collection and converts it to an xml string
        translator.toXML(mReportUtils.SelectedColumnInfo, columnXml)

        'this calls an execute querry and passes in the xmlString and sql statement
        Dim reportDefinitionXml As String = ServiceInstance.SystemServices.GetReportDefinition(columnXml, sbSQL.ToString)

        ' The bar advances only when the new value stays below Maximum, since setting Value above
        ' Maximum throws.
        If (prgStatus.Value + 10) < prgStatus.Maximum Then
            prgStatus.Value = prgStatus.Value + 10
        End If

        ' A new XmlDocument per call keeps elements appended by earlier calls from piling up.
        mReportDefinitionDocument = New System.Xml.XmlDocument
        mReportDefinitionDocument.LoadXml(reportDefinitionXml)

        ' The service XML must contain a Root_Element and, further on, a Data element; if either
        ' is missing the cast yields Nothing and the AppendChild calls that follow throw.
        reportDefinition = CType(mReportDefinitionDocument.GetElementsByTagName("Root_Element").Item(0), System.Xml.XmlElement)

        ' Heading holds the three titles from ReportUtils; the spreadsheet and HTML writers read
        ' them back through GetElement, which needs exactly one of each.
        reportDefinitionHeading = mReportDefinitionDocument.CreateElement(HeadingElementName)
        reportDefinition.AppendChild(reportDefinitionHeading)
        reportDefinitionTitle1 = mReportDefinitionDocument.CreateElement(Title1ElementName)
        reportDefinitionTitle1.InnerText = mReportUtils.Heading
        reportDefinitionTitle2 = mReportDefinitionDocument.CreateElement(Title2ElementName)
        reportDefinitionTitle2.InnerText = mReportUtils.SubHeading1
        reportDefinitionTitle3 = mReportDefinitionDocument.CreateElement(Title3ElementName)
        reportDefinitionTitle3.InnerText = mReportUtils.SubHeading2
        reportDefinitionHeading.AppendChild(reportDefinitionTitle1)
        reportDefinitionHeading.AppendChild(reportDefinitionTitle2)
        reportDefinitionHeading.AppendChild(reportDefinitionTitle3)

        reportDefinitionOptions = mReportDefinitionDocument.CreateElement(OptionsElementName)
        reportDefinition.AppendChild(reportDefinitionOptions)
        ' OutputType records the printer name and is written only when page settings exist.
        If Not (mPageSettings Is Nothing) Then
            Dim reportDefinitionOutputType As System.Xml.XmlElement
            reportDefinitionOutputType = mReportDefinitionDocument.CreateElement(OutputTypeElementName)
            reportDefinitionOutputType.InnerText = mPageSettings.PrinterSettings.PrinterName
            reportDefinitionOptions.AppendChild(reportDefinitionOutputType)
        End If

        reportDefinitionFormatting = mReportDefinitionDocument.CreateElement(FormattingElementName)
        reportDefinitionOptions.AppendChild(reportDefinitionFormatting)

        reportDefinitionSkipLinesOption = mReportDefinitionDocument.CreateElement(SkipLinesElementName)
        ' Checkbox states are stored as Y or N through ConvertFromBoolean so Initialize can
        ' restore them with ConvertToBoolean.
        reportDefinitionSkipLinesOption.InnerText = ConvertFromBoolean(chkSkipLinesBetweenGroup.Checked)
        reportDefinitionFormatting.AppendChild(reportDefinitionSkipLinesOption)

        reportDefinitionNoDupRows = mReportDefinitionDocument.CreateElement(NoDuplicateRowElementName)
        reportDefinitionNoDupRows.InnerText = ConvertFromBoolean(chkEliminateDuplicateRows.Checked)
        reportDefinitionFormatting.AppendChild(reportDefinitionNoDupRows)

        reportDefinitionNoDupColumn = mReportDefinitionDocument.CreateElement(NoDuplicateColumnElementName)
        reportDefinitionNoDupColumn.InnerText = ConvertFromBoolean(chkEliminateDuplicateColumns.Checked)
        reportDefinitionFormatting.AppendChild(reportDefinitionNoDupColumn)

        reportDefinitionIncludePageNumbers = mReportDefinitionDocument.CreateElement(IncludePageNumbersElementName)
        reportDefinitionIncludePageNumbers.InnerText = ConvertFromBoolean(chkIncludePageNumbers.Checked)
        reportDefinitionFormatting.AppendChild(reportDefinitionIncludePageNumbers)

        ' Orientation is stored as L or P, and margins as attributes in hundredths of an inch, the
        ' unit PageSettings.Margins uses.
        If Not (mPageSettings Is Nothing) Then

            reportDefinitionPageSettings = mReportDefinitionDocument.CreateElement(PageSettingsElementName)
            reportDefinitionOptions.AppendChild(reportDefinitionPageSettings)

            reportDefinitionOrientation = mReportDefinitionDocument.CreateElement(OrientationElementName)
            If mPageSettings.Landscape Then
                reportDefinitionOrientation.InnerText = "L"
            Else
                reportDefinitionOrientation.InnerText = "P"
            End If
            reportDefinitionPageSettings.AppendChild(reportDefinitionOrientation)

            reportDefinitionMargin = mReportDefinitionDocument.CreateElement(MarginsElementName)
            reportDefinitionMargin.SetAttribute(LeftAttributeName, CType(mPageSettings.Margins.Left, String))
            reportDefinitionMargin.SetAttribute(RightAttributeName, CType(mPageSettings.Margins.Right, String))
            reportDefinitionMargin.SetAttribute(TopAttributeName, CType(mPageSettings.Margins.Top, String))
            reportDefinitionMargin.SetAttribute(BottomAttributeName, CType(mPageSettings.Margins.Bottom, String))

            reportDefinitionPageSettings.AppendChild(reportDefinitionMargin)
        End If

        ' The PrinterSettings element is always added, but its Name child only when page settings
        ' exist.
        reportDefinitionPrinterSettings = mReportDefinitionDocument.CreateElement(PrinterSettingsElementName)
        reportDefinitionOptions.AppendChild(reportDefinitionPrinterSettings)

        reportDefinitionPagePrinterName = mReportDefinitionDocument.CreateElement(NameElementName)
        If Not (mPageSettings Is Nothing) Then
            reportDefinitionPagePrinterName.InnerText = mPageSettings.PrinterSettings.PrinterName
            reportDefinitionPrinterSettings.AppendChild(reportDefinitionPagePrinterName)
        End If


        ' Tables, SortOrder and Query go under the service's Data element, recording the selected
        ' table, the sort column with ASC or DESC, and the raw filter text.
        reportDefinitionTables = mReportDefinitionDocument.CreateElement(TablesElementName)
        reportDefinitionData = CType(mReportDefinitionDocument.GetElementsByTagName("Data").Item(0), System.Xml.XmlElement)
        reportDefinitionData.AppendChild(reportDefinitionTables)
        reportDefinitionTable = mReportDefinitionDocument.CreateElement(TableElementName)
        reportDefinitionTable.InnerText = mReportUtils.TableSelected
        reportDefinitionTables.AppendChild(reportDefinitionTable)

        reportDefinitionQuery = mReportDefinitionDocument.CreateElement(QueryElementName)
        reportDefinitionQuery.InnerText = mReportUtils.FilterSelected

        reportDefinitionSortOrder = mReportDefinitionDocument.CreateElement(SortOrderElementName)
        reportDefinitionSortOrder.SetAttribute(SortColumnAttributeName, cboSortOrder.Text)
        If mSortDirectionAscending Then
            reportDefinitionSortOrder.SetAttribute(SortDirectionAttributeName, "ASC")
        Else
            reportDefinitionSortOrder.SetAttribute(SortDirectionAttributeName, "DESC")
        End If

        reportDefinitionData.AppendChild(reportDefinitionSortOrder)
        reportDefinitionData.AppendChild(reportDefinitionQuery)

        ' The checkbox values go to the document directly as well as into the XML; the document is
        ' returned while the XML stays in mReportDefinitionDocument.
        DocumentWithQuery = New ColumnarReportDocument(mReportDefinitionDocument, chkIncludePageNumbers.Checked, chkEliminateDuplicateColumns.Checked, chkSkipLinesBetweenGroup.Checked)

        Return DocumentWithQuery

    End Function

    ''' <summary>
    ''' Returns the single descendant with the given tag, or Nothing when there are none or several;
    ''' callers read InnerText at once, so they rely on LoadDocument having added exactly one of
    ''' each title.
    ''' </summary>
    Private Function GetElement(ByVal tagname As String, ByVal element As System.Xml.XmlElement) As System.Xml.XmlElement
        Dim foundElement As System.Xml.XmlElement = Nothing
        Dim elements As System.Xml.XmlNodeList = element.GetElementsByTagName(tagname)
        If elements.Count = 1 Then
            foundElement = CType(elements.Item(0), System.Xml.XmlElement)
        End If
        Return foundElement
    End Function

    ''' <summary>
    ''' Only Y, in either case, gives True; Nothing, N and any other text give False.
    ''' </summary>
    Private Function ConvertToBoolean(ByVal text As String) As Boolean
        Dim booleanvalue As Boolean = False
        If Not IsNothing(text) Then
            If text.ToUpper = "Y" Then
                booleanvalue = True
            Else
                booleanvalue = False
            End If
        End If
        Return booleanvalue
    End Function

    ''' <summary>
    ''' Writes the report held in mReportDefinitionDocument to a new workbook through late-bound COM
    ''' automation and saves a copy to fileName: titles first, then a bold header row with widths
    ''' from each Column's width attribute, then one sheet row per Row element with one cell per
    ''' Cell. With only Title1 set, the title is in row 1, headers in row 2 and data from row 3; on
    ''' failure the sheet is deleted, the workbook closed unsaved and the exception rethrown.
    ''' </summary>
    Private Sub BuildSpreadSheet(ByVal fileName As String)

        Dim fileExists As Boolean
        ' Declared as Object so member calls bind at run time, which relies on Option Strict being
        ' off.
        Dim excelApp As Object = New Object
        Dim excelBook As Object = New Object
        Dim excelSheet As Object = New Object

        Try
            Dim heading As System.Xml.XmlElement
            Dim headingElements As System.Xml.XmlNodeList
            Dim columnElements As System.Xml.XmlNodeList
            Dim columnElementsEnumerator As System.Collections.IEnumerator
            Dim column As System.Xml.XmlElement
            Dim row As System.Xml.XmlNode
            Dim cell As System.Xml.XmlNode
            Dim cellElements As System.Xml.XmlNodeList
            Dim cellElementsEnumerator As System.Collections.IEnumerator
            Dim index As Integer

            excelApp = CreateObject("Excel.application")
            ' fileExists here records that the automation application was started, so the Finally
            ' block quits it only in that case.
            fileExists = True

            ' A workbook with a single sheet makes Sheet1 the only sheet to look up.
            excelApp.SheetsInNewWorkbook = 1
            excelBook = excelApp.Workbooks.Add()
            excelSheet = excelBook.Worksheets("Sheet1")
            miSSRow = 1
            miSSCol = 1

            With excelSheet
                .Activate()

                'write heading
                headingElements = mReportDefinitionDocument.GetElementsByTagName(HeadingElementName)
                If headingElements.Count = 1 Then
                    heading = CType(headingElements.Item(0), System.Xml.XmlElement)
                    'Handle report heading
                    If GetElement(Title1ElementName, heading).InnerText.Trim > "" Then
                        .Cells(miSSRow, miSSCol).Value = GetElement(Title1ElementName, heading).InnerText
                        .Cells(miSSRow, miSSCol).Font.Bold = True
                    End If
                    'Handle report sub heading 1
                    If GetElement(Title2ElementName, heading).InnerText.Trim > "" Then
                        ' Each present subtitle moves down one row; a blank Title1 with Title2 set
                        ' leaves row 1 empty.
                        miSSRow = miSSRow + 1
                        .Cells(miSSRow, miSSCol).Value = Trim(GetElement(Title2ElementName, heading).InnerText)
                    End If
                    'Handle report sub heading 2
                    If GetElement(Title3ElementName, heading).InnerText.Trim > "" Then
                        miSSRow = miSSRow + 1
                        .Cells(miSSRow, miSSCol).Value = Trim(GetElement(Title3ElementName, heading).InnerText)
                    End If
                End If

                'write column names
                columnElements = mReportDefinitionDocument.GetElementsByTagName("Column")

                ' The header row goes just below the last title row, or at row 2 when no title was
                ' written.
                miSSRow = miSSRow + 1

                For index = 0 To columnElements.Count - 1
                    column = CType(columnElements.Item(index), System.Xml.XmlElement)
                    ' A missing width attribute makes GetAttributeNode return Nothing, and reading
                    ' its text then throws.
                    .Columns(miSSCol).ColumnWidth = CType(column.GetAttributeNode("width").InnerText, Integer)
                    Select Case column.GetAttributeNode("align").InnerText
                        Case LeftAttributeName
                        Case RightAttributeName
                        Case ("auto")
                    End Select
                    .Cells(miSSRow, miSSCol).Value = column.InnerText
                    .Cells(miSSRow, miSSCol).Font.Bold = True
                    miSSCol = miSSCol + 1
                Next
            End With

            ' Data starts on the row after the header row.
            miSSRow = miSSRow + 1

            'write rows
            columnElements = mReportDefinitionDocument.GetElementsByTagName("Row")
            columnElementsEnumerator = columnElements.GetEnumerator

            Do While columnElementsEnumerator.MoveNext

                row = CType(columnElementsEnumerator.Current, System.Xml.XmlNode)

                ' Abort leaves without saving: the references are dropped and the application quit
                ' here, so the Finally block finds excelApp Nothing and does not quit it again.
                If mAbort Then
                    excelSheet = Nothing
                    excelBook = Nothing
                    excelApp.Quit()
                    excelApp = Nothing
                    Exit Sub
                End If

                cellElements = CType(row, System.Xml.XmlElement).GetElementsByTagName("Cell")
                miSSCol = 1
                ' With skip lines on, a blank row precedes every data row, not only group breaks;
                ' with the header on row 2, data lands on rows 4, 6, 8 and so on.
                If chkSkipLinesBetweenGroup.Checked Then
                    miSSRow = miSSRow + 1
                End If

                cellElementsEnumerator = cellElements.GetEnumerator
                Do While cellElementsEnumerator.MoveNext
                    cell = CType(cellElementsEnumerator.Current, System.Xml.XmlNode)
                    excelSheet.Cells(miSSRow, miSSCol).Value = cell.InnerText
                    miSSCol = miSSCol + 1
                Loop

                miSSRow = miSSRow + 1
            Loop

            ' Writes the finished workbook to fileName; nothing is written when an earlier step
            ' threw or Abort was pressed.
            excelBook.SaveCopyAs(fileName)

        Catch ex As Exception
            ' Discards the partial sheet and closes the workbook without saving before passing the
            ' error on to the caller.
            excelSheet.Delete()
            excelBook.Close(False, , False)
            Throw
        Finally
            excelSheet = Nothing
            excelBook = Nothing

            If fileExists AndAlso excelApp IsNot Nothing Then
                excelApp.Quit()
                excelApp = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Inverse of ConvertToBoolean: True gives Y and False gives N.
    ''' </summary>
    Private Function ConvertFromBoolean(ByVal value As Boolean) As String
        Dim stringvalue As String = "N"
        If value Then
            stringvalue = "Y"
        Else
            stringvalue = "N"
        End If
        Return stringvalue
    End Function

#End Region

    ''' <summary>
    ''' Loads button and picture images by numeric resource id; btnSort starts with id 59, the image
    ''' btnSort_Click shows for ascending order.
    ''' </summary>
    Private Sub SetImages()
        btnPrintPreview.Image = CType(mResourceManager.GetImage(48D), System.Drawing.Image)
        btnSendToPrinter.Image = CType(mResourceManager.GetImage(49D), System.Drawing.Image)
        btnCreateSpreadsheet.Image = CType(mResourceManager.GetImage(50D), System.Drawing.Image)
        btnCreateHTMLDocument.Image = CType(mResourceManager.GetImage(51D), System.Drawing.Image)
        btnSaveReportDefinition.Image = CType(mResourceManager.GetImage(52D), System.Drawing.Image)

        picSkipLines.Image = CType(mResourceManager.GetImage(54D), System.Drawing.Image)
        picEliminateDuplicatesRows.Image = CType(mResourceManager.GetImage(55D), System.Drawing.Image)
        picEliminateDuplicateColumns.Image = CType(mResourceManager.GetImage(56D), System.Drawing.Image)
        picIncludePageNumber.Image = CType(mResourceManager.GetImage(57D), System.Drawing.Image)

        btnSort.Image = CType(mResourceManager.GetImage(59D), System.Drawing.Image)
        btnPageSetup.Image = CType(mResourceManager.GetImage(58D), System.Drawing.Image)
        picReportOption.Image = CType(mResourceManager.GetImage(60D), System.Drawing.Image)

        picReportStatus.Image = CType(mResourceManager.GetImage(53D), System.Drawing.Image)
    End Sub

    ''' <summary>
    ''' Fills the heading labels and the sort column list from ReportUtils, then, when
    ''' mReportDefinition holds saved XML, restores the four option checkboxes, the sort column and
    ''' the page settings from it. Heading, SubHeading1 and SubHeading2 must not be Nothing, since
    ''' each one is trimmed.
    ''' </summary>
    Public Sub Initialize()

        lblMessage1.ForeColor = System.Drawing.SystemColors.Highlight

        lblMessage3.ForeColor = System.Drawing.SystemColors.Highlight

        ' A blank heading shows Untitled; blank subheadings hide their labels.
        If mReportUtils.Heading.Trim.Length = 0 Then
            lblHeading1.Text = UntitledHeading
        Else
            lblHeading1.Text = mReportUtils.Heading
        End If
        If mReportUtils.SubHeading1.Trim.Length = 0 Then
            lblSubHeading1.Visible = False
        Else
            lblSubHeading1.Visible = True
            lblSubHeading1.Text = mReportUtils.SubHeading1
        End If
        If mReportUtils.SubHeading2.Trim.Length = 0 Then
            lblSubHeading2.Visible = False
        Else
            lblSubHeading2.Visible = True
            lblSubHeading2.Text = mReportUtils.SubHeading2
        End If

        ' The data source is cleared before Items is changed, since a ComboBox refuses item
        ' changes while a data source is bound.
        cboSortOrder.DataSource = Nothing
        cboSortOrder.Items.Clear()
        For Each columnName As ColumnInfo In mReportUtils.SelectedColumnInfo
            cboSortOrder.Items.Add(columnName.ColumnName)
        Next

        If mReportDefinition <> String.Empty Then
            Dim reportDefinitionDocument As System.Xml.XmlDocument
            Dim reportDefinitionSkipLinesOption As System.Xml.XmlElement
            Dim reportDefinitionNoDupRows As System.Xml.XmlElement
            Dim reportDefinitionNoDupColumn As System.Xml.XmlElement
            Dim reportDefinitionIncludePageNumbers As System.Xml.XmlElement
            Dim sortColumnAttribute As System.Xml.XmlAttribute

            reportDefinitionDocument = New System.Xml.XmlDocument
            reportDefinitionDocument.LoadXml(mReportDefinition)

            ' Each option element must exist in the saved XML; a missing one gives Nothing and
            ' reading its InnerText throws.
            reportDefinitionSkipLinesOption = CType(reportDefinitionDocument.GetElementsByTagName(SkipLinesElementName).Item(0), System.Xml.XmlElement)
            chkSkipLinesBetweenGroup.Checked = ConvertToBoolean(reportDefinitionSkipLinesOption.InnerText)

            reportDefinitionNoDupRows = CType(reportDefinitionDocument.GetElementsByTagName(NoDuplicateRowElementName).Item(0), System.Xml.XmlElement)
            chkEliminateDuplicateRows.Checked = ConvertToBoolean(reportDefinitionNoDupRows.InnerText)

            reportDefinitionNoDupColumn = CType(reportDefinitionDocument.GetElementsByTagName(NoDuplicateColumnElementName).Item(0), System.Xml.XmlElement)
            chkEliminateDuplicateColumns.Checked = ConvertToBoolean(reportDefinitionNoDupColumn.InnerText)

            reportDefinitionIncludePageNumbers = CType(reportDefinitionDocument.GetElementsByTagName(IncludePageNumbersElementName).Item(0), System.Xml.XmlElement)
            chkIncludePageNumbers.Checked = ConvertToBoolean(reportDefinitionIncludePageNumbers.InnerText)

            Dim sortOrder As System.Xml.XmlElement
            sortOrder = CType(reportDefinitionDocument.GetElementsByTagName(SortOrderElementName).Item(0), System.Xml.XmlElement)
            sortColumnAttribute = sortOrder.GetAttributeNode(SortColumnAttributeName)
            Dim index As Integer
            Dim result As Integer
            ' Picks the last list entry equal to the saved column; when none matches, result stays
            ' 0 and the first entry is chosen.
            If sortColumnAttribute.InnerText <> String.Empty Then
                For index = 0 To cboSortOrder.Items.Count - 1
                    If cboSortOrder.Items(index) = sortColumnAttribute.InnerText Then
                        result = index
                    End If
                Next
                cboSortOrder.SelectedIndex = result
            End If

            ' Page settings are created on demand so a restored definition can fill them; from
            ' then on LoadDocument writes page and printer elements.
            If mPageSettings Is Nothing Then
                mPageSettings = New System.Drawing.Printing.PageSettings
            End If

            Dim pageSettings As System.Xml.XmlElement
            Dim pageOrientation As System.Xml.XmlElement
            Dim pageMargins As System.Xml.XmlElement

            pageSettings = CType(reportDefinitionDocument.GetElementsByTagName(PageSettingsElementName).Item(0), System.Xml.XmlElement)
            If Not (pageSettings Is Nothing) Then
                pageOrientation = CType(reportDefinitionDocument.GetElementsByTagName(OrientationElementName).Item(0), System.Xml.XmlElement)
                If Not (pageOrientation Is Nothing) Then
                    ' Any orientation text other than L means portrait.
                    If pageOrientation.InnerText = "L" Then
                        mPageSettings.Landscape = True
                    Else
                        mPageSettings.Landscape = False
                    End If
                End If

                pageMargins = CType(reportDefinitionDocument.GetElementsByTagName(MarginsElementName).Item(0), System.Xml.XmlElement)
                If Not (pageMargins Is Nothing) Then
                    ' Margin attributes must hold integers; an empty or missing attribute makes
                    ' the conversion throw.
                    mPageSettings.Margins.Left = CType(pageMargins.GetAttribute(LeftAttributeName), Integer)
                    mPageSettings.Margins.Right = CType(pageMargins.GetAttribute(RightAttributeName), Integer)
                    mPageSettings.Margins.Top = CType(pageMargins.GetAttribute(TopAttributeName), Integer)
                    mPageSettings.Margins.Bottom = CType(pageMargins.GetAttribute(BottomAttributeName), Integer)
                End If

                Dim pageSizeName As System.Xml.XmlElement
                Dim pagePrinterName As System.Xml.XmlElement

                pageSizeName = CType(reportDefinitionDocument.GetElementsByTagName(PaperSizeElementName).Item(0), System.Xml.XmlElement)

                ' The printer name comes from the first Name element anywhere in the document, not
                ' only from under PrinterSettings.
                pagePrinterName = CType(reportDefinitionDocument.GetElementsByTagName(NameElementName).Item(0), System.Xml.XmlElement)
                If Not (pagePrinterName Is Nothing) Then
                    mPageSettings.PrinterSettings.PrinterName = pagePrinterName.InnerText
                End If

            End If

        End If
        ' Selects the first sort column, so SelectedColumnInfo must hold at least one column,
        ' because index 0 on an empty list throws; this runs after the restore above and so also
        ' replaces the restored selection.
        cboSortOrder.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Maps a report type key to its folder name; any other value returns an empty string, and
    ''' GetPath then ends in ReportGenerator followed by two separators.
    ''' </summary>
    Private Function GetFolderName(ByVal reportType As String) As String

        Select Case reportType
            Case VendorKey
                Return VendorCaption
            Case FiscalKey
                Return FiscalCaption
            Case RebateKey
                Return RebateCaption
            Case JournalKey
                Return JournalCaption
            Case ParticipantKey
                Return ParticipantCaption
            Case HouseholdKey
                Return HouseholdCaption
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds the running assembly's directory plus \ReportGenerator\ plus the folder and a closing
    ''' backslash; e.g. ReportType VENDORID gives ...\ReportGenerator\Vendor\. The save dialogs
    ''' start in this folder.
    ''' </summary>
    Private Function GetPath() As String

        Dim location As String = System.IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
        Dim sbFilePath As New System.Text.StringBuilder
        sbFilePath.Append(location)
        sbFilePath.Append(ReportGeneratorPath)
        sbFilePath.Append(GetFolderName(mReportUtils.ReportType))
        sbFilePath.Append("\")
        Return sbFilePath.ToString()

    End Function

#Region "Buttons"

    ''' <summary>
    ''' Runs LoadDocument before asking for a file, so the query runs even if the dialog is
    ''' cancelled; after OK it deletes any existing file of that name and builds the workbook
    ''' through BuildSpreadSheet.
    ''' </summary>
    Private Sub btnCreateSpreadsheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSpreadsheet.Click
        Dim saveFileDialog As New System.Windows.Forms.SaveFileDialog
        Me.Cursor = Cursors.WaitCursor
        btnAbort.Visible = True
        prgStatus.Visible = True
        prgStatus.Value = 10
        ' Clears any earlier abort request so the new build is not stopped at its first row.
        mAbort = False

        Dim fileExists As Boolean

        Try
            LoadDocument()
            prgStatus.Value = 30

            If System.IO.Directory.Exists(GetPath.ToString()) Then
                saveFileDialog.InitialDirectory = GetPath()
            Else
                System.IO.Directory.CreateDirectory(GetPath())
                saveFileDialog.InitialDirectory = GetPath()
            End If


            With saveFileDialog
                .FileName = ""
                .DefaultExt = ".xls"
                .Filter = SpreadsheetFilter
                .Title = SaveSpreadsheetTitle

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' A locked existing file makes File.Delete throw, and fileExists lets the
                    ' handler below recognise that case.
                    fileExists = System.IO.File.Exists(.FileName)

                    If fileExists Then
                        System.IO.File.Delete(.FileName)
                    End If

                    BuildSpreadSheet(.FileName)

                    ' Collecting and waiting for finalizers releases the runtime wrappers around
                    ' the late-bound COM objects, so they no longer keep the automation process
                    ' alive.
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()

                    prgStatus.Value = 65

                End If
            End With

        Catch ex As Exception
            ' Matches the English message of the IOException for a locked file: when the file name
            ' and ending also match, a message box asks the user to close it; when only the prefix
            ' matches, nothing is shown; any other error goes to the parent form's handler.
            If fileExists And ex.Message.StartsWith("The process cannot access the file") Then
                Dim splitString() As String
                ' The file name is the text after the last backslash and must occur after the
                ' start of the message.
                splitString = saveFileDialog.FileName.Split("\")
                Dim filename As String
                filename = String.Empty
                If splitString.Length > 0 Then
                    filename = splitString(splitString.Length - 1)
                End If

                If ex.Message.IndexOf(filename) > 0 And ex.Message.EndsWith("because it is being used by another process.") Then
                    MsgBox("The spreadsheet '" & filename & "' that you are trying to save is open.  Please close it or choose a different file name before continuing.", MsgBoxStyle.Information, Me.ParentForm.Text)
                End If
            Else
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            End If

        Finally
            Me.Cursor = Cursors.Default
            prgStatus.Value = 100
            btnAbort.Visible = False
            prgStatus.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Asks for a file first and only then runs LoadDocument; it writes the titles as centred bold
    ''' lines, then a table with a bold header cell per Column aligned by its align attribute, and
    ''' one table row of Cell texts per Row element.
    ''' </summary>
    Private Sub btnCreateHTMLDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateHTMLDocument.Click
        Me.Cursor = Cursors.WaitCursor
        btnAbort.Visible = True
        prgStatus.Visible = True

        prgStatus.Value = 10

        Try

            Dim saveFileDialog As New System.Windows.Forms.SaveFileDialog

            If System.IO.Directory.Exists(GetPath.ToString()) Then
                saveFileDialog.InitialDirectory = GetPath()
            Else
                System.IO.Directory.CreateDirectory(GetPath())
                saveFileDialog.InitialDirectory = GetPath()
            End If

            With saveFileDialog
                .FileName = ""
                .DefaultExt = DefaultExtensionHtml
                .Filter = HtmlFilter
                .Title = SaveHTMLTitle

                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    LoadDocument()

                    prgStatus.Value = 50

                    Dim result As String
                    result = ""
                    Dim headingElement As System.Xml.XmlElement
                    Dim headingElements As System.Xml.XmlNodeList

                    'write heading
                    headingElements = mReportDefinitionDocument.GetElementsByTagName(HeadingElementName)

                    If headingElements.Count = 1 Then
                        headingElement = CType(headingElements.Item(0), System.Xml.XmlElement)
                        'Report heading
                        If GetElement(Title1ElementName, headingElement).InnerText.Trim > "" Then
                            result = "<b><center>" & Trim(GetElement(Title1ElementName, headingElement).InnerText) & "</center></b>"
                        End If
                        'Report sub heading 1
                        If GetElement(Title2ElementName, headingElement).InnerText.Trim > "" Then
                            result = result & "<b><center>" & Trim(GetElement(Title2ElementName, headingElement).InnerText) & "</center></b>"
                        End If
                        'Report sub heading 2
                        If GetElement(Title3ElementName, headingElement).InnerText.Trim > "" Then
                            result = result & "<b><center>" & Trim(GetElement(Title3ElementName, headingElement).InnerText) & "</center></b>"
                        End If
                    End If

                    Dim alignment As String
                    'write column names
                    Dim columnElement As System.Xml.XmlElement
                    Dim columnElements As System.Xml.XmlNodeList
                    Dim index As Integer

                    columnElements = mReportDefinitionDocument.GetElementsByTagName("Column")
                    prgStatus.Value = 75

                    result = result & "<table><tr>"
                    For index = 0 To columnElements.Count - 1
                        result = result & "<td>"
                        columnElement = CType(columnElements.Item(index), System.Xml.XmlElement)
                        alignment = columnElement.GetAttributeNode("align").InnerText
                        result = result & "<div align=""" & alignment & """><b>" & columnElement.InnerText & "</b></div>"
                        result = result & "</td>"
                    Next

                    'write rows
                    Dim row As System.Xml.XmlNode
                    Dim rowElement As System.Xml.XmlNodeList
                    Dim rowElements As System.Xml.XmlNodeList

                    rowElements = mReportDefinitionDocument.GetElementsByTagName("Row")

                    Dim rowElementsEnumerator As System.Collections.IEnumerator
                    Dim cellElementsEnumerator As System.Collections.IEnumerator

                    rowElementsEnumerator = rowElements.GetEnumerator

                    Dim cell As System.Xml.XmlNode
                    Do While rowElementsEnumerator.MoveNext()
                        row = CType(rowElementsEnumerator.Current, System.Xml.XmlNode)
                        result = result & "<tr>"
                        rowElement = CType(row, System.Xml.XmlElement).GetElementsByTagName("Cell")
                        cellElementsEnumerator = rowElement.GetEnumerator
                        Do While cellElementsEnumerator.MoveNext()
                            cell = CType(cellElementsEnumerator.Current, System.Xml.XmlNode)
                            result = result & "<td>"
                            result = result & cell.InnerText
                            result = result & "</td>"
                        Loop
                        result = result & "</tr>"
                    Loop

                    result = result & "</table>"

                    Dim streamWriter As IO.StreamWriter
                    ' StreamWriter opened on a path writes UTF-8 and replaces any existing file.
                    streamWriter = New IO.StreamWriter(.FileName)
                    streamWriter.Write(result)

                    If Not streamWriter Is Nothing Then
                        streamWriter.Close()
                    End If
                End If
            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            prgStatus.Value = 100
            Me.Cursor = Cursors.Default
            btnAbort.Visible = False
            prgStatus.Visible = False
            mAbort = False
        End Try

    End Sub

    ''' <summary>
    ''' Runs LoadDocument, then saves the complete extended definition to the chosen file and shows
    ''' its file name in the parent form's caption; mReportName keeps that name for the ReportName
    ''' property.
    ''' </summary>
    Private Sub btnSaveReportDefinition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReportDefinition.Click
        btnAbort.Visible = True
        prgStatus.Visible = True
        prgStatus.Value = 10

        Try
            'builds the report file
            LoadDocument()

            prgStatus.Value = 70
            Dim saveFileDialog As New System.Windows.Forms.SaveFileDialog
            If System.IO.Directory.Exists(GetPath()) Then
                saveFileDialog.InitialDirectory = GetPath()
            Else
                System.IO.Directory.CreateDirectory(GetPath())
                saveFileDialog.InitialDirectory = GetPath()
            End If

            'saves the xml file
            With saveFileDialog
                .FileName = ""
                .DefaultExt = DefaultExtensionXml
                .Filter = "XML (*.xml)|*.xml"
                .Title = SaveReportTitle
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    mReportName = .FileName.Substring(.FileName.LastIndexOf(System.IO.Path.DirectorySeparatorChar) + 1)
                    Me.ParentForm.Text = FormTitleWithQuery + mReportName + "]"
                    mReportDefinitionDocument.Save(.FileName)
                End If

            End With

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            btnAbort.Visible = False
            prgStatus.Value = 100
            prgStatus.Visible = False
            mAbort = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh document, applies the stored page settings when a saved definition was
    ''' loaded, and keeps the dialog's result in mPageSettings for later LoadDocument, preview and
    ''' print calls.
    ''' </summary>
    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            mDocument = LoadDocument()

            ' Only with a saved definition are the stored settings applied; otherwise the dialog
            ' opens on the document's own defaults.
            If mReportDefinition <> "" Then
                mDocument.DefaultPageSettings = mPageSettings
            End If

            Dim pageSetupDialog As New System.Windows.Forms.PageSetupDialog
            pageSetupDialog.Document = mDocument
            If pageSetupDialog.ShowDialog() = DialogResult.OK Then
                ' Keeps the settings object the dialog edited; LoadDocument writes it into the XML
                ' from the next call on.
                mPageSettings = pageSetupDialog.Document.DefaultPageSettings
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Always rebuilds the document from the current options before previewing.
    ''' </summary>
    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Me.Cursor = Cursors.WaitCursor
        btnAbort.Visible = True
        prgStatus.Visible = True
        Try
            prgStatus.Value = 10
            mDocument = LoadDocument()
            prgStatus.Value = 75
            ' Under Mono a document given no page settings keeps none (on .NET it takes new ones), as Send to Printer.
            If Not (mPageSettings Is Nothing) Then mDocument.DefaultPageSettings = mPageSettings
            Dim printPreviewDialog As New System.Windows.Forms.PrintPreviewDialog
            printPreviewDialog.Document = mDocument
            printPreviewDialog.Text = "Print Preview"
            prgStatus.Value = 95
            printPreviewDialog.StartPosition = FormStartPosition.CenterScreen
            printPreviewDialog.ShowDialog()

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            prgStatus.Value = 100
            Me.Cursor = Cursors.Default
            btnAbort.Visible = False
            prgStatus.Visible = False
            mAbort = False
        End Try

    End Sub

    ''' <summary>
    ''' Reuses the cached document unless an option changed or none exists yet, applies stored page
    ''' settings, and sets page numbering from the checkbox just before printing.
    ''' </summary>
    Private Sub btnSendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendToPrinter.Click
        Me.Cursor = Cursors.WaitCursor
        btnAbort.Visible = True
        prgStatus.Visible = True
        prgStatus.Value = 10

        Try
            ' Recorded before the document is built, so it is True even when building fails or the
            ' dialog is cancelled.
            mPrintingActionSelected = True
            If mOptionsChanged Or (mDocument Is Nothing) Then
                mDocument = LoadDocument()
            End If

            prgStatus.Value = 75

            ' Stored page settings replace the document defaults only when they exist.
            If Not (mPageSettings Is Nothing) Then
                mDocument.DefaultPageSettings = mPageSettings
            End If

            Dim printDialog As New System.Windows.Forms.PrintDialog
            printDialog.Document = mDocument

            Dim result As DialogResult
            result = printDialog.ShowDialog()

            If result = DialogResult.OK Then
                mDocument.IncludePageNumbers = chkIncludePageNumbers.Checked
                mDocument.Print()
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            prgStatus.Value = 100
            Me.Cursor = Cursors.Default
            btnAbort.Visible = False
            prgStatus.Visible = False
        End Try
    End Sub


#End Region

#Region "Form and Controls"

    ''' <summary>
    ''' Calls Initialize, then sets defaults for three option checkboxes; these come after
    ''' Initialize, so they replace the values it restored for those boxes, while the eliminate
    ''' duplicate rows box keeps its restored value. Each change raises Options_Changed and sets
    ''' mOptionsChanged.
    ''' </summary>
    Private Sub ctlReportDestination_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Initialize()
            btnAbort.Visible = False
            chkEliminateDuplicateColumns.Checked = True
            chkEliminateDuplicateColumns.Checked = True
            chkIncludePageNumbers.Checked = True
            chkSkipLinesBetweenGroup.Checked = False
            SetImages()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Flips the sort direction, swaps the button image between ids 59 and 61, and records an order
    ''' by clause for the current column. With no selection mSortColumn keeps its earlier value,
    ''' which LoadDocument ignores unless it names the column selected at that time.
    ''' </summary>
    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            mOptionsChanged = True
            ' Flip the sort direction and update sorting image.
            If (mSortDirectionAscending) Then
                mSortDirectionAscending = False
            Else
                mSortDirectionAscending = True
            End If

            If (mSortDirectionAscending) Then
                btnSort.Image = CType(mResourceManager.GetImage(59D), System.Drawing.Image)
            Else
                btnSort.Image = CType(mResourceManager.GetImage(61D), System.Drawing.Image)
            End If

            If (cboSortOrder.SelectedIndex <> -1) Then
                If (mSortDirectionAscending) Then
                    mSortColumn = " order by " & cboSortOrder.Text & " asc"
                Else
                    mSortColumn = " order by " & cboSortOrder.Text & " desc"
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only raises the flag; BuildSpreadSheet checks it between data rows.
    ''' </summary>
    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click

        Try

            mAbort = True

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Any change to these options or to the sort combo marks the cached print document as out of
    ''' date.
    ''' </summary>
    Private Sub Options_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSkipLinesBetweenGroup.CheckedChanged, chkEliminateDuplicateRows.CheckedChanged, chkEliminateDuplicateColumns.CheckedChanged, chkIncludePageNumbers.CheckedChanged, cboSortOrder.SelectedIndexChanged, cboSortOrder.TextChanged
        mOptionsChanged = True
    End Sub

#End Region

End Class
