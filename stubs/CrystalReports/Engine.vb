' A plain stand-in for the Crystal Reports renderer (CrystalDecisions.CrystalReports.Engine),
' written for this project's runs and tests: there is no Crystal Reports here and the .rpt
' definitions are not in the project. A report keeps the data and parameter values the code hands
' it and writes them out plainly: ExportToDisk/Export to the file named (HTML tables for the Excel,
' HTML and Word formats, plain text for PDF and the rest), PrintToPrinter to the printer named, and
' the viewer shows the text.
'
' Report definition file: Load reads a stand-in definition, an XML file such as
'   <Report Title="Food list">
'     <Table Name="FoodList" />
'     <Parameter Name="reportHeading" />
'     <Subreport Name="Items"><Table Name="Items" /><Parameter Name="stateWicId" /></Subreport>
'   </Report>
' that names the report's tables (Database.Tables), parameters (DataDefinition.ParameterFields)
' and subreports (OpenSubreport, and a SubreportObject each in ReportDefinition.Sections(0)). Any
' other file (a real .rpt), and the typed report classes, give an open report: its parameters are
' made as the code names them, and it has no tables.

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Friend Title As String = ""
        ' True while no stand-in definition was read.
        Friend IsOpen As Boolean = True
        Private ReadOnly mTables As New List(Of Table)
        Private ReadOnly mParameters As New List(Of ParameterFieldDefinition)
        Private ReadOnly mSubreports As New List(Of ReportDocument)
        Private mSection As New Section("Section1")

        Public ReadOnly Property PrintOptions() As New PrintOptions
        Public ReadOnly Property ExportOptions() As New ExportOptions

        Public Sub Load(ByVal filename As String)
            If Not IO.File.Exists(filename) Then Throw New IO.FileNotFoundException("Report file not found: " & filename, filename)
            Title = IO.Path.GetFileNameWithoutExtension(filename)
            Dim root As XElement = Nothing
            Try
                root = XDocument.Load(filename).Root
            Catch ex As Exception
                ' Not a stand-in definition: an open report.
            End Try
            If root IsNot Nothing AndAlso root.Name.LocalName = "Report" Then Define(root)
        End Sub

        Private Sub Define(ByVal definition As XElement)
            IsOpen = False
            If definition.Attribute("Title") IsNot Nothing Then Title = definition.Attribute("Title").Value
            For Each e As XElement In definition.Elements("Table")
                mTables.Add(New Table(e.Attribute("Name").Value))
            Next
            For Each e As XElement In definition.Elements("Parameter")
                mParameters.Add(New ParameterFieldDefinition(e.Attribute("Name").Value))
            Next
            For Each e As XElement In definition.Elements("Subreport")
                Dim subreport As New ReportDocument()
                subreport.Title = e.Attribute("Name").Value
                subreport.Define(e)
                AddSubreport(subreport)
            Next
        End Sub

        Private Sub AddSubreport(ByVal subreport As ReportDocument)
            mSubreports.Add(subreport)
            mSection.ReportObjects.List.Add(New SubreportObject(subreport.Title))
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                ' Crystal Reports gives a report its header, detail and footer sections with text
                ' and field objects; this stub has only one section, and that section holds only
                ' the subreport objects.
                Return New ReportDefinition(New Sections(New List(Of Section) From {mSection}))
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return New DataDefinition(New ParameterFieldDefinitions(mParameters, IsOpen))
            End Get
        End Property

        Public ReadOnly Property Database() As Database
            Get
                Return New Database(New Tables(mTables))
            End Get
        End Property

        ''' <summary>The subreport of that name (an open report makes it).</summary>
        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Dim subreport As ReportDocument = mSubreports.FirstOrDefault(Function(s) String.Equals(s.Title, subreportName, StringComparison.OrdinalIgnoreCase))
            If subreport Is Nothing AndAlso IsOpen Then
                subreport = New ReportDocument() With {.Title = subreportName}
                AddSubreport(subreport)
            End If
            If subreport Is Nothing Then Throw New ArgumentException("The report has no subreport named " & subreportName & ".", "subreportName")
            Return subreport
        End Function

        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            Dim folder As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(fileName))
            IO.Directory.CreateDirectory(folder)
            IO.File.WriteAllText(fileName, ReportText.Render(Me, ReportText.IsHtml(formatType)))
        End Sub

        ''' <summary>Exports as ExportOptions say: to the DiskFileDestinationOptions file.</summary>
        Public Sub Export()
            Dim disk As DiskFileDestinationOptions = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            ' Crystal Reports can also export to other destinations, such as an application or an
            ' Exchange folder; this stub throws for every destination other than a disk file.
            If ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile OrElse disk Is Nothing Then Throw New NotSupportedException("Only export to a disk file is supported.")
            ExportToDisk(ExportOptions.ExportFormatType, disk.DiskFileName)
        End Sub

        ''' <summary>Prints the report text on PrintOptions' printer (else the default one).</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Crystal Reports prints only pages startPageN to endPageN; this stub ignores both of
            ' them and prints the whole text.
            ReportText.Print(Me, nCopies, collated)
        End Sub

        Friend ReadOnly Property Tables() As List(Of Table)
            Get
                Return mTables
            End Get
        End Property

        Friend ReadOnly Property Parameters() As List(Of ParameterFieldDefinition)
            Get
                Return mParameters
            End Get
        End Property

        Friend ReadOnly Property Subreports() As List(Of ReportDocument)
            Get
                Return mSubreports
            End Get
        End Property

    End Class

    ''' <summary>The base of the typed report classes; they are open reports named after
    ''' their resource.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
            Title = IO.Path.GetFileNameWithoutExtension(If(ResourceName, Me.GetType().Name))
        End Sub

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String
    End Class

    Public Class PrintOptions
        Public Property PrinterName() As String = ""
        Public Property PaperOrientation() As PaperOrientation
        Public Property PrinterDuplex() As PrinterDuplex
        Public Property PaperSource() As PaperSource
        Public Property CustomPaperSource() As System.Drawing.Printing.PaperSource
    End Class

    Public Class ReportDefinition
        Private ReadOnly mSections As Sections

        Friend Sub New(ByVal sections As Sections)
            mSections = sections
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return mSections
            End Get
        End Property
    End Class

    Public Class Sections
        Implements IEnumerable

        Private ReadOnly mList As List(Of Section)

        Friend Sub New(ByVal list As List(Of Section))
            mList = list
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Object) As Section
            Get
                If TypeOf index Is String Then Return mList.First(Function(s) s.Name = CStr(index))
                Return mList(CInt(index))
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class Section
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String
        Public ReadOnly Property ReportObjects() As New ReportObjects
    End Class

    Public Class ReportObjects
        Implements IEnumerable

        Friend ReadOnly List As New List(Of ReportObject)

        Default Public ReadOnly Property Item(ByVal index As Object) As ReportObject
            Get
                If TypeOf index Is String Then Return List.First(Function(o) o.Name = CStr(index))
                Return List(CInt(index))
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public MustInherit Class ReportObject
        Public Property Name() As String
        Public MustOverride ReadOnly Property Kind() As ReportObjectKind
    End Class

    Public Class SubreportObject
        Inherits ReportObject

        Friend Sub New(ByVal subreportName As String)
            Name = subreportName
            Me.SubreportName = subreportName
        End Sub

        Public ReadOnly Property SubreportName() As String

        Public Overrides ReadOnly Property Kind() As ReportObjectKind
            Get
                Return ReportObjectKind.SubreportObject
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Private ReadOnly mParameterFields As ParameterFieldDefinitions

        Friend Sub New(ByVal parameterFields As ParameterFieldDefinitions)
            mParameterFields = parameterFields
        End Sub

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return mParameterFields
            End Get
        End Property
    End Class

    ''' <summary>A report's parameters by name or 0-based index; an open report makes a
    ''' parameter the first time it is named.</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable

        Private ReadOnly mList As List(Of ParameterFieldDefinition)
        Private ReadOnly mOpen As Boolean

        Friend Sub New(ByVal list As List(Of ParameterFieldDefinition), ByVal open As Boolean)
            mList = list
            mOpen = open
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Object) As ParameterFieldDefinition
            Get
                If Not TypeOf index Is String Then Return mList(CInt(index))
                Dim name As String = CStr(index)
                Dim p As ParameterFieldDefinition = mList.FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing AndAlso mOpen Then
                    p = New ParameterFieldDefinition(name)
                    mList.Add(p)
                End If
                If p Is Nothing Then Throw New ArgumentException("The report has no parameter named " & name & ".", "index")
                Return p
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private mCurrentValues As New ParameterValues

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String Implements IParameterField.Name

        Friend ReadOnly Property CurrentValues() As ParameterValues
            Get
                Return mCurrentValues
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            mCurrentValues = If(currentValues, New ParameterValues)
        End Sub
    End Class

    Public Class Database
        Private ReadOnly mTables As Tables

        Friend Sub New(ByVal tables As Tables)
            mTables = tables
        End Sub

        Public ReadOnly Property Tables() As Tables
            Get
                Return mTables
            End Get
        End Property
    End Class

    Public Class Tables
        Implements IEnumerable

        Private ReadOnly mList As List(Of Table)

        Friend Sub New(ByVal list As List(Of Table))
            mList = list
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Object) As Table
            Get
                If TypeOf index Is String Then Return mList.First(Function(t) String.Equals(t.Name, CStr(index), StringComparison.OrdinalIgnoreCase))
                Return mList(CInt(index))
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    Public Class Table
        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String
        Friend Data As DataTable

        ''' <summary>A DataTable, the table of that name in a DataSet, or a DataView.</summary>
        Public Sub SetDataSource(ByVal val As Object)
            If TypeOf val Is DataSet Then
                Dim ds As DataSet = DirectCast(val, DataSet)
                Data = If(ds.Tables.Contains(Name), ds.Tables(Name), ds.Tables.Cast(Of DataTable)().FirstOrDefault())
            ElseIf TypeOf val Is DataView Then
                Data = DirectCast(val, DataView).ToTable()
            Else
                ' Crystal Reports also accepts other sources, such as a collection of objects or a
                ' data reader; here any such source leaves Data as Nothing, with no error.
                Data = TryCast(val, DataTable)
            End If
        End Sub
    End Class

End Namespace
