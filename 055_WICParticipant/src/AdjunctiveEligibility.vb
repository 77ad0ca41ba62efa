#Region " Imports "
Imports WIC.Common
Imports DRALENIA.BPDS

#End Region

''' <summary>
''' Wraps the typed dataset of the adjunctive programs (ADJUNCTIVEINCOMEELIGIBILITY rows, keyed by ADJUNCTIVEID:
''' food stamps, TANF, Medicaid, FDPIR and others) and answers the lookups the income screens make on it.
''' </summary>
Partial Public Class AdjunctiveEligibility

#Region " Member Variables "

    Private mAdjunctiveEligibilityDS As New dsAdjunctiveEligibility

#End Region

#Region " Properties "

    Public Property DataSet() As dsAdjunctiveEligibility
        Get
            Return mAdjunctiveEligibilityDS
        End Get
        Set(ByVal Value As dsAdjunctiveEligibility)
            mAdjunctiveEligibilityDS = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub New()
    End Sub

    Public Sub New(ByVal AdjunctiveEligibilityDS As dsAdjunctiveEligibility)
        mAdjunctiveEligibilityDS = AdjunctiveEligibilityDS
    End Sub

    ''' <summary>
    ''' A new view of the programs with the given filter and sort; inactive programs (ACTIVE other than "Y")
    ''' are left out unless IncludeInactive.
    ''' </summary>
    Public Function AdjunctiveEligibilities(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "", Optional ByVal IncludeInactive As Boolean = False) As DataView
        Dim rowFilter As String = Filter
        If Not IncludeInactive Then
            rowFilter = "ACTIVE = 'Y'" & If(rowFilter.Length > 0, " AND (" & rowFilter & ")", "")
        End If
        Return New DataView(mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY, rowFilter, Sort, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' A new view of the active programs.
    ''' </summary>
    Public Function ActiveAdjunctiveEligibilities() As DataView
        Return AdjunctiveEligibilities("", "", False)
    End Function

    ''' <summary>
    ''' The program with this id; Nothing when there is none.
    ''' </summary>
    Public Function GetAdjunctiveEligibility(ByVal ADJUNCTIVEID As Integer) As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow
        Return mAdjunctiveEligibilityDS.ADJUNCTIVEINCOMEELIGIBILITY.FindByADJUNCTIVEID(ADJUNCTIVEID)
    End Function

    ''' <summary>
    ''' The program's name; an empty string when there is no such program.
    ''' </summary>
    Public Function GetAdjunctiveIDName(ByVal ADJUNCTIVEID As Integer) As String
        Dim row As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = GetAdjunctiveEligibility(ADJUNCTIVEID)
        If row Is Nothing OrElse row.IsNull("NAME") Then Return String.Empty
        Return row.NAME
    End Function

    ''' <summary>
    ''' The program's type (ADJUNCTIVETYPE) as text, which picks the dictionary of its proof codes; an empty
    ''' string when there is no such program.
    ''' </summary>
    Public Function GetAdjunctiveIDType(ByVal ADJUNCTIVEID As Integer) As String
        Dim row As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = GetAdjunctiveEligibility(ADJUNCTIVEID)
        If row Is Nothing OrElse row.IsNull("ADJUNCTIVETYPE") Then Return String.Empty
        Return CStr(row.ADJUNCTIVETYPE)
    End Function

    ''' <summary>
    ''' True when the program exists and is active (ACTIVE "Y").
    ''' </summary>
    Public Function IsAdjunctiveActive(ByVal ADJUNCTIVEID As Integer) As Boolean
        Dim row As dsAdjunctiveEligibility.ADJUNCTIVEINCOMEELIGIBILITYRow = GetAdjunctiveEligibility(ADJUNCTIVEID)
        Return row IsNot Nothing AndAlso Not row.IsACTIVENull AndAlso row.ACTIVE.Trim = "Y"
    End Function

#End Region

End Class
