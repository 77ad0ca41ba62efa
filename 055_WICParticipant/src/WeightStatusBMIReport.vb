''' <summary>
''' Fetches weight-status counts and percentages for women and children for one reporting period,
''' and describes how to print or export them. The constructor stores the period and creates the
''' typed dataset. LoadBMI runs the stored procedure with that period, fills the dataset's BMIData
''' table and returns that same dataset, which the Dataset property also exposes. ExcelReportHeaders
''' and ExcelColumnFormats are parallel lists of 26 entries, one per column from A to Z, and must be
''' kept in step when a column is added or moved.
''' </summary>
Public Class WeightStatusBMIReport
    Inherits WIC.Common.BusinessManagerBase

#Region "Private Members"

    Private mDS As dsWeightStatusBMIData
    Private mUserID As String
    Private mReportingCYM As String
#End Region

#Region "Public Properties"
    Public Property Dataset() As dsWeightStatusBMIData
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsWeightStatusBMIData)
            mDS = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property

    Public Property ReportingCYM() As String
        Get
            Return mReportingCYM
        End Get
        Set(ByVal Value As String)
            mReportingCYM = Value
        End Set
    End Property

    ''' <summary>
    ''' Resolves to a Reports folder one level above the application base directory, so the .rpt
    ''' file must sit there rather than inside the base directory.
    ''' </summary>
    Public ReadOnly Property ReportPath() As String
        Get

            Return AppDomain.CurrentDomain.BaseDirectory + "..\Reports\WeightStatusBMI.rpt"
        End Get
    End Property

    Public ReadOnly Property ReportName() As String
        Get
            Return "Weight Status of Women and Children Greater Than 2 Years (BMI)"
        End Get
    End Property

    Public ReadOnly Property ExcelReportHeaders() As ArrayList
        Get
            Dim headers As New ArrayList
            headers.Add("Grantee ID")
            headers.Add("Grantee Name")
            headers.Add("Agency ID")
            headers.Add("Agency Name")
            headers.Add("Woman Unknown Num")
            headers.Add("Woman Unknown Pct")
            headers.Add("Woman Underweight Num")
            headers.Add("Woman Underweight Pct")
            headers.Add("Woman Normal Num")
            headers.Add("Woman Normal Pct")
            headers.Add("Woman Overweight Num")
            headers.Add("Woman Overweight Pct")
            headers.Add("Woman Obese Num")
            headers.Add("Woman Obese Pct")
            headers.Add("Woman Total")
            headers.Add("Child Unknown Num")
            headers.Add("Child Unknown Pct")
            headers.Add("Child Underweight Num")
            headers.Add("Child Underweight Pct")
            headers.Add("Child Normal Num")
            headers.Add("Child Normal Pct")
            headers.Add("Child Overweight Num")
            headers.Add("Child Overweight Pct")
            headers.Add("Child Obese Num")
            headers.Add("Child Obese Pct")
            headers.Add("Child Total")

            Return headers

        End Get

    End Property

    ''' <summary>
    ''' Each entry is a column range and an Excel number format joined by a comma. The @ format
    ''' keeps the four ID and name columns as text, 0 shows counts and totals as whole numbers, and
    ''' 0.00 shows percentages with two decimals. For example, O is the woman total and P is the
    ''' first child count.
    ''' </summary>
    Public ReadOnly Property ExcelColumnFormats() As ArrayList
        Get
            Dim formats As New ArrayList

            formats.Add("A:A,@")
            formats.Add("B:B,@")
            formats.Add("C:C,@")
            formats.Add("D:D,@")
            formats.Add("E:E,0")
            formats.Add("F:F,0.00")
            formats.Add("G:G,0")
            formats.Add("H:H,0.00")
            formats.Add("I:I,0")
            formats.Add("J:J,0.00")
            formats.Add("K:K,0")
            formats.Add("L:L,0.00")
            formats.Add("M:M,0")
            formats.Add("N:N,0.00")
            formats.Add("O:O,0")
            formats.Add("P:P,0")
            formats.Add("Q:Q,0.00")
            formats.Add("R:R,0")
            formats.Add("S:S,0.00")
            formats.Add("T:T,0")
            formats.Add("U:U,0.00")
            formats.Add("V:V,0")
            formats.Add("W:W,0.00")
            formats.Add("X:X,0")
            formats.Add("Y:Y,0.00")
            formats.Add("Z:Z,0")

            Return formats
        End Get

    End Property


#End Region

#Region "Constructors"
    ''' <summary>
    ''' The period is kept exactly as given; LoadBMI later sends it as a 6-character Char parameter.
    ''' </summary>
    Public Sub New(ByVal ReportingCYM As String)
        mDS = New dsWeightStatusBMIData
        mReportingCYM = ReportingCYM
    End Sub


#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Fill adds rows to BMIData, so a second call on the same instance appends the new rows to
    ''' those already loaded, or merges them when the table has a primary key.
    ''' </summary>
    Public Function LoadBMI() As dsWeightStatusBMIData
        Dim cmd As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter

        Try
            cmd = New SqlClient.SqlCommand("uspWeightStatusBMIReportData", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@ReportingCYM", SqlDbType.Char, 6).Value() = mReportingCYM
            ' Gives the procedure up to 600 seconds, ten minutes, before the command times out.
            cmd.CommandTimeout = 600
            With da
                .SelectCommand = cmd
                .Fill(mDS.BMIData)
            End With

            Return mDS
        Catch ex As Exception
            ' Rethrows with the original stack trace; the Finally block still runs afterwards.
            Throw

        Finally
            ' The shared DBHelper connection is closed whenever it is left open, whether Fill
            ' succeeded or threw.
            If DBHelper.DatabaseConnection IsNot Nothing _
                AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Function
#End Region

End Class
