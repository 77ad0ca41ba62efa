' Manages material contacts in memory in a dsMaterialContact typed dataset. It returns views of
' the MATERIALCONTACT table, finds rows for one state WIC ID and day or for a day alone, and finds
' the name of a relation's foreign key column. Every lookup sets the RowFilter of a DefaultView,
' so the filter stays on that table's shared view after the call and affects later readers of it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Factories
Imports WIC.Common
Imports System.Globalization

Public Class MaterialContact
    Inherits WIC.Common.BusinessManagerBase

    Private mMaterialContactDS As New dsMaterialContact
    Public mUpdatedDS As New DataSet
    Private mResourceManager As New ResourceManager
    Public mMaterialDate As Date
    Private Const MaxMaterialDate As Integer = 365

#Region " DataSet Properties"

    Public Property DataSet() As dsMaterialContact
        Get
            Return mMaterialContactDS
        End Get
        Set(ByVal Value As dsMaterialContact)
            mMaterialContactDS = Value
        End Set
    End Property

    ''' <summary>
    ''' MaterialDate is the date of the ClientMaterial
    ''' </summary>
    Public Property MaterialDate() As Date
        Get
            Return mMaterialDate
        End Get
        Set(ByVal Value As Date)
            mMaterialDate = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(ByVal MaterialContactDS As dsMaterialContact)
        MyBase.New()
        mMaterialContactDS = MaterialContactDS
    End Sub

    ''' <summary>
    ''' Returns the DataView of the ClientMaterial
    ''' </summary>
    ''' <returns>DataView</returns>
    Public Function MaterialContacts(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        ' Unlike Material.Materials, an empty Filter or Sort leaves the view's existing RowFilter
        ' and Sort in place, so a filter set earlier, for example by the Find methods on the same
        ' table, still applies.
        Dim dv As DataView = mMaterialContactDS.MATERIALCONTACT.DefaultView

        If (Filter.Length > 0) Then
            dv.RowFilter = Filter
        End If
        If (Sort.Length > 0) Then
            dv.Sort = Sort
        End If
        Return dv
    End Function


    ''' <summary>
    ''' Returns the DataView of the ClientMaterial
    ''' </summary>
    ''' <returns>DataView</returns>
    Public Function FindBySTATEWICIDMATERIALDATE(ByVal DATA As DataTable, ByVal STATEWICID As String, ByVal MATERIALDATE As Date) As DataView
        Dim filter As String = String.Empty

        With mMaterialContactDS.MATERIALCONTACT
            filter = .STATEWICIDColumn.ColumnName + " = '" & STATEWICID
            ' The range runs from the given moment to exactly one day later, with dates written in
            ' invariant MM/dd/yyyy form as DataView expressions expect inside # marks. A midnight
            ' date D matches D up to but not including the next midnight; a date carrying a time
            ' starts the range at that time.
            filter += "' AND " & .MATERIALDATEColumn.ColumnName + " >= #" & MATERIALDATE.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "# AND " & .MATERIALDATEColumn.ColumnName + " < #" & MATERIALDATE.AddDays(1).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#"
        End With

        Dim dv As DataView = DATA.DefaultView
        dv.RowFilter = filter
        ' No match returns Nothing rather than an empty view, so callers must test for Nothing;
        ' the filter stays on DATA's DefaultView either way.
        If (dv.Count > 0) Then
            Return dv
        Else
            Return Nothing
        End If
    End Function


    Public Function FindByMATERIALDATE(ByVal DATA As DataTable, ByVal MATERIALDATE As Date) As DataView

        Dim filter As String = String.Empty
        With mMaterialContactDS.MATERIALCONTACT
            ' Same one-day range as FindBySTATEWICIDMATERIALDATE, without the state WIC ID
            ' condition.
            filter = .MATERIALDATEColumn.ColumnName + " >= #" & MATERIALDATE.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "# AND " & .MATERIALDATEColumn.ColumnName + " < #" & MATERIALDATE.AddDays(1).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#"
        End With

        Dim dv As DataView = DATA.DefaultView
        dv.RowFilter = filter
        If (dv.Count > 0) Then
            Return dv
        Else
            Return Nothing
        End If
    End Function


    Public Function FindForeignKeyColumnName(ByVal Data As DataTable) As String
        Dim ColumnName As String = String.Empty

        Try


            ' The table must belong to a dsMaterialContact, or the cast fails; the first relation
            ' in that dataset is taken and the name of its first child column is returned.
            Dim mDataSet As dsMaterialContact = CType(Data.DataSet, dsMaterialContact)

            Dim rel As DataRelation = mDataSet.Relations(0)
            ColumnName = rel.ChildColumns(0).ColumnName

            Return ColumnName

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

End Class

''' <summary>
''' Adds nothing to BusinessObjectCollection.
''' </summary>
Public Class MaterialContacts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

End Class
