' Turns an XML report description into fixed-width text and prints it page by page. ColumnarReport
' builds three text blocks: a header from one Heading element's Title1–Title3, column headings
' with a dashed underline sized by each Column's width and align attributes, and one padded line
' per Row. It can blank cells that repeat the row above. ColumnarReportDocument builds a
' ColumnarReport, splits the header and headings into line collections, and prints them as a
' PrintDocument. OnBeginPrint must run before any page, because it creates the data reader and
' resets the page number; each page redraws header and headings, then consumes data lines until
' the page is full.
Imports System.IO
Imports System.Xml
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text
Friend Class ColumnarReport
  ''' <summary>
  ''' Each builder is filled through a StringWriter in the constructor; the properties below only
  ''' return its text.
  ''' </summary>
  Private mPageHeader, mColumnHeadings, mColumnData As StringBuilder
  Public ReadOnly Property PageHeader() As String
    Get
      Return mPageHeader.ToString()
    End Get
  End Property
  Public ReadOnly Property ColumnHeadings() As String
    Get
      Return mColumnHeadings.ToString()
    End Get
  End Property
  Public ReadOnly Property ColumnData() As String
    Get
      Return mColumnData.ToString()
    End Get
  End Property
  Private mNoDupColumnData As Boolean
  ''' <summary>
  ''' Each Column element must carry width and align attributes, because GetAttributeNode returns
  ''' Nothing for a missing one and reading InnerText then fails.
  ''' </summary>
  Public Sub New(ByVal xmldoc As XmlDocument, ByVal NoDupColumnData As Boolean)
    Dim pageHeader2 As StringWriter
    Dim columnHeadings2 As StringWriter
    Dim columnData2 As StringWriter
    Dim nodelist As XmlNodeList
    Dim elMain As XmlElement
    Dim i As Integer
    Dim columnDef, columnData As XmlNodeList
    mNoDupColumnData = NoDupColumnData
    mPageHeader = New StringBuilder
    mColumnHeadings = New StringBuilder
    mColumnData = New StringBuilder
    pageHeader2 = New StringWriter(mPageHeader)
    columnHeadings2 = New StringWriter(mColumnHeadings)
    columnData2 = New StringWriter(mColumnData)
    nodelist = xmldoc.GetElementsByTagName("Heading")
    ' The header is written only when exactly one Heading exists, and it must hold exactly one
    ' each of Title1, Title2 and Title3, since GetElement returns Nothing otherwise.
    If nodelist.Count = 1 Then
      elMain = nodelist.Item(0)
      With pageHeader2
        .WriteLine(GetElement("Title1", elMain).InnerText)
        .WriteLine(GetElement("Title2", elMain).InnerText)
        .WriteLine(GetElement("Title3", elMain).InnerText)
      End With
    End If
    pageHeader2.Close()
    nodelist = xmldoc.GetElementsByTagName("Column")
    ' VB arrays take an upper bound, so each array has one slot more than there are columns;
    ' columnHead is reused to hold the previous row's cell values, seeded with a space.
    Dim columnHead(nodelist.Count) As String
    Dim columnWidth(nodelist.Count) As Integer
    Dim columnAlign(nodelist.Count) As String
    Dim cellText As String
    Dim underLine As StringBuilder
    Dim colHeads As StringBuilder
    Dim onelinedata As StringBuilder
    Dim isfirstRepeatinLine As Boolean = 0

    Dim connelm As XmlElement

    colHeads = New StringBuilder
    underLine = New StringBuilder

    For i = 0 To nodelist.Count - 1
      connelm = nodelist.Item(i)
      columnHead(i) = " "
      columnWidth(i) = connelm.GetAttributeNode("width").InnerText
      columnAlign(i) = connelm.GetAttributeNode("align").InnerText
      colHeads.Append(FormatColumn(connelm.InnerText, columnWidth(i), columnAlign(i)))
      ' Columns are joined by a single space, with none after the last; widths 5 and 3 give the
      ' underline "----- ---".
      underLine.Append("-"c, columnWidth(i))
      If i < nodelist.Count - 1 Then
        colHeads.Append(" ")
        underLine.Append(" ")
      End If
    Next
    With columnHeadings2
      .WriteLine(colHeads.ToString)
      .WriteLine(underLine.ToString)
    End With
    columnHeadings2.Close()
    colHeads = Nothing
    underLine = Nothing

    onelinedata = New StringBuilder
    columnData = xmldoc.GetElementsByTagName("Row")
    For Each elRow As XmlNode In columnData
      i = 0
      onelinedata = New StringBuilder
      columnDef = CType(elRow, XmlElement).GetElementsByTagName("Cell")
      For Each ColunElm As XmlNode In columnDef
        If mNoDupColumnData Then
          ' A cell is blanked only if it is the first cell or its left neighbour was blanked in
          ' this row, and the last cell is never blanked. If the previous row is A,X,1, then the
          ' row A,X,2 prints " "," ","2" and the row A,Y,2 prints " ","Y","2". The last cell
          ' always resets the flag, so it starts clear on each row.
          If (isfirstRepeatinLine Or i = 0) And i < columnDef.Count - 1 Then
            If ColunElm.InnerText = columnHead(i) Then
              cellText = " "
              isfirstRepeatinLine = 1
            Else
              cellText = ColunElm.InnerText
              isfirstRepeatinLine = 0
            End If
          Else
            cellText = ColunElm.InnerText
            isfirstRepeatinLine = 0
          End If
        Else
          cellText = ColunElm.InnerText
        End If
        onelinedata.Append(FormatColumn(cellText, columnWidth(i), columnAlign(i)))
        If i < columnDef.Count - 1 Then
          onelinedata.Append(" ")
        End If
        ' The raw value is stored, not the blanked one, so the next row compares against the
        ' actual data.
        columnHead(i) = ColunElm.InnerText

        i = i + 1
      Next
      columnData2.WriteLine(onelinedata.ToString)
    Next
    columnData2.Close()
  End Sub
  ''' <summary>
  ''' Searches all descendants of the element and returns Nothing unless exactly one of them
  ''' matches.
  ''' </summary>
  Public Function GetElement(ByVal tagName As String, ByVal element As XmlElement) As XmlElement
    Dim Value As XmlElement = Nothing
    Dim nodelist As XmlNodeList
    nodelist = element.GetElementsByTagName(tagName)
    If nodelist.Count = 1 Then
      Value = nodelist.Item(0)
    End If
    Return Value
  End Function
  Private Enum LineTypeEnum
    ltHeading
    ltColumn
  End Enum
  ''' <summary>
  ''' Text longer than the width is cut to the width whatever the alignment, so "12345" at width 3
  ''' becomes "123". AUTO right-aligns numeric or date text, so "42" at width 5 becomes "   42". Any
  ''' value other than RIGHT pads on the right.
  ''' </summary>
  Private Function FormatColumn(ByVal text As String, ByVal width As Integer, Optional ByVal align As String = "left") As String
    Dim result As StringBuilder
    result = New StringBuilder
    If width < text.Length Then
      result.Append(New String(text.ToCharArray(), 0, width))
    Else
      If align.ToUpper = "AUTO" Then
        If IsNumeric(text) Or IsDate(text) Then
          align = "right"
        Else
          align = "left"
        End If
      End If
      If align.ToUpper = "RIGHT" Then
        result.Append(New String(text.ToCharArray()).PadLeft(width, " "))
      Else
        result.Append(New String(text.ToCharArray()).PadRight(width, " "))
      End If
    End If
    Return result.ToString
  End Function
End Class

Public Class ColumnarReportDocument
  Inherits PrintDocument
  ''' <summary>
  ''' The header and headings readers are read once in the constructor; the data reader is recreated
  ''' by OnBeginPrint for each print job.
  ''' </summary>
  Private mPageHeaderReader, mColumnHeadingsReader, mColumnDataReader As StringReader

  Private mPrintFont As Font
  Public ReadOnly Property PrintFont() As Font
    Get
      Return mPrintFont
    End Get
  End Property
  Private mPageHeader, mColumnHeadings As Collection
  ''' <summary>
  ''' The data text is kept as a string so every print run can start reading it from the first line.
  ''' </summary>
  Private mColumnData As String
  Private mIncludePageNumbers As Boolean
  Public Property IncludePageNumbers() As Boolean
    Get
      Return mIncludePageNumbers
    End Get
    Set(ByVal Value As Boolean)
      mIncludePageNumbers = Value
    End Set
  End Property
  Public Sub New(ByVal xmldoc As XmlDocument, Optional ByVal includePageNumbers As Boolean = False, Optional ByVal noDupColumnData As Boolean = False, Optional ByVal skipLines As Boolean = False)
    Dim cr As ColumnarReport
    cr = New ColumnarReport(xmldoc, noDupColumnData)
    mColumnData = cr.ColumnData
    mPageHeaderReader = New StringReader(cr.PageHeader)
    mColumnHeadingsReader = New StringReader(cr.ColumnHeadings)
    mIncludePageNumbers = includePageNumbers
    mSkipLines = skipLines
    ReadPageHeader()
    ReadColumnHeadings()
    ' A monospaced font keeps the character-padded columns aligned on paper.
    mPrintFont = New Drawing.Font("Courier New", 10)
  End Sub
  Private Sub ReadPageHeader()
    mPageHeader = New Collection
    FillCollectionFromReader(mPageHeader, mPageHeaderReader)
  End Sub
  Private Sub ReadColumnHeadings()
    mColumnHeadings = New Collection
    FillCollectionFromReader(mColumnHeadings, mColumnHeadingsReader)
  End Sub
  Private Sub FillCollectionFromReader(ByVal col As Collection, ByVal reader As StringReader)
    Dim line As String
    line = reader.ReadLine
    Do While Not line Is Nothing
      col.Add(line)
      line = reader.ReadLine
    Loop
  End Sub

  Private mCurrentPageNumber As Integer
  Private mSkipLines As Boolean
  Protected Overrides Sub OnPrintPage(ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
    MyBase.OnPrintPage(ev)
    Dim linesPerPage As Single = 0
    Dim yPos As Single = 0
    Dim count As Integer = 0
    Dim leftMargin As Single = ev.MarginBounds.Left
    Dim topMargin As Single = ev.MarginBounds.Top
    Dim line As String
    ' linesPerPage may be fractional, and the header, the blank line and the headings all count
    ' against it.
    linesPerPage = ev.MarginBounds.Height / mPrintFont.GetHeight(ev.Graphics)
    mCurrentPageNumber += 1
    Dim paperWidth As Single
    ' In landscape the paper's height is its horizontal extent, so the width is taken from
    ' PaperSize.Height.
    If DefaultPageSettings.Landscape Then
      paperWidth = DefaultPageSettings.PaperSize.Height
    Else
      paperWidth = DefaultPageSettings.PaperSize.Width
    End If
    Dim pIndent As Single
    For Each line In mPageHeader
      yPos = topMargin + (count * mPrintFont.GetHeight(ev.Graphics))

      ' The page number goes on the row of the first header line, right-aligned against the right
      ' margin.
      If mIncludePageNumbers AndAlso count = 0 Then
        Dim pgText As String
        pgText = "Page " & mCurrentPageNumber.ToString
        Dim size As SizeF = ev.Graphics.MeasureString(pgText, mPrintFont)
        pIndent = paperWidth - DefaultPageSettings.Margins.Right - size.Width
        ev.Graphics.DrawString(pgText, mPrintFont, Brushes.Black, pIndent, yPos, New StringFormat)
      End If

      Dim size2 As SizeF = ev.Graphics.MeasureString(line, mPrintFont)
      ' Header lines are centred on the full paper width, not on the margin bounds; a paper width
      ' of 850 and a text width of 200 give x = 325.
      pIndent = ((paperWidth / 2) - (size2.Width / 2))
      ev.Graphics.DrawString(line, mPrintFont, Brushes.Black, pIndent, yPos, New StringFormat)
      count += 1
    Next
    line = Nothing
    ' A space is drawn on the last header row; what leaves the blank line before the headings is
    ' the extra increment of count.
    ev.Graphics.DrawString(" ", mPrintFont, Brushes.Black, leftMargin, yPos, New StringFormat)
    count += 1

    For Each line In mColumnHeadings
      yPos = topMargin + (count * mPrintFont.GetHeight(ev.Graphics))
      ev.Graphics.DrawString(line, mPrintFont, Brushes.Black, leftMargin, yPos, New StringFormat)
      count += 1
    Next
    line = Nothing

    line = mColumnDataReader.ReadLine

    Do While ((count < linesPerPage) And (Not line Is Nothing))

      yPos = topMargin + (count * mPrintFont.GetHeight(ev.Graphics))

      ev.Graphics.DrawString(line, mPrintFont, Brushes.Black, leftMargin, yPos, New StringFormat)

      count += 1

      ' With skipLines each data line is followed by a blank row, and that row also uses up page
      ' capacity.
      If mSkipLines Then
        count += 1
        yPos = topMargin + (count * mPrintFont.GetHeight(ev.Graphics))
        ev.Graphics.DrawString(" ", mPrintFont, Brushes.Black, leftMargin, yPos, New StringFormat)
      End If

      ' A line is read only while room remains, so no line is read and then dropped when the page
      ' fills.
      If count < linesPerPage Then
        line = mColumnDataReader.ReadLine
      End If

    Loop
    ' Peek tells whether unread data remains, and that alone decides whether another page is
    ' requested.
    If mColumnDataReader.Peek() <> -1 Then
      ev.HasMorePages = True
    Else
      ev.HasMorePages = False
    End If

  End Sub
  Protected Overrides Sub OnEndPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
    MyBase.OnEndPrint(e)
    mColumnDataReader.Close()
  End Sub
  Protected Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
    MyBase.OnBeginPrint(e)
    Dim landscape As Boolean
    landscape = DefaultPageSettings.Landscape
    mColumnDataReader = New StringReader(mColumnData)
    ' The page number is reset so that each new print run starts again at page 1.
    mCurrentPageNumber = 0
  End Sub
End Class
