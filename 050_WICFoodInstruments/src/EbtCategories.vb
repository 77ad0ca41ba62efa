' Supplies the category list for a dropdown and loads and saves the EBT food category/subcategory
' pairs held in the EbtCatSubcats table of a shared dsFoodInstruments dataset. LoadCatSubcats
' fills that table from the database and leaves each row's Flag blank. SaveCatSubcats acts only on
' rows whose Flag is "I", "U" or "D", turning each into an insert, an update or a guarded delete.
' Source, TextField and ValueField read the same table to offer one entry per category, and
' GetCatSubCatUOM looks up a pair's unit of measure in it. Both database methods close the shared
' DBHelper connection on exit unless a DBHelper transaction is active.
Imports WIC.Common
Imports WIC.Utilities

Public Class EbtCategories
    Inherits ListProvider

#Region " Properties "

    Private ds As dsFoodInstruments
    Public Property DataSet() As dsFoodInstruments
        Get
            Return ds
        End Get
        Set(ByVal Value As dsFoodInstruments)
            ds = Value
        End Set
    End Property

    ''' <summary>
    ''' Category code that Source leaves out of the list; it is compared exactly, with no trimming.
    ''' </summary>
    Private mExcludeCat As String = String.Empty
    Public Property ExcludeCategory() As String
        Get
            Return mExcludeCat
        End Get
        Set(ByVal Value As String)
            mExcludeCat = Value
        End Set
    End Property
    ''' <summary>
    ''' Set by SaveCatSubcats on each call and written into the CREATEUSERID and MODIFYUSERID
    ''' columns.
    ''' </summary>
    Private mUserID As String = String.Empty

#End Region

#Region " Constructors "

    Public Sub New(ByVal FoodInstrumentDataSet As dsFoodInstruments)

        ds = FoodInstrumentDataSet

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Collapses the category/subcategory rows to one row per category. Example: rows (01,A),
    ''' (01,B) and (02,A) with ExcludeCategory "02" give a single row for 01, copied from (01,A),
    ''' because the first row met for a category is kept and later ones are skipped.
    ''' </summary>
    Public Overrides Function Source() As ICollection

        ' Use a filtered dataview on the dataset to load the dropdown

        Dim dt As New dsFoodInstruments.EbtCatSubcatsDataTable
        Dim dv As New DataView(dt)

        For Each dr As dsFoodInstruments.EbtCatSubcatsRow In ds.EbtCatSubcats
            If dr.Cat <> mExcludeCat Then
                ' Re-filtering the view over the new table on each pass shows whether this
                ' category was already copied, since dv.Count follows rows added to dt.
                dv.RowFilter = "Cat = '" & dr.Cat & "'"
                If dv.Count = 0 Then
                    dt.AddEbtCatSubcatsRow(dr.Cat, dr.CatDescription, dr.CatDisplay, dr.Subcat, _
                                            dr.SubcatDescription, dr.SubcatDisplay, dr.Display, dr.UoM, _
                                            dr.Active, dr.Mapped, dr.Flag, dr.ShortDesc, dr.IssuedTo)
                End If
            End If
        Next

        ' We won't return a filtered dataview, but a new one from the table. This prevents the dropdown
        ' from inheriting our hard-coded RowFilter when there's a need to set a valuelist in code.

        Dim sortedDv As New DataView(dt)
        ' Sorting on Cat orders the entries by code rather than by the dataset's row order.
        sortedDv.Sort = "Cat"
        Return sortedDv

    End Function

    Public Overrides Function TextField() As String

        ' The default dropdown displays the Category<space>description.

        Return "CatDisplay"

    End Function

    Public Overrides Function ValueField() As String

        ' The actual value for the column is the category value itself.

        Return "Cat"

    End Function

    ''' <summary>
    ''' Returns the UoM of the first row matching both codes exactly, or "NA" when the pair is not
    ''' in the loaded table, for example before LoadCatSubcats has run.
    ''' </summary>
    Public Function GetCatSubCatUOM(ByVal Cat As String, ByVal subcat As String) As String
        Dim dv As New DataView(ds.EbtCatSubcats)
        dv.RowFilter = "Cat = '" & Cat & "' AND SubCat = '" & subcat & "'"
        If dv.Count > 0 Then
            Return CStr(dv(0)("UoM"))
        Else
            Return "NA"
        End If
    End Function

    ''' <summary>
    ''' Fills the dataset's EbtCatSubcats table with one row per category/subcategory pair of
    ''' EBTFOODCATSUBCATEGORY, ordered by category and subcategory: CatDisplay is "Cat CatDescription",
    ''' SubcatDisplay "Subcat SubcatDescription", Display "Cat Subcat SubcatDescription", Active "Y"
    ''' when not set, Mapped "Y" when a UPC or a food distribution item uses the pair, IssuedTo "Y"
    ''' when benefits were issued to it (an item detail of transaction type 1), Flag " " (unchanged).
    ''' With LoadOnlyUnused only the pairs no food distribution item uses are listed, and the
    ''' AssignedCatSubcats (the item each used pair belongs to) and IssuedCatSubcats (the item, category
    ''' and subcategory of each issued detail) tables are filled as well.
    ''' </summary>
    Public Sub LoadCatSubcats(ByVal LoadOnlyUnused As Boolean)
        ' Shared by the MAPPED test and the LoadOnlyUnused filter so both use the same meaning of
        ' a pair being used by a distribution item.
        Const UsedByItem As String = "EXISTS (SELECT 1 FROM FOODDISTRIBUTIONITEM D WHERE D.FOODCATEGORYCD = CS.FOODCATEGORYCD AND D.FOODSUBCATEGORYCD = CS.FOODSUBCATEGORYCD)"
        Try
            Dim sql As String = _
                "SELECT CS.FOODCATEGORYCD, CS.FOODSUBCATEGORYCD, CS.FOODCATDESCRIPTION, CS.FOODSUBCATDESCRIPTION, CS.UNITOFMEASURECD, CS.ACTIVE, CS.SUBCATSHORTDESCRIPTION, " & _
                "CASE WHEN " & UsedByItem & " OR EXISTS (SELECT 1 FROM EBTAUTHORIZEDUPC U WHERE U.FOODCATEGORYCD = CS.FOODCATEGORYCD AND U.FOODSUBCATEGORYCD = CS.FOODSUBCATEGORYCD) THEN 'Y' ELSE 'N' END AS MAPPED, " & _
                "CASE WHEN EXISTS (SELECT 1 FROM FOODINSTRUMENTITEMDETAIL F WHERE F.TRANSACTIONTYPEID = @IssuedType AND F.FOODCATEGORYCD = CS.FOODCATEGORYCD AND F.FOODSUBCATEGORYCD = CS.FOODSUBCATEGORYCD) THEN 'Y' ELSE 'N' END AS ISSUEDTO " & _
                "FROM EBTFOODCATSUBCATEGORY CS " & _
                If(LoadOnlyUnused, "WHERE NOT " & UsedByItem & " ", "") & _
                "ORDER BY CS.FOODCATEGORYCD, CS.FOODSUBCATEGORYCD"
            For Each dr As DataRow In CatSubcatQuery(sql).Rows
                Dim cat As String = CatSubcatText(dr("FOODCATEGORYCD"))
                Dim subcat As String = CatSubcatText(dr("FOODSUBCATEGORYCD"))
                Dim catDesc As String = CatSubcatText(dr("FOODCATDESCRIPTION"))
                Dim subcatDesc As String = CatSubcatText(dr("FOODSUBCATDESCRIPTION"))
                Dim active As String = CatSubcatText(dr("ACTIVE"))
                ' Values are trimmed and DBNull becomes "", so cat "01 " with description "Milk"
                ' yields CatDisplay "01 Milk". A blank ACTIVE defaults to "Y", and Flag " " keeps
                ' the row out of SaveCatSubcats until it is marked.
                ds.EbtCatSubcats.AddEbtCatSubcatsRow(cat, catDesc, cat & " " & catDesc, subcat, subcatDesc, subcat & " " & subcatDesc, _
                    cat & " " & subcat & " " & subcatDesc, CatSubcatText(dr("UNITOFMEASURECD")), If(active = "", "Y", active), _
                    CStr(dr("MAPPED")), " ", CatSubcatText(dr("SUBCATSHORTDESCRIPTION")), CStr(dr("ISSUEDTO")))
            Next

            If LoadOnlyUnused Then
                For Each dr As DataRow In CatSubcatQuery( _
                        "SELECT MIN(DISTRIBUTIONITEMID), FOODCATEGORYCD, FOODSUBCATEGORYCD FROM FOODDISTRIBUTIONITEM " & _
                        "WHERE FOODCATEGORYCD IS NOT NULL AND FOODSUBCATEGORYCD IS NOT NULL GROUP BY FOODCATEGORYCD, FOODSUBCATEGORYCD").Rows
                    ' MIN keeps one item per pair, the lowest DISTRIBUTIONITEMID, so the table
                    ' gets one row per used pair.
                    ds.AssignedCatSubcats.AddAssignedCatSubcatsRow(CDbl(dr(0)), CStr(dr(1)), CStr(dr(2)))
                Next
                For Each dr As DataRow In CatSubcatQuery( _
                        "SELECT DISTINCT DISTRIBUTIONITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD FROM FOODINSTRUMENTITEMDETAIL " & _
                        "WHERE TRANSACTIONTYPEID = @IssuedType AND FOODCATEGORYCD IS NOT NULL AND FOODSUBCATEGORYCD IS NOT NULL").Rows
                    ' DISTINCT collapses repeated details of the same item and pair into one row.
                    ds.IssuedCatSubcats.AddIssuedCatSubcatsRow(CDbl(dr(0)), CStr(dr(1)), CStr(dr(2)))
                Next
            End If
            ' Marks the loaded rows as unchanged so the DataSet's row states start clean after the
            ' load.
            ds.AcceptChanges()
        Finally
            ' Inside a DBHelper transaction the connection stays open so later commands in it can
            ' still run; otherwise it is closed even when a query throws.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs one query of LoadCatSubcats; @IssuedType is the transaction type of an issued item
    ''' detail ("1").
    ''' </summary>
    Private Function CatSubcatQuery(ByVal sql As String) As DataTable
        Dim command As New System.Data.SqlClient.SqlCommand(sql)
        ' The value "1" matches the literal transaction type used by the delete check in
        ' SaveCatSubcats. Every query gets the parameter whether or not it refers to it.
        command.Parameters.Add("@IssuedType", SqlDbType.VarChar, 10).Value = "1"
        ' Commands must join the active DBHelper transaction to run on its connection.
        If DBHelper.inTransaction Then command.Transaction = DBHelper.Transaction
        Return DBUtil.ExecuteDataTable(command, DBHelper.DatabaseConnection)
    End Function

    Private Function CatSubcatText(ByVal value As Object) As String
        ' CStr would throw on DBNull, so nulls become an empty string before trimming.
        If IsDBNull(value) Then Return ""
        Return CStr(value).Trim
    End Function

    ''' <summary>
    ''' Writes each flagged row of EbtCatSubcats to EBTFOODCATSUBCATEGORY in row order, and rows
    ''' with any other Flag are skipped. An exception from any statement or check ends the loop, and
    ''' the statements already run for earlier rows stay executed.
    ''' </summary>
    Public Sub SaveCatSubcats()
        Dim alDeleteSql As New ArrayList
        Try
            mUserID = DBHelper.User
            ' A blank DBHelper.User falls back to "BATCHUSER" for the audit columns.
            If mUserID.Trim.Length = 0 Then mUserID = "BATCHUSER"

            For Each catSubcatsRow As dsFoodInstruments.EbtCatSubcatsRow In ds.EbtCatSubcats.Rows
                If catSubcatsRow.Flag = "I" Then
                    Dim sb As New System.Text.StringBuilder
                    sb.Append("insert into dbo.EBTFOODCATSUBCATEGORY(FOODCATEGORYCD,FOODSUBCATEGORYCD,FOODCATDESCRIPTION,FOODSUBCATDESCRIPTION, " & vbCrLf)
                    sb.Append("				UNITOFMEASURECD,COMMENT,CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM,  " & vbCrLf)
                    sb.Append("				SUBCATSHORTDESCRIPTION,Active) " & vbCrLf)
                    sb.Append("VALUES({Cat},{Subcat},{CatDesc}, {SubcatDesc}, " & vbCrLf)
                    sb.Append("		{UOM},'User Added',{UserID},GETDATE(),{UserID},GETDATE(), " & vbCrLf)
                    sb.Append("		{ShortSubcatDesc},{Active}) " & vbCrLf)

                    ' SQLFormat renders each value as an SQL literal before it replaces its
                    ' placeholder. {UserID} occurs twice, and Replace fills both.
                    sb.Replace("{Cat}", SQLFormat(catSubcatsRow.Cat))
                    sb.Replace("{Subcat}", SQLFormat(catSubcatsRow.Subcat))
                    sb.Replace("{CatDesc}", SQLFormat(catSubcatsRow.CatDescription))
                    sb.Replace("{SubcatDesc}", SQLFormat(catSubcatsRow.SubcatDescription))
                    sb.Replace("{UOM}", SQLFormat(catSubcatsRow.UoM))
                    sb.Replace("{UserID}", SQLFormat(mUserID))
                    sb.Replace("{ShortSubcatDesc}", SQLFormat(catSubcatsRow.ShortDesc))
                    sb.Replace("{Active}", SQLFormat(catSubcatsRow.Active))

                    DBHelper.ExecuteNonQuery(sb.ToString)

                    ' Resetting the Flag keeps a second SaveCatSubcats call from inserting the row
                    ' again.
                    catSubcatsRow.Flag = " "

                ElseIf catSubcatsRow.Flag = "U" Then
                    Dim sb As New System.Text.StringBuilder
                    sb.Append("update  dbo.EBTFOODCATSUBCATEGORY " & vbCrLf)
                    sb.Append("set  " & vbCrLf)
                    sb.Append("	FOODCATDESCRIPTION = {CatDesc}, " & vbCrLf)
                    sb.Append("	FOODSUBCATDESCRIPTION = {SubcatDesc}, " & vbCrLf)
                    sb.Append("	UNITOFMEASURECD = {UOM}, " & vbCrLf)
                    sb.Append("	COMMENT = 'User Update', " & vbCrLf)
                    sb.Append("	MODIFYUSERID = {UserID},  " & vbCrLf)
                    sb.Append("	MODIFYDTTM = GETDATE(),  " & vbCrLf)
                    sb.Append("	SUBCATSHORTDESCRIPTION = {ShortSubcatDesc}, " & vbCrLf)
                    sb.Append("	Active = {Active} " & vbCrLf)
                    ' Cat and Subcat are the key, so an update changes only the descriptive
                    ' columns, UoM and Active, never the codes themselves.
                    sb.Append("where FOODCATEGORYCD = {Cat} " & vbCrLf)
                    sb.Append("and FOODSUBCATEGORYCD = {Subcat} " & vbCrLf)

                    sb.Replace("{Cat}", SQLFormat(catSubcatsRow.Cat))
                    sb.Replace("{Subcat}", SQLFormat(catSubcatsRow.Subcat))
                    sb.Replace("{CatDesc}", SQLFormat(catSubcatsRow.CatDescription))
                    sb.Replace("{SubcatDesc}", SQLFormat(catSubcatsRow.SubcatDescription))
                    sb.Replace("{UOM}", SQLFormat(catSubcatsRow.UoM))
                    sb.Replace("{UserID}", SQLFormat(mUserID))
                    sb.Replace("{ShortSubcatDesc}", SQLFormat(catSubcatsRow.ShortDesc))
                    sb.Replace("{Active}", SQLFormat(catSubcatsRow.Active))

                    DBHelper.ExecuteNonQuery(sb.ToString)
                    catSubcatsRow.Flag = " "

                ElseIf catSubcatsRow.Flag = "D" Then
                    ' Needs to check in EBTAUTHORIZEDUPC table for delete 
                    Dim sql As String
                    Dim deleteSql As String = String.Empty
                    Dim ndelCount As Integer = 0

                    ' The three counts mirror the MAPPED and ISSUEDTO tests of LoadCatSubcats. The
                    ' first nonzero count throws with a message naming what blocks the delete.
                    sql = "select count(*) from dbo.EBTAUTHORIZEDUPC where FOODCATEGORYCD=" & SQLFormat(catSubcatsRow.Cat) & " and FOODSUBCATEGORYCD = " & SQLFormat(catSubcatsRow.Subcat)
                    ndelCount = CType(DBHelper.ExecuteScalar(sql), Integer)

                    If ndelCount > 0 Then
                        Throw New Exception("Category/Subcategory is mapped to a UPC and can't be deleted.")
                    End If

                    ' Needs to check in FOODDISTRIBUTIONITEM table for delete 
                    sql = "select count(*) from dbo.FOODDISTRIBUTIONITEM where FOODCATEGORYCD=" & SQLFormat(catSubcatsRow.Cat) & " and FOODSUBCATEGORYCD = " & SQLFormat(catSubcatsRow.Subcat)
                    ndelCount = CType(DBHelper.ExecuteScalar(sql), Integer)

                    If ndelCount > 0 Then
                        Throw New Exception("Category/Subcategory is mapped to a Food Distribution Item and can't be deleted.")
                    End If

                    ' Needs to check in FOODINSTRUMENTITEMDETAIL table for delete 
                    sql = "select count(*) from dbo.FOODINSTRUMENTITEMDETAIL where TRANSACTIONTYPEID = " & CStr(1) & " and  FOODCATEGORYCD=" & SQLFormat(catSubcatsRow.Cat) & " and FOODSUBCATEGORYCD = " & SQLFormat(catSubcatsRow.Subcat)
                    ' CStr(1) gives the issued transaction type 1, the same value bound to
                    ' @IssuedType in CatSubcatQuery.
                    ndelCount = CType(DBHelper.ExecuteScalar(sql), Integer)

                    If ndelCount > 0 Then
                        Throw New Exception("Benefits have been issued to this Category/Subcategory and it can't be deleted.")
                    End If

                    deleteSql = "delete from dbo.EBTFOODCATSUBCATEGORY where FOODCATEGORYCD=" & SQLFormat(catSubcatsRow.Cat) & " and FOODSUBCATEGORYCD=" & SQLFormat(catSubcatsRow.Subcat) & " "
                    DBHelper.ExecuteNonQuery(deleteSql)
                End If
            Next
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub
#End Region

End Class
