' Keeps a dsViolationTypes dataset in memory and edits its dtViolationTypes table. It adds,
' changes and deletes rows by their ViolationTypeID and Category key, filters and sorts the
' default view, and checks whether a name filter matches some other row. Each edit stamps the
' row's Flag with "I", "U" or "D" and leaves the row in the matching DataRowState, which
' ViolationTypeManagement.SaveViolationTypes later reads to choose an insert, update or delete.
Imports WIC.Vendor.dsViolationTypes
Imports DRALENIA.BPDS
Imports WIC.Common


Public Class ViolationTypedsWrapper
    Inherits BusinessManagerBase

#Region "Private Members"
    Private mViolationTypesDS As dsViolationTypes = New dsViolationTypes
    Public mUpdatedDS As DataSet = New DataSet
    Private mResourceManager As ResourceManager = New ResourceManager

#End Region

#Region "Public Properties"
    Public Property DataSet() As dsViolationTypes
        Get
            Return mViolationTypesDS
        End Get
        Set(ByVal Value As dsViolationTypes)
            mViolationTypesDS = Value
        End Set
    End Property

    Public Sub New()
        ' Nothing Processed on constructor.
    End Sub

    Public Sub New(ByVal ViolationTypesDS As dsViolationTypes)
        mViolationTypesDS = ViolationTypesDS
    End Sub


