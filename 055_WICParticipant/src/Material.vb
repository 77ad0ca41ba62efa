' Manages materials held in memory in a dsMaterial typed dataset: it hands out filtered and sorted
' views of the MATERIAL table and adds, updates and deletes its rows, stamping the user and time
' audit columns. Every view method works on a DefaultView rather than a new DataView, so a
' RowFilter or Sort set by one call stays in force for every other user of that view until another
' call replaces it. NameExists and GetMaterialID filter the DefaultView of whatever table the
' caller passes, and leave that filter applied.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Factories
Imports WIC.Common
Imports WIC.LocalCache


Public Class Material
    Inherits WIC.Common.BusinessManagerBase

#Region "Properties"

    Private mMaterialDS As New dsMaterial
    Public mUpdatedDS As New DataSet
    Private mResourceManager As New ResourceManager

#End Region

#Region "DataSet Properties"
    ''' <summary>
    ''' DataSet is the data set of the Material
    ''' </summary>
    Public Property DataSet() As dsMaterial
        Get
            Return mMaterialDS
        End Get
        Set(ByVal Value As dsMaterial)
            mMaterialDS = Value
        End Set
    End Property
#End Region

#Region "Indexes for DataGrid Cells - used to identify cells in the item template"
    ''' <summary>
    ''' Cell positions in the grid item template; reordering the template's columns means changing
    ''' these values.
    ''' </summary>
    Public Enum ColumnIndexes As Integer
        MATERIALID = 0
        WICSTATUS = 1
        NAME = 2
        ACTIVE = 3
    End Enum
#End Region

#Region "Methods"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New(ByVal MaterialDS As dsMaterial)
        MyBase.New()
        mMaterialDS = MaterialDS
    End Sub

    ''' <summary>
    ''' Returns the DataView of the Material
    ''' </summary>
    ''' <returns>DataView</returns>
    Public Function Materials(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim dv As DataView = mMaterialDS.MATERIAL.DefaultView

        ' An empty Filter clears the RowFilter the shared view already had, and the sort
        ' is cleared when no Sort is given.
        If (Filter.Length > 0) Then
            dv.RowFilter = Filter
        Else
            dv.RowFilter = ""
        End If
        If (Sort.Length > 0) Then
            dv.Sort = Sort
        Else
            dv.Sort = ""
        End If
        Return dv
    End Function

    ''' <summary>
    ''' Returns the DataView of the Active Material
    ''' </summary>
    ''' <returns>DataView</returns>
    Public Function ActiveMaterials() As DataView
        Dim ActiveCriteria As String
        Dim SortCriteria As String
        Dim dv As DataView = mMaterialDS.MATERIAL.DefaultView

        ' Active rows are those whose ACTIVE column holds the string 'Y', sorted by NAME. Both
        ' strings are always non-empty, so the length checks below always pass and these settings
        ' always replace whatever filter and sort the shared view had.
        ActiveCriteria = mMaterialDS.MATERIAL.ACTIVEColumn.ColumnName & " = 'Y'"
        SortCriteria = mMaterialDS.MATERIAL.NAMEColumn.ColumnName & " ASC"
        If (ActiveCriteria.Length > 0) Then
            dv.RowFilter = ActiveCriteria
        End If
        If (SortCriteria.Length > 0) Then
            dv.Sort = SortCriteria
        End If
        Return dv
    End Function

    ''' <summary>
    ''' Used to check whether a active name is already exist
    ''' </summary>
    Public Function NameExists(ByVal Data As DataTable, ByVal NameFilter As String, ByVal RowID As Integer) As Boolean
        Dim rowId1 As Integer
        Dim mat As dsMaterial.MATERIALDataTable
        Dim boolVal As Boolean

        ' NameFilter is applied to the passed table's DefaultView and stays applied after return;
        ' mMaterialDS supplies only the column name.
        Dim dv As DataView = Data.DefaultView
        dv.RowFilter = NameFilter
        If (dv.Count > 0) Then

            For Each drv As DataRowView In dv
                mat = mMaterialDS.MATERIAL
                ' The ID is read from a version that exists for the row's state: a Deleted row has
                ' only an Original version, and it shows up only if the view's RowStateFilter lets
                ' deleted rows through.
                If (drv.Row.RowState.Equals(DataRowState.Added)) Then
                    rowId1 = drv.Row.Item(mat.MATERIALIDColumn.ColumnName, DataRowVersion.Current)
                End If

                If (drv.Row.RowState.Equals(DataRowState.Deleted)) Then
                    rowId1 = drv.Row.Item(mat.MATERIALIDColumn.ColumnName, DataRowVersion.Original)
                End If

                If (drv.Row.RowState.Equals(DataRowState.Modified)) Then
                    rowId1 = drv.Row.Item(mat.MATERIALIDColumn.ColumnName)
                End If

                If (drv.Row.RowState.Equals(DataRowState.Unchanged)) Then
                    rowId1 = drv.Row.Item(mat.MATERIALIDColumn.ColumnName)
                End If
                ' Any matching row whose ID differs from RowID makes the name a duplicate. For
                ' RowID 5, matches with IDs 5 and 7 give True, while a lone match with ID 5 gives
                ' False, so a row never clashes with itself.
                If Not (rowId1.Equals(RowID)) Then
                    boolVal = True
                End If
            Next
            Return boolVal
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Retrieives the MaterialID for the Data and NameFilter
    ''' </summary>
    Public Function GetMaterialID(ByVal Data As DataTable, ByVal NameFilter As String) As Integer

        Dim dv As DataView = Data.DefaultView
        Dim MaterailId As Integer = 0
        dv.RowFilter = NameFilter
        If (dv.Count > 0) Then
            ' Takes the first row in the view's current sort order, or leaves 0 when nothing
            ' matches.
            MaterailId = dv(0).Row.Item(mMaterialDS.MATERIAL.MATERIALIDColumn.ColumnName)
        End If
        Return MaterailId
    End Function

    ''' <summary>
    ''' Add a row to the data for the given values
    ''' </summary>
    Public Sub AddMaterialRow(ByVal WicStatusID As String, _
                             ByVal Name As String, _
                             ByVal Active As String, _
                             ByVal User As String)
        Dim rules As New DRALENIA.BPDS.Rules

        ' Any exception while building or adding the row becomes an error Rule, and the Finally
        ' block rethrows it as a BusinessObjectException; a successful add leaves rules empty and
        ' throws nothing.
        Try
            Dim row As dsMaterial.MATERIALRow = mMaterialDS.MATERIAL.NewMATERIALRow()

            row.WICSTATUS = WicStatusID
            row.NAME = Name
            row.ACTIVE = Active
            row.CREATEUSERID = User
            row.CREATEDTTM = Now
            row.MODIFYUSERID = User
            row.MODIFYDTTM = Now

            mMaterialDS.MATERIAL.AddMATERIALRow(row)

        Catch ex As Exception
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If (rules.Count > 0) Then
                Throw New DRALENIA.BPDS.BusinessObjectException(rules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row based on the specified field value within the column
    ''' </summary>
    Public Sub DeleteMaterialRow(ByVal MaterialID As Integer)
        ' An ID not in the table makes FindByMATERIALID return Nothing, and the Delete call then
        ' throws NullReferenceException. Delete marks the row Deleted, except that a row still in
        ' the Added state is removed outright.
        Dim Material As dsMaterial.MATERIALRow = mMaterialDS.MATERIAL.FindByMATERIALID(MaterialID)
        Material.Delete()
    End Sub

    ''' <summary>
    ''' Updates the data with the data values given
    ''' </summary>
    Public Sub UpdateMaterialRow(ByVal MaterialID As Integer, _
                                 ByVal WicStatusID As String, _
                                 ByVal Name As String, _
                                 ByVal Active As String, _
                                 ByVal User As String)
        ' Same lookup rule as DeleteMaterialRow; only the modify stamps change, and the create
        ' user and time are left as they were.
        Dim mat As dsMaterial.MATERIALRow = mMaterialDS.MATERIAL.FindByMATERIALID(MaterialID)

        mat.WICSTATUS = WicStatusID
        mat.NAME = Name
        mat.ACTIVE = Active
        mat.MODIFYUSERID = User
        mat.MODIFYDTTM = Now
    End Sub

#End Region

End Class
