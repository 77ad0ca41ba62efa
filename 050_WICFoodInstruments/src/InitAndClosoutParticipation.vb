' Loads the rows for one ParticipationCYM value into a typed dataset through a single stored
' procedure, and exposes the path of the matching report file. The value comes from the
' constructor or the ParticipationCYM property. LoadData sends it as the procedure's parameter and
' fills dtInitAndCloseoutParticipation. Afterwards the shared DBHelper connection is closed if it
' is still open.
Imports System.Data.SqlClient

Public Class InitAndClosoutParticipation
    Inherits WIC.Common.BusinessManagerBase
    ''' <summary>
    ''' Resolved from the application base directory, one level up into a Reports folder. The path
    ''' is built when the object is created and is not checked for existence.
    ''' </summary>
    Public ReadOnly ReportName As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\InitAndCloseoutParticipation.rpt"

    Private mInitAndCloseoutRecords As dsInitAndCloseoutParticipation
    ''' <summary>
    ''' Starts empty. With the parameterless constructor it stays empty unless the property is set
    ''' before LoadData.
    ''' </summary>
    Private mParticipationCYM As String = String.Empty

    Public Property InitAndCloseoutDataset() As dsInitAndCloseoutParticipation
        Get
            Return mInitAndCloseoutRecords
        End Get
        Set(ByVal value As dsInitAndCloseoutParticipation)
            mInitAndCloseoutRecords = value
        End Set
    End Property
    Public Property ParticipationCYM() As String
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal value As String)
            mParticipationCYM = value
        End Set
    End Property

    Public Sub New()
        mInitAndCloseoutRecords = New dsInitAndCloseoutParticipation()
    End Sub

    Public Sub New(ByVal ParticipationCYM As String)
        Me.ParticipationCYM = ParticipationCYM
        mInitAndCloseoutRecords = New dsInitAndCloseoutParticipation()
    End Sub

    ''' <summary>
    ''' Fill adds to the rows the table already holds. The method returns the same dataset instance
    ''' the object keeps.
    ''' </summary>
    Public Function LoadData() As dsInitAndCloseoutParticipation
        Dim oInitAndCloseoutRecordsAdapter As New SqlDataAdapter

        Dim ocmdInitAndCloseoutRecordsSelect As SqlCommand

        Try
            ocmdInitAndCloseoutRecordsSelect = New SqlCommand("uspGetInitAndCloseoutParticipation", DBHelper.DatabaseConnection)
            ' Sent as a char parameter sized 6.
            ocmdInitAndCloseoutRecordsSelect.Parameters.Add("@ParticipationCYM", SqlDbType.Char, 6).Value = ParticipationCYM
            ocmdInitAndCloseoutRecordsSelect.CommandType = CommandType.StoredProcedure

            With oInitAndCloseoutRecordsAdapter
                .SelectCommand = ocmdInitAndCloseoutRecordsSelect
                .Fill(mInitAndCloseoutRecords.dtInitAndCloseoutParticipation)
            End With

        Catch oExp As Exception
            Throw oExp
        Finally
            ' The connection is closed only if it is still open, whether the fill succeeded or
            ' threw, because other code shares it through DBHelper.
            If (DBHelper.DatabaseConnection IsNot Nothing AndAlso
               DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return mInitAndCloseoutRecords
    End Function
End Class