#End Region
#Region "Public Methods"

    ''' <summary>
    ''' Members are numbered from 0 in the order listed, so CellStatus is 0, Description 1 and
    ''' SystemDefined 14.
    ''' </summary>
    Public Enum ColumnIndexes
        CellStatus
        Description
        Category
        Classification
        SanctionPoints
        DaysToApply
        Delete
        Flag
        violationtypeid
        OriginalCategory
        Active
        ViolationTypeInUse
        TypeIDExistsWithOtherCategory
        OriginalViolationTypeId
        SystemDefined
    End Enum

    ''' <summary>
    ''' Works on the table's DefaultView, which is one shared object, so the filter and sort set
    ''' here stay in force for later callers. An empty Filter leaves any earlier filter in place,
    ''' while an empty Sort clears the sort.
    ''' </summary>
    Public Overloads Function ViolationTypess(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim ViolationTypesView As DataView
        ViolationTypesView = mViolationTypesDS.dtViolationTypes.DefaultView

        If Filter.Length > 0 Then
            ViolationTypesView.RowFilter = Filter
        End If

        If Sort.Length > 0 Then
            ViolationTypesView.Sort = Sort
        Else
            ViolationTypesView.Sort = ""
        End If

        Return ViolationTypesView
    End Function

    ''' <summary>
    ''' Sets NameFilter on the DefaultView, where it stays applied, and returns True when any
    ''' matching row has an ID other than RowID. For example, matches with IDs 4 and 7 and RowID 4
    ''' give True, while only ID 4, or no match, gives False. CInt requires each matched ID to be
    ''' numeric.
    ''' </summary>
    Public Function NameExists(ByVal Data As DataTable, ByVal NameFilter As String, ByVal RowID As Integer) As Boolean
        Dim ReturnValue As Boolean = False
        Dim BankView As DataView = Data.DefaultView
        Dim ViolationTypesID As Integer
        Dim dr As DataRowView
        BankView.RowFilter = NameFilter
        If BankView.Count > 0 Then
            For Each dr In BankView
                With mViolationTypesDS.dtViolationTypes
                    ' Deleted rows have no current version, so their ID is read from the Original
                    ' version; added rows are read from Current.
                    If dr.Row.RowState.Equals(DataRowState.Added) Then
                        ViolationTypesID = CInt(dr.Row.Item(.ViolationTypeIDColumn.ColumnName, DataRowVersion.Current))
                    End If
                    If dr.Row.RowState.Equals(DataRowState.Deleted) Then
                        ViolationTypesID = CInt(dr.Row.Item(.ViolationTypeIDColumn.ColumnName, DataRowVersion.Original))
                    End If
                    If dr.Row.RowState.Equals(DataRowState.Modified) Then
                        ViolationTypesID = CInt(dr.Row.Item(.ViolationTypeIDColumn.ColumnName))
                    End If
                    If dr.Row.RowState.Equals(DataRowState.Unchanged) Then
                        ViolationTypesID = CInt(dr.Row.Item(.ViolationTypeIDColumn.ColumnName))
                    End If
                End With
                If Not ViolationTypesID.Equals(RowID) Then
                    'Make sure it is a different record than the one being updated or deleted.
                    ReturnValue = True
                End If
            Next
            Return ReturnValue
        Else
            Return False
        End If
    End Function

    Public Function GetViolationTypesID(ByVal Data As DataTable, ByVal NameFilter As String) As Integer
        Dim ReturnValue As Integer
        Return ReturnValue
    End Function

    ''' <summary>
    ''' No ViolationTypeID is set here; on save, InsertQuery assigns one from GetMaxViolationType.
    ''' Any exception while building or adding the row becomes an error rule and is rethrown as a
    ''' BusinessObjectException that keeps only its message.
    ''' </summary>
    Public Sub AddViolationTypesRow(ByVal Description As String, ByVal Category As String, ByVal classification As String, ByVal SanctionPoints As Integer, ByVal DaysToApply As Integer, ByVal Active As String)
        Dim mRules As New Rules
        Try
            With mViolationTypesDS.dtViolationTypes
                Dim vdRow As dtViolationTypesRow = .NewdtViolationTypesRow
                vdRow.Description = Description
                vdRow.Category = Category
                vdRow.Classification = classification
                vdRow.SanctionPoints = SanctionPoints
                vdRow.DaysToApply = DaysToApply
                vdRow.Flag = "I"
                vdRow.Active = Active
                .AdddtViolationTypesRow(vdRow)
            End With
        Catch ex As Exception
            mRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If mRules.Count > 0 Then
                Throw New DRALENIA.BPDS.BusinessObjectException(mRules)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Flag is written before Delete because a deleted row's values can no longer be set. A row
    ''' still in the Added state is removed outright, so no statement is sent for it, and an unknown
    ''' key does nothing.
    ''' </summary>
    Public Sub DeleteViolationTypesRow(ByVal OriginalViolationTypeID As String, ByVal OriginalCategory As String)
        With mViolationTypesDS.dtViolationTypes
            Dim DSRow As dsViolationTypes.dtViolationTypesRow = .FindByViolationTypeIDCategory(OriginalViolationTypeID, OriginalCategory)

            If Not (DSRow Is Nothing) Then
                DSRow.Flag = "D"
                DSRow.Delete()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Finds the row by its old key and may change its key columns. The row becomes Modified unless
    ''' it is still Added, and an unknown key does nothing. The OriginalViolationTypeID and
    ''' OriginalCategory columns that UpdateQuery uses are not written here.
    ''' </summary>
    Public Sub UpdateViolationTypesRow(ByVal ViolationTypeID As String, ByVal OriginalViolationTypeID As String, ByVal OriginalCategory As String, ByVal Description As String, ByVal Category As String, ByVal classification As String, ByVal SanctionPoints As Integer, ByVal DaysToApply As Integer, ByVal Active As String)
        With mViolationTypesDS.dtViolationTypes
            Dim DSRow As dsViolationTypes.dtViolationTypesRow = .FindByViolationTypeIDCategory(OriginalViolationTypeID, OriginalCategory)

            If Not (DSRow Is Nothing) Then
                DSRow.ViolationTypeID = ViolationTypeID
                DSRow.Description = Description
                DSRow.Category = Category
                DSRow.Classification = classification
                DSRow.SanctionPoints = SanctionPoints
                DSRow.DaysToApply = DaysToApply
                DSRow.Flag = "U"
                DSRow.Active = Active
            End If
        End With
    End Sub
#End Region
End Class
