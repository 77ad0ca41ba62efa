' Copies rows from a typed DataSet into the database tables for authorized UPCs, their APL types
' and food category/subcategory pairs, and keeps dated backup snapshots of the UPC and APL type
' tables that can be pruned and restored. Callers fill the dataset through the constructor, the
' DataSet property or InsertNationalUPCRow, then call the Save methods. Each Save method builds
' one T-SQL batch per row, runs it through DBHelper.ExecuteScalar, and counts the action word the
' batch returns into a single shared Results row. The backup methods stamp every copied row with
' one timestamp, the cleanup methods keep the three newest timestamps, and the restore methods
' rebuild a live table from one timestamp inside a transaction. Every database method closes the
' shared DBHelper connection in its Finally block unless DBHelper reports an open transaction.
Imports System.Text
Imports WIC.Common


''' <summary>
''' DBHelper is used through Me but not declared here, so it is inherited; each method below relies
''' on its connection, user name and transaction state.
''' </summary>
Public Class NationalUPCFile
    Inherits BusinessManagerBase

    ''' <summary>
    ''' The one dataset every method reads from and writes to: UPCFile and BroadBandCategories
    ''' supply the input rows, and Results receives the counts.
    ''' </summary>
    Private ds As dsNationalUPCFile
    Private mResourceManager As [WIC].Common.ResourceManager = New ResourceManager()

    ''' <summary>
    ''' Returns and replaces the same object held in ds, so swapping it changes which rows the Save
    ''' methods read and where their counts go.
    ''' </summary>
    Public Property DataSet() As dsNationalUPCFile
        Get
            Return ds
        End Get
        Set(ByVal value As dsNationalUPCFile)
            ds = value
        End Set
    End Property

#Region "constructors"
    ''' <summary>
    ''' Keeps a reference to the caller's dataset, so rows added later and the Results counts are
    ''' visible through the caller's own variable.
    ''' </summary>
    Public Sub New(ByVal NationalUPCFileDataset As dsNationalUPCFile)
        ds = NationalUPCFileDataset
    End Sub
#End Region

