' Fills the dataset supplied at construction with report rows from a stored procedure, filtered by
' agency, clinic list, county and state. LoadEnrolleesByCountyMunicipality runs the procedure on
' the shared DBHelper connection, returns the same dataset instance, and closes that connection on
' the way out whether the call succeeded or failed.
Imports Wic.Common

Public Class EnrolleesByCountyMunicipality
    Inherits Common.BusinessManagerBase

#Region "    Class member declarations   "
    Private mDS As dsEnrolleesByCountyMunicipality
#End Region

#Region "    Constructors    "
    '******************************'
    ' New                          '
    '******************************'
    ''' <summary>
    ''' Creates a new instance of the EnrolleesByCountyMunicipality
    ''' class
    ''' </summary>
    ''' <param name="EnrolleesByCountyMunicipalityDataset">A reference to a dsEnrolleesByCountyMunicipality
    ''' object to be used by the EnrolleesByCountyMunicipality object</param>
    Public Sub New(ByVal EnrolleesByCountyMunicipalityDataset As dsEnrolleesByCountyMunicipality)
        MyBase.New()
        mDS = EnrolleesByCountyMunicipalityDataset
    End Sub

#End Region

#Region "    Properties  "

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Property Dataset() As dsEnrolleesByCountyMunicipality
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsEnrolleesByCountyMunicipality)
            mDS = Value
        End Set
    End Property

#End Region

#Region "    Methods  "
    '*******************************************'
    ' LoadEnrolleesByCountyMunicipality                   '
    '*******************************************'
    ''' <summary>
    ''' Populates the dataset for the Enrollees By County Municipality report
    ''' </summary>
    Public Function LoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String) As dsEnrolleesByCountyMunicipality
        Dim myCommand As SqlClient.SqlCommand
        Dim myAdapter As New SqlClient.SqlDataAdapter()

        Try

            ' The clinic list is wrapped in commas, so "01,02" is sent as ",01,02,"; the wrapped
            ' value must fit the 100-character parameter.
            clinicId = "," + clinicId + ","


            'LOAD THE ADAPTER CALLING THE STORED PROCEDURE
            myCommand = New SqlClient.SqlCommand("uspEnrolleesByCountyMunicipality", DBHelper.DatabaseConnection)

            ' Agency and county are declared as three characters and state as two, so longer
            ' values are cut to those sizes when sent.
            myCommand.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = agencyId
            myCommand.Parameters.Add("@CLINICID", SqlDbType.VarChar, 100).Value = clinicId
            myCommand.Parameters.Add("@COUNTY", SqlDbType.VarChar, 3).Value = countys
            myCommand.Parameters.Add("@STATE", SqlDbType.VarChar, 2).Value = state


            myCommand.CommandType = CommandType.StoredProcedure

            With myAdapter
                .SelectCommand = myCommand
                ' Fill adds rows to whatever the table already holds, so calling this twice on one
                ' dataset without clearing it appends a second set of rows unless a primary key
                ' merges them.
                .Fill(mDS.EnrolleesByCountyMunicipality)
            End With

            Return mDS

        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed even if it was already open before this call, so
            ' callers cannot rely on it staying open afterwards.
            If DBHelper.DatabaseConnection IsNot Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If

        End Try

    End Function
#End Region

End Class
