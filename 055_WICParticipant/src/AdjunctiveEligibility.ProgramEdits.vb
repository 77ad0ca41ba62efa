''' <summary>
''' The edits of the reference utility's adjunctive eligibility screen: the standard programs
''' (one row per type) and the additional ones (type None) of the ADJUNCTIVEINCOMEELIGIBILITY table.
''' </summary>
Partial Public Class AdjunctiveEligibility

    ''' <summary>
    ''' ADJUNCTIVETYPE of a program: the four standard programs, None for the additional ones.
    ''' </summary>
    Public Enum AdjEligibilityTypes
        None = 0
        FoodStamps = 1
        TANF = 2
        Medicaid = 3
        FDPIR = 4
    End Enum

    ''' <summary>
    ''' A new view of the standard programs (type other than None), active or not, by type.
    ''' </summary>
    Public Function StandardAdjunctiveEligibilities() As DataView
        Return New DataView(mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY, "ISNULL(ADJUNCTIVETYPE, 0) <> 0", "ADJUNCTIVETYPE", DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' A new view of the additional programs (type None), active or not; Sort ("ASC" or "DESC")
    ''' orders them by name.
    ''' </summary>
    Public Function AdditionalAdjunctiveEligibilities(Optional ByVal Sort As String = "") As DataView
        Dim sortBy As String = If(Sort Is Nothing OrElse Sort.Trim.Length = 0, "", "NAME " & Sort.Trim)
        Return New DataView(mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY, "ISNULL(ADJUNCTIVETYPE, 0) = 0", sortBy, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' The ADJUNCTIVEID of the first row of Table that Filter selects; 0 when none does.
    ''' </summary>
    Public Function GetAdjunctiveIDByType(ByVal Table As DataTable, ByVal Filter As String) As Integer
        Dim rows() As DataRow = Table.Select(Filter)
        If rows.Length = 0 Then Return 0
        Return CInt(rows(0)("ADJUNCTIVEID"))
    End Function

    ''' <summary>
    ''' True when a row of Table that Filter selects belongs to another program than ADJUNCTIVEID.
    ''' </summary>
    Public Function NameExists(ByVal Table As DataTable, ByVal Filter As String, ByVal ADJUNCTIVEID As Integer) As Boolean
        For Each row As DataRow In Table.Select(Filter)
            If CInt(row("ADJUNCTIVEID")) <> ADJUNCTIVEID Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Writes type, name and flags into the program's row and stamps the modifier; a program
    ''' with no row yet gets a new one. A row whose values are all unchanged is left as it is.
    ''' </summary>
    Public Sub UpdateRow(ByVal ADJUNCTIVEID As Integer, ByVal AdjunctiveType As Integer, ByVal Name As String, ByVal Active As String, ByVal IndividualOnly As String, ByVal UpdatedBy As String)
        Dim table As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYDataTable = mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY
        Dim row As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = table.FindByADJUNCTIVEID(ADJUNCTIVEID)
        Dim values() As Object = {AdjunctiveType, ValueOrNull(Name), ValueOrNull(Active), ValueOrNull(IndividualOnly)}
        Dim columns() As DataColumn = {table.ADJUNCTIVETYPEColumn, table.NAMEColumn, table.ACTIVEColumn, table.INDIVIDUALONLYColumn}
        If row Is Nothing Then
            row = table.NewADJUNCTIVEINCOMEELIGIBILITYRow()
            For i As Integer = 0 To columns.Length - 1
                row(columns(i)) = values(i)
            Next
            row(table.CREATEUSERIDColumn) = UpdatedBy
            row(table.CREATEDTTMColumn) = Now
            row(table.MODIFYUSERIDColumn) = UpdatedBy
            row(table.MODIFYDTTMColumn) = Now
            table.AddADJUNCTIVEINCOMEELIGIBILITYRow(row)
            Return
        End If
        Dim changed As Boolean = False
        For i As Integer = 0 To columns.Length - 1
            If Not row(columns(i)).Equals(values(i)) Then
                row(columns(i)) = values(i)
                changed = True
            End If
        Next
        If changed Then
            row(table.MODIFYUSERIDColumn) = UpdatedBy
            row(table.MODIFYDTTMColumn) = Now
        End If
    End Sub

    ''' <summary>
    ''' Marks the program's row deleted; nothing happens when there is no such row.
    ''' </summary>
    Public Sub DeleteRow(ByVal ADJUNCTIVEID As Integer)
        Dim row As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY.FindByADJUNCTIVEID(ADJUNCTIVEID)
        If Not row Is Nothing Then row.Delete()
    End Sub

    Private Shared Function ValueOrNull(ByVal value As String) As Object
        If value Is Nothing Then Return DBNull.Value
        Return value
    End Function

End Class
