' Fills the ComPrenatalPostpartumCert table of a caller-supplied typed dataset with the rows
' returned by the uspComPrenatalPostpartumCert_Select stored procedure. The constructor stores the
' dataset, and LoadComPrenatalPostpartumCert fills it through the shared DBHelper connection and
' returns that same instance.
Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Data

Imports Wic.Common

#Region " CompPrenatalPostpartumCert "

Public Class CompPrenatalPostpartumCert
    Inherits BusinessManagerBase

#Region " Fields "

    Private mDS As dsComPrenatalPostpartumCert

#End Region

#Region " Public Properties "

    Public Property Dataset() As dsComPrenatalPostpartumCert
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsComPrenatalPostpartumCert)
            mDS = Value
        End Set
    End Property
#End Region

#Region " Constructor "

    Public Sub New(ByVal ComPrenatalPostpartumCertDataset As dsComPrenatalPostpartumCert)
        mDS = ComPrenatalPostpartumCertDataset
    End Sub
#End Region

#Region " Methods "

    ''' <summary>
    ''' The result is the held mDS itself, not a new dataset, so if the constructor was given
    ''' Nothing the call fails at Fill.
    ''' </summary>
    Public Function LoadComPrenatalPostpartumCert(ByVal reportBy As Integer, ByVal agencyId As String, _
        ByVal startPeriod As String, ByVal endPeriod As String) As dsComPrenatalPostpartumCert

        Dim agencyDS As New dsClinicActivity
        Dim command As SqlCommand
        Dim dataAdapter As New SqlDataAdapter

        Try

            command = New SqlCommand("uspComPrenatalPostpartumCert_Select", CType(DBHelper.DatabaseConnection, SqlConnection))

            command.Parameters.Add("@REPORTBY", SqlDbType.Int).Value = reportBy
            ' The VarChar sizes cut longer strings, so a 7-character period is sent as its first 6
            ' characters.
            command.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = agencyId
            command.Parameters.Add("@STARTDATE", SqlDbType.VarChar, 6).Value = startPeriod
            command.Parameters.Add("@ENDDATE", SqlDbType.VarChar, 6).Value = endPeriod

            command.CommandType = CommandType.StoredProcedure

            With dataAdapter
                .SelectCommand = command
                ' Fill appends to any rows the table already holds, so a second call on the same
                ' dataset adds to the earlier results unless a primary key lets rows be matched.
                .Fill(mDS.ComPrenatalPostpartumCert)
            End With

            Return mDS

        Catch ex As Exception
            Throw
        Finally
            ' Closing in Finally releases the shared connection whether Fill succeeds or throws,
            ' and the bare Throw above passes the original exception up unchanged.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

End Class 'CompPrenatalPostpartumCert

#End Region
