' Wraps a MAR calculation-method dataset. It looks up the most common method for a food category
' and subcategory, and writes changed methods for authorized UPCs back to the database. The
' dataset comes from the constructor or the DataSet property and must be set before either method
' runs.
Imports WIC.Common

Public Class EBTMARCalculationMethod
    Inherits BusinessManagerBase

    Private ds As dsEBTMARCalculationMethod

    Public Property DataSet() As dsEBTMARCalculationMethod
        Get
            Return ds
        End Get
        Set(ByVal value As dsEBTMARCalculationMethod)
            ds = value
        End Set
    End Property

    Public Sub New(ByVal marCalculationDataset As dsEBTMARCalculationMethod)
        ds = marCalculationDataset
    End Sub

    Public Function GetMostCommonMARCalculationMethod(ByVal cat As String, ByVal subcat As String) As String
        Dim marCalculationMethod As String = String.Empty

        ' FindByCatSubcat looks up the row keyed by the category/subcategory pair and returns
        ' Nothing when no row matches, in which case the function returns an empty string.
        Dim marCalculationMethodRow As dsEBTMARCalculationMethod.MostCommonCalculationMethodRow = ds.MostCommonCalculationMethod.FindByCatSubcat(cat, subcat)

        If Not marCalculationMethodRow Is Nothing Then
            marCalculationMethod = marCalculationMethodRow.MARCalcMethod
        End If

        Return marCalculationMethod
    End Function

    Public Sub SaveMARCalculationMethod()
        Try
            Dim command As String = String.Empty
            Dim user As String = DBHelper.User
            If user.Trim().Length = 0 Then
                user = "BATCHUSER"
            End If
            For Each marCalcRow As dsEBTMARCalculationMethod.MARCalculationMethodRow In ds.MARCalculationMethod.Rows
                ' Only rows flagged "U" are written. Quotes in the method are doubled so it stays
                ' inside the SQL literal. UPCCD passes through Int64, so "000123" is sent as
                ' '123', and a non-numeric code throws, which stops the remaining rows.
                If marCalcRow.Flag = "U" Then
                    command = "update dbo.ebtauthorizedUPC set MARCalcMethod = '" _
                    & marCalcRow.MARCalcMethod().Replace("'", "''") & "' where UPCCD = '" _
                    & Convert.ToInt64(marCalcRow.UPCCD) & "'"
                    DBHelper.ExecuteNonQuery(command)
                End If
            Next

        Finally
            ' The connection stays open while a transaction is active, so the caller can still
            ' commit or roll back.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
End Class
