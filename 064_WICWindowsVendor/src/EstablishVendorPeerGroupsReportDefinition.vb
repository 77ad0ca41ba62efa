' Defines the Establish Vendor Peer Groups report from a DataSet, a parameter array and a layout
' file name chosen by the caller, filling in a default value for the second parameter.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Reporting
Imports System.Text


Public Class EstablishVendorPeerGroupsReportDefinition : Inherits TTXReportDefinition

    Private Shared ReadOnly ReportLocation As String = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\").ToString()
    Private Shared ReportParameters() As IReportParameter

    Public Sub New(ByVal Dataset As DataSet, ByVal reportParameters() As IReportParameter, ByVal reportName As String)
        Try

            Name = "Establish Vendor Peer Groups Report."

            ' reportName is appended to the Reports folder path, so "X.rpt" gives BaseDirectory &
            ' "..\Reports\X.rpt".
            ReportPath = ReportLocation & reportName
            ' Needs at least two parameters; an empty value at index 1 becomes "Sys Admin", and
            ' because the array holds the caller's parameter objects the caller sees the change; a
            ' shorter array throws IndexOutOfRangeException, which is rethrown.
            If reportParameters(1).Value = "" Then
                reportParameters(1).Value = "Sys Admin"
            End If
            Parameters = reportParameters
            Data = Dataset


        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub
End Class
