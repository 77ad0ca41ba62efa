Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Data
Imports Wic.Common
Imports Wic.Utilities
Imports WIC.Common.modDBHelper

Partial Public Class FoodInstrumentsManager : Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Fills the lookup tables first, then the aggregated item limits, then the base category
    ''' limits the page edits. categoryToDisplay narrows only the last table.
    ''' </summary>
    Public Function GetBaseFoodCategoryLimits(ByVal categoryToDisplay As String) As dsBASEFOODCATEGORYLIMITS
        'Create the data set
        Dim dsBASEFOODCATEGORYLIMITS = New dsBASEFOODCATEGORYLIMITS

        Try
            Dim SQLQuery As String
            'The first table is going to be the selection of Lookup table data just for the Distribution.
            'we will want to sort it correctly as well so that the user experiences will be better
            'Gather up the Distribution records that make sure we can interpret the Distribution to a real text value.
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'FoodItemDistribution' and active='Y' " & _
                       "   order by SORTVALUE"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.Distributions)
                End Using
            End Using
            'The second table is going to be the selection of Lookup table data just for the AGE
            'Age categories aren't real, there is no table for them they are just made of two Lookup tables
            SQLQuery = "Select AGECATEGORYID + WICSTATUS as ID,description, case when Active = 'Y' then 1 else 0 end as IsActive " & _
                       "  from AGECATEGORY " & _
                       " order by wicstatus,AGECATEGORYID "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.AgeCategories)
                End Using
            End Using
            'The third table is going to be the selection of Lookup table data just for the WIC Status categories.
            SQLQuery = "select wicstatus as ID, DESCRIPTION from WICSTATUS order by description "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.WicStatuses)
                End Using
            End Using
            'The Fourth table is going to be the selection of Lookup table data just for the Food Categories.
            SQLQuery = "select BASEFOODCATEGORYID as ID, DESCRIPTION from BASEFOODCATEGORY order by description"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.FoodCategories)
                End Using
            End Using
            'The Fifth table is going to be the selection of Lookup table data just for the Breast Feeding Amount.
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'BFAMOUNT' and active='Y' " & _
                       "   order by SORTVALUE"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.BreastFeedingAmounts)
                End Using
            End Using


            'The sixth table is going to be the selection of Lookup table data just for the Multiples (handicapped).  Is or is not.
            SQLQuery = "select 'N' as ID, 'No' as description " & _
                        " union select 'Y' as ID, 'Yes' as Description " & _
                        " union select 'X' as ID, 'N/A' as Description " & _
                        " order by description"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.Multiples)
                End Using
            End Using
            'This is the query of the food Item Limits table.
            'That is the table that contains the limits specific to that item regardless of the food category.
            'Thus because we are looking at food item limits here - we will want to join and get the base food category of the item.
            SQLQuery = "Select FI.BASEFOODCATEGORYID, FIL.WICSTATUS,FIL.AGECATEGORYID,FIL.BREASTFEEDINGAMOUNT,FIL.Multiples, min(MinQty) as MinQty," & vbCrLf
            ' C2KEY is built the same way as in the base category limits query, so item limits
            ' and category limits can be matched row to row. In SQL Server, concatenating a
            ' NULL column makes the whole key NULL.
            SQLQuery = SQLQuery + "MAX( MaxQty) as MaxQty, MAX( MaxRX) as MaxRX ,max(MaxFPIII) as MaxFPIII, FI.BaseFoodCategoryID + WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples as C2KEY  " & vbCrLf
            SQLQuery = SQLQuery + "  from FoodItemLimits FIL" & vbCrLf
            SQLQuery = SQLQuery + "inner join FOODITEM FI on FI.FOODITEMID = FIL.FoodItemID and fil.active='Y' " & vbCrLf
            SQLQuery = SQLQuery + "group by FI.BASEFOODCATEGORYID, FIL.WICSTATUS,FIL.AGECATEGORYID,FIL.BREASTFEEDINGAMOUNT,FIL.Multiples" & vbCrLf

            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.FoodItemLimits)
                End Using
            End Using
            'BASE FOOD CATEGORY LIMITS Table (the reason for existence of this page)
            SQLQuery = "Select *, AGECATEGORYID + WICSTATUS as AgeWic,BaseFoodCategoryID + WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples as C2KEY"
            SQLQuery = SQLQuery + ", case when active='Y' then 1 else 0 end as IsActive from BASEFOODCATEGORYLIMITS"
            ' An empty categoryToDisplay loads every category's limits. Under VB string
            ' comparison, Nothing compares equal to "", so Nothing does the same.
            If categoryToDisplay <> "" Then
                SQLQuery = SQLQuery + " where basefoodcategoryid = @categoryToDisplay"
            End If
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                If categoryToDisplay <> "" Then
                    command.Parameters.AddWithValue("@categoryToDisplay", categoryToDisplay)
                End If
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITS)
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            ' SqlDataAdapter.Fill leaves a connection open if it was open before the call.
            ' This closes it after success or failure, so no later call finds it unexpectedly
            ' open.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return dsBASEFOODCATEGORYLIMITS
    End Function

    Public Function SaveBaseFoodCategoryLimits(ByVal dsInput As dsBASEFOODCATEGORYLIMITS) As dsBASEFOODCATEGORYLIMITS
        Dim command As SqlCommand = Nothing
        ' GetChanges returns Nothing when no row was added, modified or deleted. In that case
        ' no transaction is opened and the data set is returned as it came in.
        If IsNothing(dsInput.BASEFOODCATEGORYLIMITS.GetChanges()) Then
            Return dsInput
        End If
        Try
            Dim row As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow
            Dim bo As BaseFoodCategoryLimit
            Dim bo1 As BaseFoodCategoryLimit
            Dim boDel As BaseFoodCategoryLimit
            Try
                ' All adds, edits and deletes go through one transaction on the helper's
                ' connection. Either every changed row is stored or none is.
                DBHelper.BeginTrans()
                For Each row In dsInput.BASEFOODCATEGORYLIMITS.Rows
                    Select Case row.RowState
                        Case DataRowState.Modified
                            ' A modified row is first turned into a business object and
                            ' loaded, so it holds the stored values. The second GetBOfromClass
                            ' call then copies the row's edited values onto it before saving,
                            ' so columns the data set does not carry keep their stored values.
                            bo = dsInput.BASEFOODCATEGORYLIMITS.GetBOfromClass(row)
                            DBHelper.Load(bo)
                            dsInput.BASEFOODCATEGORYLIMITS.GetBOfromClass(row, bo)
                            DBHelper.Save(bo)
                        Case DataRowState.Added
                            bo1 = dsInput.BASEFOODCATEGORYLIMITS.GetBOfromClass(row)
                            DBHelper.Save(bo1)
                        Case DataRowState.Deleted
                            ' Deleted rows are removed through DeleteBeforeLoad instead of
                            ' Save.
                            boDel = dsInput.BASEFOODCATEGORYLIMITS.GetBOfromClass(row)
                            DeleteBeforeLoad(Me.DBHelper, boDel)
                    End Select
                Next
                DBHelper.CommitTrans()
            Catch ex As Exception
                ' Any failing row rolls back every earlier row in this save. The exception is
                ' rethrown, so AcceptChanges below is skipped and the rows keep their Added,
                ' Modified or Deleted state for another attempt.
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not command Is Nothing Then
                command.Dispose()
            End If
        End Try
        ' Reached only after a commit. The row states are cleared here so the same edits are
        ' not sent again on the next save.
        dsInput.AcceptChanges()
        Return dsInput
    End Function
    ''' <summary>
    ''' Fills lookups, then the active base category limits for the item's category, then every
    ''' limit row of the item itself. basefoodCategoryID, when given, replaces the category
    ''' lookup through FOODITEM.
    ''' </summary>
    Public Function GetFoodItemLimits(ByVal foodItemID As Integer, Optional ByVal basefoodCategoryID As String = "") As dsFoodItemLimits
        'Create the data set
        Dim ds = New dsFoodItemLimits

        Try
            Dim SQLQuery As String
            'The first table is going to be the selection of Lookup table data just for the Distribution.
            'we will want to sort it correctly as well so that the user experiences will be better
            'Gather up the Distribution records that make sure we can interpret the Distribution to a real text value.
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'FoodItemDistribution' and active='Y' " & _
                       "   order by SORTVALUE"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.Distributions)
                End Using
            End Using
            'The second table is going to be the selection of Lookup table data just for the AGE
            'Age categories aren't real, there is no table for them they are just made of two Lookup tables
            SQLQuery = "Select AGECATEGORYID + WICSTATUS as ID,description, case when Active = 'Y' then 1 else 0 end as IsActive " & _
                       "    from AGECATEGORY " & _
                       " order by wicstatus,AGECATEGORYID "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.AgeCategories)
                End Using
            End Using
            'The third table is going to be the selection of Lookup table data just for the WIC Status categories.
            SQLQuery = "select wicstatus as ID, DESCRIPTION from WICSTATUS order by  DESCRIPTION"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.WicStatuses)
                End Using
            End Using
            'The Fourth table is going to be the selection of Lookup table data just for the Food Categories.
            SQLQuery = "select BASEFOODCATEGORYID as ID, DESCRIPTION from BASEFOODCATEGORY order by DESCRIPTION"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.FoodCategories)
                End Using
            End Using
            'The Fifth table is going to be the selection of Lookup table data just for the Breast Feeding Amount.
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'BFAMOUNT' and active='Y'" & _
                       " order by  SORTVALUE"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.BreastFeedingAmounts)
                End Using
            End Using

            'The sixth table is going to be the selection of Lookup table data just for the Multiples (handicapped).  Is or is not.
            SQLQuery = "select 'N' as ID, 'No' as description " & _
                        " union select 'Y' as ID, 'Yes' as Description " & _
                        " union select 'X' as ID, 'N/A' as Description order by description"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.Multiples)
                End Using
            End Using
            'This is the query for presenting the base food category limits apply for the base food category of the item here.
            'That is the table that contains the limits that apply base food category regardless of the item.
            'Thus because we are looking at only base food category food item limits here - we will want to get the base food category of the item.
            SQLQuery = "Select *,CASE when Active='Y' THEN 1 else 0 END as IsActive, AGECATEGORYID + WICSTATUS as AgeWic,WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples as CKEY"
            ' Only active base category limits are shown here. The item limits below include
            ' inactive rows and carry an IsActive flag instead.
            SQLQuery = SQLQuery + "  from BASEFOODCATEGORYLIMITS  where active = 'Y'  And BASEFOODCATEGORYID "
            ' With no category given, the category is taken from the food item itself.
            ' foodItemID is an Integer, so it goes into the text as digits only.
            If basefoodCategoryID = "" Then
                SQLQuery = SQLQuery + "in (select BASEFOODCATEGORYID from FOODITEM where FOODITEMID = " & foodItemID & ")"
            Else
                SQLQuery = SQLQuery + " = @basefoodCategoryID"
            End If
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                If basefoodCategoryID <> "" Then
                    command.Parameters.AddWithValue("@basefoodCategoryID", basefoodCategoryID)
                End If
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.BASEFOODCATEGORYLIMITS)
                End Using
            End Using
            'This is the query of the food Item Limits table.
            'That is the table that contains the limits specific to that item regardless of the food category.
            SQLQuery = "Select *,CASE when Active='Y' THEN 1 else 0 END as IsActive, AGECATEGORYID + WICSTATUS as AgeWic,WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples as CKEY " & _
                       " from FoodItemLimits where fooditemid = " & foodItemID
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.FoodItemLimits)
                End Using
            End Using
        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Splits a five-character C2KEY into its parts, one character each, in the same order the
    ''' limit queries build it: base food category, WIC status, age category, breastfeeding
    ''' amount, multiples. For example "ABCDE" gives category A, status B, age C, amount D,
    ''' multiples E. A key shorter than five characters makes Substring throw
    ''' ArgumentOutOfRangeException, and any field wider than one character would shift every
    ''' later part.
    ''' </summary>
    Public Function GetFoodItemLimitsByKey(ByVal C2Key As String) As FoodItemLimits
        Dim baseFoodCategoryID As String = C2Key.Substring(0, 1)
        Dim WicStatus As String = C2Key.Substring(1, 1)
        Dim AgeCategoryID As String = C2Key.Substring(2, 1)
        Dim BREASTFEEDINGAMOUNT As String = C2Key.Substring(3, 1)
        Dim multiples As String = C2Key.Substring(4, 1)
        Dim strSql As String
        strSql = "SELECT FIL.* FROM FoodItemLimits FIL INNER JOIN FOODITEM FI on FIL.FoodItemID=FI.FOODITEMID " & vbCrLf
        ' Single quotes are doubled so each part stays inside its string literal. All five
        ' filters must match, so this returns the item limits of every food item in the
        ' category for that one combination.
        strSql += " where FI.BASEFOODCATEGORYID= '" & baseFoodCategoryID.Replace("'", "''") & "'" & vbCrLf
        strSql += " AND FIL.WICSTATUS = '" & WicStatus.Replace("'", "''") & "'" & vbCrLf
        strSql += " and FIL.AGECATEGORYID = '" & AgeCategoryID.Replace("'", "''") & "'" & vbCrLf
        strSql += " and FIL.BREASTFEEDINGAMOUNT = '" & BREASTFEEDINGAMOUNT.Replace("'", "''") & "'" & vbCrLf
        strSql += " and FIL.Multiples= '" & multiples.Replace("'", "''") & "'" & vbCrLf

        Dim fIL = New FoodItemLimits
        Load(DBHelper, strSql, fIL)
        Return fIL
    End Function

    Public Function GetFoodItemLimits(ByVal fIL As FoodItemLimit) As FoodItemLimit
        Dim mult As String
        DBHelper.Load(fIL)
        ' When no row exists for the exact Multiples value, the load is retried with "X", the
        ' N/A entry of the Multiples lookup. The caller's Multiples value is then put back, so
        ' the object keeps its original key whether or not the fallback found a row.
        If fIL.IsNew Then
            mult = fIL.Multiples
            fIL.Multiples = "X"
            DBHelper.Load(fIL)
            fIL.Multiples = mult
        End If
        Return fIL
    End Function

    Public Function GetBaseFoodCatLimits(ByVal bfcl As BaseFoodCategoryLimit) As BaseFoodCategoryLimit
        Dim mult As String
        DBHelper.Load(bfcl)
        ' Same fallback as for food item limits. A missing exact Multiples row is retried with
        ' "X", then the caller's value is restored.
        If bfcl.IsNew Then
            mult = bfcl.Multiples
            bfcl.Multiples = "X"
            DBHelper.Load(bfcl)
            bfcl.Multiples = mult
        End If
        Return bfcl
    End Function

    Public Function SaveFoodItemLimits(ByVal dsInput As dsFoodItemLimits) As dsFoodItemLimits
        Dim command As SqlCommand = Nothing
        If IsNothing(dsInput.FoodItemLimits.GetChanges()) Then
            Return dsInput
        End If
        Try
            Dim row As dsFoodItemLimits.FoodItemLimitsRow
            Dim bo As FoodItemLimit

            Dim bo1 As FoodItemLimit
            Dim boDel As FoodItemLimit
            Try
                DBHelper.BeginTrans()
                For Each row In dsInput.FoodItemLimits.Rows
                    Select Case row.RowState
                        Case DataRowState.Modified
                            ' Loads the stored record before the row's edits are copied onto
                            ' it, the same as for base food category limits.
                            bo = dsInput.FoodItemLimits.GetBOfromClass(row)
                            DBHelper.Load(bo)
                            dsInput.FoodItemLimits.GetBOfromClass(row, bo)
                            DBHelper.Save(bo)
                        Case DataRowState.Added
                            bo1 = dsInput.FoodItemLimits.GetBOfromClass(row)
                            DBHelper.Save(bo1)
                        Case DataRowState.Deleted
                            boDel = dsInput.FoodItemLimits.GetBOfromClass(row)
                            WIC.Common.modDBHelper.DeleteBeforeLoad(Me.DBHelper, boDel)
                    End Select
                Next
                DBHelper.CommitTrans()
            Catch ex As Exception
                ' Undoes all rows written so far and keeps the data set's row states, because
                ' AcceptChanges below is not reached.
                DBHelper.RollbackTrans()
                Throw ex
            End Try
        Finally
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not command Is Nothing Then
                command.Dispose()
            End If
        End Try
        ' Runs only after a successful commit, so the next save sends only new edits.
        dsInput.AcceptChanges()
        Return dsInput
    End Function
    ''' <summary>
    ''' Fills the lookups used to show a risk factor association as text, then the associations
    ''' of one food item, or of all items when fooditemID is not positive.
    ''' </summary>
    Public Function GetRiskFactorAssociations(ByVal fooditemID As Integer) As dsRiskFactorAssociations
        'Create the data set
        Dim ds = New dsRiskFactorAssociations

        Try
            Dim SQLQuery As String
            'The first table is going to be the selection of Lookup table data just for the Distribution.
            'we will want to sort it correctly as well so that the user experiences will be better
            'Gather up the Distribution records that make sure we can interpret the Distribution to a real text value.
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'FoodItemDistribution' and active='Y' " & _
                       "   order by SORTVALUE "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.Distributions)
                End Using
            End Using
            'end of distribution ds
            SQLQuery = "SELECT  externalID as ID, description as Description FROM REFERENCEDICTIONARY WHERE category = 'FI_RISKFACTOR_ASSOCN' and active='Y' order by SORTVALUE "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.RiskFactorAssociationRule)
                End Using
            End Using
            'end of riskfactor Rule ds
            SQLQuery = "select  WICSTATUS + AGECATEGORYid + amountbreastfeeding as ID, riskfactorid + ' - ' + DESCRIPTION  as Description  from RISKFACTORREFERENCE    order by Description"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.RiskFactors)
                End Using
            End Using
            'end of riskfactorReference ds
            SQLQuery = "select FoodItemID as ID,   Description  from FoodItem"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.FoodItems)
                End Using
            End Using
            ' end of fooditemid 
            SQLQuery = "Select WICSTATUS +  AGECATEGORYID as ID,description, case when Active = 'Y' then 1 else 0 end as IsActive from AGECATEGORY " & _
                       " order by wicstatus,AGECATEGORYID "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.AgeCategories)
                End Using
            End Using
            'The WicStatuses table 
            SQLQuery = "select wicstatus as ID, DESCRIPTION from WICSTATUS where WICSTATUS in ( select distinct WICSTATUS from RISKFACTORREFERENCE) "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.WicStatuses)
                End Using
            End Using
            'The Breastfeeding amount table
            SQLQuery = "Select externalID as ID, description as Description From ReferenceDictionary where category = 'BFAMOUNT' and active='Y' " & _
                    "    order by SORTVALUE"
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.BreastFeedingAmounts)
                End Using
            End Using
            'The Multiples (handicapped)
            SQLQuery = "select 'N' as ID, 'No' as description " & _
                        " union select 'Y' as ID, 'Yes' as Description " & _
                        " union select 'X' as ID, 'N/A' as Description order by Description "
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.Multiples)
                End Using
            End Using
            'RiskFactor Assoc Ds
            SQLQuery = "Select *, WICSTATUS +  AGECATEGORYID as AgeWic,AGECATEGORYID + WICSTATUS as AgeWic,WicStatus + AGECATEGORYID + BREASTFEEDINGAMOUNT + Multiples + RiskFactorAssociationrule + RiskFactorID as CKEY from RiskFactorAssociation"
            ' A food item ID of zero or less loads the associations of every food item.
            If fooditemID > 0 Then SQLQuery = SQLQuery + " where fooditemid = " & fooditemID
            Using command As New SqlCommand(SQLQuery, DBHelper.DatabaseConnection)
                Using dataAdapter As New SqlDataAdapter(command)
                    dataAdapter.SelectCommand = command
                    dataAdapter.Fill(ds.RiskFactorAssociations)
                End Using
            End Using

        Catch ex As Exception
            Throw ex
        Finally
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return ds
    End Function

End Class