#Region " Data Access "

    ''' <summary>
    ''' Returns the UPCFile table's DefaultView itself, not a new view, so an empty Filter or Sort
    ''' leaves whatever filter or sort an earlier call set on that view.
    ''' </summary>
    Public Function UPCFile(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        Dim tbl As DataView
        tbl = ds.UPCFile.DefaultView
        If Filter.Length > 0 Then
            tbl.RowFilter = Filter
        End If
        If Sort.Length > 0 Then
            tbl.Sort = Sort
        End If
        Return tbl
    End Function

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any quote inside it, with Nothing treated as
    ''' empty; for example O'Neil becomes 'O''Neil' and Nothing becomes ''.
    ''' </summary>
    Private Shared Function QuoteSql(ByVal value As String) As String
        Return "'" & If(value, String.Empty).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Adds one UPCFile row from parsed file fields; it does not touch the database, so nothing is
    ''' saved until SaveNationalUPCData runs over the table.
    ''' </summary>
    Public Sub InsertNationalUPCRow(ByVal recordIdentificationCode As String, _
                                    ByVal recordSequenceNumber As String, _
                                    ByVal messageTypeIdentifier As Integer, _
                                    ByVal upc_plu As Long, _
                                    ByVal itemDescription As String, _
                                    ByVal categoryCode As String, _
                                    ByVal categoryDescription As String, _
                                    ByVal subcategoryCode As String, _
                                    ByVal subcategoryDescription As String, _
                                    ByVal unitOfMeasure As String, _
                                    ByVal packageSize As Double, _
                                    ByVal benefitQuantity As Double, _
                                    ByVal benefitUnit As String, _
                                    ByVal itemPrice As Double, _
                                    ByVal priceType As String, _
                                    ByVal cardAcceptorIdentificationCode As String, _
                                    ByVal effectiveDate As Date, _
                                    ByVal endDate As Date, _
                                    ByVal purchaseIndicator As String, _
                                    ByVal isPLU As Boolean)
        Dim r As dsNationalUPCFile.UPCFileRow = ds.UPCFile.NewUPCFileRow
        With r
            .RecordIdentificationCode = recordIdentificationCode
            .RecordSequenceNumber = recordSequenceNumber
            .MessageTypeIdentifier = messageTypeIdentifier
            .UPC_PLU = upc_plu
            .ItemDescription = itemDescription
            .CategoryCode = categoryCode
            .CategoryDescription = categoryDescription
            .SubcategoryCode = subcategoryCode
            .SubcategoryDescription = subcategoryDescription
            .UnitOfMeasure = unitOfMeasure
            .PackageSize = packageSize
            .BenefitQuantity = benefitQuantity
            .BenefitUnit = benefitUnit
            .ItemPrice = itemPrice
            .PriceType = priceType
            .CardAcceptorIdentificationCode = cardAcceptorIdentificationCode
            .EffectiveDate = effectiveDate
            .EndDate = endDate
            ' The flag is kept as a Y or N string because SaveNationalUPCData writes IsPLU
            ' straight into the PLUIND column through QuoteSql.
            If isPLU Then
                .IsPLU = "Y"
            Else
                .IsPLU = "N"
            End If
        End With
        ' No duplicate check is made; two rows with the same UPC each get their own batch, and the
        ' second is compared against what the first wrote.
        ds.UPCFile.AddUPCFileRow(r)
    End Sub


    ''' <summary>
    ''' For each UPCFile row, inserts, updates or only re-dates the authorized UPC for the state,
    ''' then brings its APL types in line with the row, and records how many rows were inserted and
    ''' updated.
    ''' </summary>
    Public Sub SaveNationalUPCData(ByVal appendUPCs As Boolean)
        Dim TotalNewUPCs As Integer
        Dim Action As String
        Dim sqlStmt As System.Text.StringBuilder
        Dim TotalUpdatedUPCs As Integer
        Dim userprofileid As String
        Dim stateCode As String
        Dim r As dsNationalUPCFile.ResultsRow
        Dim row As dsNationalUPCFile.UPCFileRow
        Try
            ' A blank user name, including one made only of spaces, falls back to BATCHUSER for
            ' the create and modify user columns.
            userprofileid = DBHelper.User
            If userprofileid.Trim.Length = 0 Then
                userprofileid = "BATCHUSER"
            End If
            ' The state code is read once before the loop and used as STATECD in every statement,
            ' so all rows of one call go to the same state.
            stateCode = CStr(DBHelper.ExecuteScalar("select statecd from stateprofile"))

            ' When not appending, every existing authorized UPC in the table is end-dated to now
            ' before any row is written. UPCs missing from the file stay expired, while each UPC
            ' in the file gets its end date set again by whichever branch its batch takes.
            If Not appendUPCs Then
                DBHelper.ExecuteNonQuery("update dbo.ebtauthorizedupc set enddate = GetDate()")
            End If
            For Each row In ds.UPCFile.Rows
                ' An unset Date equals Nothing (Date.MinValue), so rows without an effective date
                ' are written and compared with today's date.
                If row.EffectiveDate = Nothing Then
                    row.EffectiveDate = Date.Today
                End If
                ' A fresh builder per row makes each batch independent, and its own DECLARE of
                ' @Action does not clash with an earlier batch.
                sqlStmt = New System.Text.StringBuilder
                sqlStmt.Append("DECLARE @Action varchar(10) " + vbCrLf)
                ' Builds #APLTypes with one row per non-empty piece that dbo.SplitText returns for
                ' the comma-separated APLType. The UPC is written as CStr of a Long, so it carries
                ' no leading zeros, and every later match on UPCCD uses that same text.
                sqlStmt.Append("SELECT '" + CStr(row.UPC_PLU) + "' as UPCCD, " + QuoteSql(stateCode) + " as STATECD, S.String as apltype " + vbCrLf)
                sqlStmt.Append("INTO #APLTypes " + vbCrLf)
                sqlStmt.Append("FROM dbo.SplitText(" + QuoteSql(row.APLType) + ", ',') S " + vbCrLf)
                sqlStmt.Append("WHERE(DATALENGTH(S.String) > 0) " + vbCrLf)
                ' First branch: when no row exists for this UPC and state, insert it with
                ' ALLOWABLE 'Y' and both create and modify stamps, copy all of #APLTypes into
                ' EBTUPCAPLTYPE, and report Insert.
                sqlStmt.Append("IF NOT EXISTS(SELECT * FROM dbo.EBTAUTHORIZEDUPC WHERE UPCCD='" + CStr(row.UPC_PLU) + "' AND STATECD = " + QuoteSql(stateCode) + ") " + vbCrLf)
                sqlStmt.Append(" BEGIN " + vbCrLf)

                sqlStmt.Append("	INSERT INTO dbo.EBTAUTHORIZEDUPC(UPCCD,STATECD,UPCDESCRIPTION,UNITOFMEASURECD " + vbCrLf)
                sqlStmt.Append("				,UPCPACKAGESIZEUNITS,QUANTITY,STARTDATE,ENDDATE, ALLOWABLE " + vbCrLf)
                sqlStmt.Append("				,CREATEUSERID,CREATEDTTM,MODIFYUSERID,MODIFYDTTM, FOODCATEGORYCD,FOODSUBCATEGORYCD,BENEFITUNIT " + vbCrLf)
                sqlStmt.Append("             ,ITEMPRICE,PRICETYPE,CARDACCEPTORIDENTIFICATIONCODE,PURCHASEINDICATOR  " + vbCrLf)
                sqlStmt.Append("             ,PLUIND,UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION) " + vbCrLf)
                sqlStmt.Append("     VALUES " + vbCrLf)

                sqlStmt.Append("           ('" + CStr(row.UPC_PLU) + "'," + QuoteSql(stateCode) + "," + WIC.Common.Utilities.SQLFormat(row.ItemDescription, True) + "," + WIC.Common.Utilities.SQLFormat(row.UnitOfMeasure, True) + ", " + vbCrLf)

                ' Numbers go in through CStr and dates through ToShortDateString, so the client's
                ' culture must produce text SQL Server reads back as the same number and date.
                sqlStmt.Append("            " + CStr(row.PackageSize) + "," + CStr(row.BenefitQuantity) + ",convert(datetime,'" + row.EffectiveDate.ToShortDateString + "'),convert(datetime,'" + row.EndDate.ToShortDateString + "'),'Y', " + vbCrLf)

                sqlStmt.Append("            " + QuoteSql(userprofileid) + ",GetDate()," + QuoteSql(userprofileid) + ",GetDate()," + QuoteSql(row.CategoryCode) + "," + QuoteSql(row.SubcategoryCode) + "," + QuoteSql(row.BenefitUnit) + ", " + vbCrLf)

                sqlStmt.Append("            " + CStr(row.ItemPrice) + "," + QuoteSql(row.PriceType) + "," + QuoteSql(row.CardAcceptorIdentificationCode) + "," + CStr(row.PurchaseIndicator) + "," + vbCrLf)
                sqlStmt.Append("            " + QuoteSql(row.IsPLU) + "," + QuoteSql(row.UPCPluDataLength) + "," + QuoteSql(row.RebateItem) + "," + WIC.Common.Utilities.SQLFormat(row.ShortProductDescription, True) + ")" + vbCrLf)

                sqlStmt.Append("     INSERT INTO EBTUPCAPLTYPE(UPCCD, STATECD, apltype, createuserid, createdttm, modifyuserid, modifydttm) " + vbCrLf)
                sqlStmt.Append("     SELECT UPCCD, STATECD, apltype, " + QuoteSql(userprofileid) + ", GetDate()," + QuoteSql(userprofileid) + ", GetDate() FROM #APLTypes " + vbCrLf)
                sqlStmt.Append(" SET @Action = 'Insert' " + vbCrLf)
                sqlStmt.Append(" END " + vbCrLf)
                sqlStmt.Append("ELSE " + vbCrLf)
                ' Second branch: the UPC exists, so look for a stored row equal to the file row in
                ' every column except ENDDATE. If none matches, all columns are rewritten, the
                ' modify stamp is set, and the batch reports Update.
                sqlStmt.Append("	IF NOT EXISTS(SELECT * FROM dbo.EBTAUTHORIZEDUPC  " + vbCrLf)
                sqlStmt.Append("					WHERE UPCCD = '" + CStr(row.UPC_PLU) + "' " + vbCrLf)
                sqlStmt.Append("					AND STATECD = " + QuoteSql(stateCode) + " " + vbCrLf)


                sqlStmt.Append("					AND UPCDESCRIPTION = " + Utilities.SQLFormat(row.ItemDescription, True) + " " + vbCrLf)
                sqlStmt.Append("					AND UNITOFMEASURECD = " + Utilities.SQLFormat(row.UnitOfMeasure, True) + " " + vbCrLf)
                sqlStmt.Append("					AND UPCPACKAGESIZEUNITS = " + CStr(row.PackageSize) + "  " + vbCrLf)
                sqlStmt.Append("					AND QUANTITY = " + CStr(row.BenefitQuantity) + "  " + vbCrLf)
                sqlStmt.Append("					AND STARTDATE = convert(datetime,'" + row.EffectiveDate.ToShortDateString + "')  " + vbCrLf)
                sqlStmt.Append("                    AND FOODCATEGORYCD = " + QuoteSql(row.CategoryCode) + " " + vbCrLf)
                sqlStmt.Append("                    AND FOODSUBCATEGORYCD = " + QuoteSql(row.SubcategoryCode) + " " + vbCrLf)
                sqlStmt.Append("                    AND BENEFITUNIT = " + QuoteSql(row.BenefitUnit) + " " + vbCrLf)
                sqlStmt.Append("                    AND ITEMPRICE = " + CStr(row.ItemPrice) + " " + vbCrLf)
                sqlStmt.Append("                    AND PRICETYPE = " + QuoteSql(row.PriceType) + " " + vbCrLf)
                sqlStmt.Append("                    AND CARDACCEPTORIDENTIFICATIONCODE = " + QuoteSql(row.CardAcceptorIdentificationCode) + " " + vbCrLf)
                sqlStmt.Append("                    AND PURCHASEINDICATOR = " + CStr(row.PurchaseIndicator) + " " + vbCrLf)
                sqlStmt.Append("                    AND UPCPLUDATALENGTH = " + QuoteSql(row.UPCPluDataLength) + " " + vbCrLf)
                sqlStmt.Append("                    AND REBATEITEM = " + QuoteSql(row.RebateItem) + " " + vbCrLf)
                sqlStmt.Append("                    AND SHORTPRODUCTDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.ShortProductDescription, True) + " " + vbCrLf)
                sqlStmt.Append("                    AND PLUIND = " + QuoteSql(row.IsPLU) + ") " + vbCrLf)
                sqlStmt.Append("     BEGIN " + vbCrLf)
                sqlStmt.Append("	        UPDATE dbo.EBTAUTHORIZEDUPC " + vbCrLf)
                sqlStmt.Append("	        SET UPCDESCRIPTION = " + Utilities.SQLFormat(row.ItemDescription, True) + ", " + vbCrLf)
                sqlStmt.Append("		        UNITOFMEASURECD = " + Utilities.SQLFormat(row.UnitOfMeasure, True) + ", " + vbCrLf)
                sqlStmt.Append("		        UPCPACKAGESIZEUNITS = " + CStr(row.PackageSize) + ", " + vbCrLf)
                sqlStmt.Append("		        QUANTITY = " + CStr(row.BenefitQuantity) + ", " + vbCrLf)
                sqlStmt.Append("		        STARTDATE = convert(datetime,'" + row.EffectiveDate.ToShortDateString + "'), " + vbCrLf)
                sqlStmt.Append("		        ENDDATE = convert(datetime,'" + row.EndDate.ToShortDateString + "'), " + vbCrLf)
                sqlStmt.Append("                FOODCATEGORYCD = " + QuoteSql(row.CategoryCode) + ", " + vbCrLf)
                sqlStmt.Append("                FOODSUBCATEGORYCD = " + QuoteSql(row.SubcategoryCode) + ", " + vbCrLf)
                sqlStmt.Append("                BENEFITUNIT = " + QuoteSql(row.BenefitUnit) + ", " + vbCrLf)
                sqlStmt.Append("                ITEMPRICE = " + CStr(row.ItemPrice) + ", " + vbCrLf)
                sqlStmt.Append("                PRICETYPE = " + QuoteSql(row.PriceType) + ", " + vbCrLf)
                sqlStmt.Append("                CARDACCEPTORIDENTIFICATIONCODE = " + QuoteSql(row.CardAcceptorIdentificationCode) + ", " + vbCrLf)
                sqlStmt.Append("                PURCHASEINDICATOR = " + CStr(row.PurchaseIndicator) + ", " + vbCrLf)
                sqlStmt.Append("                UPCPLUDATALENGTH = " + QuoteSql(row.UPCPluDataLength) + ", " + vbCrLf)
                sqlStmt.Append("                REBATEITEM = " + QuoteSql(row.RebateItem) + ", " + vbCrLf)
                sqlStmt.Append("                SHORTPRODUCTDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.ShortProductDescription, True) + ", " + vbCrLf)
                sqlStmt.Append("                PLUIND = " + QuoteSql(row.IsPLU) + ", " + vbCrLf)
                sqlStmt.Append("		        MODIFYUSERID = " + QuoteSql(userprofileid) + ", " + vbCrLf)
                sqlStmt.Append("		        MODIFYDTTM = GetDate() " + vbCrLf)
                sqlStmt.Append("	        WHERE UPCCD = '" + CStr(row.UPC_PLU) + "' " + vbCrLf)
                sqlStmt.Append("	        AND STATECD = " + QuoteSql(stateCode) + " " + vbCrLf)
                sqlStmt.Append("         SET @Action = 'Update' " + vbCrLf)
                sqlStmt.Append("     END " + vbCrLf)
                ' Third branch: an identical row already exists, so only ENDDATE is rewritten and
                ' the batch reports No Update. After a non-append run has expired everything, this
                ' restores the file's end date without counting the row as changed.
                sqlStmt.Append(" ELSE " + vbCrLf)
                sqlStmt.Append("		BEGIN " + vbCrLf)
                sqlStmt.Append("			UPDATE dbo.EBTAUTHORIZEDUPC  " + vbCrLf)
                sqlStmt.Append("	        SET ENDDATE = convert(datetime,'" + row.EndDate.ToShortDateString + "') " + vbCrLf)
                sqlStmt.Append("	        WHERE UPCCD = '" + CStr(row.UPC_PLU) + "'  " + vbCrLf)
                sqlStmt.Append("	        AND STATECD = " + QuoteSql(stateCode) + "  " + vbCrLf)
                sqlStmt.Append("         SET @Action = 'No Update' " + vbCrLf)
                sqlStmt.Append("		END " + vbCrLf)

                'check EBTUPCAPLTYPE DELETE action
                sqlStmt.Append("IF EXISTS (SELECT 1 FROM EBTUPCAPLTYPE eut " + vbCrLf)
                sqlStmt.Append("           WHERE UPCCD = '" + CStr(row.UPC_PLU) + "' AND STATECD = " + QuoteSql(stateCode) + " AND " + vbCrLf)
                sqlStmt.Append("            NOT EXISTS (SELECT 1 FROM #APLTypes at " + vbCrLf)
                sqlStmt.Append("                             WHERE at.UPCCD = eut.UPCCD " + vbCrLf)
                sqlStmt.Append("                             AND at.STATECD = eut.STATECD  " + vbCrLf)
                sqlStmt.Append("                             AND at.apltype = eut.apltype))" + vbCrLf)
                sqlStmt.Append("BEGIN " + vbCrLf)
                sqlStmt.Append("    DELETE eut" + vbCrLf)
                sqlStmt.Append("    FROM EBTUPCAPLTYPE eut " + vbCrLf)
                sqlStmt.Append("    WHERE UPCCD = '" + CStr(row.UPC_PLU) + "' AND STATECD = " + QuoteSql(stateCode) + " AND NOT EXISTS (SELECT 1 FROM #APLTypes at " + vbCrLf)
                sqlStmt.Append("                       WHERE at.UPCCD = eut.UPCCD" + vbCrLf)
                sqlStmt.Append("                       AND at.STATECD = eut.STATECD " + vbCrLf)
                sqlStmt.Append("                    AND at.apltype = eut.apltype) " + vbCrLf)
                sqlStmt.Append("SET @Action = 'Update' " + vbCrLf)
                sqlStmt.Append("End " + vbCrLf)

                'check EBTUPCAPLTYPE INSERT action
                sqlStmt.Append("DECLARE @NoEbtUpcAplTypeMatch bit,  " + vbCrLf)
                sqlStmt.Append("        @UpcCd varchar(20),  " + vbCrLf)
                sqlStmt.Append("        @StateCd varchar(2),  " + vbCrLf)
                sqlStmt.Append("        @AplType varchar(10) " + vbCrLf)
                ' Looks for #APLTypes entries that are not yet stored. If none are missing, the
                ' grouped SELECT returns no rows, the variables stay NULL and the IF below is
                ' false, so an Insert result stays Insert. If entries are missing, the flag
                ' becomes 1 and the other variables take the values of a returned row.
                sqlStmt.Append("SELECT @NoEbtUpcAplTypeMatch = isNull(MAX(1), 0), " + vbCrLf)
                sqlStmt.Append("       @UpcCd = at.UPCCD, " + vbCrLf)
                sqlStmt.Append("       @StateCd = at.STATECD , " + vbCrLf)
                sqlStmt.Append("       @AplType = at.APLTYPE " + vbCrLf)
                sqlStmt.Append("FROM #APLTypes at " + vbCrLf)
                sqlStmt.Append("WHERE NOT EXISTS (SELECT 1 FROM EBTUPCAPLTYPE eut  " + vbCrLf)
                sqlStmt.Append("                   WHERE eut.UPCCD = at.UPCCD " + vbCrLf)
                sqlStmt.Append("                    AND eut.STATECD = at.STATECD " + vbCrLf)
                sqlStmt.Append("                    AND eut.apltype = at.apltype) " + vbCrLf)
                sqlStmt.Append("GROUP BY at.UPCCD, at.STATECD, at.APLTYPE " + vbCrLf)
                sqlStmt.Append("IF @NoEbtUpcAplTypeMatch > 0 " + vbCrLf)
                sqlStmt.Append("BEGIN " + vbCrLf)
                sqlStmt.Append("INSERT INTO EBTUPCAPLTYPE(UPCCD, STATECD, apltype, createuserid, createdttm, modifyuserid, modifydttm)  " + vbCrLf)
                sqlStmt.Append("VALUES(@UpcCd, @StateCd, @AplType, 'BATCHUSER', getdate(), 'BATCHUSER', getdate()); " + vbCrLf)
                sqlStmt.Append("SET @Action = 'Update' " + vbCrLf)
                sqlStmt.Append("End " + vbCrLf)
                ' Temp tables last for the whole session, so #APLTypes must be dropped before the
                ' next row's batch runs SELECT INTO on the same connection.
                sqlStmt.Append("DROP TABLE #APLTypes " + vbCrLf)
                ' The batch returns only this final SELECT as a result set, so ExecuteScalar
                ' receives the action word.
                sqlStmt.Append("SELECT @Action " + vbCrLf)

                ' Each row's batch is run as soon as it is built. If a later row fails, the
                ' earlier batches have already run, but their counts are lost because Results is
                ' written only after the loop.
                Action = CStr(DBHelper.ExecuteScalar(sqlStmt.ToString()))

                ' Only Insert and Update are counted; No Update rows are processed but left out of
                ' both totals.
                If Action = "Insert" Then
                    TotalNewUPCs += 1
                ElseIf Action = "Update" Then
                    TotalUpdatedUPCs += 1
                End If
            Next

            ' Results holds one summary row shared with SaveCatSubcatData. It is created if
            ' missing and otherwise overwritten in place, so running both methods in either order
            ' fills all four counts in the same row.
            If Me.DataSet.Results.Rows.Count = 0 Then

                r = DataSet.Results.NewResultsRow()
                r.NewUPCs = TotalNewUPCs
                r.UpdatedUPCs = TotalUpdatedUPCs
                DataSet.Results.Rows.Add(r)
            Else
                DataSet.Results.Rows(0).Item("NewUPCs") = TotalNewUPCs
                DataSet.Results.Rows(0).Item("UpdatedUPCs") = TotalUpdatedUPCs
            End If
        Finally
            ' There is no Catch, so an error propagates after the connection is closed. The
            ' connection stays open only while DBHelper reports a transaction, which lets a
            ' caller's transaction span several of these methods.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Applies each BroadBandCategories row to EBTFOODCATSUBCATEGORY, keyed by category and
    ''' subcategory code. Like SaveNationalUPCData, the batch returns Insert, Update or No Update,
    ''' but here each branch selects its word directly. The totals go to the NewSubcat and
    ''' UpdatedSubcat columns even though the local counters carry UPC names.
    ''' </summary>
    Public Sub SaveCatSubcatData()
        Dim TotalNewUPCs As Integer
        Dim Action As String
        Dim sqlStmt As System.Text.StringBuilder
        Dim TotalUpdatedUPCs As Integer
        Dim userprofileid As String
        Dim r As dsNationalUPCFile.ResultsRow
        Dim row As dsNationalUPCFile.BroadBandCategoriesRow
        Try
            userprofileid = DBHelper.User
            If userprofileid.Trim.Length = 0 Then
                userprofileid = "BATCHUSER"
            End If

            For Each row In ds.BroadBandCategories.Rows
                sqlStmt = New System.Text.StringBuilder
                ' A missing category and subcategory pair is inserted with a fixed insert comment
                ' and both create and modify stamps.
                sqlStmt.Append("IF NOT EXISTS(SELECT * FROM dbo.EBTFOODCATSUBCATEGORY WHERE FOODCATEGORYCD=" + QuoteSql(row.CategoryCode) + " AND FOODSUBCATEGORYCD=" + QuoteSql(row.SubcategoryCode) + ") " + vbCrLf)
                sqlStmt.Append(" BEGIN " + vbCrLf)
                sqlStmt.Append("     INSERT INTO dbo.EBTFOODCATSUBCATEGORY(FOODCATEGORYCD,FOODSUBCATEGORYCD,FOODCATDESCRIPTION " + vbCrLf)
                sqlStmt.Append(" 									,FOODSUBCATDESCRIPTION,UNITOFMEASURECD,COMMENT " + vbCrLf)
                sqlStmt.Append(" 									,CREATEUSERID,CREATEDTTM,MODIFYUSERID,MODIFYDTTM,SUBCATSHORTDESCRIPTION) " + vbCrLf)
                sqlStmt.Append("     VALUES (" + QuoteSql(row.CategoryCode) + "," + QuoteSql(row.SubcategoryCode) + "," + WIC.Common.Utilities.SQLFormat(row.CategoryDescription, True) + ", " + vbCrLf)
                sqlStmt.Append("             " + WIC.Common.Utilities.SQLFormat(row.SubcategoryDescription, True) + "," + QuoteSql(row.UnitOfMeasure) + ",'Insert from National UPC file', " + vbCrLf)
                sqlStmt.Append("             " + QuoteSql(userprofileid) + ",GetDate()," + QuoteSql(userprofileid) + ",GetDate()," + QuoteSql(row.SubcategoryShortDescription) + ") " + vbCrLf)
                sqlStmt.Append(" SELECT 'Insert' " + vbCrLf)
                sqlStmt.Append(" END " + vbCrLf)
                sqlStmt.Append("ELSE " + vbCrLf)
                ' An existing pair is updated only if a description, the unit of measure or the
                ' short description differs. The update sets a fixed update comment and refreshes
                ' the modify stamp, but keeps the create stamp.
                sqlStmt.Append("	IF NOT EXISTS(SELECT * FROM dbo.EBTFOODCATSUBCATEGORY " + vbCrLf)
                sqlStmt.Append("					WHERE FOODCATEGORYCD=" + QuoteSql(row.CategoryCode) + " " + vbCrLf)
                sqlStmt.Append("					AND FOODSUBCATEGORYCD = " + QuoteSql(row.SubcategoryCode) + " " + vbCrLf)
                sqlStmt.Append("					AND FOODCATDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.CategoryDescription, True) + " " + vbCrLf)
                sqlStmt.Append("					AND FOODSUBCATDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.SubcategoryDescription, True) + " " + vbCrLf)
                sqlStmt.Append("					AND UNITOFMEASURECD = " + QuoteSql(row.UnitOfMeasure) + " " + vbCrLf)
                sqlStmt.Append("					AND SUBCATSHORTDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.SubcategoryShortDescription, True) + ") " + vbCrLf)
                sqlStmt.Append("     BEGIN " + vbCrLf)
                sqlStmt.Append("         UPDATE dbo.EBTFOODCATSUBCATEGORY  " + vbCrLf)
                sqlStmt.Append(" 	    SET FOODCATDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.CategoryDescription, True) + ", " + vbCrLf)
                sqlStmt.Append(" 		    FOODSUBCATDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.SubcategoryDescription, True) + ", " + vbCrLf)
                sqlStmt.Append(" 		    UNITOFMEASURECD = " + QuoteSql(row.UnitOfMeasure) + ", " + vbCrLf)
                sqlStmt.Append("             COMMENT = 'Update from National UPC file', " + vbCrLf)
                sqlStmt.Append(" 		    MODIFYUSERID = " + QuoteSql(userprofileid) + ", " + vbCrLf)
                sqlStmt.Append("             MODIFYDTTM = GetDate(), " + vbCrLf)
                sqlStmt.Append("             SUBCATSHORTDESCRIPTION = " + WIC.Common.Utilities.SQLFormat(row.SubcategoryShortDescription, True) + vbCrLf)
                sqlStmt.Append(" 	    WHERE FOODCATEGORYCD=" + QuoteSql(row.CategoryCode) + " " + vbCrLf)
                sqlStmt.Append(" 	    AND FOODSUBCATEGORYCD = " + QuoteSql(row.SubcategoryCode) + " " + vbCrLf)
                sqlStmt.Append("         SELECT 'Update' " + vbCrLf)
                ' These last pieces have no line breaks; the leading spaces keep END, ELSE and
                ' SELECT apart as separate tokens.
                sqlStmt.Append("     END ")
                sqlStmt.Append(" ELSE ")
                sqlStmt.Append(" SELECT 'No Update' ")

                ' The batch returns exactly one of the three words, whichever branch runs, so
                ' Action is never left unset by a successful batch.
                Action = CStr(DBHelper.ExecuteScalar(sqlStmt.ToString()))
                'Check in the results of the above query
                If Action = "Insert" Then
                    TotalNewUPCs += 1

                ElseIf Action = "Update" Then
                    TotalUpdatedUPCs += 1
                End If
            Next

            ' Writes to the same single Results row as SaveNationalUPCData, touching only the two
            ' subcategory columns.
            If Me.DataSet.Results.Rows.Count = 0 Then

                r = DataSet.Results.NewResultsRow()
                r.NewSubcat = TotalNewUPCs
                r.UpdatedSubcat = TotalUpdatedUPCs
                DataSet.Results.Rows.Add(r)
            Else
                DataSet.Results.Rows(0).Item("NewSubcat") = TotalNewUPCs
                DataSet.Results.Rows(0).Item("UpdatedSubcat") = TotalUpdatedUPCs
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Takes a snapshot by copying every EBTAUTHORIZEDUPC row into the history table. The copied
    ''' rows share one SavedDttm value, which CleanUpUpcHistory and RestoreUpcData use as the
    ''' snapshot's key.
    ''' </summary>
    Public Sub BackupExistingUpcData()
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Try
            sqlStatement.Append("declare @InsDate as datetime " + vbCrLf)
            ' The time is captured once into @InsDate, so the whole snapshot carries one identical
            ' SavedDttm.
            sqlStatement.Append("set @InsDate = GETDATE() " + vbCrLf)
            sqlStatement.Append("insert into ebtauthorizedupchistory " + vbCrLf)
            sqlStatement.Append("(   UPCCD, SAVEDDTTM, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, UPCPACKAGESIZEUNITS, QUANTITY, " + vbCrLf)
            sqlStatement.Append("    ALLOWABLE, STARTDATE, ENDDATE, PLUIND, DISTRIBUTIONITEMID, FOODCATEGORYCD, " + vbCrLf)
            sqlStatement.Append("    FOODSUBCATEGORYCD, BENEFITUNIT, ITEMPRICE, PRICETYPE, CARDACCEPTORIDENTIFICATIONCODE, " + vbCrLf)
            sqlStatement.Append("    PURCHASEINDICATOR, UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION, PRODUCTSTATUS, " + vbCrLf)
            sqlStatement.Append("    PRESCRIPTIONREQUIRED, MANUALAUTHORIZATIONFLAG, CREATEUSERID, CREATEDTTM, " + vbCrLf)
            sqlStatement.Append("    MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append(") " + vbCrLf)
            sqlStatement.Append("select UPCCD, @InsDate, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, UPCPACKAGESIZEUNITS, QUANTITY, " + vbCrLf)
            sqlStatement.Append("       ALLOWABLE, STARTDATE, ENDDATE, PLUIND, DISTRIBUTIONITEMID, FOODCATEGORYCD, " + vbCrLf)
            sqlStatement.Append("       FOODSUBCATEGORYCD, BENEFITUNIT, ITEMPRICE, PRICETYPE, CARDACCEPTORIDENTIFICATIONCODE, " + vbCrLf)
            sqlStatement.Append("       PURCHASEINDICATOR, UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION, PRODUCTSTATUS, " + vbCrLf)
            sqlStatement.Append("       PRESCRIPTIONREQUIRED, MANUALAUTHORIZATIONFLAG, CREATEUSERID, CREATEDTTM, " + vbCrLf)
            sqlStatement.Append("       MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append("from EBTAUTHORIZEDUPC ")

            ' The copy is a single INSERT ... SELECT statement, so the snapshot is written in full
            ' or not at all.
            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Takes the same kind of snapshot for EBTUPCAPLTYPE. Because it is a separate call with its
    ''' own GETDATE, its SavedDttm differs from the UPC snapshot taken alongside it.
    ''' </summary>
    Public Sub BackupExistingAplTypeData()
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Try
            sqlStatement.Append("declare @InsDate as datetime " + vbCrLf)
            sqlStatement.Append("set @InsDate = GETDATE() " + vbCrLf)
            sqlStatement.Append("insert into EBTUPCAPLTYPEHISTORY " + vbCrLf)
            sqlStatement.Append("(UPCCD, STATECD, APLTYPE, SAVEDDTTM, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append(") " + vbCrLf)
            sqlStatement.Append("select UPCCD, STATECD, APLTYPE, @InsDate, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append("from EBTUPCAPLTYPE ")

            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lists the distinct snapshot times newest first and deletes every snapshot after the third.
    ''' For example, five timestamps give indexes 0 to 4; indexes 3 and 4 are deleted, one statement
    ''' each, and the three newest remain. With three or fewer snapshots nothing is deleted.
    ''' </summary>
    Public Sub CleanUpUpcHistory()
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Dim dSet As DataSet = New DataSet()
        Try
            sqlStatement.Append("select distinct SavedDttm from EbtAuthorizedUpcHistory order by SavedDttm desc")
            dSet = Me.DBHelper.ExecuteDataSet(sqlStatement.ToString)
            If dSet.Tables(0).Rows.Count > 3 Then
                For i As Integer = 3 To dSet.Tables(0).Rows.Count - 1
                    ' Setting Length to zero empties the builder so each delete statement starts
                    ' fresh.
                    sqlStatement.Length = 0
                    ' Formatting with milliseconds makes each delete match one snapshot rather
                    ' than every snapshot in the same second. The month-first text must be read
                    ' month-first by the server.
                    Dim dt As String = Format(dSet.Tables(0).Rows(i).Item("SavedDttm"), "MM/dd/yyyy HH:mm:ss.fff")
                    sqlStatement.Append("delete from EbtAuthorizedUpcHistory where SavedDttm = '" & dt & "' ")
                    Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
                Next
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prunes the APL type history the same way. The two histories are pruned separately, so each
    ''' keeps its own three newest timestamps.
    ''' </summary>
    Public Sub CleanUpAplTypeHistory()
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Dim dSet As DataSet = New DataSet()
        Try
            sqlStatement.Append("SELECT DISTINCT SavedDttm FROM EBTUPCAPLTYPEHISTORY ORDER BY SavedDttm desc")
            dSet = Me.DBHelper.ExecuteDataSet(sqlStatement.ToString)
            If dSet.Tables(0).Rows.Count > 3 Then
                For i As Integer = 3 To dSet.Tables(0).Rows.Count - 1
                    sqlStatement.Length = 0
                    Dim dt As String = Format(dSet.Tables(0).Rows(i).Item("SavedDttm"), "MM/dd/yyyy HH:mm:ss.fff")
                    sqlStatement.Append("DELETE FROM EBTUPCAPLTYPEHISTORY WHERE SavedDttm = '" & dt & "' ")
                    Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
                Next
            End If
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole live UPC table with the snapshot whose SavedDttm equals restoreDate to
    ''' the millisecond. If no snapshot has that exact time, the delete still commits and the table
    ''' ends up empty.
    ''' </summary>
    Public Sub RestoreUpcData(ByVal restoreDate As DateTime)
        Dim SavedDttm As String
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Dim dSet As DataSet = New DataSet()
        Try
            ' The transaction wraps both the delete and the insert, so they commit together or
            ' roll back together, and the Finally block leaves the connection open during the
            ' work.
            Me.DBHelper.BeginTrans()
            sqlStatement.Append("delete from EbtAuthorizedUpc " + vbCrLf)
            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
            sqlStatement.Length = 0
            ' Uses the same month-first, millisecond format as the cleanup methods, so a value
            ' read from SavedDttm finds its own snapshot.
            SavedDttm = Format(restoreDate, "MM/dd/yyyy HH:mm:ss.fff")
            sqlStatement.Append("insert into EBTAUTHORIZEDUPC " + vbCrLf)
            sqlStatement.Append("(   UPCCD, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, UPCPACKAGESIZEUNITS, QUANTITY, " + vbCrLf)
            sqlStatement.Append("    ALLOWABLE, STARTDATE, ENDDATE, PLUIND, DISTRIBUTIONITEMID, FOODCATEGORYCD, " + vbCrLf)
            sqlStatement.Append("    FOODSUBCATEGORYCD, BENEFITUNIT, ITEMPRICE, PRICETYPE, CARDACCEPTORIDENTIFICATIONCODE, " + vbCrLf)
            sqlStatement.Append("    PURCHASEINDICATOR, UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION, PRODUCTSTATUS, " + vbCrLf)
            sqlStatement.Append("    PRESCRIPTIONREQUIRED, MANUALAUTHORIZATIONFLAG, CREATEUSERID, CREATEDTTM, " + vbCrLf)
            sqlStatement.Append("    MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append(") " + vbCrLf)
            sqlStatement.Append("select UPCCD, STATECD, UPCDESCRIPTION, UNITOFMEASURECD, UPCPACKAGESIZEUNITS, QUANTITY, " + vbCrLf)
            sqlStatement.Append("       ALLOWABLE, STARTDATE, ENDDATE, PLUIND, DISTRIBUTIONITEMID, FOODCATEGORYCD, " + vbCrLf)
            sqlStatement.Append("       FOODSUBCATEGORYCD, BENEFITUNIT, ITEMPRICE, PRICETYPE, CARDACCEPTORIDENTIFICATIONCODE, " + vbCrLf)
            sqlStatement.Append("       PURCHASEINDICATOR, UPCPLUDATALENGTH, REBATEITEM, SHORTPRODUCTDESCRIPTION, PRODUCTSTATUS, " + vbCrLf)
            sqlStatement.Append("       PRESCRIPTIONREQUIRED, MANUALAUTHORIZATIONFLAG, CREATEUSERID, CREATEDTTM, " + vbCrLf)
            sqlStatement.Append("       MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append("from EBTAUTHORIZEDUPCHISTORY " + vbCrLf)
            sqlStatement.Append("where SavedDttm = '" & SavedDttm & "' " + vbCrLf)

            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
            ' Committing here makes the emptied and refilled table visible as one change.
            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            ' On any failure the delete is rolled back, so the live table keeps its previous rows,
            ' and the exception is passed on to the caller.
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Restores EBTUPCAPLTYPE from its own history in a separate transaction. Its snapshot times
    ''' come from BackupExistingAplTypeData, so the restoreDate passed here is usually not the one
    ''' passed to RestoreUpcData.
    ''' </summary>
    Public Sub RestoreAplTypeData(ByVal restoreDate As DateTime)
        Dim SavedDttm As String
        Dim sqlStatement As StringBuilder = New StringBuilder()
        Dim dSet As DataSet = New DataSet()
        Try
            Me.DBHelper.BeginTrans()
            ' All APL types for every UPC and state are removed first, so the table afterwards
            ' holds exactly the chosen snapshot's rows.
            sqlStatement.Append("DELETE FROM EBTUPCAPLTYPE " + vbCrLf)
            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
            sqlStatement.Length = 0
            SavedDttm = Format(restoreDate, "MM/dd/yyyy HH:mm:ss.fff")
            sqlStatement.Append("INSERT INTO EBTUPCAPLTYPE " + vbCrLf)
            sqlStatement.Append("(UPCCD, STATECD, APLTYPE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append(") " + vbCrLf)
            sqlStatement.Append("SELECT UPCCD, STATECD, APLTYPE, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM " + vbCrLf)
            sqlStatement.Append("FROM EBTUPCAPLTYPEHISTORY ")
            ' Only rows stamped with exactly this time are copied back. A time that matches no
            ' snapshot leaves the table empty after commit.
            sqlStatement.Append("WHERE SavedDttm = '" & SavedDttm & "' " + vbCrLf)

            Me.DBHelper.ExecuteNonQuery(sqlStatement.ToString)
            Me.DBHelper.CommitTrans()
        Catch ex As Exception
            ' Rolling back undoes the delete as well, so a failed restore leaves the previous APL
            ' types in place before the error is rethrown.
            Me.DBHelper.RollbackTrans()
            Throw ex
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub
#End Region

End Class
