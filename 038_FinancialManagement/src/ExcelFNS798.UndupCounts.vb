' Counts distinct state WIC IDs flagged migrant in the caseload enrollment table whose
' participation period falls within the fiscal year, storing the result as a string in
' mMigrantUndupCount.
Imports WIC.Common

Partial Public Class ExcelFNS798

#Region "Undup Counts"

    Private Sub GetMigrantUndupCount()

        Dim dsResult As System.Data.DataSet
        Dim row As System.Data.DataRowView
        Dim strLine As String
        Dim min As String
        Dim max As String

        dsResult = New System.Data.DataSet

        Try
            ' Single quotes are doubled so the fiscal bounds can sit inside quoted SQL literals.
            min = Replace(Me.FiscalBeginDateCYM, "'", "''")
            max = Replace(Me.FiscalEndDateCYM, "'", "''")
            strLine = "SELECT COUNT(DISTINCT(C.STATEWICID)) AS COUNT" & vbCrLf
            strLine += "  FROM dbo.CASELOADCOUNTENROLLMENT C" & vbCrLf
            strLine += " WHERE C.MIGRANT = 'Y'" & vbCrLf
            ' BETWEEN includes both fiscal bounds.
            strLine += ("   AND c.PARTICIPATIONCYM BETWEEN '" & min & "' AND '" & max & "'")

            dsResult = Me.GetDataset(strLine)

            ' A COUNT aggregate with no GROUP BY returns exactly one row, so the field is assigned
            ' once.
            For Each row In dsResult.Tables(0).DefaultView
                Me.mMigrantUndupCount = CStr(row("COUNT"))
            Next

        Catch ex As Exception

            WIC.Common.Utilities.Rethrow(ex)

        Finally
            dsResult = Nothing
        End Try
    End Sub

#End Region
End Class
