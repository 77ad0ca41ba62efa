' Holds the settings of one report definition as a set of plain properties: file name, report
' type, key and selected tables, filter, selected columns, headings, relations and the definition
' text. Each property only stores and returns its backing field, with no checks, defaults or
' derived values, so whatever a caller assigns is exactly what later readers get. The collection
' properties keep the reference they are given, so changes made through the caller's object and
' through the returned one are shared.
Imports System.Data.OleDb

''********************************************************************************
' Class Name - ReportUtils
' Description - This class will be used to store the report defintion
'*********************************************************************************
Public Class ReportUtils

    ''' <summary>
    ''' Only the change flag is set here; every other field starts as Nothing, so code that reads
    ''' Tables, FilterTables or SelectedColumnInfo must assign them first or check for Nothing.
    ''' </summary>
    Public Sub New()
        mIsChanged = False
    End Sub


#Region "Properties"
    Private mReportDefinitionFileName As String
    ''' <summary>
    ''' No list is created for this field, so Tables returns Nothing until a caller assigns one, and
    ''' the getter hands back that same list rather than a copy.
    ''' </summary>
    Private mTables As ArrayList

    Public Property ReportDefinitionFileName() As String
        Get
            Return Me.mReportDefinitionFileName
        End Get
        Set(ByVal Value As String)
            Me.mReportDefinitionFileName = Value
        End Set
    End Property

    Public Property Tables() As ArrayList
        Get
            Return Me.mTables
        End Get
        Set(ByVal Value As ArrayList)
            Me.mTables = Value
        End Set
    End Property

    Private mTableToJoin As String
    Public Property TableToJoin() As String
        Get
            Return Me.mTableToJoin
        End Get
        Set(ByVal Value As String)
            Me.mTableToJoin = Value
        End Set
    End Property

    Private mReportType As String
    Public Property ReportType() As String
        Get
            Return Me.mReportType
        End Get
        Set(ByVal Value As String)
            Me.mReportType = Value
        End Set
    End Property

    Private mTableSelected As String
    Public Property TableSelected() As String
        Get
            Return Me.mTableSelected
        End Get
        Set(ByVal Value As String)
            Me.mTableSelected = Value
        End Set
    End Property

    Private mFilterSelected As String
    Public Property FilterSelected() As String
        Get
            Return Me.mFilterSelected
        End Get
        Set(ByVal Value As String)
            Me.mFilterSelected = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored by reference as given; edits made to the returned object change the definition held
    ''' here.
    ''' </summary>
    Private mSelectedColumnInfo As WIC.Utilities.ColumnInfoItems
    Public Property SelectedColumnInfo() As WIC.Utilities.ColumnInfoItems
        Get
            Return Me.mSelectedColumnInfo
        End Get
        Set(ByVal Value As WIC.Utilities.ColumnInfoItems)
            Me.mSelectedColumnInfo = Value
        End Set
    End Property

    Private mHeading As String
    Public Property Heading() As String
        Get
            Return Me.mHeading
        End Get
        Set(ByVal Value As String)
            Me.mHeading = Value
        End Set
    End Property

    Private mSubHeading1 As String
    Public Property SubHeading1() As String
        Get
            Return Me.mSubHeading1
        End Get
        Set(ByVal Value As String)
            Me.mSubHeading1 = Value
        End Set
    End Property

    Private mSubHeading2 As String
    Public Property SubHeading2() As String
        Get
            Return Me.mSubHeading2
        End Get
        Set(ByVal Value As String)
            Me.mSubHeading2 = Value
        End Set
    End Property

    Private mReportDefinition As String
    Public Property ReportDefinition() As String
        Get
            Return Me.mReportDefinition
        End Get
        Set(ByVal Value As String)
            Me.mReportDefinition = Value
        End Set
    End Property

    Private mIsChanged As Boolean

    Private mKeyTable As String
    Public Property KeyTable() As String
        Get
            Return Me.mKeyTable
        End Get
        Set(ByVal Value As String)
            Me.mKeyTable = Value
        End Set
    End Property

    ''' <summary>
    ''' As with Tables, no table is created here, so lookups through FilterTables fail on Nothing
    ''' until a caller assigns one.
    ''' </summary>
    Private mFilterTables As Hashtable 'hash between tables and columnametype objects
    Public Property FilterTables() As Hashtable
        Get
            Return Me.mFilterTables
        End Get
        Set(ByVal Value As Hashtable)
            Me.mFilterTables = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a single string; nothing here parses or checks its content.
    ''' </summary>
    Private mRelations As String
    Public Property Relations() As String
        Get
            Return Me.mRelations
        End Get
        Set(ByVal Value As String)
            Me.mRelations = Value
        End Set
    End Property

#End Region

End Class
