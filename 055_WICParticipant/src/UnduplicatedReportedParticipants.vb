Option Explicit On
Option Strict On

Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Common


''' <summary>
''' Loads the unduplicated participation figures by breastfeeding amount and ethnicity/race into
''' a typed dataset. Also supplies the report's name, id, .rpt path and Excel layout.
''' </summary>
Public Class UnduplicatedReportedParticipants
    Inherits BusinessManagerBase

    'report constants
    Private Const RPT_NAME As String = "Unduplicated Reported Participation - BF Amt and Ethnicity/Race (Calendar Year)"
    Private Const RPT_DESC As String = "Lists pregnancy and breastfeeding statistics by ethnicity."
    Private Const RPT_ID As String = "CLD035"
    ''' <summary>
    ''' The path is relative. ReportPath combines it with the application base directory, so the
    ''' .rpt file is looked for one folder above that directory.
    ''' </summary>
    Private Const RPT_PATH As String = "..\Reports\UnduplicatedReportedParticipants.rpt"
    Private Const RPT_SPROC As String = "dbo.uspUndupReportedParticpationByBFEthRace"


    Public Enum ReportByEnum
        All = 1
        State = 2
        Grantee = 3
        Agency = 4
        Clinic = 5
        LocalAgency = Agency
        None = All
        Statewide = State
    End Enum

    Private mUnduplicatedParticipantReportData As dsUnduplicatedParticipantReportData

    ''' <summary>
    ''' Returns, sets data for report.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Dataset() As dsUnduplicatedParticipantReportData
        Get
            Return mUnduplicatedParticipantReportData
        End Get
        Set(ByVal Value As dsUnduplicatedParticipantReportData)
            mUnduplicatedParticipantReportData = Value
        End Set
    End Property


    ''' <summary>
    ''' DiffGram keeps row states and original values, so text from the getter read back through
    ''' the setter keeps pending changes. Both directions work on the dataset already held, so
    ''' it must not be Nothing.
    ''' </summary>
    Public Property DatasetXML() As String
        Get
            Try
                Dim writer As New StringWriter
                mUnduplicatedParticipantReportData.WriteXml(writer, XmlWriteMode.DiffGram)
                Return writer.ToString
            Catch ex As Exception
                Throw

            End Try

        End Get
        Set(ByVal Value As String)

            Try
                Dim Reader As StringReader = New StringReader(Value)
                ' ReadXml loads into the existing dataset instead of replacing it, so the XML
                ' has to fit that dataset's schema.
                mUnduplicatedParticipantReportData.ReadXml(Reader, XmlReadMode.DiffGram)
                Reader.Dispose()
            Catch ex As Exception
                Throw
            End Try

        End Set
    End Property

    ''' <summary>
    ''' Returns description for report.
    ''' </summary>
    Public ReadOnly Property ReportDescription() As String
        Get
            Return RPT_DESC
        End Get
    End Property

    ''' <summary>
    ''' Returns id for report.
    ''' </summary>
    Public ReadOnly Property ReportId() As String
        Get
            Return RPT_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns name for report.
    ''' </summary>
    Public ReadOnly Property ReportName() As String
        Get
            Return RPT_NAME
        End Get
    End Property
    ''' <summary>
    ''' Returns report rpt path as a string.
    ''' </summary>
    Public ReadOnly Property ReportPath() As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)
        End Get
    End Property


    ''' <summary>
    ''' Returns the headers for the report.
    ''' </summary>
    Public ReadOnly Property ExcelReportHeaders() As ArrayList
        Get

            ' The 26 headers match the 26 formats in ExcelColumnFormats by position, columns A
            ' to Z. Adding or removing one needs the matching change in the other.
            Dim headers As New ArrayList

            headers.Add("Grantee ID")
            headers.Add("Grantee Name")
            headers.Add("Agency ID")
            headers.Add("Agency Name")
            headers.Add("Service Site ID")
            headers.Add("Service Site Name")
            headers.Add("WIC Status Description")
            headers.Add("Race/Ethnicity Code")
            headers.Add("Ethnicity Code")
            headers.Add("Ethnicity Description")
            headers.Add("Race Code")
            headers.Add("Race Description")
            headers.Add("Sort Group Value")
            headers.Add("# Part January")
            headers.Add("# Part February")
            headers.Add("# Part March")
            headers.Add("# Part April")
            headers.Add("# Part May")
            headers.Add("# Part June")
            headers.Add("# Part July")
            headers.Add("# Part August")
            headers.Add("# Part September")
            headers.Add("# Part October")
            headers.Add("# Part November")
            headers.Add("# Part December")
            headers.Add("Data Source")

            Return headers

        End Get
    End Property

    ''' <summary>
    ''' Returns the format for the excel columns
    ''' </summary>
    Public ReadOnly Property ExcelColumnFormats() As ArrayList
        Get
            Dim formats As New ArrayList

            ' "@" formats a column as text, so IDs and codes stay as written, for example with
            ' leading zeros. Column M, Sort Group Value, shows one decimal. N to Y are the
            ' twelve monthly counts as whole numbers.
            formats.Add("A:A,@")
            formats.Add("B:B,@")
            formats.Add("C:C,@")
            formats.Add("D:D,@")
            formats.Add("E:E,@")
            formats.Add("F:F,@")
            formats.Add("G:G,@")
            formats.Add("H:H,@")
            formats.Add("I:I,@")
            formats.Add("J:J,@")
            formats.Add("K:K,@")
            formats.Add("L:L,@")
            formats.Add("M:M,0.0")
            formats.Add("N:N,0")
            formats.Add("O:O,0")
            formats.Add("P:P,0")
            formats.Add("Q:Q,0")
            formats.Add("R:R,0")
            formats.Add("S:S,0")
            formats.Add("T:T,0")
            formats.Add("U:U,0")
            formats.Add("V:V,0")
            formats.Add("W:W,0")
            formats.Add("X:X,0")
            formats.Add("Y:Y,0")
            formats.Add("Z:Z,@")

            Return formats

        End Get
    End Property


    Public Sub New()
        '  Inits the Manager class.
        mUnduplicatedParticipantReportData = New dsUnduplicatedParticipantReportData
        mUnduplicatedParticipantReportData = New dsUnduplicatedParticipantReportData
    End Sub

    ''' <summary>
    ''' Runs the report procedure, fills the held dataset and returns that same instance. The
    ''' optional IDs default to empty strings, which are sent as empty strings, not as NULL.
    ''' </summary>
    Public Function LoadData(ByVal iReportBy As ReportByEnum, ByVal sCYM As String, Optional ByVal sGranteeID As String = "", Optional ByVal sAgencyID As String = "", Optional ByVal sClinics As String = "") As dsUnduplicatedParticipantReportData
        Dim cmd As SqlCommand
        'Command to call database with
        Dim myAdapter As SqlDataAdapter
        ' adapter var that the sproc results will be transfered to via a fill command.
        Try

            cmd = New SqlCommand()
            ' This first block here builds the command object that will be sent to the sproc
            With cmd
                .Connection = CType(DBHelper.DatabaseConnection, SqlConnection) 'using built in Helper Function
                .CommandType = CommandType.StoredProcedure 'Tell the database the type of object we want to run.
                .CommandTimeout = 120 'Tell teh connection to wait 120 secs for any response
                .CommandText = RPT_SPROC ' Command we want to run on the database
                ' The declared sizes (6, 3, 3 and 2000) must stay in step with the procedure's
                ' parameters. sClinics goes as a single string of up to 2000 characters.
                .Parameters.Add("@ReportingCYM", SqlDbType.VarChar, 6).Value = sCYM
                ' The enum is sent as its integer value, 1 to 5.
                .Parameters.Add("@ReportLevel", SqlDbType.Int).Value = iReportBy
                .Parameters.Add("@GranteeID", SqlDbType.VarChar, 3).Value = sGranteeID
                .Parameters.Add("@AgencyID", SqlDbType.VarChar, 3).Value = sAgencyID
                .Parameters.Add("@ClinicIDs", SqlDbType.VarChar, 2000).Value = sClinics
            End With

            myAdapter = New SqlDataAdapter()
            ' Next block here fills the table and then calls the database to run the command object built above
            With myAdapter
                ' Fill names the first result set "Table". This mapping sends its rows into
                ' the typed UndupParticipation table instead of a new table called "Table".
                .TableMappings.Add("Table", "UndupParticipation")
                .SelectCommand = cmd
                ' Fill adds to whatever the dataset already holds, so the dataset is cleared
                ' first and each call returns only its own rows. Fill opens a closed connection
                ' itself and closes it again afterwards.
                mUnduplicatedParticipantReportData.Clear()
                .Fill(mUnduplicatedParticipantReportData)
            End With

        Catch ex As Exception
            Throw

        Finally
            ' Closes the shared connection if it is still open, including after an exception.
            If DBHelper.DatabaseConnection IsNot Nothing Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
        ' This is the same dataset the Dataset property exposes.
        Return mUnduplicatedParticipantReportData
    End Function

End Class
