' Runs a stored procedure and loads its rows into the FIRedemption table of a typed dataset. The
' dataset is passed to the constructor and can be replaced through the DataSet property.
' LoadFIRedemption turns the chosen month and year into a six-character CYM, passes it with the
' agency, clinic, report mode and WIC status, and returns that same dataset. It uses the shared
' connection on DBHelper and closes it afterwards.
Imports WIC.Common
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports WIC.Reporting
Imports WIC.CaseloadMgmt.Data
Imports WIC.Reporting.DataUtilities
Imports System.Data.SqlClient

Public Class FIRedemption

    Inherits BusinessManagerBase
    Private mDS As dsFIRedemption

#Region "PUBLIC PROPERTIES"

    Public Property DataSet() As dsFIRedemption
        Get
            Return Me.mDS
        End Get
        Set(ByVal Value As dsFIRedemption)
            Me.mDS = Value
        End Set
    End Property

#End Region


#Region "CONSTRUCTOR"

    Public Sub New(ByVal FIRedemptionDataSet As dsFIRedemption)
        mDS = FIRedemptionDataSet
    End Sub
#End Region

#Region "METHODS"

    Public Function LoadFIRedemption(ByVal ClinicID As String, ByVal AgencyId As String, ByVal ReportBY As Integer, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal Wicstatus As String) As dsFIRedemption

        Dim cmdSelect As SqlCommand
        Dim daWIC_List As SqlDataAdapter = New SqlDataAdapter()
        Dim CYM As String = ""

        Try
            ' A month below 10 gets a leading zero: month 3 becomes "03" after the four year
            ' digits, while month 11 is appended as "11". A four-digit year therefore gives the
            ' six characters the VarChar(6) parameter holds.
            If SelectedMonth > 9 Then
                CYM = SelectedYear.ToString + SelectedMonth.ToString

            Else
                CYM = SelectedYear.ToString + "0" + SelectedMonth.ToString

            End If

            cmdSelect = New SqlCommand("uspFIRedemption_Select", DBHelper.DatabaseConnection)

            cmdSelect.Parameters.Add("@AGENCYID", SqlDbType.VarChar, 3).Value = AgencyId
            cmdSelect.Parameters.Add("@CLINICID", SqlDbType.VarChar, 3).Value = ClinicID
            cmdSelect.Parameters.Add("@REPORTBY", SqlDbType.Int).Value = ReportBY
            cmdSelect.Parameters.Add("@WICSTATUS", SqlDbType.VarChar, 1).Value = Wicstatus
            cmdSelect.Parameters.Add("@PARTICPATIONCYM", SqlDbType.VarChar, 6).Value = CYM


            cmdSelect.CommandType = CommandType.StoredProcedure
            ' CommandTimeout counts seconds, so the procedure may run for up to three minutes
            ' before the call fails with a SqlException.
            cmdSelect.CommandTimeout = 180

            With daWIC_List
                .SelectCommand = cmdSelect
                ' Fill opens the connection itself if it is closed, and adds rows to whatever the
                ' table already holds. Repeated calls on the same instance therefore accumulate
                ' rows unless the table is cleared first or has a primary key to merge on.
                .Fill(mDS.FIRedemption)
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Fill closes a connection it opened itself. This check handles a connection that was
            ' already open before the call, and also runs when the procedure throws.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return mDS
    End Function

#End Region

End Class
